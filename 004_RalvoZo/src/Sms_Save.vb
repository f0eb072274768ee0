''' <summary>
''' Asks for a name to save an SMS message under and hands it back through the shared PassA, setting
''' pass1 to 0. Cancel sets pass1 to -1. The form itself writes no file.
''' </summary>
Public Class Sms_Save

#Region "Initialisation"

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Email_Save_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region "Code"
    Private Sub Email_Save_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_group_edit.Click
        ' Whitespace-only input counts as empty, because the text is trimmed first.
        If Len(Trim(File_Name.Text)) = 0 Then
            MsgBox("Please enter the file name to save this SMS message under.", vbInformation, Pc)
        Else
            ' The trimmed name is returned, so leading and trailing spaces never reach the saved
            ' file name.
            PassA = Trim(File_Name.Text)
            pass1 = 0
            Me.Close()
        End If

    End Sub

#End Region
#Region "Short Code"
    Private Sub File_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles File_Name.KeyDown
        ' Enter submits the name the same way the button does.
        If e.KeyCode = Keys.Enter Then
            btn_group_edit_Click(sender, Dummy)
        End If
    End Sub

    Private Sub File_Name_Resize(sender As Object, e As EventArgs) Handles File_Name.Resize
    End Sub

    Private Sub File_Name_TextChanged(sender As Object, e As EventArgs) Handles File_Name.TextChanged
    End Sub

#End Region
End Class
