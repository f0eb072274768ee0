' Adds filter entries to a form's four result lists, Or plus, Or minus, And plus and And minus,
' and keeps the condition checkboxes and tool buttons in step with them. An add starts at an add
' button, or at a double-click or Enter on a source list, which Add_Filter_Via_Mouse sends to the
' add handler of the result list that is highlighted in aqua. The add handler checks that the
' current tab's source list has a selection. Get_Filter_Data then reads that selection into an id,
' a display text, a tab position and tag details, and appends it to the chosen list unless the
' same position and id are already there. The aqua back colour is shared state that names the
' target list, so each list click handler sets one list aqua and the other three white.
' Test_Delete_Mode runs after each change to enable or disable the Delete and Clear tool buttons.
Partial Public Class Format_Filters
    Inherits Form

    ''' <summary>
    ''' Returns -1 after showing a message when the source list for the current tab has nothing
    ''' selected, otherwise 0. Callers run it before Get_Filter_Data, because that method calls
    ''' SelectedItem.ToString on the same list and needs an item to be selected.
    ''' </summary>
    Function Check_if_selection_has_been_made() As Integer
        'if a first selection hasnt been made during new group creation, then send msgbox to inform user
        Select Case current_tab + 1
            Case 1
                If Status.SelectedIndex = -1 Then MsgBox("Please select which 'Status' that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 2
                If in_group.SelectedIndex = -1 Then MsgBox("Please select which Individual Group that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 3
                If Act_Ministry.SelectedIndex = -1 Then MsgBox("Please select which Active Ministry that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 4
                If Pot_Ministry.SelectedIndex = -1 Then MsgBox("Please select which Potential Ministry that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 5
                If In_Date.SelectedIndex = -1 Then MsgBox("Please select which Individual Date that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 6
                If Flexi.SelectedIndex = -1 Then MsgBox("Please select which flexi field that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 7
                If Fm_Group.SelectedIndex = -1 Then MsgBox("Please select which Family Group that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 8
                If Fm_Date.SelectedIndex = -1 Then MsgBox("Please select which Family Date that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 9
                If Occupation.SelectedIndex = -1 Then MsgBox("Please select which Occupation that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 10
                If Suburb.SelectedIndex = -1 Then MsgBox("Please select which Suburb that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 11
                If Medical.SelectedIndex = -1 Then MsgBox("Please select which Medical category that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 12
                If Relationship.SelectedIndex = -1 Then MsgBox("Please select which Relationship category that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 13
                If In_Condition.SelectedIndex = -1 Then MsgBox("Please select which Individual condition that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 14
                If fam_condition.SelectedIndex = -1 Then MsgBox("Please select which Family condition that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 15
                If Sms_list.SelectedIndex = -1 Then MsgBox("Please select which SMS List that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
            Case 16
                If Email_list.SelectedIndex = -1 Then MsgBox("Please select which Email List that you wish to add to a filter first", MsgBoxStyle.Information, Pc) : Return -1
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Clicking a result list makes it the aqua target that Add_Filter_Via_Mouse reads. The other
    ''' three lists are reset to white so only one is highlighted.
    ''' </summary>
    Private Sub List_Or_Plus_Click(sender As Object, e As EventArgs) Handles List_Or_Plus.Click
        List_Or_Plus.BackColor = Color.Aqua
        List_Or_Minus.BackColor = Color.White
        List_And_Plus.BackColor = Color.White
        List_And_Minus.BackColor = Color.White
    End Sub
    Private Sub List_Or_Plus_DoubleClick(sender As Object, e As EventArgs) Handles List_Or_Plus.DoubleClick
        ' A double-click removes the selected entry. With nothing selected, it instead adds the
        ' current tab's selection to this list, through its add button handler.
        If List_Or_Plus.SelectedIndex > -1 Then List_Or_Plus.Items.Remove(List_Or_Plus.SelectedItem) Else Btn_OR_Plus_Click(sender, Dummy)
    End Sub
    ''' <summary>
    ''' Clearing the selection in the other three result lists on focus leaves at most one of them
    ''' with a selected entry.
    ''' </summary>
    Private Sub List_Or_Plus_GotFocus(sender As Object, e As EventArgs) Handles List_Or_Plus.GotFocus
        List_Or_Minus.SelectedIndex = -1
        List_And_Plus.SelectedIndex = -1
        List_And_Minus.SelectedIndex = -1
    End Sub
    Private Sub List_Or_Plus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_Or_Plus.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Fills the ByRef id, desc, pos, Tag_option and Tag_Description from the current tab's source
    ''' list and option controls, then appends the entry to lst. Returns -1 when lst already holds
    ''' the same entry. Otherwise it returns 0, and that includes after an exception is reported
    ''' through Error_Control.err, because Exit Function leaves the default value. Tag_option and
    ''' Tag_Description keep the caller's values on tabs that do not set them, so callers pass 0 and
    ''' an empty string.
    ''' </summary>
    Function Get_Filter_Data(ByRef id As Integer, ByRef desc As String, ByRef pos As Integer, ByRef Tag_option As Integer, ByRef Tag_Description As String, lst As ListBox) As Integer
        'function to build description and add to dialog box listbox

        Try

            ' group_without_tagmarker holds the bare item text without the " (Active)", "
            ' (Tagged)" or bracketed flexi suffixes that desc carries. Both texts are stored in
            ' the entry.
            Dim group_without_tagmarker As String = "", Temp As String
            ' pos is always the one-based tab number, so it records which category an id came
            ' from. Equal ids taken from different tabs are therefore kept apart.
            Select Case current_tab + 1
                Case 1
                    id = CommonClass.ListItemD(Status, -1)
                    desc = Status.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 1
                Case 2
                    id = CommonClass.ListItemD(in_group, -1)
                    desc = in_group.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 2
                Case 3
                    id = CommonClass.ListItemD(Act_Ministry, -1)
                    ' The " (Active)" suffix appears only in the display text. The bare text and
                    ' pos 3 are what separate this entry from a potential ministry entry (pos 4).
                    desc = Act_Ministry.SelectedItem.ToString & " (Active)"
                    group_without_tagmarker = Act_Ministry.SelectedItem.ToString
                    pos = 3
                Case 4
                    id = CommonClass.ListItemD(Pot_Ministry, -1)
                    desc = Pot_Ministry.SelectedItem.ToString & " (Potential)"
                    group_without_tagmarker = Pot_Ministry.SelectedItem.ToString
                    pos = 4
                Case 5
                    id = CommonClass.ListItemD(In_Date, -1)
                    ' The three radio buttons set Tag_option to 1, 2 or 3. Option 1 adds no
                    ' suffix, 2 adds " (Not Tagged)" and 3 adds " (Tagged)". When none is checked,
                    ' Tag_option keeps the value the caller passed in.
                    If In_Date_Choice1.Checked = True Then Tag_option = 1
                    If In_Date_Choice2.Checked = True Then Tag_option = 2
                    If In_Date_Choice3.Checked = True Then Tag_option = 3
                    Select Case Tag_option
                        Case 1
                            desc = In_Date.SelectedItem.ToString
                            group_without_tagmarker = desc
                        Case 2
                            desc = In_Date.SelectedItem.ToString & " (Not Tagged)"
                            group_without_tagmarker = In_Date.SelectedItem.ToString
                        Case 3
                            desc = In_Date.SelectedItem.ToString & " (Tagged)"
                            group_without_tagmarker = In_Date.SelectedItem.ToString
                    End Select
                    pos = 5
                Case 6
                    id = CommonClass.ListItemD(Flexi, -1)
                    If Flexi_Choice1.Checked = True Then Tag_option = 1
                    If Flexi_Choice2.Checked = True Then Tag_option = 2
                    If Flexi_Choice3.Checked = True Then Tag_option = 3
                    ' The trimmed Flexi_Items text is stored as Tag_Description and added in
                    ' brackets after any tag suffix. For example, item Size with option 3 and text
                    ' " XL " gives desc "Size (Tagged) (XL)", Tag_Description "XL" and bare text
                    ' "Size". Blank text gives an empty Tag_Description and no bracket.
                    If Len(Trim(Flexi_Items.Text)) > 0 Then Tag_Description = Trim(Flexi_Items.Text) : Temp = " (" & Trim(Flexi_Items.Text) & ")" Else Tag_Description = "" : Temp = ""
                    Select Case Tag_option
                        Case 1
                            desc = Flexi.SelectedItem.ToString & Temp
                            group_without_tagmarker = Flexi.SelectedItem.ToString
                        Case 2
                            desc = Flexi.SelectedItem.ToString & " (Not Tagged)" & Temp
                            group_without_tagmarker = Flexi.SelectedItem.ToString
                        Case 3
                            desc = Flexi.SelectedItem.ToString & " (Tagged)" & Temp
                            group_without_tagmarker = Flexi.SelectedItem.ToString
                    End Select
                    pos = 6
                Case 7
                    id = CommonClass.ListItemD(Fm_Group, -1)
                    desc = Fm_Group.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 7
                Case 8
                    id = CommonClass.ListItemD(Fm_Date, -1)
                    ' Same 1, 2 or 3 tag choice as the individual date tab, read here from the
                    ' family date radio buttons.
                    If Fam_Date_Choice1.Checked = True Then Tag_option = 1
                    If Fam_Date_Choice2.Checked = True Then Tag_option = 2
                    If Fam_Date_Choice3.Checked = True Then Tag_option = 3
                    Select Case Tag_option
                        Case 1
                            desc = Fm_Date.SelectedItem.ToString
                            group_without_tagmarker = desc
                        Case 2
                            desc = Fm_Date.SelectedItem.ToString & " (Not Tagged)"
                            group_without_tagmarker = Fm_Date.SelectedItem.ToString
                        Case 3
                            desc = Fm_Date.SelectedItem.ToString & " (Tagged)"
                            group_without_tagmarker = Fm_Date.SelectedItem.ToString
                    End Select
                    pos = 8
                Case 9
                    id = CommonClass.ListItemD(Occupation, -1)
                    desc = Occupation.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 9
                Case 10
                    id = CommonClass.ListItemD(Suburb, -1)
                    desc = Suburb.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 10

                Case 11
                    id = CommonClass.ListItemD(Medical, -1)
                    ' On the medical tab the three options mean: any entry, " (No Notes)" or "
                    ' (With Notes)". Tagging does not apply here, but the number still goes into
                    ' Tag_option.
                    If medical_choice1.Checked = True Then Tag_option = 1
                    If medical_choice2.Checked = True Then Tag_option = 2
                    If medical_choice3.Checked = True Then Tag_option = 3
                    Select Case Tag_option
                        Case 1
                            desc = Medical.SelectedItem.ToString
                            group_without_tagmarker = desc
                        Case 2
                            desc = Medical.SelectedItem.ToString & " (No Notes)"
                            group_without_tagmarker = Medical.SelectedItem.ToString
                        Case 3
                            desc = Medical.SelectedItem.ToString & " (With Notes)"
                            group_without_tagmarker = Medical.SelectedItem.ToString
                    End Select

                    pos = 11
                Case 12
                    id = CommonClass.ListItemD(Relationship, -1)
                    desc = Relationship.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 12

                Case 13
                    id = CommonClass.ListItemD(In_Condition, -1)
                    desc = In_Condition.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 13
                Case 14
                    id = CommonClass.ListItemD(fam_condition, -1)
                    desc = fam_condition.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 14
                Case 15
                    id = CommonClass.ListItemD(Sms_list, -1)
                    desc = Sms_list.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 15
                Case 16
                    id = CommonClass.ListItemD(Email_list, -1)
                    desc = Email_list.SelectedItem.ToString
                    group_without_tagmarker = desc
                    pos = 16
            End Select

            ' The duplicate check runs only when loading_saved_filter is 0. Entries restored while
            ' a saved filter is loading are appended without it.
            If loading_saved_filter = 0 Then
                For a = 0 To lst.Items.Count - 1
                    ' An entry counts as a duplicate when, in the same list, its stored field 1
                    ' equals pos and its field 2 equals id, whatever its tag option. For example,
                    ' adding individual date id 7 as Tagged is refused if id 7 at pos 5 is already
                    ' in this list as Not Tagged. The same item can still go into another result
                    ' list.
                    If CommonClass.ListItemD5(lst, 1, a) = pos AndAlso CommonClass.ListItemD5(lst, 2, a) = id Then MsgBox("This group has already been added to the filters", MsgBoxStyle.Information, Pc) : Return -1
                Next
            End If

            ' Stores the display text with pos, id, tag option, tag description and bare text. The
            ' tool buttons are then refreshed, because the list is no longer empty.
            CommonClass.ListBuild5(lst, desc, pos, id, Tag_option, Tag_Description, group_without_tagmarker)
            Test_Delete_Mode()

        Catch ex As Exception
            Dim sm As String = ""
            Error_Control.err("Filters Get Filter Type", ex, sm, 0)
            Exit Function
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Add handler for the Or minus list. It validates the selection, builds and appends the entry,
    ''' then makes Or minus the aqua target, so later double-clicks and Enter keys on source lists
    ''' also add here. Test_Enable_Remove runs last.
    ''' </summary>
    Private Sub btn_Or_Minus_Click(sender As Object, e As EventArgs) Handles btn_Or_Minus.Click
        If Check_if_selection_has_been_made() = -1 Then Exit Sub
        Dim id As Integer, pos As Integer, Tag_option As Integer
        Tag_option = 0
        Dim Tag_Description = "", group_desc As String = ""
        Get_Filter_Data(id, group_desc, pos, Tag_option, Tag_Description, List_Or_Minus)
        ' Reuses the list's click handler to apply the highlight, rather than setting the four
        ' colours again here.
        List_Or_Minus_Click(sender, Dummy)
        Test_Enable_Remove()
    End Sub
    Private Sub List_Or_Minus_Click(sender As Object, e As EventArgs) Handles List_Or_Minus.Click
        List_Or_Plus.BackColor = Color.White
        List_Or_Minus.BackColor = Color.Aqua
        List_And_Plus.BackColor = Color.White
        List_And_Minus.BackColor = Color.White
    End Sub
    Private Sub List_Or_Minus_DoubleClick(sender As Object, e As EventArgs) Handles List_Or_Minus.DoubleClick
        ' Same rule as the Or plus list: remove the selected entry, or add to this list when
        ' nothing is selected.
        If List_Or_Minus.SelectedIndex > -1 Then List_Or_Minus.Items.Remove(List_Or_Minus.SelectedItem) Else btn_Or_Minus_Click(sender, Dummy)
    End Sub
    Private Sub List_Or_Minus_GotFocus(sender As Object, e As EventArgs) Handles List_Or_Minus.GotFocus
        List_Or_Plus.SelectedIndex = -1
        List_And_Plus.SelectedIndex = -1
        List_And_Minus.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Makes And plus the aqua target for double-click and Enter adds.
    ''' </summary>
    Private Sub List_And_Plus_Click(sender As Object, e As EventArgs) Handles List_And_Plus.Click
        List_Or_Plus.BackColor = Color.White
        List_Or_Minus.BackColor = Color.White
        List_And_Plus.BackColor = Color.Aqua
        List_And_Minus.BackColor = Color.White
    End Sub
    Private Sub List_And_Plus_DoubleClick(sender As Object, e As EventArgs) Handles List_And_Plus.DoubleClick
        ' Removes the selected And plus entry, or adds the current tab's selection here when
        ' nothing is selected.
        If List_And_Plus.SelectedIndex > -1 Then List_And_Plus.Items.Remove(List_And_Plus.SelectedItem) Else Btn_And_Plus_Click(sender, Dummy)
    End Sub
    ''' <summary>
    ''' Keeps the selection confined to the And plus list while it has focus.
    ''' </summary>
    Private Sub List_And_Plus_GotFocus(sender As Object, e As EventArgs) Handles List_And_Plus.GotFocus
        List_Or_Plus.SelectedIndex = -1
        List_Or_Minus.SelectedIndex = -1
        List_And_Minus.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Makes And minus the aqua target for double-click and Enter adds.
    ''' </summary>
    Private Sub List_And_Minus_Click(sender As Object, e As EventArgs) Handles List_And_Minus.Click
        List_Or_Plus.BackColor = Color.White
        List_Or_Minus.BackColor = Color.White
        List_And_Plus.BackColor = Color.White
        List_And_Minus.BackColor = Color.Aqua
    End Sub
    Private Sub List_And_Minus_DoubleClick(sender As Object, e As EventArgs) Handles List_And_Minus.DoubleClick
        ' Removes the selected And minus entry, or adds the current tab's selection here when
        ' nothing is selected.
        If List_And_Minus.SelectedIndex > -1 Then List_And_Minus.Items.Remove(List_And_Minus.SelectedItem) Else Btn_And_Minus_Click(sender, Dummy)
    End Sub
    Private Sub List_And_Minus_GotFocus(sender As Object, e As EventArgs) Handles List_And_Minus.GotFocus
        List_Or_Plus.SelectedIndex = -1
        List_Or_Minus.SelectedIndex = -1
        List_And_Plus.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Enables Delete and Clear when any of the four result lists has entries, and disables both
    ''' when all four are empty. The two checks after this block can only switch Clear on, so they
    ''' must stay after it, or the empty-list branch would turn Clear back off.
    ''' </summary>
    Private Sub Test_Delete_Mode()
        If List_Or_Plus.Items.Count = 0 And List_Or_Minus.Items.Count = 0 And List_And_Plus.Items.Count = 0 And List_And_Minus.Items.Count = 0 Then
            ToolStripButton_Delete.Enabled = False
            ToolStripButton1_Clear.Enabled = False
        Else
            ToolStripButton_Delete.Enabled = True
            ToolStripButton1_Clear.Enabled = True
        End If

        ' Clear is also enabled when the data, tagging or more flag equals -1. It is enabled too
        ' when any individual checkbox differs from this state: Active and Privacy checked, with
        ' Prospect, Archive, Contacts and Deceased unchecked.
        If Startup_Shutdown.Format_Filter_data_Active = -1 Or Startup_Shutdown.Format_Filter_Tagging_Active = -1 Or Startup_Shutdown.Format_Filter_More_Active = -1 Or In_Active.Checked = False Or In_Privacy.Checked = False Or In_Prospect.Checked = True Or In_Archive.Checked = True Or In_Contacts.Checked = True Or In_Deceased.Checked = True Then ToolStripButton1_Clear.Enabled = True
        ' The same comparison for families: Clear is enabled unless Active and Privacy are checked
        ' and Prospect and Archive are unchecked.
        If Fam_Active.Checked = False Or Fam_Privacy.Checked = False Or Fam_Prospect.Checked = True Or Fam_Archive.Checked = True Then ToolStripButton1_Clear.Enabled = True

    End Sub
    ''' <summary>
    ''' And plus add handler. It follows the same check, build, highlight and Test_Enable_Remove
    ''' sequence as the Or minus handler.
    ''' </summary>
    Private Sub Btn_And_Plus_Click(sender As Object, e As EventArgs) Handles Btn_And_Plus.Click
        If Check_if_selection_has_been_made() = -1 Then Exit Sub
        Dim id As Integer, pos As Integer, Tag_option As Integer
        Tag_option = 0
        Dim Tag_Description = "", group_desc As String = ""
        Get_Filter_Data(id, group_desc, pos, Tag_option, Tag_Description, List_And_Plus)
        List_And_Plus_Click(sender, Dummy)
        Test_Enable_Remove()
    End Sub

    ''' <summary>
    ''' And minus add handler, with the same sequence. Afterwards And minus becomes the aqua target.
    ''' </summary>
    Private Sub Btn_And_Minus_Click(sender As Object, e As EventArgs) Handles Btn_And_Minus.Click
        If Check_if_selection_has_been_made() = -1 Then Exit Sub
        Dim id As Integer, pos As Integer, Tag_option As Integer
        Tag_option = 0
        Dim Tag_Description = "", group_desc As String = ""
        Get_Filter_Data(id, group_desc, pos, Tag_option, Tag_Description, List_And_Minus)
        List_And_Minus_Click(sender, Dummy)
        Test_Enable_Remove()
    End Sub
    ''' <summary>
    ''' Double-clicking a status item adds it to whichever result list is highlighted.
    ''' </summary>
    Private Sub Status_DoubleClick(sender As Object, e As EventArgs) Handles Status.DoubleClick
        Add_Filter_Via_Mouse(sender, Status)
    End Sub

    ''' <summary>
    ''' Sends a double-click or Enter on a source list to the add handler of the aqua result list.
    ''' lst is used only for the selection check; the add handlers then read the source list of the
    ''' current tab. When no result list is aqua, nothing is added.
    ''' </summary>
    Sub Add_Filter_Via_Mouse(sender As Object, lst As ListBox)

        If lst.SelectedIndex = -1 Then MsgBox("Please select which item that you wish to add to the filter", MsgBoxStyle.Information, Pc) : Exit Sub
        'simulate a click on the add button of the highlighted filter list
        If List_Or_Plus.BackColor = Color.Aqua Then Btn_OR_Plus_Click(sender, Dummy)
        ' These are separate If statements, not an ElseIf chain. After the list click handlers
        ' have set the colours, only one list is aqua, so only one of the four adds runs.
        If List_Or_Minus.BackColor = Color.Aqua Then btn_Or_Minus_Click(sender, Dummy)
        If List_And_Plus.BackColor = Color.Aqua Then Btn_And_Plus_Click(sender, Dummy)
        If List_And_Minus.BackColor = Color.Aqua Then Btn_And_Minus_Click(sender, Dummy)

    End Sub

    ''' <summary>
    ''' Checking the box adds "Active People" with code 1 to In_Condition. Unchecking it passes the
    ''' same code to F_Pre_Other_Conditions.Clear_Individual_Options. Each of the six individual
    ''' checkboxes pairs its add and its clear through one code, 1 to 6, so a code must change in
    ''' both calls together. Test_Delete_Mode follows because the checkbox state feeds the Clear
    ''' rule.
    ''' </summary>
    Private Sub In_Active_CheckedChanged(sender As Object, e As EventArgs) Handles In_Active.CheckedChanged
        If In_Active.Checked = True Then CommonClass.ListBuild(In_Condition, "Active People", 1) Else F_Pre_Other_Conditions.Clear_Individual_Options(1)
        Test_Delete_Mode()
    End Sub
    Private Sub In_Privacy_CheckedChanged(sender As Object, e As EventArgs) Handles In_Privacy.CheckedChanged
        ' Privacy uses code 2 for both adding and clearing.
        If In_Privacy.Checked = True Then CommonClass.ListBuild(In_Condition, "Privacy Request", 2) Else F_Pre_Other_Conditions.Clear_Individual_Options(2)
        Test_Delete_Mode()
    End Sub
    Private Sub In_Prospect_CheckedChanged(sender As Object, e As EventArgs) Handles In_Prospect.CheckedChanged
        If In_Prospect.Checked = True Then CommonClass.ListBuild(In_Condition, "Prospect People", 3) Else F_Pre_Other_Conditions.Clear_Individual_Options(3)
        Test_Delete_Mode()
    End Sub
    Private Sub In_Archive_CheckedChanged(sender As Object, e As EventArgs) Handles In_Archive.CheckedChanged
        If In_Archive.Checked = True Then CommonClass.ListBuild(In_Condition, "Archived People", 4) Else F_Pre_Other_Conditions.Clear_Individual_Options(4)
        Test_Delete_Mode()
    End Sub
    Private Sub In_Contacts_CheckedChanged(sender As Object, e As EventArgs) Handles In_Contacts.CheckedChanged
        If In_Contacts.Checked = True Then CommonClass.ListBuild(In_Condition, "Contacts", 5) Else F_Pre_Other_Conditions.Clear_Individual_Options(5)
        Test_Delete_Mode()
    End Sub
    Private Sub In_Deceased_CheckedChanged(sender As Object, e As EventArgs) Handles In_Deceased.CheckedChanged
        ' Deceased uses code 6, the highest individual condition code.
        If In_Deceased.Checked = True Then CommonClass.ListBuild(In_Condition, "Deceased", 6) Else F_Pre_Other_Conditions.Clear_Individual_Options(6)
        Test_Delete_Mode()
    End Sub
    ''' <summary>
    ''' Shows the more-options dialog modally. The lines after it run only once the dialog closes,
    ''' so Clear and the button image reflect whatever was set in it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'more button on individuals
        Format_Filters_More.ShowDialog()
        Test_Delete_Mode()
        ' Any flag value other than 0, such as -1, shows the active image. That is the same -1
        ' that Test_Delete_Mode treats as a reason to enable Clear.
        If Startup_Shutdown.Format_Filter_More_Active = 0 Then Button6.Image = My.Resources.More Else Button6.Image = My.Resources.More_active
    End Sub

    Private Sub In_Condition_DoubleClick(sender As Object, e As EventArgs) Handles In_Condition.DoubleClick
        Add_Filter_Via_Mouse(sender, In_Condition)
    End Sub

    ''' <summary>
    ''' Pressing Enter on the condition list works like a double-click and adds the selected
    ''' condition.
    ''' </summary>
    Private Sub In_Condition_KeyDown(sender As Object, e As KeyEventArgs) Handles In_Condition.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, In_Condition)

        End If
    End Sub

    ''' <summary>
    ''' Family condition codes are Active 1, Privacy 2, Prospect 3 and Archive 4. Each code is used
    ''' both to add to fam_condition and in Clear_Family_Options.
    ''' </summary>
    Private Sub Fam_Active_CheckedChanged(sender As Object, e As EventArgs) Handles Fam_Active.CheckedChanged
        If Fam_Active.Checked = True Then CommonClass.ListBuild(fam_condition, "Active Families", 1) Else F_Pre_Other_Conditions.Clear_Family_Options(1)
        Test_Delete_Mode()
    End Sub

    ''' <summary>
    ''' Archive uses code 4 even though its handler comes before Privacy and Prospect. The code, not
    ''' the order of the handlers, pairs the add with the clear.
    ''' </summary>
    Private Sub Fam_Archive_CheckedChanged(sender As Object, e As EventArgs) Handles Fam_Archive.CheckedChanged
        If Fam_Archive.Checked = True Then CommonClass.ListBuild(fam_condition, "Archived Families", 4) Else F_Pre_Other_Conditions.Clear_Family_Options(4)
        Test_Delete_Mode()
    End Sub

    Private Sub Fam_Privacy_CheckedChanged(sender As Object, e As EventArgs) Handles Fam_Privacy.CheckedChanged
        If Fam_Privacy.Checked = True Then CommonClass.ListBuild(fam_condition, "Privacy Request Families", 2) Else F_Pre_Other_Conditions.Clear_Family_Options(2)
        Test_Delete_Mode()
    End Sub

    Private Sub Fam_Prospect_CheckedChanged(sender As Object, e As EventArgs) Handles Fam_Prospect.CheckedChanged
        If Fam_Prospect.Checked = True Then CommonClass.ListBuild(fam_condition, "Prospect Families", 3) Else F_Pre_Other_Conditions.Clear_Family_Options(3)
        Test_Delete_Mode()
    End Sub

    ''' <summary>
    ''' Double-clicking a family condition adds it to the highlighted result list.
    ''' </summary>
    Private Sub fam_condition_DoubleClick(sender As Object, e As EventArgs) Handles fam_condition.DoubleClick
        Add_Filter_Via_Mouse(sender, fam_condition)
    End Sub

    Private Sub fam_condition_KeyDown(sender As Object, e As KeyEventArgs) Handles fam_condition.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, fam_condition)

        End If
    End Sub

    ''' <summary>
    ''' Double-click or Enter on the individual group list adds the selected group to the
    ''' highlighted result list.
    ''' </summary>
    Private Sub in_group_DoubleClick1(sender As Object, e As EventArgs) Handles in_group.DoubleClick
        Add_Filter_Via_Mouse(sender, in_group)
    End Sub

    Private Sub in_group_KeyDown(sender As Object, e As KeyEventArgs) Handles in_group.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, in_group)

        End If
    End Sub

    ''' <summary>
    ''' Double-click or Enter on the active ministry list adds it. Get_Filter_Data gives the entry
    ''' the " (Active)" suffix.
    ''' </summary>
    Private Sub Act_Ministry_DoubleClick1(sender As Object, e As EventArgs) Handles Act_Ministry.DoubleClick
        Add_Filter_Via_Mouse(sender, Act_Ministry)
    End Sub

    Private Sub Act_Ministry_KeyDown(sender As Object, e As KeyEventArgs) Handles Act_Ministry.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, Act_Ministry)

        End If
    End Sub

    ''' <summary>
    ''' Double-click or Enter on the potential ministry list adds it with the " (Potential)" suffix.
    ''' </summary>
    Private Sub Pot_Ministry_DoubleClick1(sender As Object, e As EventArgs) Handles Pot_Ministry.DoubleClick
        Add_Filter_Via_Mouse(sender, Pot_Ministry)
    End Sub

    Private Sub Pot_Ministry_KeyDown(sender As Object, e As KeyEventArgs) Handles Pot_Ministry.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, Pot_Ministry)

        End If
    End Sub

    ''' <summary>
    ''' Double-click or Enter on the individual date list adds it. The tag suffix comes from the
    ''' individual date radio buttons at that moment.
    ''' </summary>
    Private Sub In_Date_DoubleClick1(sender As Object, e As EventArgs) Handles In_Date.DoubleClick
        Add_Filter_Via_Mouse(sender, In_Date)
    End Sub

    Private Sub In_Date_KeyDown(sender As Object, e As KeyEventArgs) Handles In_Date.KeyDown
        If e.KeyCode = Keys.Enter Then
            Add_Filter_Via_Mouse(sender, In_Date)

        End If
    End Sub

End Class
