' Restores a saved filter into this form and its two helper forms, and also runs the
' basic/advanced mode switch, the list-clearing buttons and the help buttons. Retrieval is driven
' by module-level values: the load dialog leaves pass1, pass2 and PassA behind, and each OpenSV
' query replaces the rows that MaxRowSV and ViewSV expose, so every read must follow its own
' query. The header table sets the checkboxes and the Format_Filters_More options. The records
' table then feeds load_Filter_test, which locates each saved item with Test_Group and copies it
' into one of the four Or/And lists. The data table ticks items on Format_Filters_Data, and the
' toolbar images end up reflecting the active flags.
Imports System.IO

Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads three tables for the chosen Record_id in a fixed order: the header row, the per-item
    ''' rows, then the data rows. Each OpenSV call discards the previous result, so the ViewSV reads
    ''' in a section are only valid until the next query.
    ''' </summary>
    Private Sub ToolStripButton_Retrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Retrieve.Click
        ' retrieve a fixed filter
        Dim p As Integer
        Dim id As Integer
        Dim pos As Integer
        Dim bx As Integer
        Dim item As Integer
        Dim tg As Integer
        Dim tg_desc As String
        Dim tg_temp As String
        Dim pos_holder As Integer
        Try
            ' pass1 is set to 1 before the dialog opens, and a value still equal to 1 afterwards
            ' is read as "nothing chosen". The dialog must change it for loading to continue.
            pass1 = 1
            Format_Load_File.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Current_loaded_filter_ID = pass2
            Me.Text = "Filters (Loaded Filter = " & PassA & ")"
            ' pass2 is concatenated into the SQL as the record id, so it has to hold a number for
            ' the WHERE clause to parse.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_fusion_More_Filters] WHERE [Record_id] =" & pass2 & ";")

            ' MaxRowSV is the highest row index, so -1 means no row matched. In that case nothing
            ' has been cleared yet and the current filter stays as it was.
            If MaxRowSV = -1 Then MsgBox("Unable to load this filter", MsgBoxStyle.Information, pc) : Exit Sub

            ' Clearing happens only after the record is known to exist, so every following
            ' assignment starts from empty controls.
            clear_all_filters()
            Current_loaded_filter_name = PassA
            ' All header values come from row 0, the single matching row. Each checkbox takes the
            ' stored value directly.
            In_Active.Checked = ViewSV("In_Active", 0)
            In_Privacy.Checked = ViewSV("In_privacy", 0)
            In_Prospect.Checked = ViewSV("In_prospect", 0)
            In_Archive.Checked = ViewSV("In_archived", 0)
            In_Contacts.Checked = ViewSV("In_Contacts", 0)
            In_Deceased.Checked = ViewSV("In_deceased", 0)

            Fam_Active.Checked = ViewSV("Fm_Active", 0)
            Fam_Privacy.Checked = ViewSV("Fm_Privacy", 0)
            Fam_Prospect.Checked = ViewSV("FM_prospect", 0)
            Fam_Archive.Checked = ViewSV("FM_archived", 0)

            'in more record --------------------------------------------------------------------
            'complex filtering
            p = ViewSV("complex_filtering", 0)
            ' A stored 0 selects standard filtering; any other value, including -1, selects
            ' complex filtering.
            If p = 0 Then
                Format_Filters_More.Opt_standard.Checked = True
            Else
                Format_Filters_More.opt_complex.Checked = True
            End If

            ' Gender option
            p = ViewSV("More_Gender", 0)
            ' Each optional More filter follows the same rule. A stored -1 means off. Any other
            ' value turns on both its own flag and Format_Filter_More_Active, using -1 as True.
            ' The number then picks the radio button; for example, a stored 2 checks Gender_Male.
            format_Gender_active = 0
            If p = -1 Then
                Format_Filters_More.Gender_option.Checked = False
            Else
                ' Format_Filter_More_Active is only ever set to -1 in this method and is never
                ' cleared here. It later decides which image Button6 shows.
                Format_Filter_More_Active = -1
                Format_Filters_More.Gender_option.Checked = True
                format_Gender_active = -1 ' indicates filter is active
                If p = 1 Then Format_Filters_More.Gender_UnKnown.Checked = True
                If p = 2 Then Format_Filters_More.Gender_Male.Checked = True
                If p = 3 Then Format_Filters_More.Gender_Female.Checked = True
            End If
            ' Adult Vs Child option
            Format_Age_Child_active = 0
            p = ViewSV("More_adult_child", 0)
            If p = -1 Then
                Format_Filters_More.Adult_child_option.Checked = False
            Else
                Format_Filter_More_Active = -1
                Format_Filters_More.Adult_child_option.Checked = True
                Format_Age_Child_active = -1 ' indicates filter is active
                If p = 1 Then
                    Format_Filters_More.Adult_Find.Checked = True
                End If
                If p = 2 Then
                    Format_Filters_More.child_Find.Checked = True
                End If
            End If
            ' The adult age limit is restored whether or not the adult/child option is on.
            Format_Filters_More.Adult_Age_Begins_at.Value = ViewSV("More_Age", 0)
            ' Family position
            p = ViewSV("More_family_position", 0)
            Format_position_load = 0
            If p = -1 Then
                Format_Filters_More.Family_position_load.Checked = False
            Else
                Format_Filter_More_Active = -1
                Format_position_load = -1 ' indicates filter is active
                Format_Filters_More.Family_position_load.Checked = True
                If p = 1 Then Format_Filters_More.Load_adults.Checked = True
                If p = 2 Then Format_Filters_More.Load_children.Checked = True
                If p = 3 Then Format_Filters_More.Load_Only_Adults.Checked = True
                If p = 4 Then Format_Filters_More.Load_only_children.Checked = True
                If p = 5 Then Format_Filters_More.Both_Adults.Checked = True
                If p = 6 Then Format_Filters_More.Load_Adult_child_Passes_Through.Checked = True
                If p = 7 Then Format_Filters_More.Load_Child_Adult_Passes_Through.Checked = True
            End If
            ' School filter
            Format_Filters_More.school_year_option.Checked = ViewSV("More_school_enabled", 0)
            Format_School_year_active = 0
            If Format_Filters_More.school_year_option.Checked = True Then
                Format_Filter_More_Active = -1
                Format_School_year_active = -1
            End If
            Format_Filters_More.school_from.Text = ViewSV("More_school_lower", 0)
            Format_Filters_More.school_to.Text = ViewSV("More_school_upper", 0)
            ' first name 
            Format_Filters_More.Alpha_lower.Text = ViewSV("More_alpha_lower", 0)
            Format_Filters_More.Alpha_upper.Text = ViewSV("More_alpha_upper", 0)
            ' opton on 
            If Format_Filters_More.alpha_lower.Text > "A" Then Format_position_load = -1 : Format_Filter_More_Active = -1
            If Format_Filters_More.alpha_upper.Text < "Z" Then Format_position_load = -1 : Format_Filter_More_Active = -1
            ' Mapping
            p = ViewSV("More_Mapping", 0)
            Format_mapping = 0
            ' Mapping is coded as 1 for on, not -1 for off. Its two sub-options are read only when
            ' mapping is on, and each has its own text fields that are filled only when its flag
            ' is 1.
            If p = 1 Then
                Format_Filter_More_Active = -1
                Format_Filters_More.enable_mapping.Checked = True
                Format_mapping = -1
                p = ViewSV("More_Find_on_map", 0)
                If p = 1 Then
                    Format_Filters_More.Find_on_map.Checked = True
                    Format_Filters_More.find_map.Text = ViewSV("More_find_map", 0)
                    Format_Filters_More.find_map_co1.Text = ViewSV("More_find_map_co1", 0)
                    Format_Filters_More.Find_map_co2.Text = ViewSV("More_Find_map_co2", 0)
                End If
                p = ViewSV("More_find_on_distance", 0)
                If p = 1 Then
                    Format_Filters_More.Find_on_distance.Checked = True
                    Format_Filters_More.Find_distance_Map.Text = ViewSV("More_Find_distance_Map", 0)
                    Format_Filters_More.Find_distance_Ref.Text = ViewSV("More_Find_distance_Ref", 0)
                    Format_Filters_More.find_distance_km_from.Text = ViewSV("More_find_distance_km_from", 0)
                    Format_Filters_More.Find_distance_km_to.Text = ViewSV("More_Find_distance_km_to", 0)
                    p = ViewSV("More_Add_distance", 0)
                    If p = 1 Then Format_Filters_More.Add_distance.Checked = True
                End If
            End If
            ' martial filter
            Format_Filters_More.Marital_status.Checked = ViewSV("Matital_Filter", 0)
            Format_Marital_Status = 0
            If Format_Filters_More.Marital_status.Checked = True Then
                ' The form is shown and hidden so that it is created and its Load event has fired
                ' before Single_age and Marital_option are written. An out-of-range Marital_Option
                ' index throws, and the Catch block below handles it.
                Format_Filters_More.Show()
                Application.DoEvents()
                Format_Filters_More.Hide()
                Application.DoEvents()
                Format_Filters_More.Single_age.Value = ViewSV("Marital_Adult_Age", 0)
                Format_Filters_More.Marital_option.SelectedIndex = ViewSV("Marital_Option", 0)
                Format_Filter_More_Active = -1
                Format_Marital_Status = -1
            End If
            '----------------------------------------------------------------------------------------------------------
            List_Or_Plus.Items.Clear()
            List_Or_Minus.Items.Clear()
            List_And_Plus.Items.Clear()
            List_And_Minus.Items.Clear()
            ' loading_saved_filter stays at -1 for the whole item loop and is reset to 0 right
            ' after it. current_tab is saved here and restored after the loop.
            loading_saved_filter = -1
            pos_holder = current_tab
            '--------------------------------------------------------------------------------------

            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_fusion_records] WHERE [Record_id] =" & pass2 & ";")
            ' The loop runs once for each saved item row; with MaxRowSV at -1 it does not run at
            ' all. Filter_pos selects the source list, Filter_id the item in it, Filter_box the
            ' target list, and Tag_option with Tag_description the radio choice and flexi text.
            For p1 = 0 To MaxRowSV

                bx = ViewSV("Filter_box", p1)
                id = ViewSV("Filter_id", p1)
                pos = ViewSV("Filter_pos", p1)
                tg = ViewSV("Tag_option", p1)
                tg_desc = ViewSV("Tag_description", p1)

                ' Filter_pos counts from 1 and the tab index from 0. For example, pos 3
                ' (Act_Ministry) sets current_tab to 2 while that item is loaded.
                current_tab = pos - 1

                ' The return value is ignored. A saved id that no longer exists in its source list
                ' is skipped without any message.
                load_Filter_test(pos, id, bx, tg, tg_desc)
            Next
            current_tab = pos_holder
            loading_saved_filter = 0
            Flexi_Items.Text = ""
            In_Date_Choice1.Checked = True
            Flexi_Choice1.Checked = True
            Fam_Date_Choice1.Checked = True
            medical_choice1.Checked = True
            ' ----------------------------------------------------------------------------------- Data Filters
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_fusion_Data] WHERE [Record_id] =" & pass2 & ";")
            If MaxRowSV > -1 Then
                Format_Filters_Data.Show()
                Application.DoEvents()
                Format_Filters_Data.Hide()
                Application.DoEvents()

                ' The flag is raised whenever at least one data row exists, even if none of the
                ' saved items match a list entry.
                Format_Filter_data_Active = -1 ' flag to indicate filter data is active
                For p1 = 0 To MaxRowSV
                    ' A typ of 1 goes to the "with data" list; every other typ value goes to the
                    ' "without data" list.
                    If ViewSV("typ", p1) = 1 Then
                        item = ViewSV("d_item", p1)
                        For p2 = 0 To Format_Filters_Data.withdata.Items.Count - 1
                            ' Items are matched by the value that CommonClass.ListItemD returns
                            ' rather than by position. Only the first match is ticked, and an item
                            ' with no match ticks nothing.
                            If item = CommonClass.ListItemD(Format_Filters_Data.withdata, p2) Then
                                Format_Filters_Data.withdata.SetItemChecked(p2, True)
                                Exit For
                            End If
                        Next
                    Else
                        item = ViewSV("d_item", p1)
                        For p2 = 0 To Format_Filters_Data.withoutdata.Items.Count - 1
                            If item = CommonClass.ListItemD(Format_Filters_Data.withoutdata, p2) Then
                                Format_Filters_Data.withoutdata.SetItemChecked(p2, True)
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
            ' Both toolbar images are chosen from the flags as they stand now, so they show
            ' whatever this load and any earlier state left set.
            If Format_Filter_data_Active = 0 Then
                btn_data.Image = My.Resources.Data
            Else
                btn_data.Image = My.Resources.Data_active
            End If
            If Format_Filter_More_Active = 0 Then
                Button6.Image = My.Resources.More
            Else
                Button6.Image = My.Resources.More_active
            End If

            MsgBox("Filter '" & Current_loaded_filter_name & "' has been loaded", MsgBoxStyle.Information, pc)
        Catch ex As Exception
            ' Any exception from the queries, a bad stored value or a control write lands here. It
            ' is passed to Error_Control.err with an empty string, and the steps already done are
            ' not undone.
            tg_temp = ""
            Call Error_Control.err("Filters Retrieve", ex, tg_temp, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object holding True or False, and the caller
    ''' compares that to True. It scans lst for the entry whose ListItemD equals id and stops at the
    ''' first match.
    ''' </summary>
    Private Function Test_Group(ByVal lst As ListBox, ByVal id As Integer, ByVal bx As Integer, ByVal pos As Integer, ByVal tg As Integer, ByVal tg_desc As String)
        Dim desc As String
        Dim desc1 As String
        Dim Value_Member As Integer
        Dim future As Integer
        desc = ""
        desc1 = ""
        Value_Member = 0
        For p2 = 0 To lst.Items.Count - 1
            If CommonClass.ListItemD(lst, p2) = id Then
                ' The list's selection is saved, moved to the matched entry so Get_Filter_Data
                ' works on it, and restored afterwards, so the visible selection is the same
                ' before and after.
                future = lst.SelectedIndex
                lst.SelectedIndex() = p2
                ' id is set to -1 here, before it is handed to Get_Filter_Data, so that call never
                ' receives the saved id.
                id = -1
                ' Only positions 5, 6, 8 and 11 have radio choices; a tg of 1 to 3 picks the
                ' matching one and any other tg changes nothing. Position 6 also restores the
                ' flexi text. Every other position just moves on to the box step.
                Select Case pos
                    Case 5 '         In_Date As Date    =    0
                        If tg = 1 Then In_Date_Choice1.Checked = True
                        If tg = 2 Then In_Date_Choice2.Checked = True
                        If tg = 3 Then In_Date_Choice3.Checked = True
                    Case 6 '        Flexi             =    0  
                        If tg = 1 Then Flexi_Choice1.Checked = True
                        If tg = 2 Then Flexi_Choice2.Checked = True
                        If tg = 3 Then Flexi_Choice3.Checked = True
                        Flexi_Items.Text = tg_desc
                    Case 8 '          Fam_Date           =    0
                        If tg = 1 Then Fam_Date_Choice1.Checked = True
                        If tg = 2 Then Fam_Date_Choice2.Checked = True
                        If tg = 3 Then Fam_Date_Choice3.Checked = True
                        Exit Select
                    Case 11 '       X_medical          =    0
                        If tg = 1 Then medical_choice1.Checked = True
                        If tg = 2 Then medical_choice2.Checked = True
                        If tg = 3 Then medical_choice3.Checked = True
                    Case 1, 2, 3, 4, 12, 13, 14, 15, 16
                End Select

                ' The saved box number 1 to 4 picks the target list: Or plus, Or minus, And plus
                ' or And minus. Any other value adds nothing, but the function still returns True.
                Select Case bx
                    Case 1
                        Call Get_Filter_Data(id, desc, pos, Value_Member, desc1, List_Or_Plus)
                    Case 2
                        Call Get_Filter_Data(id, desc, pos, Value_Member, desc1, List_Or_Minus)
                    Case 3
                        Call Get_Filter_Data(id, desc, pos, Value_Member, desc1, List_And_Plus)
                    Case 4
                        Call Get_Filter_Data(id, desc, pos, Value_Member, desc1, List_And_Minus)
                End Select
                lst.SelectedIndex = future
                Return True
            End If
        Next
        ' Reached when no entry carries the id, including when the list is empty.
        Return False
    End Function


    ''' <summary>
    ''' Maps each saved position from 1 to 16 to its source list and returns -1 when Test_Group
    ''' finds the id there. It returns 0 when the id is not found or when pos is outside 1 to 16.
    ''' </summary>
    Private Function load_Filter_test(ByVal pos As Integer, ByVal id As Integer, ByVal bx As Integer, ByVal tg As Integer, ByVal tg_desc As String) As Integer
        Select Case pos
            Case 1 '           Status       =    0
                If Test_Group(Status, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 2 '        in_group      =    0
                If Test_Group(in_group, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 3 '           Act_Ministry      =    0
                If Test_Group(Act_Ministry, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 4 '        Pot_Ministry  =    0 
                If Test_Group(Pot_Ministry, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 5 '           In_Date As Date    =    0
                If Test_Group(In_Date, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 6 '        Flexi             =    0  
                If Test_Group(Flexi, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 7 '           Fm_Group           =    0
                If Test_Group(Fm_Group, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 8 '          Fam_Date           =    0
                If Test_Group(Fm_Date, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 9 '          Occupation        =    0
                If Test_Group(Occupation, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 10 '          Suburb            =    0
                If Test_Group(Suburb, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 11 '       X_medical          =    0
                If Test_Group(Medical, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 12 '       Relationship           =    0 For the future still
                If Test_Group(Relationship, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 13 '        In_Condition            =    0
                If Test_Group(In_Condition, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 14 '       fam_condition             =    0
                If Test_Group(fam_condition, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 15 '        Sms_list            =    0  Future
                If Test_Group(Sms_list, id, bx, pos, tg, tg_desc) = True Then Return -1
            Case 16 '        Email_list            =    0  Future
                If Test_Group(Email_list, id, bx, pos, tg, tg_desc) = True Then Return -1
        End Select

        Return 0

    End Function

    Private Sub ToolStripButton_Load_now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load_now.Click
        ' The flag is set before the close handler runs, so that handler sees it. Dummy stands in
        ' for the event arguments.
        Format_Load_Now = -1
        ToolStripButton_Close_Click(sender, Dummy)
    End Sub

    Private Sub btn_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_data.Click
        Format_Filters_Data.ShowDialog()
        ' Runs after the modal dialog closes; the image then follows the data flag as the dialog
        ' left it.
        Test_Delete_Mode()
        If Format_Filter_data_Active = 0 Then
            btn_data.Image = My.Resources.Data
        Else
            btn_data.Image = My.Resources.Data_active
        End If
    End Sub

    Private Sub TabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged

    End Sub

    Private Sub Filter_Help1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Help1.Click
        Help_Setup.LoadHelpButton("153")
    End Sub

    Private Sub Filter_Help2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Help2.Click
        Help_Setup.LoadHelpButton("154")
    End Sub

    Private Sub Filter_Help3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Help3.Click
        Help_Setup.LoadHelpButton("155")
    End Sub

    Private Sub Filter_Help4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Help4.Click
        Help_Setup.LoadHelpButton("156")
    End Sub

    Private Sub List_Or_Plus_ValueMemberChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_Or_Plus.ValueMemberChanged

    End Sub

    Private Sub Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.SelectedIndexChanged

    End Sub

    Private Sub Or_Plus_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Or_Plus_Remove.Click
        ' Each Remove button empties its whole list, not just the selected entry. It then rechecks
        ' the remove buttons and returns focus to Item_list.
        List_Or_Plus.Items.Clear()
        Test_Enable_Remove()
        Item_list.Focus()
    End Sub

    Private Sub Or_Minus_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Or_Minus_Remove.Click
        List_Or_Minus.Items.Clear()
        Test_Enable_Remove()
        Item_list.Focus()

    End Sub

    Private Sub And_Plus_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles And_Plus_Remove.Click
        List_And_Plus.Items.Clear()
        Test_Enable_Remove()
        Item_list.Focus()
    End Sub

    Private Sub And_Minus_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles And_Minus_Remove.Click
        List_And_Minus.Items.Clear()
        Test_Enable_Remove()
        Item_list.Focus()

    End Sub

    Private Sub List_Or_Minus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_Or_Minus.SelectedIndexChanged

    End Sub

    Private Sub Basic_mode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Basic_mode.Click
        ' Basic_Mode_operation is 1 in basic mode and 2 in advanced mode. Clicking the mode
        ' already in use does nothing, so the filters are not cleared again.
        If Basic_Mode_operation = 1 Then Exit Sub
        Call Basic_Mode_Function()
    End Sub

    Private Sub Advance_Mode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Advance_Mode.Click
        If Basic_Mode_operation = 2 Then Exit Sub
        Call Advance_Mode_Function()
    End Sub
    ''' <summary>
    ''' Hides the save, retrieve, delete and English buttons, enables Clear and empties both filter
    ''' sets. It then deletes the Advance_Filtering.dat marker file, so the file exists only while
    ''' advanced mode was the last mode chosen.
    ''' </summary>
    Public Sub Basic_Mode_Function()
        Me.Tag = 397
        Basic_Mode_operation = 1
        Basic_mode.Checked = True
        Basic_mode.Image = My.Resources.Basic_Active
        Advance_Mode.Image = My.Resources.Advance
        Advance_Mode.CheckState = CheckState.Unchecked
        Basic_platform.Visible = True
        ToolStripButton_English.Visible = False
        ToolStripSeparator4.Visible = False
        ToolStripButton_Delete.Visible = False
        ToolStripButton1_Save.Visible = False
        ToolStripButton_Retrieve.Visible = False
        ToolStripSeparator6.Visible = False
        ToolStripButton1_Clear.Enabled = True
        clear_all_filters()
        Clear_Basic_filters()
        ' From here on every error is ignored, so a failed file delete leaves the mode switch
        ' itself in place.
        On Error Resume Next
        If File.Exists(local_setting_path & "Advance_Filtering.dat") Then File.Delete(local_setting_path & "Advance_Filtering.dat")

    End Sub
    ''' <summary>
    ''' The mirror of Basic_Mode_Function. It shows the advanced buttons, disables Clear, empties
    ''' both filter sets and writes the marker file.
    ''' </summary>
    Public Sub Advance_Mode_Function()
        Me.Tag = 32
        Basic_Mode_operation = 2

        Advance_Mode.Checked = True
        Basic_mode.Image = My.Resources.Basic
        Advance_Mode.Image = My.Resources.Advance_Active
        Basic_mode.CheckState = CheckState.Unchecked
        Basic_platform.Visible = False
        ToolStripButton_English.Visible = True
        ToolStripSeparator4.Visible = True
        ToolStripButton_Delete.Visible = True
        ToolStripButton1_Save.Visible = True
        ToolStripButton_Retrieve.Visible = True
        ToolStripSeparator6.Visible = True
        ToolStripButton1_Clear.Enabled = False

        clear_all_filters()
        Clear_Basic_filters()
        On Error Resume Next
        ' The file holds only the current date and time; its existence is what records the mode. A
        ' failed write is ignored because of On Error Resume Next.
        Dim w As New StreamWriter(local_setting_path & "Advance_Filtering.dat")
        w.WriteLine(Now)
        w.Close()
        w.Dispose()
    End Sub

    ''' <summary>
    ''' Focusing one basic list clears the selection in the other seven, so only one basic list
    ''' holds a selection at a time.
    ''' </summary>
    Private Sub Basic_Status_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Basic_Status.GotFocus
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    Private Sub Basic_Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Basic_Status.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same rule as Basic_Status_GotFocus, seen from the group list: the other seven basic lists
    ''' lose their selection.
    ''' </summary>
    Private Sub Basic_Group_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Basic_Group.GotFocus
        Basic_Status.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1

    End Sub

    Private Sub Basic_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Basic_Group.SelectedIndexChanged

    End Sub


End Class
