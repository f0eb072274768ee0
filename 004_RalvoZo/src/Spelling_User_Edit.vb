''' <summary>
''' Lets the user view, add and remove words in the custom spelling dictionary held by
''' Startup_Background. The list is rebuilt by asking Startup_Background to fill Global_listbox and
''' then copying its items. Add and Delete both change the dictionary first and then rerun the Load
''' handler to refresh the list. Add stays disabled while the text box is blank, and Delete is
''' enabled only when the list gets focus while it holds words.
''' </summary>
Public Class Spelling_User_Edit
    Private Sub Spelling_User_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Because the form is disposed on close, a new instance is needed each time the window is
        ' shown.
        Me.Dispose()

    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Spelling_User_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim user_path As String
        Try

            ' Clearing first stops a reload from duplicating entries, since Add and Delete call
            ' this handler again.
            lbCustomWords.Items.Clear()
            Startup_Background.Add_User_Dictionary()
            For a = 0 To Global_listbox.Items.Count - 1
                lbCustomWords.Items.Add(Global_listbox.Items.Item(a).ToString)


            Next
        Catch ex As Exception
            user_path = ""
            err("Speller load", ex, user_path, 0)
        End Try
    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim user_path As String
        Try
            If lbCustomWords.SelectedIndex = -1 Then
                MsgBox("Please Select which word that you wish to remove", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If
            ' The list box Text is the selected item, so the selected word is the one removed.
            Startup_Background.Remover_Dictionary_Word(lbCustomWords.Text)
            Spelling_User_Edit_Load(sender, dummy)

        Catch ex As Exception
            user_path = ""
            err("Speller delete", ex, user_path, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim user_path As String
        Try
            If Len(Trim(tbNewWord.Text)) = 0 Then
                MsgBox("Please enter the word you wish added to the custom dictionary", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If

            Startup_Background.Add_Dictionary_Word(Trim(tbNewWord.Text))
            Spelling_User_Edit_Load(sender, dummy)
            ' Delete is disabled after the reload and turns back on when the list regains focus.
            Btn_Delete.Enabled = False
            tbNewWord.Text = ""
            Btn_Add.Enabled = False
        Catch ex As Exception
            user_path = ""
            err("Speller add", ex, user_path, 0)
        End Try
    End Sub

    Private Sub lbCustomWords_GotFocus(sender As Object, e As EventArgs) Handles lbCustomWords.GotFocus
        If lbCustomWords.Items.Count > 0 Then Btn_Delete.Enabled = True

    End Sub

    Private Sub lbCustomWords_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbCustomWords.SelectedIndexChanged

    End Sub

    Private Sub tbNewWord_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewWord.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes through the same checks as the Add button, so a blank box only shows the
            ' prompt.
            Call Btn_Add_Click(sender, dummy)

        End If

    End Sub

    Private Sub tbNewWord_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbNewWord.KeyPress

    End Sub

    Private Sub tbNewWord_TextChanged(sender As Object, e As EventArgs) Handles tbNewWord.TextChanged
        If Len(Trim(tbNewWord.Text)) > 0 Then
            Btn_Add.Enabled = True

        Else
            Btn_Add.Enabled = False

        End If
    End Sub
End Class
