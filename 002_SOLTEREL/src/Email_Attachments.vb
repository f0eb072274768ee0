' Lets the user build a list of files to attach by picking each one in a file dialog, refusing
' duplicates, and removing selected entries. The folder of the last picked file is kept in
' Email_Attachment_Path and written to Email_Attachment.dat under local_setting_path, so later
' picks start in that folder. Remove is enabled while the list has entries.
Imports System.IO

Public Class Email_Attachments

    Private Sub bnt_Attachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnt_Attachment.Click
        Dim filename As String
        Dim Idx As Integer
        Dim ErrorReply As String

        Try
            Using ofd As New OpenFileDialog

            Try
                ' Start in the last used attachment folder when one is known; if none is known, or
                ' if reading or setting it throws, fall back to local_Data_Saving_Folder.
                If Len(Email_Attachment_Path) > 0 Then
                    ofd.InitialDirectory = Email_Attachment_Path
                Else
                    ofd.InitialDirectory = local_Data_Saving_Folder
                End If
            Catch ex As Exception
                ofd.InitialDirectory = local_Data_Saving_Folder
            End Try

            ofd.Title = "Select File to add as attachment"
            ' Cancel leaves the list untouched, and an OK with an empty name is reported instead
            ' of adding a blank entry.
            If ofd.ShowDialog = DialogResult.Cancel Then Exit Sub
            If ofd.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            filename = ofd.FileName


            ' Remembering the folder is best effort: any error while writing the settings file is
            ' ignored, so the file is still added below. The folder is saved before the duplicate
            ' check, so a rejected duplicate still updates it.
            Try
                Email_Attachment_Path = IO.Path.GetDirectoryName(filename)
                If File.Exists(local_setting_path & "Email_Attachment.dat") Then File.Delete(local_setting_path & "Email_Attachment.dat")
                Dim sw7x = New StreamWriter(local_setting_path & "Email_Attachment.dat")
                sw7x.WriteLine(Email_Attachment_Path)
                sw7x.Close()
                sw7x.Dispose()
            Catch ex As Exception
            End Try

            ' Duplicates are found by exact comparison of the full path string.
            For Idx = 0 To Attachment_list.Items.Count - 1
                If Attachment_list.Items(Idx) = filename Then
                    MsgBox("Unable to add this attachment as the attachment has already been added", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next

            Attachment_list.Items.Add(filename)
            btn_Remove.Enabled = True
            End Using
        Catch ex As Exception
            ' Any other failure goes to err with this context label and an empty reply string, and
            ' the list stays as it was when the error was thrown.
            ErrorReply = ""
            err("C Add Email Attachment", ex, ErrorReply, 0)
        End Try
    End Sub
    Private Sub btn_Remove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Remove.Click

        ' SelectedIndex -1 means nothing is selected, so the user is told instead of anything
        ' being removed.
        If Attachment_list.SelectedIndex = -1 Then
            MsgBox("Please select which attachment you would like to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Attachment_list.Items.Remove(Attachment_list.SelectedItem)

        ' Remove is disabled once the last entry goes, which mirrors the enable in the add
        ' handler.
        If Attachment_list.Items.Count = 0 Then
            btn_Remove.Enabled = False
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_Attachments_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub


End Class
