' Startup and shutdown do nothing. Any unhandled exception is shown in the Exception_Error dialog
' with its message and stack trace.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        End Sub

        Private Sub MyApplication_shutdown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shutdown

        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Exception_Error.message.Text = e.Exception.Message
            Exception_Error.details.Text = e.Exception.StackTrace
            Exception_Error.ShowDialog()
            ' When Startup_Shutdown.pass1 is -1, the application keeps running after the dialog
            ' closes; otherwise it exits.
            If Startup_Shutdown.pass1 = -1 Then e.ExitApplication = False
        End Sub

    End Class
End Namespace
