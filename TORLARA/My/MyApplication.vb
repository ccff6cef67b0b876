Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' 未処理例外発生時の処理
        ''' </summary>
        ''' <param name="sender">呼び出しもと</param>
        ''' <param name="e">イベント</param>
        ''' <remarks></remarks>
        Private Sub Application_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' The Try is empty, so the Finally block runs on every unhandled exception.
            Try
            Finally
                Dim messages() As String
                Dim systemException As Publics.Share.Util.WelSystemException
                messages = New String() {"システムエラーが発生しました。"}
                ' The error is wrapped together with one fixed message; the log entry carries the
                ' exception's text and stack trace.
                systemException = New Publics.Share.Util.WelSystemException("MWMA9999E", New System.Exception(e.Exception.ToString()), messages)
            End Try
        End Sub

    End Class

End Namespace
