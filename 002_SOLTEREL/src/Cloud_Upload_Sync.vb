''' <summary>
''' Sends the session's change files to the church office on leaving Cloud mode: the session folder
''' is packed into one .CLT archive in the Dropbox upload folder (named with Cloud_User_ID, which the
''' start-up scan looks for, and read by the Cloud Host from there), then moved to the session
''' archive folder.
''' </summary>
Public Class Cloud_Upload_Sync

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cloud_Upload_Sync_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        Try
            If CountFiles(Drop_Box_Guest_Session_Folder, "*.*") > 0 Then
                Dim upload As String = Drop_Box_Upload_folder & Cloud_church_pos & "_" & Cloud_User_ID & "_" & Now.ToString("yyyyMMddHHmmss") & ".CLT"
                If Zip_up_folder(Drop_Box_Guest_Session_Folder, upload) = False Then
                    MsgBox("Pastoral Care was unable to send this session's changes to the Dropbox folder. Please make sure Dropbox is installed and working correctly", MsgBoxStyle.Information, Pc)
                Else
                    If System.IO.Directory.Exists(Drop_Box_Guest_Session_Archive_Folder) = False Then System.IO.Directory.CreateDirectory(Drop_Box_Guest_Session_Archive_Folder)
                    For Each session_file As String In System.IO.Directory.GetFiles(Drop_Box_Guest_Session_Folder)
                        System.IO.File.Copy(session_file, Drop_Box_Guest_Session_Archive_Folder & System.IO.Path.GetFileName(session_file), True)
                    Next
                    RemoveFiles(Drop_Box_Guest_Session_Folder, "*.*")
                End If
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Me.Close()
    End Sub

    Private Sub Cloud_Upload_Sync_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
