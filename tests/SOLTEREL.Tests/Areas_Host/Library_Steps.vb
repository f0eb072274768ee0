Imports SOLTEREL

''' <summary>The Library Manager's steps before a bar-code loan or return: the library's records loaded as a user loads them.</summary>
Module Library_Steps
    ''' <summary>Load (all people, every asset type ticked) in the library the window opened on.</summary>
    Public Sub Load_Library()
        Dim form = Opened(Of Library)()
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("LOADED " & form.People.Items.Count & " people, " & form.record.Rows.Count & " assets, " & form.Assets_for_loaning_n.Rows.Count & " to lend, bar codes " & form.ToolStripButton_Control.Enabled)
    End Sub

    Private titles As String()

    ''' <summary>Load, then Add (the catalogue's add window): each title (title|category: its category ticked) added as the first asset type; first an empty title, which it refuses.</summary>
    Public Sub Catalogue(input As String())
        titles = input
        Load_Library() ' Record_Panel with its Add button is enabled once loaded
        Dim form = Opened(Of Library)()
        ' Add (on the Edit tab) is clicked through its OnClick: PerformClick does nothing for a button on a tab not shown
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.btn_Asset_Add, {EventArgs.Empty})
        Pump(5)
    End Sub

    Private Sub Add(window As Library_Asset_Add)
        window.btn_Add.PerformClick()
        For Each title In titles
            window.Asset_Title.Text = title.Split("|"c)(0)
            window.Asset_type.SelectedIndex = 0
            If title.Contains("|") Then Tick(window.Asset_Category, Function(c) c = title.Split("|"c)(1))
            window.btn_Add.PerformClick()
        Next
        window.Btn_Close.PerformClick()
    End Sub

    Private finds As String()

    ''' <summary>Load, then Search: each word typed into the search window and Find pressed twice; prints the title then selected.</summary>
    Public Sub Search(words As String())
        finds = words
        Load_Library()
        Dim form = Opened(Of Library)()
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Btn_search, {EventArgs.Empty})
        Pump(5)
    End Sub

    Private Sub Find(window As Library_Search)
        Dim grid = CType(window.Owner, Library).Assets_for_loaning_n
        For Each word In finds
            window.Search_input.Text = word
            For i As Integer = 1 To 2
                window.Btn_find.PerformClick()
                Say("FIND " & word & " " & i & " | " & grid.CurrentRow?.Cells(3).Value)
            Next
        Next
        window.Close()
    End Sub

    ''' <summary>
    ''' A returned asset's reservations: prints who reserved it, ticks On Hold, phones the first (answering Yes to
    ''' record the call), then closes.
    ''' </summary>
    Private Sub Next_Person(window As Library_On_Hold_Next_Person)
        Dim reserved = CType(window.Controls.Find("Reserved", True).First(), DataGridView)
        Say("RESERVED " & String.Join("|", reserved.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(4).Value)))
        window.on_hold.Checked = True
        Reply = "Yes"
        window.btn_address_phone.PerformClick()
        Reply = "No"
        window.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Borrow / Return: Load (the first asset current), its loan period printed; the first person of the input chosen and Loan
    ''' pressed, then the second chosen and Reserve pressed for the same asset. Prints each person's loaned and reserved lists
    ''' and the On Loan and Reserve's counters.
    ''' </summary>
    Public Sub Loan_And_Reserve(people As String())
        Load_Library()
        Dim form = Opened(Of Library)()
        Say("PERIOD " & form.loan_days.Text)
        Choose_Person(form, people(0))
        Roster_Steps.Press(form.btn_Loan)
        Choose_Person(form, people(1))
        Roster_Steps.Press(form.btn_on_hold)
        For Each person In people
            Choose_Person(form, person)
            Say("LISTS " & person & " | " & String.Join(",", form.Assets_borrowed.Items.Cast(Of Object)) & " | " & String.Join(",", form.assets_on_hold.Items.Cast(Of Object)))
        Next
        Say("COUNTERS " & form.on_loan_total.Text & " " & form.on_hold_total.Text)
        form.ToolStripMenuItem3_Loaned_and_OverDue.PerformClick() ' Manage > Assets on Loan, then Asset Reserves (Managed)
        form.ToolStripMenuItem2_Asset_Reserves.PerformClick()
    End Sub

    Private Sub Choose_Person(form As Library, name As String)
        form.People.SelectedIndex = form.People.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = name)
    End Sub

    ''' <summary>
    ''' Load, the catalogue's titles with their categories printed; then each input line (person|title): the person
    ''' chosen, the asset's line clicked and Loan pressed; then Manage > Asset History.
    ''' </summary>
    Public Sub Loans_History(loans As String())
        Load_Library()
        Dim form = Opened(Of Library)()
        Say("CATEGORIES " & String.Join("|", form.record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(6).Value & ":" & r.Cells(4).Value)))
        For Each loan In loans
            Dim f = loan.Split("|"c)
            Choose_Person(form, f(0))
            Family_Steps.Click_Row(form.Assets_for_loaning_n, form.Assets_for_loaning_n.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(3).Value) = f(1)).Index)
            Roster_Steps.Press(form.btn_Loan)
        Next
        form.ToolStripMenuItem4_Asset_History.PerformClick()
    End Sub

    ''' <summary>Manage's Assets on Loan, Asset Reserves or Asset History: prints each row's cells named (title, person, family id), then Close.</summary>
    Private Sub Managed(window As Form, grid As String, cells As Integer())
        Dim rows = CType(window.Controls.Find(grid, True).First(), DataGridView).Rows.Cast(Of DataGridViewRow)
        Say("MANAGE " & grid & " " & String.Join("|", rows.Select(Function(r) String.Join(" ", cells.Select(Function(c) r.Cells(c).Value)))))
        CType(window.Controls.Find("Btn_Close", True).First(), Button).PerformClick()
    End Sub

    Private categories As String()

    ''' <summary>
    ''' Load with no filter, the catalogue's categories printed; then Load again, its Asset Filters given the input's
    ''' categories ticked (Continue), and the assets to lend and the catalogue's categories printed.
    ''' </summary>
    Public Sub Category_Filter(input As String())
        Load_Library()
        Dim form = Opened(Of Library)()
        Dim shown = Sub(what As String) Say(what & " " & String.Join("|", form.Assets_for_loaning_n.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(3).Value)) & " / " & String.Join("|", form.record.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(4).Value)))
        shown("ALL")
        categories = input
        CType(GetType(Areas_Host).GetField("answered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), HashSet(Of Form)).RemoveWhere(Function(f) TypeOf f Is Load_Borrow_Return) ' the load dialog, shown again
        Load_Library()
        shown("FILTERED")
    End Sub

    Private loaned_days As Integer = -1

    ''' <summary>Category_Filter with no category ticked and the Loaned date filter ticked, from the input's days before today to today.</summary>
    Public Sub Loan_Date_Filter(days As Integer)
        loaned_days = days
        Category_Filter({})
    End Sub

    Private Sub Filter(window As Library_Asset_Filters)
        For i As Integer = 0 To window.Category.Items.Count - 1
            window.Category.SetItemChecked(i, categories.Contains(window.Category.Items(i).ToString()))
        Next
        If loaned_days >= 0 Then
            window.Loaned_Date.Checked = True
            window.Loaned_lower.Value = Today.AddDays(-loaned_days)
            window.Loaned_To.Value = Today
        End If
        window.Btn_Close.PerformClick()
    End Sub

    ''' <summary>The load dialog is answered Load; the master table's progress window works and closes itself.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Library_On_Hold_Next_Person Then window.BeginInvoke(New MethodInvoker(Sub() Next_Person(CType(window, Library_On_Hold_Next_Person)))) : Return True
        If TypeOf window Is Library_Manage_Loans Then window.BeginInvoke(New MethodInvoker(Sub() Managed(window, "Loans", {1, 2}))) : Return True
        If TypeOf window Is Library_Manage_History Then window.BeginInvoke(New MethodInvoker(Sub() Managed(window, "History", {1, 2, 3}))) : Return True
        If TypeOf window Is Library_Manage_Reserves Then window.BeginInvoke(New MethodInvoker(Sub() Managed(window, "reserved", {3, 8, 10}))) : Return True
        If TypeOf window Is Library_Search Then window.BeginInvoke(New MethodInvoker(Sub() Find(CType(window, Library_Search)))) : Return True
        If TypeOf window Is Library_Asset_Add AndAlso titles IsNot Nothing Then window.BeginInvoke(New MethodInvoker(Sub() Add(CType(window, Library_Asset_Add)))) : Return True
        If TypeOf window Is Library_Asset_Filters Then window.BeginInvoke(New MethodInvoker(Sub() Filter(CType(window, Library_Asset_Filters)))) : Return True
        If TypeOf window Is Load_Borrow_Return AndAlso categories IsNot Nothing Then
            Dim load = CType(window, Load_Borrow_Return)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Roster_Steps.Press(load.Btn_filters) ' the filters' dialog, answered by Filter
                                                     load.Btn_Load.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Load_Borrow_Return Then window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Load_Borrow_Return).Btn_Load.PerformClick))
        Return TypeOf window Is Load_Borrow_Return OrElse TypeOf window Is Build_Master_Table_Progress
    End Function
End Module
