''' <summary>
''' A small window that asks for one line of text. It is shown with the text in PassA (where it
''' offers one) and hands
''' the entered text back in PassA. Accepted sets pass1 to Accept_Value, cancelled to Cancel_Value,
''' since the callers read pass1 in both senses. Each window is disposed on close, so every
''' showing starts afresh from PassA.
''' </summary>
Public Class Prompt_Dialog
    Inherits System.Windows.Forms.Form
    Friend WithEvents Entry As New TextBox
    Friend WithEvents btn_OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend WithEvents btn_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    Protected Prompt As New Label With {.AutoSize = False}
    Protected Accept_Value As Integer = 0
    Protected Cancel_Value As Integer = -1
    Protected Entry_Required As String = ""
    Protected Entry_From_PassA As Boolean = True

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ClientSize = New Size(380, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False : MinimizeBox = False
        Prompt.SetBounds(12, 10, 356, 32)
        Entry.SetBounds(12, 46, 356, 20)
        btn_OK.SetBounds(212, 82, 75, 26)
        btn_Cancel.SetBounds(293, 82, 75, 26)
        Controls.AddRange(New Control() {Prompt, Entry, btn_OK, btn_Cancel})
        AcceptButton = btn_OK
        CancelButton = btn_Cancel
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Prompt_Dialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Entry.Text = If(Entry_From_PassA, PassA, "")
        pass1 = Cancel_Value
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If Len(Trim(Entry.Text)) = 0 Then
            MsgBox(Entry_Required, MsgBoxStyle.Information, Pc)
            DialogResult = DialogResult.None
            Exit Sub
        End If
        PassA = Trim(Entry.Text)
        pass1 = Accept_Value
    End Sub

    Private Sub Prompt_Dialog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class

''' <summary>The name to save the email under; -1 in pass1 means cancelled.</summary>
Public Class Email_Save
    Inherits Prompt_Dialog
    Public Sub New()
        Text = "Save Email" : Prompt.Text = "Name to save this email under" : Entry_Required = "Please enter a name for the email"
        Entry_From_PassA = False
    End Sub
End Class

''' <summary>The password of the import file; -1 in pass1 means cancelled.</summary>
Public Class Zip_Password
    Inherits Prompt_Dialog
    Public Sub New()
        Text = "Import Password" : Prompt.Text = "This import file is protected, please enter its password" : Entry_Required = "Please enter the password"
        Entry.UseSystemPasswordChar = True : Entry_From_PassA = False
    End Sub
End Class

''' <summary>The address for the setup's test email; -1 in pass1 means cancelled.</summary>
Public Class Email_Test
    Inherits Prompt_Dialog
    Public Sub New()
        Text = "Test Email" : Prompt.Text = "Email address to send the test email to" : Entry_Required = "Please enter the email address"
    End Sub
End Class

''' <summary>The address to send the current email to as a test; -1 in pass1 means send.</summary>
Public Class Email_Send_Test
    Inherits Prompt_Dialog
    Public Sub New()
        Text = "Send Test Email" : Prompt.Text = "Email address to send this email to as a test" : Entry_Required = "Please enter the email address"
        Accept_Value = -1 : Cancel_Value = 0
    End Sub
End Class

''' <summary>The mobile number to send the current SMS to as a test; -1 in pass1 means send.</summary>
Public Class Sms_Test
    Inherits Prompt_Dialog
    Public Sub New()
        Text = "Send Test SMS" : Prompt.Text = "Mobile number to send this SMS to as a test" : Entry_Required = "Please enter the mobile number"
        Accept_Value = -1 : Cancel_Value = 0
    End Sub
End Class

''' <summary>The image file to place in the email, chosen by browsing; 0 in pass1 means cancelled.</summary>
Public Class Email_Image
    Inherits Prompt_Dialog
    Friend WithEvents btn_Browse As New Button With {.Text = "Browse..."}
    Public Sub New()
        Text = "Insert Image" : Prompt.Text = "Image file to place in the email" : Entry_Required = "Please choose an image file"
        Accept_Value = -1 : Cancel_Value = 0
        Entry_From_PassA = False
        btn_Browse.SetBounds(12, 82, 75, 26)
        Controls.Add(btn_Browse)
    End Sub
    Private Sub btn_Browse_Click(sender As Object, e As EventArgs) Handles btn_Browse.Click
        Using dlg As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png"}
            If dlg.ShowDialog(Me) = DialogResult.OK Then Entry.Text = dlg.FileName
        End Using
    End Sub
End Class
