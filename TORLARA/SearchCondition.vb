''' <summary>
''' 検索条件。検索時に保持し、一覧表の印刷で帳票のヘッダへ渡す。
''' </summary>
Public Class SearchCondition
    ''' <summary>
    ''' All six conditions are plain strings, and nothing here checks the From/To order.
    ''' </summary>
    Public SearchSeikyu As String
    Public SearchSeidoKbn As String
    Public SearchBunbenKbn As String
    Public SearchHokenNoFrom As String
    Public SearchHokenNoTo As String
    Public SearchTeisyutusakiCd As String
End Class
