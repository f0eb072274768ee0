' Handles the application framework's startup, shutdown and unhandled-exception events; only the
' exception handler acts, showing the error text and stack trace in the Exception_Error dialog.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

        End Sub

        Private Sub MyApplication_shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown

        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            My.Forms.Exception_Error.message.Text = e.Exception.Message
            My.Forms.Exception_Error.details.Text = e.Exception.StackTrace
            My.Forms.Exception_Error.ShowDialog()

            ' ShowDialog is modal, so this runs after the dialog closes; a pass1 of -1 keeps the
            ' application running, while any other value leaves the framework's default of
            ' exiting.
            If Startup_Shutdown.pass1 = -1 Then
                e.ExitApplication = False
            End If
        End Sub

    End Class

End Namespace
