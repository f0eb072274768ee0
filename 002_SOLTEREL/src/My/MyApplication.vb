Option Explicit On


Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        End Sub
        Private Sub MyApplication_shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown

        End Sub

        ''' <summary>
        ''' OrElse means Wi_Fi_Error_Catch runs only when Wifi_Active is -1; if it then returns
        ''' True, nothing is shown.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            CursorFree()
            'system for getting error messages from a serious error so that the system can try to work out what went wrong when processing the program for this serious error
            'if wi-fi error then leave alone and let it sort things out
            If Wifi_Active <> -1 OrElse Not Wi_Fi_Error_Catch() = True Then
                ' PassB is set even when Cloud_Error_Control is -1 and nothing is shown.
                PassB = e.Exception.Message
                If A_Control_Centre.Cloud_Error_Control <> -1 Then
                    Exception_Error.message.Text = e.Exception.Message
                    Exception_Error.details.Text = e.Exception.StackTrace
                    ' UCase makes this check ignore case.
                    If InStr(UCase(e.Exception.Message), "AN ERROR OCCURRED CREATING THE FORM") > 0 Then
                        ' The End below stops the process straight after the message box, so the
                        ' error dialog and backup upload are never reached for a startup failure.
                        MsgBox("An error occurred on startup, the most common cause for this error is because something has gone wrong with the Microsoft’s .Net installation. Follow the following steps to assist this problem." & Carriage_R_D &
                               "1) Try rebooting this computer." & Carriage_R &
                               "2) Uninstall Microsoft’s .Net package from the Windows uninstall programs area then reinstall Pastoral Care which will reinstall Microsoft’s .Net package." & Carriage_R &
                               "3) If Pastoral Care is being run on a USB stick then the computer it is being run on might be missing the appropriate .Net package or the appropriate C++ resources.  An installation program for these resources will be found on the USB stick in the folder ‘Microsoft_Dot_Net_Deployment’ if the option was chosen to place these resources onto the USB stick when deploying Pastoral Care onto the USB stick.", MsgBoxStyle.Information, Pc)
                        End 'end program - end process for messagebox Error_message above
                    End If
                    Exception_Error.ShowDialog()
                    ' e.ExitApplication is read after this handler returns, so the program keeps
                    ' running only when pass1 is True; otherwise it closes once the dialog is
                    ' dismissed.
                    If pass1 = True Then e.ExitApplication = False
                    If PassA = "Error Upload" Then Backup.ShowDialog()
                End If
            End If
        End Sub

    End Class
End Namespace
