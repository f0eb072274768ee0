''' <summary>
''' A settings dialog that switches a Korean email mode on or off with two radio buttons. It keeps
''' the shared Korean_Email_mode flag and a marker file, Korean_Mode.dat in local_setting_path, in
''' step with each other. Load checks the radio that matches the current flag. The change handlers
''' ignore events until the form has been activated, so setting the radio during Load writes
''' nothing. After that, the second radio sets the flag and creates the file, and the first clears
''' the flag and deletes the file.
''' </summary>
Public Class Korean_Setup
    Dim loaded As Integer

    Sub New()
        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Korean_Setup_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        loaded = True
    End Sub

    Private Sub Korean_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub Korean_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Korean_Email_mode = 0 Then
            RadioButton1.Checked = True
            Exit Sub
        End If
        RadioButton2.Checked = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If loaded = False Then Exit Sub

        Korean_Email_mode = 0
        If System.IO.File.Exists(local_setting_path & "Korean_Mode.dat") Then
            System.IO.File.Delete(local_setting_path & "Korean_Mode.dat")
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If loaded = False Then Exit Sub

        Korean_Email_mode = True

        If Not System.IO.File.Exists(local_setting_path & "Korean_Mode.dat") Then
            Dim stream As New System.IO.StreamWriter(local_setting_path & "Korean_Mode.dat")
            stream.Write("Korean Enabled")

            stream.Close()
            stream.Dispose()
        End If
    End Sub

End Class
