''' <summary>
''' 機能IDを保持する定数クラス
''' </summary>
''' <remarks>**************************<br/>
''' * <br/>
''' * FuncIdWMConstantsクラス<br/>
''' * <br/>
''' **************************<br/>
''' </remarks>
Public Class FuncIdWMConstants
    ''' <summary>
    ''' メニュー
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_MENU_FUNC_ID As String = "WMA010" '要領・個票登録メニュー

    ''' <summary>
    ''' レセプトデータ新規
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_REZEPT_DATA_SINKI_FUNC_ID As String = "WMA100"

    ''' <summary>
    ''' レセプトデータ検索
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_REZEPT_DATA_KENSAKU_FUNC_ID As String = "WMA200"

    ''' <summary>
    ''' レセプトデータ修正
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_REZEPT_DATA_TEISEI_FUNC_ID As String = "WMA300"

    ''' <summary>
    ''' レセプトデータ保存
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_REZEPT_DATA_HOZON_FUNC_ID As String = "WMA400"

    ''' <summary>
    ''' 医療機関情報取得画面
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA_MEDICAL_INFO_FUNC_ID As String = "WMA900"

End Class
