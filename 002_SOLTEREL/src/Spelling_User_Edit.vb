''' <summary>
''' Shows the user's custom spelling dictionary in a list and lets words be added or removed. The
''' load handler rebuilds the list by calling Startup_Background.Add_User_Dictionary and then
''' copying the items from Global_listbox. Add and Delete change the dictionary through
''' Startup_Background, set Dictionary_New_Word_Added, and then rerun the load handler to refresh
''' the list. The Add and Delete buttons are switched on and off by the text box contents, list
''' focus and each completed add.
''' </summary>
Public Class Spelling_User_Edit
    Private Sub Spelling_User_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Public Sub New()
        ' The two scaling calls bracket InitializeComponent, so they must stay before and after
        ' it.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Spelling_User_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Add_data As String
        '-----------------------
        Try
            ' Clearing first matters because this handler is rerun after every add and delete, and
            ' without it the words would be listed twice.
            lbCustomWords.Items.Clear()
            Startup_Background.Add_User_Dictionary()
            For Loopclade = 0 To Global_listbox.Items.Count - 1
                lbCustomWords.Items.Add(Global_listbox.Items(Loopclade).ToString)
            Next
        Catch ex As Exception
            Add_data = ""
            err("Speller load", ex, Add_data, 0)
        End Try
    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Add_data As String
        '-----------------------
        Try
            ' A SelectedIndex of -1 means no word is selected, so the user is prompted and the
            ' dictionary is left unchanged.
            If lbCustomWords.SelectedIndex = -1 Then
                MsgBox("Please Select which word that you wish to remove", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The flag is set for removals as well as additions.
            Dictionary_New_Word_Added = True
            Startup_Background.Remover_Dictionary_Word(lbCustomWords.Text)
            Call Spelling_User_Edit_Load(sender, Dummy)
        Catch ex As Exception
            Add_data = ""
            err("Speller delete", ex, Add_data, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim Add_data As String
        '-----------------------
        Try

            ' Whitespace-only input is rejected, and the trimmed text is what gets stored.
            If Len(Trim(tbNewWord.Text)) = 0 Then
                MsgBox("Please enter the word you wish added to the custom dictionary", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dictionary_New_Word_Added = True
            Startup_Background.Add_Dictionary_Word(Trim(tbNewWord.Text))

            Call Spelling_User_Edit_Load(sender, Dummy)
            ' After the refresh nothing is selected and the box is empty, so both buttons stay
            ' disabled until the user types or focuses the list.
            Btn_Delete.Enabled = False
            tbNewWord.Text = ""
            Btn_Add.Enabled = False
        Catch ex As Exception
            Add_data = ""
            err("Speller add", ex, Add_data, 0)
        End Try
    End Sub

    Private Sub lbCustomWords_GotFocus(sender As Object, e As EventArgs) Handles lbCustomWords.GotFocus
        If lbCustomWords.Items.Count > 0 Then
            ' Delete is enabled on focus whenever the list has words, even with none selected,
            ' which is why the delete handler checks the selection itself.
            Btn_Delete.Enabled = True
        End If
    End Sub

    Private Sub lbCustomWords_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbCustomWords.SelectedIndexChanged
    End Sub

    Private Sub tbNewWord_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNewWord.KeyDown
        ' Pressing Enter runs the same path as clicking Add, including the empty-text prompt.
        If e.KeyCode = Keys.Enter Then Call Btn_Add_Click(sender, Dummy)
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
