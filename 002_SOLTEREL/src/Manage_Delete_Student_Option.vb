' Asks how students are removed. pass1 comes in as 1 (all classes) or 2 (one class, named in PassA)
' and goes back as 1 = remove the class links only, 2 = remove the student records, -1 = cancelled.
Public Class Manage_Delete_Student_Option
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Delete_Student_Option_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If pass1 = 2 Then
            Opt_Links.Text = "Remove them from the '" & PassA & "' class only"
        Else
            Opt_Links.Text = "Remove them from all their classes"
        End If
        Opt_Links.Checked = True
        pass1 = -1
    End Sub

    Private Sub Btn_Ok_Click(sender As Object, e As EventArgs) Handles Btn_Ok.Click
        If Opt_Links.Checked Then pass1 = 1 Else pass1 = 2
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub
End Class
