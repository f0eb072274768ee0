''' <summary>
''' The support path of Backup and Restore (Ctrl+Z). With security on, the password of a user in
''' tbl_security with the Restore right (area 17) is asked for; with security off the program has no
''' passwords and none is asked. pass2 2 (Backup): pass1 comes back 1 to upload a new backup, 2 a
''' file chosen by hand, 3 an error report. pass2 1 (Restore): pass1 1 to go on, User_download 0 to
''' download a backup, 1 a single file support prepared. pass1 0 when cancelled.
''' </summary>
Public Class Download_PassWord
    Dim attempts As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Download_PassWord_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
        If pass2 = 1 Then
            Opt_Backup.Text = "Download a backup from the Pastoral Care server"
            Opt_File.Text = "Download a file support prepared"
            Opt_Report.Visible = False
        End If
        If security_mode = 0 Then
            passwrd.Enabled = False
            Label1.Text = "Support access (security is off, no password is needed)."
        End If
    End Sub

    Private Function Password_Allowed(password As String) As Boolean
        If security_mode = 0 Then Return True
        OpenSE("tbl_security")
        For row As Integer = 0 To MaxRowSE
            Dim stored As String = Trim(password_encrypt(ViewSE("passwrd", row), 1))
            If Len(stored) > 0 AndAlso (stored = password Or (Security_Case_Sensitive = 0 And UCase(stored) = UCase(password))) Then
                Return Val(MNS(ViewSE("area17", row))) = -1
            End If
        Next
        Return False
    End Function

    Private Sub btn_Enter_Click(sender As System.Object, e As System.EventArgs) Handles btn_Enter.Click
        If Password_Allowed(Trim(passwrd.Text)) = False Then
            attempts = attempts + 1
            passwrd.Text = ""
            MsgBox("The password is not one of a user with Backup and Restore rights.", MsgBoxStyle.Information, Pc)
            If attempts = 4 Then Me.Close()
            Exit Sub
        End If
        If pass2 = 1 Then
            pass1 = 1
            If Opt_Backup.Checked = True Then User_download = 0 Else User_download = 1
        Else
            If Opt_Backup.Checked = True Then pass1 = 1
            If Opt_File.Checked = True Then pass1 = 2
            If Opt_Report.Checked = True Then pass1 = 3
        End If
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Download_PassWord_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
