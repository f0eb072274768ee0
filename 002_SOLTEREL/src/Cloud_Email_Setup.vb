''' <summary>
''' The email server used while in Cloud mode on this computer, kept in Cloud_Email.Data beside the
''' settings in the line order Email_Module reads it (server, authentication, user, password, ...,
''' address, name, delay and restriction settings).
''' </summary>
Public Class Cloud_Email_Setup
    Dim Lines(17) As String

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cloud_Email_Setup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 17
            Lines(i) = ""
        Next
        If System.IO.File.Exists(local_setting_path & "Cloud_Email.Data") Then
            Dim read() As String = System.IO.File.ReadAllLines(local_setting_path & "Cloud_Email.Data")
            For i As Integer = 0 To Math.Min(17, UBound(read))
                Lines(i) = read(i)
            Next
        End If
        Smtp_server.Text = Lines(0)
        Server_Authentication.Checked = (Val(Lines(1)) <> 0)
        Mail_User_Name.Text = Lines(2)
        Mail_Password.Text = Lines(3)
        SSL_Mode.Checked = (Val(Lines(7)) <> 0)
        Port.Text = Lines(9)
        Email_Address.Text = Lines(11)
        Email_Name.Text = Lines(12)
    End Sub

    Private Sub Btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Save.Click
        If Len(Trim(Smtp_server.Text)) = 0 Or Len(Trim(Email_Address.Text)) = 0 Then
            MsgBox("Please enter the SMTP server and the email address.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Lines(0) = Trim(Smtp_server.Text)
        Lines(1) = CStr(CInt(Server_Authentication.Checked))
        Lines(2) = Trim(Mail_User_Name.Text)
        Lines(3) = Mail_Password.Text
        Lines(7) = CStr(CInt(SSL_Mode.Checked))
        Lines(9) = CStr(Val(Port.Text))
        Lines(11) = Trim(Email_Address.Text)
        Lines(12) = Trim(Email_Name.Text)
        For Each i As Integer In New Integer() {4, 5, 6, 8, 10, 13, 16, 17}
            If Len(Lines(i)) = 0 Then Lines(i) = "0"
        Next
        System.IO.File.WriteAllLines(local_setting_path & "Cloud_Email.Data", Lines)
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Cloud_Email_Setup_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
