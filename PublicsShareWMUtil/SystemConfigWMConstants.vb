' Names the appSettings keys that the WM program reads, adding them to the keys
' SystemConfigConstants already defines. Each value is the literal key string, and CommWMInfo
' reads the same keys by literal, so these constants, those lookups and the config file must
' change together. The color keys form a _Main set and a _Sub set with the same nine entries each.
Imports Publics.Share.Util
Public Class SystemConfigWMConstants
    Inherits SystemConfigConstants
    ''' <summary>
    ''' 診療報酬請求用定期接続ツール:診療報酬請求データＰＮＴＰ格納先ディレクトリ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEDICAL_INFO_DIRECTORY_CONF As String = "MedicalInfoDirectory"
    ''' <summary>
    ''' 診療報酬請求用定期接続ツール:診療報酬請求データファイル識別子
    ''' </summary>
    ''' <remarks></remarks>
    Public Const MEDICAL_INFO_FILE_CONF As String = "MedicalInfoFileID"

    ''' <summary>
    ''' レセプトデータの格納先ディレクトリ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const REZEPT_DATA_DIRECTORY_CONF As String = "RezeptDataDirectory"

    ''' <summary>
    ''' レポートデータ(報告書)の格納先ディレクトリ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const REPORT_DATA_DIRECTORY_CONF As String = "ReportDataDirectory"

    ''' <summary>
    ''' 請求データの格納先ディレクトリ
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SEIKYU_DATA_DIRECTORY_CONF As String = "SeikyuDataDirectory"

    ''' <summary>
    ''' 問い合わせ用情報ファイルのファイル識別子
    ''' </summary>
    ''' <remarks></remarks>
    Public Const TOIAWASE_INFO_FILE_CONF As String = "ToiawaseInfoFileID"

    ''' <summary>
    ''' 色変えバージョン
    ''' </summary>
    ''' <remarks></remarks>
    Public Const COLOR_VERION As String = "ColorVersion"

    ''' <summary>
    ''' Each _MAIN key has a _SUB twin below with the same stem, so adding a color setting means
    ''' adding both keys and both CommWMInfo fields.
    ''' </summary>
    Public Const WINDOW_BASE_COLOR_MAIN As String = "WindowBaseColor_Main"
    Public Const WINDOW_GROUP_TITLE_FONT_COLOR_MAIN As String = "WindowGroupTitleFontColor_Main"
    Public Const WINDOW_GROUP_FONT_COLOR_MAIN As String = "WindowGroupFontColor_Main"
    Public Const BUTTON_FONT_COLOR_MAIN As String = "ButtonFontColor_Main"
    Public Const BUTTON_BACK_COLOR_MAIN As String = "ButtonBackColor_Main"
    Public Const TABLE_COLUMN_COLOR_MAIN As String = "TableColumnColor_Main"
    ''' <summary>
    ''' The key string drops the word Color, so the config file entry must be named
    ''' TableHeaderFont_Main, not TableHeaderFontColor_Main.
    ''' </summary>
    Public Const TABLE_HEADER_FONT_COLOR_MAIN As String = "TableHeaderFont_Main"
    Public Const TABLE_ROW_COLOR_MAIN As String = "TableRowColor_Main"
    Public Const TABLE_FONT_COLOR_MAIN As String = "TableFontColor_Main"
    Public Const WINDOW_BASE_COLOR_SUB As String = "WindowBaseColor_Sub"
    Public Const WINDOW_GROUP_TITLE_FONT_COLOR_SUB As String = "WindowGroupTitleFontColor_Sub"
    Public Const WINDOW_GROUP_FONT_COLOR_SUB As String = "WindowGroupFontColor_Sub"
    Public Const BUTTON_FONT_COLOR_SUB As String = "ButtonFontColor_Sub"
    Public Const BUTTON_BACK_COLOR_SUB As String = "ButtonBackColor_Sub"
    Public Const TABLE_COLUMN_COLOR_SUB As String = "TableColumnColor_Sub"
    ''' <summary>
    ''' Same naming as the main header key: the config entry is TableHeaderFont_Sub.
    ''' </summary>
    Public Const TABLE_HEADER_FONT_COLOR_SUB As String = "TableHeaderFont_Sub"
    Public Const TABLE_ROW_COLOR_SUB As String = "TableRowColor_Sub"
    Public Const TABLE_FONT_COLOR_SUB As String = "TableFontColor_Sub"

End Class
