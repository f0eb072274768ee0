''' <summary>
''' Picks the USB flash drive for a backup or restore: PassA comes back as the drive's root folder,
''' pass1 as -1 (True) when cancelled.
''' </summary>
Public Class USB_Backup_Restore

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub USB_Backup_Restore_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = -1
        For Each drive As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            If drive.DriveType = System.IO.DriveType.Removable AndAlso drive.IsReady Then Drive_List.Items.Add(drive.RootDirectory.FullName)
        Next
        If Drive_List.Items.Count > 0 Then Drive_List.SelectedIndex = 0
    End Sub

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        If Drive_List.SelectedIndex = -1 Then
            MsgBox("No USB flash drive was found. Please insert the flash drive and try again.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        PassA = Drive_List.SelectedItem.ToString
        If Right1(PassA, 1) <> "\" And Right1(PassA, 1) <> "/" Then PassA = PassA & "\"
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub USB_Backup_Restore_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
