''' <summary>
''' Names the backup to download from the Pastoral Care server: PassD the file (.zip added), and
''' manual_download -1 with PassE the folder to keep it in, or 0 to restore it. pass1 1 to go on.
''' </summary>
Public Class Download_Data

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Download_Data_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
    End Sub

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        If Len(Trim(File_Name.Text)) = 0 Then
            MsgBox("Please enter the name of the backup file.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        PassD = Trim(File_Name.Text)
        If LCase(Right1(PassD, 4)) <> ".zip" Then PassD = PassD & ".zip"
        manual_download = 0
        If Keep_File.Checked = True Then
            Dim folder As New FolderBrowserDialog
            If folder.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            PassE = folder.SelectedPath
            If Right1(PassE, 1) <> "\" And Right1(PassE, 1) <> "/" Then PassE = PassE & "\"
            manual_download = -1
        End If
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Download_Data_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
