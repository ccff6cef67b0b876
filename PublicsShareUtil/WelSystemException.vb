''' <summary>
''' Exception type whose constructors show an alert through Common.alertMsg and log through
''' LogComposer.MsgLog, using the inner exception's text as detail. The message-only constructor
''' wraps its text in an Exception. The single-exception constructor uses ID MWMA9999E with the
''' inner message, or a default system-error text when Common.isEmpty reports the message empty.
''' Each of these two reaches the three-argument constructor by creating a further instance.
''' </summary>
Public Class WelSystemException
    Inherits Exception

    Public Sub New(ByVal message As String)
        Dim cause As New Exception(message)
        Dim wse As New WelSystemException(cause)
    End Sub

    Public Sub New(ByVal inner As Exception)
        Dim msgId As String = "MWMA9999E"
        Dim msgCont As String = "システムエラーが発生しました。"

        If Not Common.isEmpty(inner.Message) Then
            msgCont = inner.Message
        End If

        Dim wse As New WelSystemException(msgId, inner, New String() {msgCont})
    End Sub

    Public Sub New(ByVal msgId As String, ByVal inner As Exception, Optional ByVal subs() As String = Nothing)
        Dim logger As New LogComposer
        Dim strTitle As String

        Call Common.alertMsg(msgId, subs)
        strTitle = inner.ToString
        logger.MsgLog(msgId, subs, strTitle)

        Call Me.Finalize()
    End Sub

End Class
