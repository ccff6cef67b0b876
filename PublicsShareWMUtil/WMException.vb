' Gives the WM program its own exception type by passing each of its three constructor forms
' straight to the matching CommException constructor, adding no state or behavior of its own.
Imports Publics.Share.Util

Public Class WMException
    Inherits CommException

    ''' <summary>
    ''' WM用共通例外
    ''' </summary>
    ''' <param name="exMessage"></param>
    ''' <param name="inner"></param>
    ''' <remarks></remarks>
    Public Sub New(exMessage As String, inner As System.Exception, Optional addInfo As String = "")
        MyBase.New(exMessage, inner, addInfo)
    End Sub

    ''' <summary>
    ''' WM用共通例外
    ''' </summary>
    ''' <param name="inner"></param>
    ''' <remarks></remarks>
    Public Sub New(inner As System.Exception, Optional addInfo As String = "")
        MyBase.New(inner, addInfo)

    End Sub

    ''' <summary>
    ''' Message-ID form; messageSub is handed on unchanged.
    ''' </summary>
    Public Sub New(messageId As String, messageSub() As String, inner As System.Exception, Optional addInfo As String = "")
        MyBase.New(messageId, messageSub, inner, addInfo)
    End Sub

End Class
