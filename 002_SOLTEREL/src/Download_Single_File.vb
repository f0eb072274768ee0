''' <summary>
''' Names the file support prepared on the Pastoral Care server (PassD), downloaded and restored by
''' Restore. pass1 1 to go on, 0 when cancelled.
''' </summary>
Public Class Download_Single_File

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Download_Single_File_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
    End Sub

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        If Len(Trim(File_Name.Text)) = 0 Then
            MsgBox("Please enter the name of the file.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        PassD = Trim(File_Name.Text)
        manual_download = 0
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Download_Single_File_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
