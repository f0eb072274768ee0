' Compares the running version with the one held in PassA and asks whether to update. The answer
' goes out through pass1 before Close: 1 means go ahead with the update, and 2 means the user
' declined or cancelled. Closing the form disposes it.
Imports System.Windows.Forms
Public Class Update_Window
    Private Sub Update_Window_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Update_Window_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        current_v.Text = Application.ProductVersion

        Dim passb As String = PassA

        Try
            If Mid(passb, Len(passb) - 1, 1) = "." Then
                passb = Common_All.Left1(passb, Len(passb) - 1) & "00" & Common_All.Right1(passb, 1)
            ElseIf Mid(passb, Len(passb) - 2, 1) = "." Then
                passb = Common_All.Left1(passb, Len(passb) - 2) & "0" & Common_All.Right1(passb, 2)
            End If
        Catch ex As Exception

        End Try

        net_v.Text = passb
    End Sub

    Private Sub btn_download_Click(sender As Object, e As EventArgs) Handles btn_download.Click
        ' Pre-release builds stop here with pass1 untouched and the window left open.
        If Pre_Release = True Then
            MsgBox("This edition of Harbor Light Communicator is a pre release edition which is unable to be updated" & Carriage_R_D & "If Harbor Light has been released then you can uninstall this edition and install the released edition which can be obtained from the Harbor Light web site" & Carriage_R_D & "The Update feature will work with the released edition", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Dim tap As Integer = Common_All.Test_If_You_Can_Run_Update()
        ' A result of -1 means the update cannot run now, so pass1 is not set and the window stays
        ' open.
        If tap = -1 Then Exit Sub
        If MsgBox("Updates are provided over the Internet, if any issues occur while updating the program then reboot this workstation and then run the update program again." & Carriage_R_D & "Communicator is now going to shut down so the program can be updated." & Carriage_R_D & "Communicator will start again after the update has been installed.", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Pc) = MsgBoxResult.Cancel Then
            pass1 = 2
            Close()
            Exit Sub
        End If
        pass1 = 1
        Close()

    End Sub

    Private Sub btn_ask_Click(sender As Object, e As EventArgs) Handles btn_ask.Click
        pass1 = 2
        Close()
    End Sub
End Class
