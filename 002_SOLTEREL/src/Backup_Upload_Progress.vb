Public Class Backup_Upload_Progress

 Private Sub speed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles speed.Click

 End Sub
 Public Sub New()

  ' This call is required by the Windows Form Designer.
  Scale_Mode_Auto_Set(Me)
  InitializeComponent()
  Scale_Mode_Rescale_Set(Me)
  ' Add any initialization after the InitializeComponent() call.

 End Sub

 Private Sub Backup_Upload_Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

 End Sub

 Private Sub Backup_Upload_Progress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
  ' Processes pending messages so the dialog is painted before the transfer below starts inside
  ' this Shown handler.
  Application.DoEvents()
  CursorBusy()

  ' A pass1 value of 23 selects download; any other value uploads PassA.
  If pass1 = 23 Then
   Try
    Me.Text = "Download Progress"
    Connect(4)
    Sync_Progress_Bar()
    ' On a failed connection the form closes here without calling Disconnect.
    If FTP_Failed = -1 Then
     MsgBox("Unable to connect to the Pastoral Care Server, Download failed", vbInformation, PC)
     Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
     Exit Sub
    End If
    ChangeCurrentFolder(Update_folder_User_Uploads)
    ' A value of 0 receives into local_setting_path; any other value uses the folder in PassE.
    If manual_download = 0 Then
     ChangeLocalFolder(local_setting_path)
    Else
     ChangeLocalFolder(PassE)
    End If
    ReceiveFile(PassD)
    Disconnect()
    Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
   Catch ex As Exception
    Disconnect()
    MsgBox("The following error occurred while attempting to download the backup file from the Pastoral Care server" + vbCr + vbCr + ex.Message, vbInformation, PC)
    Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
   End Try
  Else
   Try
    Connect(4)
    Sync_Progress_Bar()
    If FTP_Failed = -1 Then
     MsgBox("Unable to connect to the Pastoral Care Server, upload failed", vbInformation, PC)
     Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
     Exit Sub
    End If
    ChangeCurrentFolder(Update_folder_User_Uploads)
    If manual_upload = 0 Then
     ChangeLocalFolder(local_setting_path)
     SendFile(PassA, False)
     Disconnect()
     ' Reached only after SendFile returns without throwing, so a failed automatic upload keeps
     ' its local copy.
     If System.IO.File.Exists(local_setting_path & PassA) = True Then System.IO.File.Delete(local_setting_path & PassA)
    Else
     ChangeLocalFolder(PassB)
     SendFile(PassA, False)
     Disconnect()
    End If
    MsgBox("Success! The backup file has been uploaded to the Pastoral Care Server." & Carriage_R_D & "Please Update your Helpdesk Ticket to inform the Pastoral Care Staff that your data has now been uploaded and is waiting for analysis.", vbInformation, PC)
    Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
   Catch ex As Exception
    Disconnect()
    MsgBox("The following error occurred while attempting to upload the backup file to the Pastoral Care server" + vbCr + vbCr + ex.Message, vbInformation, PC)
    Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown
   End Try
  End If
 End Sub

 Private Sub done_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles done_s.Click

 End Sub
End Class
