''' <summary>
''' Asks for the file name under which to save an email or, when the caller has set pass1 to 790, a
''' signature document; that value changes the window title and the prompt. A name that is empty or
''' only spaces is refused with a message. Otherwise Cloud_Email_Template_Change_Update is called,
''' the trimmed name is returned in PassA and pass1 is set to 0. Cancel sets pass1 to -1. Pressing
''' Enter in the name box acts like the save button, and closing the form disposes it.
''' </summary>
Public Class Email_Save
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Email_Save_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Save_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If pass1 = 790 Then
            Me.Text = "Save Signature Document As..."
        End If
    End Sub


    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_group_edit.Click
        If Len(Trim(File_Name.Text)) = 0 Then
            If pass1 = 790 Then
                MsgBox("Please enter the file name to save this Signature document under.", vbInformation + vbOKOnly, Pc)
            Else
                MsgBox("Please enter the file name to save this email under.", vbInformation + vbOKOnly, Pc)
            End If
            Exit Sub
        End If
        Call Cloud_Email_Template_Change_Update()
        PassA = Trim(File_Name.Text)
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub File_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles File_Name.KeyDown
        If e.KeyCode = 13 Then
            btn_group_edit_Click(sender, Dummy)
        End If
    End Sub

    Private Sub File_Name_Resize(sender As Object, e As EventArgs) Handles File_Name.Resize

    End Sub

    Private Sub File_Name_TextChanged(sender As Object, e As EventArgs) Handles File_Name.TextChanged

    End Sub
End Class
