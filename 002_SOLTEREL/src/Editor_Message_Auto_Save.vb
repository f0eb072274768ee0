Imports System
Imports System.IO

Public Class Editor_Message_Auto_Save
    ''' <summary>
    ''' Stays 0 until the form is shown, so CheckedChanged events raised before then do nothing; any
    ''' nonzero value lets the handler write or delete the file.
    ''' </summary>
    Dim loaded As Integer

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Editor_Message_Auto_Save_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Editor_Message_Auto_Save_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click
        Me.Close()
    End Sub

    Private Sub Editor_Message_Auto_Save_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If loaded <> 0 Then
            If CheckBox1.Checked = True Then
                ' Writing only when the file is missing leaves an existing marker untouched; only
                ' the file's existence matters, not the text written.
                If Not File.Exists(local_setting_path + "Editor_Auto_Save.Dat") Then
                    Dim FILE_NAME As String = local_setting_path + "Editor_Auto_Save.Dat"
                    Dim objWriter As New System.IO.StreamWriter(FILE_NAME)
                    objWriter.Write("Message has been Read")
                    objWriter.Close()
                    objWriter.Dispose()
                End If
            Else
                If File.Exists(local_setting_path + "Editor_Auto_Save.Dat") Then
                    File.Delete(local_setting_path + "Editor_Auto_Save.Dat")
                End If
            End If
        End If
    End Sub
End Class
