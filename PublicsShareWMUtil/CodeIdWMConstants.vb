Imports Publics.Share.Util
''' <summary>
''' Screen colour codes added to the inherited code constants. The values are strings, so compare
''' them with Equals rather than as numbers.
''' </summary>
Public Class CodeIdWMConstants
    Inherits CodeIdConstants

    ''' <summary>
    ''' デフォルト
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SYSTEM_COLOR_DEFAULT As String = "0"
    ''' <summary>
    ''' メイン画面
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SYSTEM_COLOR_MAIN As String = "1"
    ''' <summary>
    ''' サブ画面 開放
    ''' </summary>
    ''' <remarks></remarks>
    Public Const SYSTEM_COLOR_SUB As String = "2"
End Class
