' When the form first activates, it uploads the file PassA over FTP, downloads it back into
' Update_Path and compares its second line with key_cd_serial to confirm the upload arrived whole.
' The outcome goes into pass1: 1 on a match, and 2 on a mismatch, a failed connection or an
' exception. Success also sets registration_complete to -1, and every path ends by closing the
' form.
Imports System.IO

Public Class J_FTP_Progress
    ''' <summary>
    ''' Starts at zero and is set to -1 before any work, so later Activated events, such as those
    ''' after the message boxes close, skip the FTP round trip.
    ''' </summary>
    Dim loaded As Integer
    Private Sub J_FTP_Progress_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim line1 As String
        Try

            If loaded = 0 Then
                loaded = -1
                Call CommonSub.CursorBusy()
                ' Lets the busy cursor and the form repaint before the blocking FTP calls begin.
                Application.DoEvents()

                Call FTP_Tools.Connect(4)
                ' Connect reports failure through FTP_Failed rather than by throwing, so a -1
                ' jumps to connect_failure and the read-back check is skipped.
                If FTP_Failed = -1 Then GoTo connect_failure
                Call FTP_Tools.ChangeCurrentFolder(Registration_net_folder)
                Call FTP_Tools.ChangeLocalFolder(local_setting_path)
                Call FTP_Tools.SendFile(PassA, False)
                ' Removing any stale local copy first ensures the comparison reads the freshly
                ' downloaded file.
                Call FTP_Tools.Remove_Old_Local_File(Update_Path + PassA)
                Call FTP_Tools.ChangeLocalFolder(Update_Path)
                Call FTP_Tools.ReceiveFile(PassA)
                Call FTP_Tools.Disconnect()


                Dim sr As StreamReader
                sr = New StreamReader(Update_Path & PassA)
                line1 = sr.ReadLine()
                ' The first line is read and discarded, so only the second line is checked.
                line1 = sr.ReadLine()
                sr.Close()
                sr.Dispose()

                ' The downloaded copy is removed whether or not the check passes.
                If File.Exists(Update_Path & PassA) Then
                    File.Delete(Update_Path & PassA)
                End If

                If line1 <> key_cd_serial Then
                    ProgressBar1.Style = ProgressBarStyle.Blocks
                    ProgressBar1.Value = 0
                    Call CommonSub.CursorFree()
                    MsgBox("A test performed on the registration information sent found your registration information didnt get all uploaded, it is recommended that you try again, if it fails again then please send us your registration details either by web site registration or sending us your registration by post", MsgBoxStyle.Information, Pc)
                    pass1 = 2
                    Call Me.Close()
                Else
                    Call CommonSub.CursorFree()
                    ProgressBar1.Style = ProgressBarStyle.Blocks
                    ProgressBar1.Value = 100
                    MsgBox("Success - Your registration has been submitted." & Carriage_R_D & "Your permanent registration details will be emailed to..." & Carriage_R_D & PassF & Carriage_R_D & "Once we process your registration manually.", MsgBoxStyle.Information, Pc)
                    registration_complete = -1
                    pass1 = 1
                    Call Me.Close()
                End If
            End If

        Catch ex As Exception
            ' Any exception from the transfers, the read or the delete ends here with pass1 = 2.
            Call CommonSub.CursorFree()
            ProgressBar1.Style = ProgressBarStyle.Blocks
            ProgressBar1.Value = 0
            Dim a As String
            pass1 = 2
            a = "Unable to connect to the internet to upload your registration details. Please send us your registration details either by web registration or sending us your registration by post"
            err("Online Registration", ex, a, 0)
            Call Me.Close()
            Exit Sub
        End Try
        ' Keeps the normal path from falling through into the connect_failure label.
        Exit Sub
connect_failure:
10:     Call CommonSub.CursorFree()

        ProgressBar1.Style = ProgressBarStyle.Blocks
        ProgressBar1.Value = 0
        pass1 = 2
        MsgBox("Unable to connect to the internet to upload your registration details. Please send us your registration details either by web registration or sending us your registration by post", MsgBoxStyle.Information, Pc)
        Call Me.Close()
        Exit Sub
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        Call InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub J_FTP_Progress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself on closing, so every showing needs a new instance.
        Call Me.Dispose()
    End Sub

    Private Sub J_FTP_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
End Class
