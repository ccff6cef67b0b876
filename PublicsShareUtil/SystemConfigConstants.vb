''' <summary>
''' 30Aシステムコンフィグコード管理用定数
''' </summary>
''' <remarks>再請求書作成ソフトウェア 30Aバージョン</remarks>
Public Class SystemConfigConstants

    ''' <summary>
    ''' 実行モードコンフィグコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DEBUG_MODE_CONF As String = "Mode"

    ''' <summary>
    ''' 実行フラグコンフィグコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXE_FLG_CONF As String = "ExeFlg"

    ''' <summary>
    ''' 本体プログラム格納ディレクトリコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const APP_EXE_DIRECTORY_CONF As String = "AppDirectory"

    ''' <summary>
    ''' テンプレートファイルパスコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TEMPLATE_FILE_DIRECTORY_CONF As String = "TmplateDirectory"

    ''' <summary>
    ''' ログファイル格納パスコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const LOG_FILE_DIRECTORY_CONF As String = "LogFileDirectory"

    ''' <summary>
    ''' コードプロパティファイル格納パスコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CODE_PROPERTY_DIRECTORY_CONF As String = "CodePropertyDirectory"

    ''' <summary>
    ''' メッセージプロパティファイル格納パスコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MSG_PROPERTY_DIRECTORY_CONF As String = "MsgPropertyDirectory"

    ''' <summary>
    ''' メッセージプロパティファイルIDコード
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MSG_PROPERTY_FILE_CONF As String = "MsgPropertyFileID"

    ''' <summary>
    ''' バージョン
    ''' </summary>
    ''' <remarks></remarks>
    Public Const VERSION As String = "Version"

    ''' <summary>
    ''' 外部コマンド・引数格納数設定コード(本ソフトのコンフィグには定義されていない)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXT_PRM_COUNT As String = "ExtPrmCount"

    ''' <summary>
    ''' 外部コマンド・引数格納コード接頭辞
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXT_PRM_XXX As String = "ExtPrm"

    ''' <summary>
    ''' 提出遡及年数
    ''' </summary>
    ''' <remarks></remarks>
    Public Const RETROACTIVITY_YEAR As String = "RetroactivityYear"
    ''' <summary>
    ''' 妊婦年齢上限
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MAX_AGE As String = "MaxAge"
    ''' <summary>
    ''' 提出期限
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SUBMISSION_DEADLINE As String = "SubmissionDeadline"

#Region "実行モード"
    ''' <summary>
    ''' 通常モード設定値
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DEBUG_MODE_NOMAL As String = "1"
    ''' <summary>
    ''' デバッグモード設定値
    ''' </summary>
    ''' <remarks></remarks>
    Public Const DEBUG_MODE_DEBUG As String = "2"
#End Region

#Region "実行フラグ"
    ''' <summary>
    ''' 連合会実行フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXE_FLG_RENGOKAI As String = "WR"
    ''' <summary>
    ''' 医療機関実行フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXE_FLG_IRYOKIKAN As String = "WM"
    ''' <summary>
    ''' 支払機関実行フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const EXE_FLG_SHIHARAIKIKIN As String = "WS"

#End Region

End Class
