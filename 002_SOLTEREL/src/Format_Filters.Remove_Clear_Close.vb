' Manages the filter dialog's four filter lists (Or/And, Plus/Minus): removing and resetting
' entries, validating the choices, and closing or previewing the result. In basic mode,
' Collect_Basic_Filters rebuilds List_Or_Plus from eight checked lists before Close or the
' plain-English view reads it. clear_all_filters puts the status checkboxes back to a fixed
' default set, and Test_filters_in_play counts a filter as active when the lists are non-empty or
' any checkbox differs from that same set. Shared flags such as Format_Filter_More_Active use -1
' for on and 0 for off. Double-click and Enter on the source lists all go through
' Add_Filter_Via_Mouse.
Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Delete.Click
        ' A removal needs a selection in at least one of the four lists; SelectedIndex is -1 in a
        ' list with nothing selected.
        If List_Or_Plus.SelectedIndex = -1 And List_Or_Minus.SelectedIndex = -1 And List_And_Plus.SelectedIndex = -1 And List_And_Minus.SelectedIndex = -1 Then
            MsgBox("Please select which filter that you would like to remove first", vbInformation + vbOKOnly, Pc)
            Exit Sub
        End If
        If MsgBox("Please confirm that you wish to remove the selected filter", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

        ' Each list is checked on its own, so one confirmed delete removes the selected entry from
        ' every list that has a selection, not only from the last list clicked.
        If List_Or_Plus.SelectedIndex > -1 Then List_Or_Plus.Items.Remove(List_Or_Plus.SelectedItem)
        If List_Or_Minus.SelectedIndex > -1 Then List_Or_Minus.Items.Remove(List_Or_Minus.SelectedItem)
        If List_And_Plus.SelectedIndex > -1 Then List_And_Plus.Items.Remove(List_And_Plus.SelectedItem)
        If List_And_Minus.SelectedIndex > -1 Then List_And_Minus.Items.Remove(List_And_Minus.SelectedItem)

        Test_Delete_Mode()
    End Sub

    Private Sub ToolStripButton1_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Clear.Click
        ' A full reset undoes both the advanced lists and the basic checkboxes, and the form
        ' title, and cannot be undone once confirmed.
        If MsgBox("Please confirm that you wish to reset all filters", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        clear_all_filters()
        Clear_Basic_filters()
        ' Test_Delete_Mode runs before the next line, so in basic mode the Clear button ends up
        ' enabled whatever state Test_Delete_Mode left it in.
        Test_Delete_Mode()
        If Basic_mode.Checked Then ToolStripButton1_Clear.Enabled = True
    End Sub
    Public Sub Clear_Basic_filters()
        ' Unchecks every item in the eight basic lists; an empty list gives a loop from 0 to -1,
        ' which runs zero times.
        For x = 0 To Basic_Status.Items.Count - 1
            Basic_Status.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Group.Items.Count - 1
            Basic_Group.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Active.Items.Count - 1
            Basic_Active.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Potential.Items.Count - 1
            Basic_Potential.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Family_Group.Items.Count - 1
            Basic_Family_Group.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Occupation.Items.Count - 1
            Basic_Occupation.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_SMS.Items.Count - 1
            Basic_SMS.SetItemChecked(x, False)
        Next
        For x = 0 To Basic_Email.Items.Count - 1
            Basic_Email.SetItemChecked(x, False)
        Next
    End Sub
    Public Sub clear_all_filters()


        Text = "Filters"

        ' The loaded filter's name and ID are also cleared, so the form no longer refers to any
        ' saved filter after a reset.
        complex_filtering = 0

        Current_loaded_filter_name = ""
        Current_loaded_filter_ID = 0

        List_Or_Plus.Items.Clear()
        List_Or_Minus.Items.Clear()
        List_And_Plus.Items.Clear()
        List_And_Minus.Items.Clear()

        ' These defaults (Active and Privacy on, the rest off) are exactly the state that
        ' Test_filters_in_play treats as no status filter, so both methods must change together.
        In_Active.Checked = True
        In_Privacy.Checked = True
        In_Prospect.Checked = False
        In_Archive.Checked = False
        In_Contacts.Checked = False
        In_Deceased.Checked = False

        Fam_Active.Checked = True
        Fam_Privacy.Checked = True
        Fam_Prospect.Checked = False
        Fam_Archive.Checked = False

        ' The More, Tagging and Data forms are only reset when their flag is -1; this test has to
        ' run before the flags are zeroed further down, or the sub-forms would keep their old
        ' choices.
        If Format_Filter_More_Active = -1 Then
            Format_Filters_More.Gender_option.Checked = False
            Format_Filters_More.Adult_child_option.Checked = False
            Format_Filters_More.Family_position_load.Checked = False
            Format_Filters_More.school_year_option.Checked = False
            Format_Filters_More.Alpha_lower.Text = "A"
            Format_Filters_More.Alpha_upper.Text = "Z"
            Format_Filter_More_Active = 0
            Format_Filters_More.Marital_status.Checked = False
            Format_Filters_More.Marital_option.SelectedIndex = -1
            Format_Filters_More.enable_mapping.Checked = False
            Format_Filters_More.Opt_standard.Checked = True
        End If

        If Format_Filter_Tagging_Active = -1 Then
            Format_Filter_Tagging_Active = 0

            ' Unchecks every member on the tagging form, so no tag filter survives the reset.
            For aa = 0 To Format_Filters_Tagging.Available_Members.Items.Count - 1
                Format_Filters_Tagging.Available_Members.SetItemChecked(aa, False)
            Next

        End If

        If Format_Filter_data_Active = -1 Then
            ' Both the with-data and without-data lists are emptied, so neither side of the data
            ' filter carries over.
            For aa = 0 To Format_Filters_Data.withdata.Items.Count - 1
                Format_Filters_Data.withdata.SetItemChecked(aa, False)
            Next
            For aa = 0 To Format_Filters_Data.withoutdata.Items.Count - 1
                Format_Filters_Data.withoutdata.SetItemChecked(aa, False)
            Next
        End If

        Flexi_Items.Text = ""

        ' The first option of each date, flexi and medical choice is restored as the default.
        In_Date_Choice1.Checked = True
        Flexi_Choice1.Checked = True
        Fam_Date_Choice1.Checked = True
        medical_choice1.Checked = True

        ' All sub-filter flags are zeroed here unconditionally, whether or not their forms were
        ' reset above.
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        Format_Filter_data_Active = 0
        format_Gender_active = 0
        Format_Alphabetical_active = 0
        Format_Age_Child_active = 0
        Format_School_year_active = 0
        Format_Sort_Active = 0

        Format_Marital_Status = 0
        Format_position_load = 0

        ' The toolbar icons go back to their inactive images to match the zeroed flags;
        ' Button1_Click swaps the tag icon back when tagging is active again.
        Button6.Image = My.Resources.More
        Button1.Image = My.Resources.Tag
        btn_data.Image = My.Resources.Data


    End Sub
    Function Test_filters_in_play() As Integer

        Try
            ' Format_Filter_Active starts at 0 and becomes -1 if any list has entries or any
            ' status box differs from the clear_all_filters defaults. For example, with only
            ' In_Prospect checked, In_Active and In_Privacy are off, so the flag becomes -1 and
            ' validation still passes.
            Format_Filter_Active = 0

            'test filter lists
            If List_Or_Plus.Items.Count > 0 Or List_Or_Minus.Items.Count > 0 Or List_And_Plus.Items.Count > 0 Or List_And_Minus.Items.Count > 0 Then
                Format_Filter_Active = -1
            End If

            'TEST STATUS SETTINGS
            If In_Active.Checked = False Then Format_Filter_Active = -1
            If In_Privacy.Checked = False Then Format_Filter_Active = -1
            If In_Prospect.Checked = True Then Format_Filter_Active = -1
            If In_Archive.Checked = True Then Format_Filter_Active = -1
            If In_Contacts.Checked = True Then Format_Filter_Active = -1
            If In_Deceased.Checked = True Then Format_Filter_Active = -1
            If Fam_Active.Checked = False Then Format_Filter_Active = -1
            If Fam_Privacy.Checked = False Then Format_Filter_Active = -1
            If Fam_Prospect.Checked = True Then Format_Filter_Active = -1
            If Fam_Archive.Checked = True Then Format_Filter_Active = -1

            ' Filtering needs at least one individual condition and one family condition. On
            ' failure the user is told, Format_Load_Now is reset and -1 is returned, which makes
            ' the Close handler keep the dialog open. Format_Filter_Active has already been set
            ' above by then.
            If In_Active.Checked = False And In_Privacy.Checked = False _
                And In_Prospect.Checked = False And In_Archive.Checked = False And In_Contacts.Checked = False _
                And In_Deceased.Checked = False Then
                MsgBox("Currently you do not have any 'Individual Conditions' chosen, you must have at least one to use the filters", vbInformation + vbOKOnly, Pc)
                Format_Load_Now = 0
                Return -1
            End If

            If Fam_Active.Checked = False And Fam_Privacy.Checked = False _
                And Fam_Prospect.Checked = False And Fam_Archive.Checked = False Then
                MsgBox("Currently you do not have any 'Family Conditions' chosen, you must have at least one to use the filters", vbInformation + vbOKOnly, Pc)
                Format_Load_Now = 0
                Return -1
            End If

            ' 0 means the settings are valid; on an exception the error is reported and the
            ' function falls through with its default value of 0, so callers treat it as valid.
            Test_filters_in_play = 0
        Catch ex As Exception
            Dim strmsg As String = ""
            err("Filters test filters", ex, strmsg, 0)
        End Try
    End Function
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        'TEST FOR BAISC FILTERING COMPLETION
        If Basic_platform.Visible Then
            ' In basic mode the checked boxes are turned into List_Or_Plus entries first, so the
            ' validation and whatever reads the lists later see the current basic choices.
            Collect_Basic_Filters()
        End If

        If Test_filters_in_play() = -1 Then Exit Sub
        ' Closing the dialog leaves the instance undisposed, so every choice on it survives
        ' until the next time it is shown.
        Me.Close()
    End Sub
    Public Sub Collect_Basic_Filters()

        ' List_Or_Plus is rebuilt from scratch, so any entries added to it outside basic mode are
        ' discarded. The other three lists are left as they are.
        List_Or_Plus.Items.Clear()


        ' Add_Filter, minus_Filter and listoption are never assigned here, so every ListBuild5
        ' call gets empty strings and 0 for them.
        Dim Add_Filter As String = "" 'code for adding
        Dim minus_Filter As String = "" 'code for adding
        Dim listindex As Integer
        Dim listvalue As Integer
        Dim listitem As String
        Dim listoption As Integer


        For Each item_a As Object In Basic_Status.CheckedItems
            ' For each checked item, its index is found, the value from CommonClass.ListItemD for
            ' that index and the item's display text are collected, and then listindex is reused
            ' to hold a fixed code that differs for each source list.
            listindex = Basic_Status.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Status, System.Windows.Forms.Control), listindex)
            listitem = Basic_Status.Items(listindex).ToString
            listindex = 1
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)
        Next

        ' Same pattern as Basic_Status, with code 2; all eight lists add to List_Or_Plus only.
        For Each item_a As Object In Basic_Group.CheckedItems
            listindex = Basic_Group.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Group, System.Windows.Forms.Control), listindex)
            listitem = Basic_Group.Items(listindex).ToString
            listindex = 2
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)
        Next

        ' Same pattern with code 3.
        For Each item_a As Object In Basic_Active.CheckedItems
            listindex = Basic_Active.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Active, System.Windows.Forms.Control), listindex)
            listitem = Basic_Active.Items(listindex).ToString
            listindex = 3
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

        ' Same pattern with code 4.
        For Each item_a As Object In Basic_Potential.CheckedItems
            listindex = Basic_Potential.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Potential, System.Windows.Forms.Control), listindex)
            listitem = Basic_Potential.Items(listindex).ToString
            listindex = 4
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

        ' Same pattern with code 7.
        For Each item_a As Object In Basic_Family_Group.CheckedItems
            listindex = Basic_Family_Group.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Family_Group, System.Windows.Forms.Control), listindex)
            listitem = Basic_Family_Group.Items(listindex).ToString
            listindex = 7
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

        ' Same pattern with code 9.
        For Each item_a As Object In Basic_Occupation.CheckedItems
            listindex = Basic_Occupation.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Occupation, System.Windows.Forms.Control), listindex)
            listitem = Basic_Occupation.Items(listindex).ToString
            listindex = 9
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

        ' Same pattern with code 15.
        For Each item_a As Object In Basic_SMS.CheckedItems
            listindex = Basic_SMS.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_SMS, System.Windows.Forms.Control), listindex)
            listitem = Basic_SMS.Items(listindex).ToString
            listindex = 15
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

        ' Same pattern with code 16.
        For Each item_a As Object In Basic_Email.CheckedItems
            listindex = Basic_Email.Items.IndexOf(item_a)
            listvalue = CommonClass.ListItemD(CType(Basic_Email, System.Windows.Forms.Control), listindex)
            listitem = Basic_Email.Items(listindex).ToString
            listindex = 16
            CommonClass.ListBuild5(List_Or_Plus, listitem, listindex, listvalue, listoption, minus_Filter, Add_Filter)

        Next

    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' The form's Tag is passed to LoadHelpButton to pick the help for this form.
    ''' </summary>
    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub GroupBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Click

        ' Clicking the frame around a list runs that list's own click handler, with Dummy standing
        ' in for the event arguments.
        List_Or_Plus_Click(sender, Dummy)

    End Sub

    Private Sub GroupBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Click

        List_Or_Minus_Click(sender, Dummy)

    End Sub

    Private Sub GroupBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Click

        ' GroupBox4 maps to List_And_Plus and GroupBox3 to List_And_Minus, so the frame numbers do
        ' not follow the list order.
        List_And_Plus_Click(sender, Dummy)

    End Sub

    Private Sub GroupBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Click

        List_And_Minus_Click(sender, Dummy)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The tagging form is modal, so the code below runs only after it closes and sees the
        ' Format_Filter_Tagging_Active value it left.
        Format_Filters_Tagging.ShowDialog()
        Test_Delete_Mode()
        If Format_Filter_Tagging_Active = 0 Then
            Button1.Image = My.Resources.Tag
        Else
            Button1.Image = My.Resources.Tag_active
        End If

    End Sub

    Private Sub Fm_Date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fm_Date.DoubleClick
        Add_Filter_Via_Mouse(sender, Fm_Date)
    End Sub
    Private Sub Fm_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fm_Date.KeyDown
        ' Key code 13 is Enter, so Enter on a focused list adds a filter the same way a
        ' double-click does.
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Fm_Date)
        End If
    End Sub

    Private Sub Flexi_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Flexi.DoubleClick
        Add_Filter_Via_Mouse(sender, Flexi)
    End Sub
    Private Sub Flexi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Flexi.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Flexi)
        End If
    End Sub
    Private Sub Flexi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Flexi.SelectedIndexChanged
        ' Nothing is loaded when the selection is cleared, so Flexi_Items keeps its previous
        ' contents in that case.
        If Flexi.SelectedIndex = -1 Then Exit Sub
        ' The ID is built into the query text. Str puts a leading space before a positive number,
        ' which Trim removes, so an ID of 12 gives "[flexi_ID]=12;".
        Dim flexi_ID As Integer = CommonClass.ListItemD(Flexi, -1)

        Flexi_Items.Items.Clear()
        OpenSV("SELECT * FROM [Qry_flexi_Description_list] WHERE [flexi_ID]=" + Trim(Str(flexi_ID)) + ";")
        ' MaxRowSV is used as an inclusive upper bound, so rows 0 through MaxRowSV of the query
        ' result are added to Flexi_Items.
        For x = 0 To MaxRowSV
            Flexi_Items.Items.Add(ViewSV("Flexi_Description", x))
        Next


    End Sub
    Private Sub Format_Filters_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
    End Sub

    Private Sub Format_Filters_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' load_startup_list is set back to 0 before the call, so the startup list selection runs
        ' on only one Shown event per time the flag is set to -1.
        If load_startup_list = -1 Then
            load_startup_list = 0
            Item_list_SelectedIndexChanged(sender, Dummy)
        End If

        ' Format_Load_Now is cleared on every Shown event, after any startup loading.
        Format_Load_Now = 0
    End Sub
    Private Sub Status_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Status.KeyDown
        If e.KeyCode = 13 Then
            ' Status adds filters only with Enter here; no double-click handler for it is shown.
            Add_Filter_Via_Mouse(sender, Status)
        End If
    End Sub


    Private Sub Fm_Group_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fm_Group.DoubleClick
        Add_Filter_Via_Mouse(sender, Fm_Group)
    End Sub
    Private Sub Fm_Group_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fm_Group.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Fm_Group)
        End If
    End Sub

    Private Sub Occupation_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Occupation.DoubleClick
        Add_Filter_Via_Mouse(sender, Occupation)
    End Sub
    Private Sub Occupation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Occupation.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Occupation)
        End If
    End Sub

    Private Sub Suburb_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suburb.DoubleClick
        Add_Filter_Via_Mouse(sender, Suburb)
    End Sub
    Private Sub Suburb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suburb.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Suburb)
        End If
    End Sub

    Private Sub Medical_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Medical.DoubleClick
        Add_Filter_Via_Mouse(sender, Medical)
    End Sub
    Private Sub Medical_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Medical.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Medical)
        End If
    End Sub

    Private Sub Relationship_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Relationship.DoubleClick
        Add_Filter_Via_Mouse(sender, Relationship)
    End Sub
    Private Sub Relationship_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Relationship.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Relationship)
        End If
    End Sub

    Private Sub fam_condition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam_condition.SelectedIndexChanged

    End Sub


    Private Sub Sms_list_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_list.DoubleClick
        Add_Filter_Via_Mouse(sender, Sms_list)
    End Sub
    Private Sub Sms_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Sms_list.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Sms_list)
        End If
    End Sub

    Private Sub Sms_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_list.SelectedIndexChanged

    End Sub

    Private Sub Email_list_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_list.DoubleClick
        Add_Filter_Via_Mouse(sender, Email_list)
    End Sub
    Private Sub Email_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Email_list.KeyDown
        If e.KeyCode = 13 Then
            Add_Filter_Via_Mouse(sender, Email_list)
        End If
    End Sub

    Private Sub Email_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_list.SelectedIndexChanged

    End Sub


    Private Sub ToolStripButton_English_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_English.Click
        ' pass1 is set to 1 before the plain-English dialog opens.
        pass1 = 1

        If Basic_platform.Visible Then
            ' The basic checkboxes are collected into List_Or_Plus first, so the plain-English
            ' view describes the current basic choices, just as the Close handler does.
            Collect_Basic_Filters()
        End If

        Format_Plain_English.ShowDialog()

    End Sub

End Class
