''' <summary>
''' Dialog that collects a description for a new audio recording. OK rejects a blank or
''' whitespace-only entry and stores the text in PassA, Cancel sets pass1 to -1, and either path
''' closes and disposes the form.
''' </summary>
Public Class Editor_Audio_import

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Len(Trim(Audio_Description.Text)) = 0 Then
            MsgBox("Please enter an audio description for this new recording, you are allowed up to 40 characters to describe the message", MsgBoxStyle.Information, Pc)
            Audio_Description.Focus()
            Exit Sub
        End If
        PassA = Audio_Description.Text
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Editor_Audio_import_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub
    Public Sub New()

        ' Scaling is set up before InitializeComponent and applied again after it.
        Scale_Mode_Auto_Set(Me) 'Autoscale mode- scaling not included
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) 'Rescale now.

    End Sub

    Private Sub Editor_Audio_import_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Editor_Audio_import_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Audio_Description.Focus()
    End Sub
End Class
