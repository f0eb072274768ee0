''' <summary>
''' The start-up password of security mode (password_Setup). The password must be one of the
''' users' in tbl_security (stored as password_encrypt mode 0); that user's rights (area0 to area80
''' of tbl_security, area81 to area140 of tbl_security2) become security_level and its row becomes
''' Security_Mode_Signature_Postion. Exit, closing the window or four wrong passwords end the
''' program. pass1 1 on entry means the first start with security on.
''' </summary>
Public Class Password_Access
    Dim attempts As Integer
    Dim entered As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Password_Access_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If pass1 = 1 Then Label1.Text = "Security is now on. Please enter your Pastoral Care password, as set up in the Security setup."
    End Sub

    Private Sub btn_Enter_Click(sender As System.Object, e As System.EventArgs) Handles btn_Enter.Click
        Dim password As String = Trim(passwrd.Text)
        If Len(password) = 0 Then
            MsgBox("Please enter your password.", MsgBoxStyle.Information, Pc)
            passwrd.Focus()
            Exit Sub
        End If
        OpenSE("tbl_security")
        OpenSE2("tbl_security2")
        For row As Integer = 0 To MaxRowSE
            Dim stored As String = Trim(password_encrypt(ViewSE("passwrd", row), 1))
            If stored = password Or (Security_Case_Sensitive = 0 And UCase(stored) = UCase(password)) Then
                For i As Integer = 0 To 140
                    If i < 81 Then
                        security_level(i) = Val(MNS(ViewSE("area" & Trim(Str(i)), row)))
                    ElseIf row <= MaxRowSE2 Then
                        security_level(i) = Val(MNS(ViewSE2("area" & Trim(Str(i)), row)))
                    Else
                        security_level(i) = 0
                    End If
                Next
                Security_Mode_Signature_Postion = ViewSE("Dummy_Key", row)
                pass1 = -1
                entered = -1
                Me.Close()
                Exit Sub
            End If
        Next
        attempts = attempts + 1
        passwrd.Text = ""
        If attempts = 4 Then
            MsgBox("Only four attempts with a password are allowed. Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
            Me.Close()
            Exit Sub
        End If
        MsgBox("An incorrect password has been entered.", MsgBoxStyle.Information, Pc)
        passwrd.Focus()
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub passwrd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles passwrd.KeyDown
        If e.KeyCode = Keys.Enter Then btn_Enter.PerformClick()
    End Sub

    Private Sub Password_Access_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
        ' Without a matching password the program goes no further.
        If entered = 0 Then End
    End Sub
End Class
