''' <summary>
''' Named integers and their string forms, where each name equals its value: LENGTH_30 is 30 and
''' STRING_30 is "30". Never point a name at a different number; add a new constant instead. The
''' integers run 0 to 20 and then 30, 40, 50 and 100. STRING_60 has no LENGTH_60 counterpart.
''' </summary>
Public Class NumberConstants

    '数値0
    Public Const LENGTH_0 As Integer = 0
    '数値1
    Public Const LENGTH_1 As Integer = 1
    '数値2
    Public Const LENGTH_2 As Integer = 2
    '数値3
    Public Const LENGTH_3 As Integer = 3
    '数値4
    Public Const LENGTH_4 As Integer = 4
    '数値5
    Public Const LENGTH_5 As Integer = 5
    '数値6
    Public Const LENGTH_6 As Integer = 6
    '数値7
    Public Const LENGTH_7 As Integer = 7
    '数値8
    Public Const LENGTH_8 As Integer = 8
    '数値9
    Public Const LENGTH_9 As Integer = 9
    '数値10
    Public Const LENGTH_10 As Integer = 10
    '数値11
    Public Const LENGTH_11 As Integer = 11
    '数値12
    Public Const LENGTH_12 As Integer = 12
    '数値13
    Public Const LENGTH_13 As Integer = 13
    '数値14
    Public Const LENGTH_14 As Integer = 14
    '数値15
    Public Const LENGTH_15 As Integer = 15
    '数値16
    Public Const LENGTH_16 As Integer = 16
    '数値17
    Public Const LENGTH_17 As Integer = 17
    '数値18
    Public Const LENGTH_18 As Integer = 18
    '数値19
    Public Const LENGTH_19 As Integer = 19
    '数値20
    Public Const LENGTH_20 As Integer = 20

    '数値30
    Public Const LENGTH_30 As Integer = 30

    '数値40
    Public Const LENGTH_40 As Integer = 40

    '数値50
    Public Const LENGTH_50 As Integer = 50

    '数値100
    Public Const LENGTH_100 As Integer = 100

    ' '文字0
    Public Const STRING_0 As String = "0"
    ' '文字1
    Public Const STRING_1 As String = "1"
    ' '文字2
    Public Const STRING_2 As String = "2"

    ' '文字3
    Public Const STRING_3 As String = "3"
    ' '文字4
    Public Const STRING_4 As String = "4"
    ' '文字5
    Public Const STRING_5 As String = "5"
    ' '文字6
    Public Const STRING_6 As String = "6"
    ' '文字7
    Public Const STRING_7 As String = "7"
    ' '文字8
    Public Const STRING_8 As String = "8"
    ' '文字9
    Public Const STRING_9 As String = "9"
    ' '文字10
    Public Const STRING_10 As String = "10"
    ' '文字11
    Public Const STRING_11 As String = "11"
    '文字12
    Public Const STRING_12 As String = "12"
    ' '文字13
    Public Const STRING_13 As String = "13"
    ' '文字14
    Public Const STRING_14 As String = "14"
    ' '文字15
    Public Const STRING_15 As String = "15"
    ' '文字16
    Public Const STRING_16 As String = "16"
    ' '文字17
    Public Const STRING_17 As String = "17"
    ' '文字18
    Public Const STRING_18 As String = "18"
    ' '文字19
    Public Const STRING_19 As String = "19"
    ' '文字20
    Public Const STRING_20 As String = "20"
    ' '文字30
    Public Const STRING_30 As String = "30"
    '文字40
    Public Const STRING_40 As String = "40"
    '文字50
    Public Const STRING_50 As String = "50"

    '文字60
    Public Const STRING_60 As String = "60"

    '文字100
    Public Const STRING_100 As String = "100"

End Class
