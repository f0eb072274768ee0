Imports SOLTEREL

''' <summary>The Asset Manager's steps: Load with a search word, the assets listed, then Add.</summary>
Module Asset_Steps
    Private input As String()

    ''' <summary>Load (searching for the first word), prints the assets listed, then Add with the words after it as titles.</summary>
    Public Sub Manage(words As String())
        input = words
        Dim form = Opened(Of A_Assets)()
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("ASSETS " & String.Join("|", form.Record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value)))
        form.ToolStripButton_Add.PerformClick()
        Pump(5)
    End Sub

    Private Sub Load(window As Asset_Load)
        window.Asset_Search.Text = input(0)
        window.Btn_Load.PerformClick()
    End Sub

    ''' <summary>Save with no title (refused), then each title after the search word saved in turn; then Close.</summary>
    Private Sub Add(window As Asset_Add)
        For Each title In {""}.Concat(input.Skip(1))
            window.Asset_Product.Text = title
            ' Save is disabled while the title is empty: clicked through its OnClick, as a user's click would reach it
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window.btn_Save, {EventArgs.Empty})
        Next
        window.Asset_Product.Text = ""
        window.Btn_Close.PerformClick()
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Asset_Load AndAlso input IsNot Nothing Then window.BeginInvoke(New MethodInvoker(Sub() Load(CType(window, Asset_Load)))) : Return True
        If TypeOf window Is Asset_Add AndAlso input IsNot Nothing Then window.BeginInvoke(New MethodInvoker(Sub() Add(CType(window, Asset_Add)))) : Return True
        Return False
    End Function
End Module
