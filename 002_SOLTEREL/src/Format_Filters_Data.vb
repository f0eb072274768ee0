''' <summary>
''' Presents two checked lists built from the same 37 labelled entries, one named withdata and one
''' named withoutdata, in which the user ticks fields to filter on. Load fills both lists once and
''' raises the shared Format_data_on flag, which Disposed lowers again. Closing through Btn_close
''' sets Format_Filter_data_Active to report whether any box in either list is ticked. Clear unticks
''' everything, and focusing one list drops the selection in the other.
''' </summary>
Public Class Format_Filters_Data
    ''' <summary>
    ''' Set to True on the first Load, which an Integer stores as -1, so a repeated Load event
    ''' returns early and the lists are not filled twice.
    ''' </summary>
    Dim loaded As Integer

    ''' <summary>
    ''' Lowers the flag that Load raised, so code reading Format_data_on sees 0 once this form is
    ''' disposed.
    ''' </summary>
    Private Sub Format_Filters_Data_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        Format_data_on = 0
    End Sub

    Private Sub Format_Filters_Data_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Every key press goes to LoadHelpKey along with this form's Tag, the same Tag the Help
        ' button passes.
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after
    ''' it, so the two calls bracket the designer setup; keep that order when editing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me) '*<CLASS>
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me) '*<CLASS>
    End Sub

    Private Sub Format_Filters_Data_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If loaded = -1 Then Exit Sub
        Format_data_on = -1
        loaded = True
        Call LoadHelp(Me)
        ' Medical is numbered 37 but sits after Potential Ministry (24), so the numbers do not
        ' follow list position.
        ListBuild(withdata, "Gender", 1)
        ListBuild(withdata, "Occupation", 2)
        ListBuild(withdata, "Title", 3)
        ListBuild(withdata, "Preferred Given Name", 4)
        ListBuild(withdata, "Middle name", 5)
        ListBuild(withdata, "Other Surname", 6)
        ListBuild(withdata, "Birth Date", 7)
        ListBuild(withdata, "School Year", 8)
        ListBuild(withdata, "Personal Mobile", 9)
        ListBuild(withdata, "Personal Email", 10)
        ListBuild(withdata, "Business Phone", 11)
        ListBuild(withdata, "Business Fax", 12)
        ListBuild(withdata, "Business Email", 13)
        ListBuild(withdata, "Financial P.I.N.", 14)
        ListBuild(withdata, "Family Phone", 15)
        ListBuild(withdata, "Family Mobile", 16)
        ListBuild(withdata, "Family Email", 17)
        ListBuild(withdata, "Family Fax", 18)
        ListBuild(withdata, "Residential Address", 19)
        ListBuild(withdata, "Postal Address", 20)
        ListBuild(withdata, "Status", 21)
        ListBuild(withdata, "Groups", 22)
        ListBuild(withdata, "Active Ministry", 23)
        ListBuild(withdata, "Potential Ministry", 24)
        ListBuild(withdata, "Medical", 37)
        ListBuild(withdata, "Relationship", 25)
        ListBuild(withdata, "Individual Dates", 26)
        ListBuild(withdata, "Flexi Fields", 27)
        ListBuild(withdata, "SMS List", 28)
        ListBuild(withdata, "Email List", 29)
        ListBuild(withdata, "Other Contact", 30)
        ListBuild(withdata, "Family Group", 31)
        ListBuild(withdata, "Family Events", 32)
        ListBuild(withdata, "Family Dates", 33)
        ListBuild(withdata, "Visitation", 34)
        ListBuild(withdata, "Family Portraits", 35)
        ListBuild(withdata, "Individual Portraits", 36)
        ' Mirrors the withdata block with the same labels, numbers and order; a new field has to
        ' be added to both blocks with the same number.
        ListBuild(withoutdata, "Gender", 1)
        ListBuild(withoutdata, "Occupation", 2)
        ListBuild(withoutdata, "Title", 3)
        ListBuild(withoutdata, "Preferred Given Name", 4)
        ListBuild(withoutdata, "Middle name", 5)
        ListBuild(withoutdata, "Other Surname", 6)
        ListBuild(withoutdata, "Birth Date", 7)
        ListBuild(withoutdata, "School Year", 8)
        ListBuild(withoutdata, "Personal Mobile", 9)
        ListBuild(withoutdata, "Personal Email", 10)
        ListBuild(withoutdata, "Business Phone", 11)
        ListBuild(withoutdata, "Business Fax", 12)
        ListBuild(withoutdata, "Business Email", 13)
        ListBuild(withoutdata, "Financial P.I.N.", 14)
        ListBuild(withoutdata, "Family Phone", 15)
        ListBuild(withoutdata, "Family Mobile", 16)
        ListBuild(withoutdata, "Family Email", 17)
        ListBuild(withoutdata, "Family Fax", 18)
        ListBuild(withoutdata, "Residential Address", 19)
        ListBuild(withoutdata, "Postal Address", 20)
        ListBuild(withoutdata, "Status", 21)
        ListBuild(withoutdata, "Groups", 22)
        ListBuild(withoutdata, "Active Ministry", 23)
        ListBuild(withoutdata, "Potential Ministry", 24)
        ListBuild(withoutdata, "Medical", 37)
        ListBuild(withoutdata, "Relationship", 25)
        ListBuild(withoutdata, "Individual Dates", 26)
        ListBuild(withoutdata, "Flexi Fields", 27)
        ListBuild(withoutdata, "SMS List", 28)
        ListBuild(withoutdata, "Email List", 29)
        ListBuild(withoutdata, "Other Contact", 30)
        ListBuild(withoutdata, "Family Group", 31)
        ListBuild(withoutdata, "Family Events", 32)
        ListBuild(withoutdata, "Family Dates", 33)
        ListBuild(withoutdata, "Visitation", 34)
        ListBuild(withoutdata, "Family Portraits", 35)
        ListBuild(withoutdata, "Individual Portraits", 36)
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_close_Click(sender As Object, e As System.EventArgs) Handles Btn_close.Click
        ' Starts at 0 and becomes -1 if either list has at least one ticked item. For example, no
        ' ticks in withdata and two in withoutdata give -1, and no ticks anywhere leave 0.
        Format_Filter_data_Active = 0
        If withdata.CheckedItems.Count > 0 Then Format_Filter_data_Active = -1
        If withoutdata.CheckedItems.Count > 0 Then Format_Filter_data_Active = -1
        Me.Close()
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As System.EventArgs) Handles btn_clear.Click
        ' Unticks each item by index in both lists, and the 0 passed converts to False. An empty
        ' list skips its loop because the upper bound is then -1.
        For current_item = 0 To withdata.Items.Count - 1
            withdata.SetItemChecked(current_item, 0)
        Next
        For current_item = 0 To withoutdata.Items.Count - 1
            withoutdata.SetItemChecked(current_item, 0)
        Next
    End Sub

    Private Sub withdata_GotFocus(sender As Object, e As System.EventArgs) Handles withdata.GotFocus
        ' Clearing the other list's selection keeps only one list showing a highlighted row; ticks
        ' in either list are left as they are.
        withoutdata.SelectedIndex = -1
    End Sub

    Private Sub withdata_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles withdata.SelectedIndexChanged
    End Sub

    Private Sub withoutdata_GotFocus(sender As Object, e As System.EventArgs) Handles withoutdata.GotFocus
        ' Same rule as withdata_GotFocus, applied the other way round.
        withdata.SelectedIndex = -1
    End Sub

    Private Sub withoutdata_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles withoutdata.SelectedIndexChanged
    End Sub


End Class
