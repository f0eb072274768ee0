' Fills the editor's setup lists and combo boxes from the family database, drives tab navigation
' from the master menu grid, and clears or saves the person and family fields. Load_In_Groups
' loads every setup list once, while load_in_suburb and load_in_occupation rebuild two combos from
' a single-view query. Choosing a menu row picks the tab from that row's third cell, enables every
' button except the one for the current tab, and writes a caption into Description. Person edits
' go through Update_Individual, which copies the detail tab into Detail_Data and Detail_Hidden
' before pushing them to the selected adult or child. Shared flags use -1 for set and 0 for clear,
' and the reset routines hold Updating_Records_Dont_Change_Anything at -1 while they clear
' controls.
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    Public Sub Load_In_Groups()
        ' The family setups are opened before the numbered loads that follow. Each load takes a
        ' setup index, the target list, the column to show and the id column.
        Open_Family_DB.Open_Family_Setups()
        Open_Family_DB.load_in_editor_setups(0, Available_Status, "status", "status_id") '0
        Open_Family_DB.load_in_editor_setups(1, Available_In_Group, "group1", "group_id") '1
        Open_Family_DB.load_in_editor_setups(2, Available_Ministry, "ministry", "ministry_id") '2
        Open_Family_DB.load_in_editor_setups(3, Available_Medical, "medical", "medical_id") '3
        Open_Family_DB.load_in_editor_setups(4, Available_Relationship, "relationship", "relationship_id") '4
        Open_Family_DB.load_in_editor_setups(5, Available_in_date_list, "date_description", "in_date_id") '5
        Open_Family_DB.load_in_editor_setups(6, Available_Flexi_list, "flexi", "flexi_id") '6
        ' The SMS and email lists read the same column names but use separate setup indexes, 7 and
        ' 8.
        Open_Family_DB.load_in_editor_setups(7, Available_sms, "list_name", "list_id")
        Open_Family_DB.load_in_editor_setups(8, Available_email, "list_name", "list_id")
        Open_Family_DB.load_in_editor_setups(9, Available_Family_group, "group1", "family_group_id") '9
        Open_Family_DB.load_in_editor_setups(10, Available_family_date_list, "date_description", "fam_date_id") '10


        ' admin tab load in setups
        Open_Family_DB.load_in_editor_setups_combo(11, Title, "title", "title_id") '11
        ' Each state row is added to both the residential and postal combos, so the two lists keep
        ' the same order and length.
        For Each row In Open_Family_DB.Family_Row(12, "")
            Residential_state.Items.Add(DataRow_Retrieve_Data.Mrow(row, "state"))
            Postal_state.Items.Add(DataRow_Retrieve_Data.Mrow(row, "state"))
        Next row
        For Each row In Open_Family_DB.Family_Row(13, "")
            Residential_country.Items.Add(DataRow_Retrieve_Data.Mrow(row, "country"))
            Postal_country.Items.Add(DataRow_Retrieve_Data.Mrow(row, "country"))
        Next row
        ' The placeholder goes in first with id 0, so "Unknown Occupation" sits at index 0 ahead
        ' of the loaded occupations.
        Common_Combobox.ComboBuild(Occupation, "Unknown Occupation", 0)
        Open_Family_DB.load_in_editor_setups_combo(14, Occupation, "Occupation", "occupation_id")
        ' Both suburb combos start with an "Unknown Suburb" entry that has id 0 and an empty
        ' postcode, and the loop below adds each suburb with its id and postcode.
        Common_Combobox.comboBuild10(Residential_suburb, "Unknown Suburb", 0, "")
        Common_Combobox.comboBuild10(Postal_suburb, "Unknown Suburb", 0, "")

        For Each row In Open_Family_DB.Family_Row(15, "")
            Common_Combobox.comboBuild10(Residential_suburb, DataRow_Retrieve_Data.Mrow(row, "suburb"), DataRow_Retrieve_Data.Mrow(row, "suburb_id"), DataRow_Retrieve_Data.Mrow(row, "postcode"))
            Common_Combobox.comboBuild10(Postal_suburb, DataRow_Retrieve_Data.Mrow(row, "suburb"), DataRow_Retrieve_Data.Mrow(row, "suburb_id"), DataRow_Retrieve_Data.Mrow(row, "postcode"))
        Next row
        ' Gender ids match their positions (Unknown 0, Male 1, Female 2), which lets
        ' Save_Detail_Tab store SelectedIndex as the value. Female is index 2 and is saved as 2.
        Common_Combobox.ComboBuild(Gender, "Unknown", 0)
        Common_Combobox.ComboBuild(Gender, "Male", 1)
        Common_Combobox.ComboBuild(Gender, "Female", 2)
        Gender.SelectedIndex = 0

        ' Condition ids also match positions, so Detail_Data(0) holds the index directly. Archive,
        ' for example, is saved as 3.
        Common_Combobox.ComboBuild(Individual_Condition, "Active", 0)
        Common_Combobox.ComboBuild(Individual_Condition, "Privacy Request", 1)
        Common_Combobox.ComboBuild(Individual_Condition, "Prospect", 2)
        Common_Combobox.ComboBuild(Individual_Condition, "Archive", 3)
        Common_Combobox.ComboBuild(Individual_Condition, "Contact", 4)
        Common_Combobox.ComboBuild(Individual_Condition, "Deceased", 5)

        Individual_Condition.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Both suburb combos are emptied and refilled the same way as in Load_In_Groups, but from the
    ''' Qry_suburb_list view.
    ''' </summary>
    Public Sub load_in_suburb()
        Residential_suburb.Items.Clear()
        Postal_suburb.Items.Clear()
        Common_Combobox.comboBuild10(Residential_suburb, "Unknown Suburb", 0, "")
        Common_Combobox.comboBuild10(Postal_suburb, "Unknown Suburb", 0, "")
        DB_Family_View_Single.OpenSV("Qry_suburb_list")
        ' The loop includes MaxRowSV, so it is read as the last row index and not as a row count.
        For i = 0 To MaxRowSV
            Common_Combobox.comboBuild10(Residential_suburb, DB_Family_View_Single.ViewSV("suburb", i), DB_Family_View_Single.ViewSV("suburb_id", i), DB_Family_View_Single.ViewSV("postcode", i))
            Common_Combobox.comboBuild10(Postal_suburb, DB_Family_View_Single.ViewSV("suburb", i), DB_Family_View_Single.ViewSV("suburb_id", i), DB_Family_View_Single.ViewSV("postcode", i))
        Next
    End Sub
    Public Sub load_in_occupation()
        Occupation.Items.Clear()
        ' The view is opened before the placeholder is added, but the placeholder still lands at
        ' index 0 because the combo was just cleared.
        DB_Family_View_Single.OpenSV("Qry_occupation_list")
        Common_Combobox.ComboBuild(Occupation, "Unknown Occupation", 0)
        For i = 0 To MaxRowSV
            Common_Combobox.ComboBuild(Occupation, DB_Family_View_Single.ViewSV("occupation", i), DB_Family_View_Single.ViewSV("occupation_id", i))
        Next
    End Sub
    Private Sub Grid_Master_Menu_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Column 0 holds a type letter, and only "F" and "I" receive a tooltip. Cells with any other
    ''' value keep their current tooltip.
    ''' </summary>
    Private Sub Grid_Master_Menu_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Grid_Master_Menu.CellFormatting
        If e.ColumnIndex = 0 Then
            If Grid_Master_Menu.Rows(e.RowIndex).Cells(0).Value = "F" Then
                Grid_Master_Menu.Rows(e.RowIndex).Cells(0).ToolTipText = "Family"
            End If
            If Grid_Master_Menu.Rows(e.RowIndex).Cells(0).Value = "I" Then
                Grid_Master_Menu.Rows(e.RowIndex).Cells(0).ToolTipText = "Individual"
            End If
        End If
    End Sub
    Private Sub Grid_Master_Menu_SelectionChanged(sender As Object, e As EventArgs) Handles Grid_Master_Menu.SelectionChanged
        Try
            ' name_memory is cleared on every selection change, including the early exit below.
            ' This means Btn_Family_Add only reuses a name typed since the last menu move.
            name_memory = ""
            Dim xx As Integer
            ' A loading_master_grid value of -1 marks the grid as being filled, so no tab switch
            ' or description update happens then.
            If loading_master_grid = -1 Then
                Exit Sub
            End If
            ' A restricted row shows the message and then moves back to cell (0,0). Setting
            ' Go_home to -1 with Go_home_value 0 makes the next pass through this handler open tab
            ' 0 instead of reading the row.
            If Go_home = 0 And Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(1).Value = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access '" & sec & "'", MsgBoxStyle.Information, Pc)
                Go_home = -1
                Go_home_value = 0
                Grid_Master_Menu.CurrentCell = Grid_Master_Menu(0, 0)
                btn_home.Enabled = False
                Exit Sub
            End If
            ' While this flag is -1, Enter_Name_GotFocus does nothing. This covers the
            ' Grid_Master_Menu.Focus call further down, because the flag is cleared only after it.
            dont_reset_personal_details = -1
            ' First_time_load_new_file is -1 only for the duration of this call.
            First_time_load_new_file = -1
            work_main_menu_Individual_status()
            First_time_load_new_file = 0
            ' The tab index comes from Go_home_value after a forced return home, and otherwise
            ' from the row's third cell. A row whose third cell holds 11 opens tab 11 and disables
            ' the address button.
            If Go_home = -1 Then
                Go_home = 0
                xx = Go_home_value
                If xx > 0 Then
                    btn_home.Enabled = True
                End If
            Else
                xx = Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(2).Value
            End If

            ' The button for the tab already showing is disabled: 1 is personal, 11 is address and
            ' 0 is home.
            If xx = 1 Then
                btn_personal.Enabled = False
            Else
                btn_personal.Enabled = True
            End If
            If xx = 11 Then
                btn_address.Enabled = False
            Else
                btn_address.Enabled = True
            End If

            If xx = 0 Then
                btn_home.Enabled = False
            Else
                btn_home.Enabled = True
            End If
            Main_Tab.SelectedIndex = xx
            ' Any row after the first enables home. The warning appears only when the family has
            ' no members, no setups are loading, and the previous row (menu_option_position) was
            ' the first one.
            If Not Grid_Master_Menu.CurrentCell.RowIndex <= 0 Then

                btn_home.Enabled = True
                If (Family_Members.Items.Count = 0) And (Loading_Setups = 0) And (menu_option_position = 0) Then

                    Description.Text = ""
                    MsgBox("Currently no people have been entered into the family file, until someone is entered you are unable to add any additional information to this family file", MsgBoxStyle.Information, Pc)
                End If
            End If

            ' Tabs 1 to 10 work on one person, so a family member must be selected before the tab
            ' can show data.
            If (xx = 1) Or (xx = 2) Or (xx = 3) Or (xx = 4) Or (xx = 5) Or (xx = 6) Or (xx = 7) Or (xx = 8) Or (xx = 9) Or (xx = 10) Then
                ' If members exist but Status_list is still disabled, the member selection handler
                ' is run once with Dummy to load the person's details.
                If (Family_Members.Items.Count > 0) And (Not Status_list.Enabled) Then
                    Family_Members_SelectedIndexChanged(sender, Dummy)
                End If
                ' The last highlighted member is restored when it is still in range, otherwise the
                ' first member is used. A memory of 4 with 3 members falls back to index 0.
                If (Family_Members.SelectedIndex = -1) AndAlso Not (Family_Members.Items.Count = 0) Then
                    If Family_Members_Highlight_Memory > -1 Then

                        If Family_Members_Highlight_Memory < Family_Members.Items.Count Then

                            Family_Members.SelectedIndex = Family_Members_Highlight_Memory
                        Else
                            Family_Members.SelectedIndex = 0
                        End If
                    Else
                        Family_Members.SelectedIndex = 0
                    End If
                End If
            End If


            fill_description_field()

            ' This saves the row as the previous position that the warning check above reads on
            ' the next change.
            menu_option_position = Grid_Master_Menu.CurrentCell.RowIndex
            Grid_Master_Menu.Focus()
            dont_reset_personal_details = 0
        Catch ex As Exception
            ' Any failure here is passed to Error_Control with a label naming this handler.
            Error_Control.err("Editor grid master change", ex, "", 0)
        End Try
    End Sub
    Private Sub fill_description_field()
        ' A failing statement is skipped. For example, a null SelectedItem on Individual_Condition
        ' leaves Description unchanged and does not raise an error.
        On Error Resume Next
        Dim person_name As String = ""
        ' Rows marked "I" are per-person. A child selection overrides an adult one because it is
        ' read second.
        If Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(0).Value = "I" Then
            If Adult_list.SelectedIndex > -1 Then
                person_name = Adult_list.SelectedItem.ToString
            End If
            If Child_list.SelectedIndex > -1 Then
                person_name = Child_list.SelectedItem.ToString
            End If

            If Len(person_name) > 0 Then
                ' Only the second menu row (index 1) adds the person's condition after the name
                ' and caption. Other person rows show just the name, "'s ", the caption and "...".
                If Grid_Master_Menu.CurrentCell.RowIndex = 1 Then
                    Description.Text = Trim(person_name & "'s " & Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(1).Value & "..." & " (Condition = " & Individual_Condition.SelectedItem.ToString & ")")
                Else
                    Description.Text = Trim(person_name & "'s " & Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(1).Value & "...")

                End If
            Else

                ' With no person selected, the caption and condition are shown without a name.
                Description.Text = Trim(Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(1).Value & "..." & " (Condition = " & Individual_Condition.SelectedItem.ToString & ")")

            End If
        Else
            Description.Text = Grid_Master_Menu.Rows(Grid_Master_Menu.CurrentCell.RowIndex).Cells(1).Value & "..."
        End If
    End Sub
    Public Sub Reset_Personal_Details()
        ' The guard flag is held at -1 for the whole reset, while every list selection and field
        ' below is cleared.
        Updating_Records_Dont_Change_Anything = -1
        Available_Status.SelectedIndex = -1
        Available_In_Group.SelectedIndex = -1
        Available_Ministry.SelectedIndex = -1
        Available_Medical.SelectedIndex = -1
        Available_Relationship.SelectedIndex = -1
        Available_in_date_list.SelectedIndex = -1

        Available_Flexi_list.SelectedIndex = -1
        Available_sms.SelectedIndex = -1
        Available_email.SelectedIndex = -1
        Available_Family_group.SelectedIndex = -1
        Available_family_date_list.SelectedIndex = -1
        ' Each list is emptied and then its matching Turn_*_off routine is called.
        Status_list.Items.Clear()
        Turn_status_off()
        group_list.Items.Clear()
        Turn_group_off()
        Active_list.Items.Clear()
        Potential_list.Items.Clear()
        Turn_ministry_off()
        Medical_list.Items.Clear()

        Turn_medical_off()
        Relationship_list.Items.Clear()
        Turn_Relationship_off()
        In_date_list.Rows.Clear()
        Turn_in_date_off()
        Flexi_List.Rows.Clear()
        Turn_flexi_off()


        Sms_list.Items.Clear()
        Turn_Sms_off()
        Email_list.Items.Clear()
        Turn_email_off()

        ' Condition, family condition and gender go back to index 0 instead of -1, so they always
        ' hold a valid value. Occupation and title are left with no selection.
        Individual_Condition.SelectedIndex = 0

        Family_Condition.SelectedIndex = 0
        Gender.SelectedIndex = 0
        Occupation.SelectedIndex = -1
        Title.Text = ""
        Title.SelectedIndex = -1
        Preffered_Name.Text = ""
        Middle_Name.Text = ""
        BirthDate.Text = ""
        Other_Surname.Text = ""
        Mobile_Phone.Text = ""
        Personal_Email.Text = ""
        Business_phone.Text = ""
        Business_Fax.Text = ""
        Business_Email.Text = ""
        School_year.Text = ""
        Pin.Text = ""

        Hidden_occupation.Checked = False
        Hidden_Title.Checked = False
        Hidden_preferred_name.Checked = False
        Hidden_Middle_name.Checked = False
        Hidden_Birthdate.Checked = False
        Hidden_other_surname.Checked = False
        Hidden_personal_mobile.Checked = False
        Hidden_personal_email.Checked = False
        Hidden_Business_phone.Checked = False
        Hidden_business_fax.Checked = False
        Hidden_Business_email.Checked = False
        Birth_Age.Text = ""
        Medical_Notes.BackColor = Color.LightGray
        Medical_Notes.Text = ""

        Btn_Add_relationship.Enabled = False
        Relationship_To.Items.Clear()
        Relationship_To.Enabled = False
        Relationship_To.BackColor = Color.LightGray
        relationship_label.Enabled = False
        Updating_Records_Dont_Change_Anything = 0
        Enter_Name.Text = ""
    End Sub
    Public Sub Reset_Family_Details()
        ' The same guard flag wraps the family reset, so every cleared field is changed while it
        ' reads -1.
        Updating_Records_Dont_Change_Anything = -1
        File_Memo.Text = ""
        Surname.Text = ""
        Family_Phone.Text = ""
        Phone_hidden.Checked = False
        File_created.Text = ""
        File_Last_edit.Text = ""
        ToolStrip_created_date.Text = ""
        ToolStrip_Edit_Date.Text = ""
        ToolStripStatus_Notes.Text = ""
        ToolStripStatus_Portrait.Text = ""
        ToolStripStatus_Library.Text = ""
        Residential_street.Text = ""
        Residential_street2.Text = ""
        Residential_postcode.Text = ""
        Residential_map.Text = ""
        Residential_ref.Text = ""
        Residential_state.Text = ""
        Residential_country.Text = ""
        Postal_street.Text = ""
        Postal_street2.Text = ""
        Postal_postcode.Text = ""
        Postal_state.Text = ""
        Postal_country.Text = ""
        Family_fax.Text = ""
        Family_email.Text = ""
        Family_email_description.Text = ""
        Family_Mobile.Text = ""
        Visit_Target.Text = ""
        Residential_Hidden.Checked = False
        Postal_Hidden.Checked = False
        Family_fax_hidden.Checked = False
        Family_email_hidden.Checked = False
        Family_mobile_hidden.Checked = False
        Residential_suburb.SelectedIndex = -1
        Postal_suburb.SelectedIndex = -1
        ' Both family status values drop to 0 along with the address and contact fields.
        Family_Status_Primary = 0
        Family_Status_Secondary = 0

        Other_Contacts.Rows.Clear()
        Turn_contact_off()
        Family_group_list.Items.Clear()
        Turn_Family_group_off()
        family_event.Rows.Clear()
        Turn_family_event_off()

        Family_date_list.Rows.Clear()
        Turn_Family_date_off()

        visitation_list.Rows.Clear()
        Pre_Visit_Note.Text = ""
        Post_Visit_Note.Text = ""
        Turn_visitation_off()
        ' Emptying Family_Members makes the member count 0, which is the case that leads the menu
        ' handler to warn that no people have been entered.
        Family_Members.Items.Clear()
        User_Family_Members.Rows.Clear()

        ' The notes, portrait, library and move icons return to their "none" images, and the
        ' portrait state is cleared to match.
        Tool_Notes.Image = My.Resources.notes_none
        Tool_Portrait.Image = My.Resources.Portrait_none
        Tool_library.Image = My.Resources.library_none
        Btn_Family_move.Image = My.Resources.Move_None
        Toggle_Portrait_image(0)
        Transfer_Exists = 0
        Audio_Note = ""
        Last_portrait_loaded = 0
        portrait_name_label.Text = ""
        Updating_Records_Dont_Change_Anything = 0

    End Sub
    ''' <summary>
    ''' Clears the B_ lists and grids and the detail arrays.
    ''' </summary>
    Public Sub Reset_B_Objects()
        B_Status.Items.Clear()
        B_Group.Items.Clear()
        B_Active.Items.Clear()
        B_Potential.Items.Clear()
        B_Medical.Items.Clear()
        B_Relationship.Items.Clear()
        B_In_Date.Rows.Clear()
        B_Flexi.Rows.Clear()
        B_Sms.Items.Clear()
        B_email.Items.Clear()
        Reset_Family_Editor_Arrays(Detail_Data, Detail_Hidden)
        ' Detail_Temp is resized to Detail_Data's upper bound without Preserve, so it starts with
        ' default values. An upper bound of 14 gives 15 empty slots.
        Dim x As Integer = UBound(Detail_Data)
        ReDim Detail_Temp(x)

    End Sub
    Public Sub Rebuild_Indiviudal_Change()
        ' ReDim to -1 leaves each change array empty with an upper bound of -1, so the loop in
        ' Reset_change_objects then runs zero times.
        ReDim Detail_change(-1)
        ReDim status_change(-1)
        ReDim Pin_change(-1)
        ReDim Occupation_change(-1)
        ReDim In_group_change(-1)

        ReDim Active_Ministry_change(-1)
        ReDim Potential_ministry_change(-1)

        ReDim medical_change(-1)
        ReDim relationship_change(-1)
        ReDim Individual_date_change(-1)
        ReDim flexi_change(-1)
        ReDim Sms_change(-1)
        ReDim Email_Change(-1)
        Global_Change = 0
    End Sub
    Public Sub Reset_change_objects()
        ' All thirteen per-person change arrays are indexed with Detail_Change's bound, so each of
        ' them must be at least that long.
        For xu = 0 To UBound(Detail_change)
            Detail_change(xu) = 0 'Reset Detail
            status_change(xu) = 0
            Pin_change(xu) = 0
            Occupation_change(xu) = 0
            In_group_change(xu) = 0
            Active_Ministry_change(xu) = 0
            Potential_ministry_change(xu) = 0
            medical_change(xu) = 0
            relationship_change(xu) = 0
            Individual_date_change(xu) = 0
            flexi_change(xu) = 0
            Sms_change(xu) = 0
            Email_Change(xu) = 0

        Next
        family_group_change = 0
        Date_Edit_Create_Change = 0
        Family_Makeup_Change = 0
        family_date_change = 0
        family_event_change = 0
        Other_contacts_change = 0
        Visitation_change = 0
        Visitation_Target_change = 0
        Address_change = 0
        File_memo_change = 0
        Surname_changed = 0
        Name_change = 0
        Family_condition_changed = 0
        primary_name_Ch = 0
        Date_last_edit_Change = 0
        Date_Edit_Create_Change = 0
        Family_Makeup_Change = 0
        Global_Change = 0
    End Sub
    Public Sub Update_Individual(rset As Integer)

        ' A remembered list position is copied into memr before the update. The early exit below
        ' leaves List_Box_Memory_Postion and updating_list as they were.
        If List_Box_Memory_Postion > -1 Then
            memr = List_Box_Memory_Postion
        End If
        ' The pending flag is cleared before the checks. A family with no adults and no children
        ' therefore drops the pending edit and exits before the rset reset.
        If personal_information_change = -1 Then
            personal_information_change = 0
            If Adult_list.Items.Count = 0 AndAlso Child_list.Items.Count = 0 Then Exit Sub
            ' The name is trimmed and captured first, and the family member list is rebuilt only
            ' when that captured name is not empty.
            Dim check_name As String = Trim(Enter_Name.Text)
            Save_Detail_Tab()
            ' updating_list stays -1 for the update and rebuild, and goes back to 0 at the end.
            updating_list = -1

            ' A list_type of 1 writes to the adult list, and any other value writes to the child
            ' list.
            If list_type = 1 Then
                Update_Indiviudal_Details(Adult_list, Enter_Name, Person_id, change_position, Status_list, group_list, Active_list, Potential_list, Medical_list, Relationship_list, In_date_list, Flexi_List, Sms_list, Email_list, Detail_Data, Detail_Hidden)
            Else
                Update_Indiviudal_Details(Child_list, Enter_Name, Person_id, change_position, Status_list, group_list, Active_list, Potential_list, Medical_list, Relationship_list, In_date_list, Flexi_List, Sms_list, Email_list, Detail_Data, Detail_Hidden)
            End If
            If Len(check_name) > 0 Then
                Rebuild_Family_Members_List(Adult_list, Child_list, Family_Members, User_Family_Members)
            End If
        End If
        ' A value of -1 clears the personal fields after saving. Enter_Name_GotFocus uses this
        ' when the name box is empty.
        If rset = -1 Then
            Reset_Personal_Details()
        End If

        List_Box_Memory_Postion = -1
        updating_list = 0
    End Sub

    Public Sub Save_Detail_Tab()
        ' When import_active is -1, nothing is copied, so Detail_Data and Detail_Hidden keep their
        ' earlier values.
        If import_active <> -1 Then
            Birth_Age.Text = ""
            Detail_Data(0) = Individual_Condition.SelectedIndex
            Detail_Data(1) = Gender.SelectedIndex

            ' With no occupation selected, -1 is stored. This is separate from the "Unknown
            ' Occupation" entry, which is saved through ComboItemD as its id.
            If Occupation.SelectedIndex > -1 Then
                Detail_Data(2) = ComboItemD(Occupation, -1)
            Else
                Detail_Data(2) = -1
            End If
            ' Slots 3 to 14 hold the text fields in the order shown. The hidden flags start at
            ' occupation, so condition, gender, PIN and school year have no hidden slot.
            Detail_Data(3) = Title.Text
            Detail_Data(4) = Preffered_Name.Text
            Detail_Data(5) = Middle_Name.Text
            Detail_Data(6) = BirthDate.Text
            Detail_Data(7) = Other_Surname.Text
            Detail_Data(8) = Mobile_Phone.Text
            Detail_Data(9) = Personal_Email.Text
            Detail_Data(10) = Business_phone.Text
            Detail_Data(11) = Business_Fax.Text
            Detail_Data(12) = Business_Email.Text
            Detail_Data(13) = Pin.Text
            Detail_Data(14) = School_year.Text

            Detail_Hidden(0) = Hidden_occupation.Checked '0
            Detail_Hidden(1) = Hidden_Title.Checked '1
            Detail_Hidden(2) = Hidden_preferred_name.Checked '2
            Detail_Hidden(3) = Hidden_Middle_name.Checked '3
            Detail_Hidden(4) = Hidden_Birthdate.Checked '4
            Detail_Hidden(5) = Hidden_other_surname.Checked '5
            Detail_Hidden(6) = Hidden_personal_mobile.Checked '6
            Detail_Hidden(7) = Hidden_personal_email.Checked '7
            Detail_Hidden(8) = Hidden_Business_phone.Checked '8
            Detail_Hidden(9) = Hidden_business_fax.Checked '9
            Detail_Hidden(10) = Hidden_Business_email.Checked '10

        End If


    End Sub
    Private Sub Enter_Name_GotFocus(sender As Object, e As EventArgs) Handles Enter_Name.GotFocus
        ' Nothing happens while the menu handler has set dont_reset_personal_details to -1.
        If Not dont_reset_personal_details = -1 Then
            ' Only an empty name box starts a new entry: any pending person is saved and cleared,
            ' the current selections are stored, and both lists are deselected.
            If Len(Trim(Enter_Name.Text)) = 0 Then
                If List_Box_Memory_Postion > -1 Then
                    Update_Individual(-1)
                End If


                memr = -1
                If Adult_list.SelectedIndex > -1 Then
                    ' The adult and child selections are stored in ad_mem and ch_mem, or -1 when
                    ' there is no selection, before both lists are cleared.
                    ad_mem = Adult_list.SelectedIndex
                Else
                    ad_mem = -1
                End If

                If Child_list.SelectedIndex > -1 Then
                    ch_mem = Child_list.SelectedIndex
                Else
                    ch_mem = -1
                End If
                Adult_list.SelectedIndex = -1
                Child_list.SelectedIndex = -1
                People_Editor_Buttons(0)
            End If
        End If
    End Sub

    Private Sub Btn_Family_Add_Click(sender As Object, e As EventArgs) Handles Btn_Family_Add.Click
        ' The remembered name is reused only if one was kept since the last menu change.
        If Len(name_memory) > 0 Then
            ' Focus is set while the box still holds its old text, so the GotFocus handler runs
            ' before the remembered name is filled in.
            Enter_Name.Focus()
            Enter_Name.Text = name_memory
            ' An Enter keystroke is sent to the focused name box, so the add follows the same path
            ' as pressing Enter there.
            SendKeys.Send(vbCr)
        Else
            MsgBox("Please enter the name you wish to add to the family", MsgBoxStyle.Information, Pc)
        End If
    End Sub
End Class
