''' <summary>
''' A dialog that asks for a document name and passes the outcome back through shared variables.
''' Cancel sets pass1 to -1 and closes. Process rejects a blank name, otherwise stores the text in
''' PassA and closes. Shown clears and focuses the box so each showing starts empty.
''' </summary>
Public Class ChildSafe_Document_Add
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        pass1 = -1
        Close()

    End Sub


    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        ' Trimming catches whitespace-only input, e.g. "   " trims to length 0, but the untrimmed
        ' text is what is stored in PassA.
        If Len(Trim(Document_Name.Text)) = 0 Then
            MsgBox("Please enter a Document name before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        PassA = Document_Name.Text

        Close()

    End Sub

    Private Sub CarePlus_Document_Add_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Close()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub CarePlus_Document_Add_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub CarePlus_Document_Add_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        Document_Name.Text = ""
        Document_Name.Focus()

    End Sub
End Class
