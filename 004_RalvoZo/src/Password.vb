''' <summary>
''' Edits the screen password setting. Load fills the controls from the shared Password_active and
''' Password_entry values, and the radio buttons enable or clear the text box. FormClosing then
''' writes the choice back to C_Screen.dat under local_setting_path and to those shared values.
''' Password_active is -1 when a password is on and 0 when it is off.
''' </summary>
Public Class Password
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
    Private Sub Password_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim sw As IO.StreamWriter
            ' The old file is removed first, so no file is left when the password is off; the on
            ' branch writes a fresh one.
            If IO.File.Exists(local_setting_path & "C_Screen.dat") Then IO.File.Delete(local_setting_path & "C_Screen.dat")
            If p_on.Checked = True Then
                If Len(Text_in.Text) = 0 Then
                    MsgBox("A password needs to be entered before exiting this area", MsgBoxStyle.Information, Pc)
                    ' Cancelling the close keeps the form open so the user can type a password or
                    ' switch it off.
                    e.Cancel = True
                    Exit Sub
                End If
                sw = New IO.StreamWriter(local_setting_path & "C_Screen.dat")
                sw.WriteLine(Trim(Text_in.Text))
                sw.Close()
                sw.Dispose()
                Password_active = -1
                Password_entry = Trim(Text_in.Text)
            Else
                Password_active = 0
            End If
        Catch ex As Exception
            Err("Password saving", ex, "", 0)
        End Try
    End Sub
    Sub New()
        Scale_Mode_Auto_Set(Me) ' Set up mode to Auto for refreshing form size.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) ' Refresh form size.
    End Sub

    Private Sub Password_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Password_active = -1 Then p_on.Checked = True
        Text_in.Text = Password_entry
    End Sub

    Private Sub p_off_CheckedChanged(sender As Object, e As EventArgs) Handles p_off.CheckedChanged
        Label1.Enabled = False
        Text_in.Enabled = False
        Text_in.Text = ""
    End Sub

    Private Sub p_on_CheckedChanged(sender As Object, e As EventArgs) Handles p_on.CheckedChanged
        Label1.Enabled = True
        Text_in.Enabled = True
    End Sub
End Class
