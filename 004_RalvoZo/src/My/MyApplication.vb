' Catches exceptions that no other code handled, and either ends the program with startup
' troubleshooting advice or shows the error on a dialog. The exception's message text picks the
' path, and the value of pass1 decides whether the program keeps running after the dialog.
Namespace My
    
    Partial Friend Class MyApplication
        
        ''' <summary>
        ''' UCase makes the text match case-insensitive, so any message containing the form-creation
        ''' text takes the startup branch, where End stops the program before the dialog is ever
        ''' shown.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            'This runs if an exception error has not been handled in the code.
            If InStr(UCase(e.Exception.Message), "AN ERROR OCCURRED CREATING THE FORM") > 0 Then MsgBox("An error occurred on startup, the most common cause for this error is because something has gone wrong with the Microsoft’s .Net installation. Follow the following steps to assist this problem." & Carriage_R_D & "1) Try rebooting this computer." & Carriage_R & "2) Uninstall Microsoft’s .Net package from the Windows uninstall programs area then reinstall Pastoral Care which will reinstall Microsoft’s .Net package." & Carriage_R & "3) The C++ resources might be damaged on this computer, these installation packages will be found on the Pastoral Care CD in the folder ‘Support Packages’" & Carriage_R & "4) If Pastoral Care is being run on a USB stick then the computer it is being run on might be missing the appropriate .Net package or the appropriate C++ resources.  An installation program for these resources will be found on the USB stick in the folder ‘Microsoft_Dot_Net_Deployment’ if the option was chosen to place these resources onto the USB stick when deploying Pastoral Care onto the USB stick.", MsgBoxStyle.Information, Pc) : End
            ' The message and stack trace are copied into the dialog before ShowDialog blocks;
            ' once it closes, the program exits unless pass1 equals -1, which sets ExitApplication
            ' to False.
            Exception_Error.message.Text = e.Exception.Message : Exception_Error.details.Text = e.Exception.StackTrace : Exception_Error.ShowDialog() : If pass1 = -1 Then e.ExitApplication = False
        End Sub
    End Class
End Namespace
