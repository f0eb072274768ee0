''' <summary>
''' Dialog whose checkbox stores a preference as the presence of Registry_Auto_Save.Dat under
''' local_setting_path. Checking creates the file with fixed marker text, and unchecking deletes it.
''' The loaded flag keeps checkbox events raised before the form is first shown from touching the
''' file.
''' </summary>
Public Class Registry_Message_Auto_Save
    ''' <summary>
    ''' Starts at 0 and is set to -1 in Shown; CheckedChanged acts only when it is nonzero.
    ''' </summary>
    Private loaded As Integer
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Registry_Message_Auto_Save_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub Registry_Message_Auto_Save_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If loaded = 0 Then Exit Sub

        If CheckBox1.Checked = True Then
            ' An existing file is left as it is; within this class only the file's existence is
            ' ever tested, never its text.
            If Not System.IO.File.Exists(local_setting_path & "Registry_Auto_Save.Dat") Then
                Dim str As New System.IO.StreamWriter(local_setting_path & "Registry_Auto_Save.Dat")
                str.Write("Message has been Read")
                str.Close()
                str.Dispose()
            End If
        Else
            ' The existence check stops File.Delete from running when there is nothing to remove.
            If System.IO.File.Exists(local_setting_path & "Registry_Auto_Save.Dat") Then
                System.IO.File.Delete(local_setting_path & "Registry_Auto_Save.Dat")
            End If
        End If
    End Sub

    Private Sub Registry_Message_Auto_Save_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Set here and not in Load, so that any initial checkbox state applied before display is
        ' ignored.
        loaded = -1
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
