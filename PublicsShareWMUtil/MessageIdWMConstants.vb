''' <summary>
''' メッセージIDを保持する定数クラス
''' </summary>
''' <remarks>**************************<br/>
''' * <br/>
''' * MessageIdWMConstantsクラス<br/>
''' * <br/>
''' **************************<br/>
''' </remarks>
Public Class MessageIdWMConstants
   Inherits Publics.Share.Util.MessageIdConstants

    ''' <summary>
    ''' 要領・個票登録　メニュー
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA010_1_ERROR_MESSAGE_ID As String = "MWMA0100E"
    Public Const WMA010_1_INFO_MESSAGE_ID As String = "MWMA0010I"


    ''' <summary>
    ''' 医療機関情報取得画面
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA900_1_ERORR_MESSAGE_ID As String = "MWMA0102E"

    'WMA400 レセプトデータ保存
    Public Const WMA400_4_ERORR_MESSAGE_ID As String = "MWMA0114E"
    Public Const WMA400_3_ERORR_MESSAGE_ID As String = "MWMA0115E"
    Public Const WMA400_6_WORNING_MESSAGE_ID As String = "MWMA0006W"
    Public Const WMA400_2_WORNING_MESSAGE_ID As String = "MWMA0102W"

    'WMA200 レセプトデータ検索
    Public Const WMA200_6_ERORR_MESSAGE_ID As String = "MWMA0106E" 'エラー
    ''' <summary>
    ''' This is the same ID as WMA900_4_ERROR_MESSAGE_ID, so editing this message text also changes
    ''' what that screen shows.
    ''' </summary>
    Public Const WMA200_1_ERROR_MESSAGE_ID As String = "MWMA0105E" '検索条件のエラー
    Public Const WMA200_2_ERROR_MESSAGE_ID As String = "MWMA0025E"  '該当データ無し
    Public Const WMA200_3_ERROR_MESSAGE_ID As String = "MWMA0104E"  '審査年月未設定のエラー
    Public Const WMA210_1_ERROR_MESSAGE_ID As String = "MWMA0108E"
    Public Const WMA210_2_ERROR_MESSAGE_ID As String = "MWMA0107E"

    ''' <summary>
    ''' 医療機関情報選択画面(CWBA009)
    ''' </summary>
    ''' <remarks></remarks>
    Public Const WMA900_1_ERROR_MESSAGE_ID As String = "MWMA0301E" '医療機関１件も無し
    ''' <summary>
    ''' WMA900_1_ERORR_MESSAGE_ID and WMA900_1_ERROR_MESSAGE_ID differ only in spelling and hold
    ''' different IDs, so refer to the exact name.
    ''' </summary>
    Public Const WMA900_2_ERROR_MESSAGE_ID As String = "MWMA0302E" '都道府県1件も無し
    Public Const WMA900_3_ERROR_MESSAGE_ID As String = "MWMA0303E" '医療機関1件も無し
    Public Const WMA900_4_ERROR_MESSAGE_ID As String = "MWMA0105E" '情報選択エラー

    '共通
    Public Const DEBUG_WORK_EXCEPTION_LOG_ID As String = "MWMA9999D"

End Class
