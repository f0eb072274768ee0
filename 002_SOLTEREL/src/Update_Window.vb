''' <summary>
''' Shows the running version beside PassA's version and, when the user chooses, ends by setting
''' pass1 and closing the form. Download first rejects pre-release editions and any -1 result from
''' Test_If_You_Can_Run_Update, then asks for confirmation and waits until no Cloud Host process
''' remains. OK on that confirmation sets pass1 to 1, while Cancel or the other button sets 2.
''' </summary>
Public Class Update_Window
    Private Sub Update_Window_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Update_Window_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        current_v.Text = Windows.Forms.Application.ProductVersion
        Dim x As String = PassA
        Try
            If Mid(x, Len(x) - 1, 1) = "." Then
                x = Left1(x, Len(x) - 1) & "00" & Right1(x, 1)
            ElseIf Mid(x, Len(x) - 2, 1) = "." Then
                x = Left1(x, Len(x) - 2) & "0" & Right1(x, 2)
            End If
        Catch ex As Exception

        End Try
        net_v.Text = x
    End Sub

    Private Sub btn_download_Click(sender As Object, e As EventArgs) Handles btn_download.Click
        If Pre_Release = -1 Then
            MsgBox("This edition of Pastoral Care is a pre release edition which is unable to be updated" & Carriage_R_D & "If Pastoral Care has been released then you can uninstall this edition and install the released edition which can be obtained from the Pastoral Care web site" & Carriage_R_D & "The Update feature will work with the released edition", vbInformation, Pc)
            Exit Sub
        End If
        Dim testright As Integer = Test_If_You_Can_Run_Update()
        If testright = -1 Then Exit Sub
        ' The answer is kept and only acted on after the Cloud Host check passes.
        Dim risk As Integer = MsgBox("Updates are provided over the Internet, if any issues occur while updating the program then reboot this workstation and then run the update program again." & Carriage_R_D & "Pastoral Care is now going to shut down so the program can be updated." & Carriage_R_D & "Pastoral Care will start again after the update has been installed.", vbOKCancel + vbInformation, Pc)
Show_Again:
        If Process.GetProcessesByName(Check_Running_Cloud).Count > 0 Then
            ' Anything but No re-checks the processes, so the prompt repeats while the host still
            ' runs.
            If MsgBox("Please Note: Pastoral Care Cloud Host is currently running. You must shut it down now to continue with this update" & Carriage_R_D & "Do you wish to continue?", vbYesNo + vbQuestion, Pc) <> vbNo Then
                GoTo Show_Again
            Else
                Exit Sub
            End If
        End If
        If risk = vbOK Then
            pass1 = 1
        Else
            pass1 = 2
        End If
        Close() ' FormClosed disposes it (Mono fails a dialog disposed while it runs)
    End Sub

    Private Sub btn_ask_Click(sender As Object, e As EventArgs) Handles btn_ask.Click
        pass1 = 2
        Close() ' likewise
    End Sub
End Class
