' Shows a dialog explaining the Create Registration option and reports the user's choice through
' the shared pass1 value, 1 for continue and 3 for return, which the caller reads after the form
' closes and disposes itself.
Imports System.windows.forms

Public Class C_New_Registration_Message
    Private Sub btn_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Return.Click
        pass1 = 3
        Me.Close()
    End Sub
    Private Sub New_Registration_Message_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' keep the designer call between them.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub New_Registration_Message_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The message text has Pastoral_Care_Registration inserted at load time.
        Label2.Text = "You have chosen the ‘Create Registration’ option. This option is for the church who has not created a registration before of " & Pastoral_Care_Registration & " and has not received their permanent registration key."
    End Sub

    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click
        pass1 = 1
        Me.Close()
    End Sub
End Class
