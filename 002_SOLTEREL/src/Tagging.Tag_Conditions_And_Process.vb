' Partial form class that fills the tagging form's option lists when it is first shown, lets the
' user tag people and choose what to attach, and checks that choice before running the work in the
' Tagging_Process dialog. The numeric code of the item picked in Item_list_in or Item_list_Fam
' chooses which controls test_individuals or test_families require, depending on whether
' load_individuals is checked. Data passes between this form and the dialogs it opens through
' shared fields such as pass1 to pass4, PassA to PassE, Email_Mode and tagging_visitation, so each
' of these is set before a dialog opens and read after it closes. Visitation requests keep a
' network lock from validation until after processing, and then may send an email. The people list
' keeps item_count and the tag label current and can check every member of a family together.
Imports System.Drawing.Printing
Imports System.ComponentModel

Imports System.IO
Imports System.Data.OleDb

Partial Public Class Tagging
    Inherits Form

    Private Sub Tagging_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        ' Item_list_Fam's SelectedIndexChanged handler returns early while loaded is 0, so setting
        ' -1 here lets that handler react from now on.
        loaded = -1
        ' Refresh and DoEvents paint the form before the slower list loading below.
        Me.Refresh()
        Application.DoEvents()
        ' The five arrays below run in parallel: index i of db_array, display_array, display_text,
        ' id_array and twin_main_lists all describe the same list box. Indexes 2 and 3 both load
        ' the ministry query, one into the active list and one into the potential list. Entries 12
        ' and 13 are raw SQL rather than query names and pick list_type 2 and 1 for the SMS and
        ' email lists.
        Dim db_array() As String = {"Qry_status_list", "Qry_group_list", "Qry_ministry_list", "Qry_ministry_list", "Qry_individual_date_list", "Qry_flexi_list", "Qry_family_group_list", "Qry_family_date_list", "Qry_occupation_list", "Qry_suburb_list", "Qry_Medical_List", "Qry_Relationship_List", "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;", "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;"}
        Dim display_array() As String = {"status", "group1", "ministry", "ministry", "date_description", "Flexi", "group1", "date_description", "occupation", "suburb", "Medical", "Relationship", "list_name", "list_name"}
        Dim display_text() As String = {"", "not_active", "", "", "", "", "", "", "", "", "", "", "", ""}
        Dim id_array() As String = {"status_id", "group_id", "ministry_id", "ministry_id", "in_date_id", "flexi_id", "family_group_id", "fam_date_id", "occupation_id", "suburb_id", "Medical_id", "Relationship_id", "list_id", "list_id"}
        ' select_me has 14 elements (0 to 13), one per list box, and all of them stay at the
        ' Integer default of 0.
        Dim select_me(13) As Integer

        Dim twin_main_lists(13) As ListBox
        twin_main_lists(0) = Status
        twin_main_lists(1) = in_group
        twin_main_lists(2) = Act_Ministry
        twin_main_lists(3) = Pot_Ministry
        twin_main_lists(4) = In_Date
        twin_main_lists(5) = Flexi
        twin_main_lists(6) = Fm_Group
        twin_main_lists(7) = Fm_Date
        twin_main_lists(8) = Occupation
        twin_main_lists(9) = Suburb
        twin_main_lists(10) = Medical
        twin_main_lists(11) = Relationship
        twin_main_lists(12) = Sms_list
        twin_main_lists(13) = Email_list

        ' Builds all fourteen list boxes in one call from the parallel arrays.
        ListBox_BuildMV(db_array, twin_main_lists, display_array, display_text, id_array, select_me)

        OpenME_Specific("Qry_flexi_Description_list", 19, -1)

        ' The number given with each entry is the value ListItemD reads back later, so these codes
        ' need to stay as they are. test_individuals treats condition 3 (Archive) and 5 (Deceased)
        ' as the cases that clear roster information.
        ListBuild(Gender, "Unknown", 0)
        ListBuild(Gender, "Male", 1)
        ListBuild(Gender, "Female", 2)

        ListBuild(Individual_Condition, "Active", 0)
        ListBuild(Individual_Condition, "Privacy Request", 1)
        ListBuild(Individual_Condition, "Prospect", 2)
        ListBuild(Individual_Condition, "Archive", 3)
        ListBuild(Individual_Condition, "Contact", 4)
        ListBuild(Individual_Condition, "Deceased", 5)
        OpenSV("Qry_title_list")

        ' Rows run from 0 to MaxRowSV, so when the query returns no rows (MaxRowSV of -1) the loop
        ' body does not run.
        For X = 0 To MaxRowSV
            ComboBuild(Title_list, ViewSV("title", X), ViewSV("title_id", X))
        Next
        ' The family conditions are added with no codes, so their index is their only identity: 0
        ' Active, 1 Privacy Request, 2 Prospect, 3 Archive.
        family_Condition.Items.Add("Active")
        family_Condition.Items.Add("Privacy Request")
        family_Condition.Items.Add("Prospect")
        family_Condition.Items.Add("Archive")

        ' The team list is cleared before it is filled, so the entries are not added on top of
        ' earlier ones.
        Visit_Team.Items.Clear()

        OpenSV("Qry_Visitation_Team_Load")
        For X = 0 To MaxRowSV
            ComboBuild(Visit_Team, ViewSV("Team", X), ViewSV("Team_id", X))
        Next

        ' Restores the team chosen earlier when visit_team_load_memory is still a valid index, and
        ' otherwise picks the first team. A value below -1 would make the SelectedIndex setter
        ' throw, and the empty Catch absorbs that.
        Try
            If Visit_Team.Items.Count > 0 Then
                If visit_team_load_memory < Visit_Team.Items.Count Then Visit_Team.SelectedIndex = visit_team_load_memory Else Visit_Team.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try

        setup_reports()

        setup_title()


    End Sub
    ''' <summary>
    ''' Moves TabControl to the tab that matches the chosen family item. The Format button is
    ''' enabled only while the current tab is 16 and the family list itself is enabled.
    ''' </summary>
    Private Sub Item_list_Fam_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Item_list_Fam.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Select_Tab(TabControl, Title, Item_list_Fam, current_tab)
        If current_tab = 16 Then
            If Item_list_Fam.Enabled = True Then ToolStripButton1_Format.Enabled = True Else ToolStripButton1_Format.Enabled = False
        Else
            ToolStripButton1_Format.Enabled = False
        End If
        Item_list_Fam.Focus()
    End Sub
    ''' <summary>
    ''' Returns -1 after showing a message when the option picked in Item_list_in still lacks a
    ''' required choice, and 0 otherwise. Codes with no Case here (6 to 9, 13, 16 and above) always
    ''' pass. The process handler only calls this when load_individuals is checked.
    ''' </summary>
    Private Function test_individuals() As Integer
        Select Case CInt(ListItemD(Item_list_in, -1))
            Case 0
                If Status.SelectedIndex = -1 Then
                    MsgBox("Please select a status you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 1
                If in_group.SelectedIndex = -1 Then
                    MsgBox("Please select a group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 2
                If Act_Ministry.SelectedIndex = -1 Then
                    MsgBox("Please select a active ministry group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 3
                If Pot_Ministry.SelectedIndex = -1 Then
                    MsgBox("Please select a potential ministry group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

            Case 4
                If In_Date.SelectedIndex = -1 Then
                    MsgBox("Please select which individual date you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If


            Case 5
                If Flexi.SelectedIndex = -1 Then
                    MsgBox("Please select which flexi field you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If


            Case 10
                If Medical.SelectedIndex = -1 Then
                    MsgBox("Please select a medical category you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

            Case 11
                If Relationship.SelectedIndex = -1 Then
                    MsgBox("Please select a relationship you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

            Case 12
                ' Select Case False matches the first Case whose expression is False. The message
                ' therefore appears only when none of the four condition checkboxes is checked.
                Select Case False
                    Case enable_In_condition.Checked Or Enable_gender.Checked Or Enable_Occupation.Checked Or Enable_title.Checked
                        MsgBox("Please choose choose one of the individual conditions for tagging with", MsgBoxStyle.Information, Pc)
                        Return -1
                End Select

                Dim var As Integer
                var = CInt(ListItemD(Individual_Condition, Individual_Condition.SelectedIndex))
                ' Example: with Archive selected, var is 3, so the user is warned that roster data
                ' will be removed. Answering No cancels the whole tagging run.
                If enable_In_condition.Checked And (var = 3 Or var = 5) Then
                    If MsgBox("When tagging people with either an 'Archive' or 'Deceased' condition Pastoral Care will automatically remove any 'Roster' information as it tags people" & Carriage_R_D & "Do you wish to continue with the tagging?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Return -1
                End If

                ' Select Case True stops at the first condition that holds, so only the first
                ' missing choice is reported even if several are missing.
                Select Case True
                    Case enable_In_condition.Checked And Individual_Condition.SelectedIndex = -1
                        MsgBox("Please choose which individual condition that you would like to attach to the tagged people first", MsgBoxStyle.Information, Pc)
                        Return -1
                    Case Enable_gender.Checked And Gender.SelectedIndex = -1
                        MsgBox("Please choose which gender that you would like to attach to the tagged people first", MsgBoxStyle.Information, Pc)
                        Return -1
                    Case Enable_Occupation.Checked And Occupation.SelectedIndex = -1
                        MsgBox("Please choose which occupation that you would like to attach to the tagged people first", MsgBoxStyle.Information, Pc)
                        Return -1
                    ' Title_list is checked by its trimmed text rather than its index, because a
                    ' typed title with no list selection is also accepted.
                    Case Enable_title.Checked And (Len(Trim(Title_list.Text)) = 0)
                        MsgBox("Please choose or type in a title that you wish to tag people with", MsgBoxStyle.Information, Pc)
                        Return -1

                End Select


            Case 14
                If Sms_list.SelectedIndex = -1 Then
                    MsgBox("Please select which SMS group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 15
                If Email_list.SelectedIndex = -1 Then
                    MsgBox("Please select which email group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Family-side counterpart of test_individuals, driven by the code of the item chosen in
    ''' Item_list_Fam, with the same -1 or 0 result. Codes not listed here pass.
    ''' </summary>
    Private Function test_families() As Integer
        Select Case CInt(ListItemD(Item_list_Fam, -1))
            Case 6
                If Fm_Group.SelectedIndex = -1 Then
                    MsgBox("Please select a family group you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 7


                If Fm_Date.SelectedIndex = -1 Then
                    MsgBox("Please select which family date you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
            Case 8
                If Visit_Team.SelectedIndex = -1 Then
                    MsgBox("Please Select a team then a person to assign the visitation to", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
                ' A team member row is required before a visitation record can be made.
                If Team_member.Rows.Count = 0 Then
                    MsgBox("No team members exist for creating a visitation record", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

                If Team_member.CurrentRow.Index = -1 Then
                    MsgBox("Please Select a person to assign a visitation to first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
                ' For a visitation request, lock area 1 is checked and lock area 2 is taken. If
                ' the setup check then fails, lock 2 is released before returning. On success lock
                ' 2 stays held, and the process handler releases it after Tagging_Process has run.
                If opt_Visit_request.Checked = True Then
                    If Network_Check_Lock_area(1) = -1 Then Return -1
                    If Network_Lock_Area(2) = -1 Then Return -1
                    If visitation_setup_lock_check() = -1 Then Network_Lock_Remove(2) : Return -1
                End If

            Case 9
                If Suburb.SelectedIndex = -1 Then
                    MsgBox("Please select a suburb you wish to add to the tagged people first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If

            Case 13
                ' Same Select Case False pattern: the message shows only when none of the
                ' condition, memo or visit target checkboxes is checked.
                Select Case False
                    Case Enable_Family_Condition.Checked Or enable_Memo.Checked Or Enable_visit_target.Checked
                        MsgBox("Please choose choose an option for tagging first", MsgBoxStyle.Information, Pc)
                        Return -1
                End Select
                Select Case True
                    Case Enable_Family_Condition.Checked AndAlso family_Condition.SelectedIndex = -1
                        MsgBox("Please choose which family condition you would like to tag people with first", MsgBoxStyle.Information, Pc)
                        Return -1
                    Case enable_Memo.Checked AndAlso Len(Trim(File_Memo.Text)) = 0
                        MsgBox("Please enter some text in the file memo area to tag family files with", MsgBoxStyle.Information, Pc)
                        Return -1
                    Case Enable_visit_target.Checked AndAlso Len(Trim(Visitation_Target.Text)) = 0
                        MsgBox("Please enter a visitation target to tag family files with", MsgBoxStyle.Information, Pc)
                        Return -1
                End Select
            Case 17
                ' When all four format combos are still at index 0, no format change has been
                ' chosen.
                If Surname_Format.SelectedIndex = 0 And Given_Format.SelectedIndex = 0 And Residential_format.SelectedIndex = 0 And Postal_address.SelectedIndex = 0 Then
                    MsgBox("Please select a format option first", MsgBoxStyle.Information, Pc)
                    Return -1
                End If
                ' address_book_refresh is set only once this format case has passed validation.
                address_book_refresh = -1
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Clears Test_Validating and then moves focus to Date_test_format. The focus change makes
    ''' WinForms validate the control being left, and the flag is read straight afterwards, so
    ''' anything that sets it to -1 during that validation makes this return -1.
    ''' </summary>
    Function Test_Validate() As Integer
        Test_Validating = 0
        Date_test_format.Focus()
        If Test_Validating = -1 Then Return -1 Else Return 0

    End Function
    ''' <summary>
    ''' Runs the steps in order: pending validation, at least one person checked, the reports
    ''' shortcut, the checks for the chosen mode, then the modal Tagging_Process dialog and its
    ''' follow-ups. Any exception is passed to err with the location "Tagging Process".
    ''' </summary>
    Private Sub ToolStripButton1_process_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1_process.Click
        Try

            If Test_Validate() = -1 Then Exit Sub
            If people.CheckedItems.Count = 0 Then MsgBox("Currently no one has been tagged to attach any information to", MsgBoxStyle.Information, Pc) : Exit Sub

            ' Tab 16 runs reports on the tagged people instead of tagging them, so the tagging
            ' checks are skipped.
            If TabControl.SelectedIndex = 16 Then run_Reports() : Exit Sub
            If load_individuals.Checked = True Then
                If test_individuals() = -1 Then Exit Sub
            Else
                If test_families() = -1 Then Exit Sub
            End If

            Dim s As Tagging_Process = New Tagging_Process
            s.ShowDialog(Me)

            ' In network mode, families listed in locked_Listbox are shown to the user after
            ' processing.
            If Network = -1 Then
                If locked_Listbox.Items.Count > 0 Then Update_locked_Families.ShowDialog()
            End If

            ' Tab 8 is the visitation tab, matching code 8 in test_families. The current team row
            ' is saved, the team list is reloaded, and the same row is selected again. After that
            ' the lock taken during validation is released and the request email is offered.
            If TabControl.SelectedIndex = 8 Then
                If opt_Visit_request.Checked = True Then
                    Dim current_row As Integer = Team_member.CurrentRow.Index
                    load_Team_Members()
                    set_Row(Team_member, current_row)
                    Network_Lock_Remove(2)
                    Send_Visitation_Request_Email()
                End If
            End If

            MsgBox("Tagging Complete", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            Dim eLocation As String = ""
            err("Tagging Process", ex, eLocation, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Stops with a message when neither a standard report nor a custom report type is selected.
    ''' </summary>
    Sub run_Reports()
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
            Return
        End If

        Dim mode As Integer
        ' Families give Format_Family_Mode -1 with mode 2, and individuals give 0 with mode 1. The
        ' mode is passed on when the master table is built from the tagged people.
        If load_individuals.Checked = False Then Format_Family_Mode = -1 : mode = 2 Else Format_Family_Mode = 0 : mode = 1
    
        ' A True result from Make_Master_Table_From_tags ends the run before the pre-flight check.
        If Make_Master_Table_From_tags(people, mode) = True Then Exit Sub
       

        If Pre_Flight_Check.Pre_Flight_Test() = -1 Then Exit Sub
        CursorBusy()

        Report_Pre_Setup()
        ' Report_Mode_Operation is set just before the viewer opens.
        Report_Mode_Operation = 1
        Dim s As Report_Viewer = New Report_Viewer
        s.ShowDialog()
    End Sub
    ''' <summary>
    ''' Does nothing unless Send_email is checked. The team member is read from the current grid
    ''' row: cell 2 is the ID, cell 3 the given name and cell 4 the surname, and the full name is
    ''' built as surname then given name.
    ''' </summary>
    Sub Send_Visitation_Request_Email()
        If Send_email.Checked = True Then
            Dim Team_member_Surname As String = Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value
            Dim team_Member_ID As Integer = Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value
            Dim Team_member_Given As String = Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value
            Dim Team_member_fullname As String = Team_member_Surname & " " & Team_member_Given
               
            OpenSV("SELECT * FROM qry_email_search WHERE person_id=" & team_Member_ID & ";")
            Dim send_to_address As String = ""
            If MaxRowSV > -1 Then
                Dim personal_email As String = ViewSV("personal_email", 0)
                Dim family_email As String = ViewSV("family_email", 0)
                Dim business_email As String = ViewSV("business_email", 0)
                ' The first non-empty address wins, in the order personal, family, business.
                ' Example: with an empty personal email and a filled family email, the family
                ' address is used.
                If Len(personal_email) > 0 Then send_to_address = personal_email Else If Len(family_email) > 0 Then send_to_address = family_email Else If Len(business_email) > 0 Then send_to_address = business_email
            End If

            ' With no address the method stops here. The visitation request already exists and
            ' lock 2 has already been released by the caller.
            If Len(send_to_address) = 0 Then MsgBox("Unable to send '" & Team_member_fullname & "' a email for doing the visitation as no email address exists for them in their family file", MsgBoxStyle.Information, Pc) : Exit Sub

            CursorBusy()
            ' Reads Dummy_key and surname_id from the last row of Tbl_visitation_request, after
            ' Tagging_Process has run. X is kept so that the same row can be updated once the
            ' email has been sent.
            OpenSE("Tbl_visitation_request")
            Dim X As Integer = ViewSE("Dummy_key", MaxRowSE)
            ' The pass fields and Email_Mode carry the request details to the email dialogs that
            ' follow. pass1 is cleared so that the setup dialog's answer can be told apart.
            pass1 = 0
            Email_Mode = 6
            pass2 = X
            PassA = "Visitation request for " & Team_member_fullname
            PassB = send_to_address
            PassC = Team_member_Given
            PassD = Team_member_Surname
            pass4 = team_Member_ID
            PassE = ""
            Dim Surname_ID As Integer = ViewSE("surname_id", MaxRowSE)
            pass3 = Surname_ID
            OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & Surname_ID & ";")
            ' The setup dialog is shown only when tbl_visitation has a row for this surname ID. If
            ' pass1 comes back as -1, the email is cancelled but the request stays in place.
            If MaxRowSV > -1 Then
                Visitation_Email_setup.ShowDialog()

                If pass1 = -1 Then MsgBox("The visitation request has been made. Sending an email to " & Team_member_fullname & " about the visit has been canceled", MsgBoxStyle.Information, Pc) : Exit Sub

            End If

            Visitation_Email_Sent = 0
            ' tagging_visitation is -1 only while the email form is open, and is set back to 0
            ' afterwards.
            tagging_visitation = -1
            Dim z As B_Flexible_Email_Control = New B_Flexible_Email_Control
            z.ShowDialog(Me)
            tagging_visitation = 0
            ' When the email form reports that it sent the email, the request row found by
            ' dummy_key X has its email field set to 1 and is saved.
            If Visitation_Email_Sent = -1 Then
                OpenSE("SELECT * FROM tbl_Visitation_request WHERE dummy_key=" & X & ";")
                EditSE("email", 0, 1)
                SaveSE()
            End If
        End If
    End Sub
    Private Sub people_Click(ByVal sender As Object, ByVal e As EventArgs) Handles people.Click

    End Sub
    ''' <summary>
    ''' Keeps item_count and the tag label in step with the checkboxes. During ItemCheck, e.NewValue
    ''' is the state about to be applied, so total records 1 for a check and 2 for an uncheck.
    ''' tagging_family acts as a re-entry guard, because SetItemChecked inside the loop raises this
    ''' event again.
    ''' </summary>
    Private Sub people_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles people.ItemCheck
        Try
            If tagging_family = -1 Then Exit Sub
            Dim total As Integer
            If e.NewValue = CheckState.Checked Then item_count = item_count + 1 : total = 1 Else item_count = item_count - 1 : total = 2
            If load_individuals.Checked = True Then Label_Tag.Text = "Individuals Tagged = " & item_count Else Label_Tag.Text = "Families Tagged = " & item_count
            ' With tag_fam checked, every item sharing the clicked item's ID (column 1) gets the
            ' same new state. The loop also sets the clicked item itself. The count is then
            ' rebuilt from scratch, which replaces the plus or minus 1 made above. Example:
            ' checking one of three items that share an ID raises item_count by 3.
            If tag_fam.Checked = True Then
                Dim people_ID As Integer = ListItemD2(people, 1, e.Index)
                tagging_family = -1 : For X = 0 To people.Items.Count - 1
                    Dim item_ID As Integer = CInt(ListItemD2(people, 1, X))
                    If ListItemD2(people, 1, X) = people_ID Then
                        If total = 1 Then
                            people.SetItemChecked(X, True)

                        Else

                            people.SetItemChecked(X, False)

                        End If

                    End If
                Next
                item_count = 0
                For X = 0 To people.Items.Count - 1
                    If people.GetItemChecked(X) = True Then item_count = item_count + 1
                Next
                If load_individuals.Checked = True Then Label_Tag.Text = "Individuals Tagged = " & item_count Else Label_Tag.Text = "Families Tagged = " & item_count
                tagging_family = 0
            End If
        Catch ex As Exception
            Dim eLocation As String = ""
            err("Tagging People", ex, eLocation, 0)
        End Try
    End Sub
    Private Sub people_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles people.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Each SetItemChecked call goes through people_ItemCheck, so the count, the label and family
    ''' grouping are updated item by item.
    ''' </summary>
    Private Sub Btn_Tag_all_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Tag_all.Click
        For A = 0 To people.Items.Count - 1
            people.SetItemChecked(A, True)
        Next
    End Sub
    Private Sub btn_Untag_all_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Untag_all.Click
        For A = 0 To people.Items.Count - 1
            people.SetItemChecked(A, False)
        Next
    End Sub


    Private Sub btn_BarCode_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BarCode_tag.Click
        ' pass1 gives the barcode dialog the last valid index in people.
        pass1 = people.Items.Count - 1
        Dim X As Tagging_Barcode = New Tagging_Barcode
        X.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' This checkbox, like the gender, occupation and title checkboxes below, only enables its
    ''' input. Case 12 in test_individuals requires at least one of the four to be checked.
    ''' </summary>
    Private Sub enable_In_condition_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles enable_In_condition.CheckedChanged

        If enable_In_condition.Checked = True Then
            Individual_Condition.Enabled = True
        Else
            Individual_Condition.Enabled = False
        End If

    End Sub
    Private Sub Enable_gender_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enable_gender.CheckedChanged
        If Enable_gender.Checked = True Then Gender.Enabled = True Else Gender.Enabled = False
    End Sub
    Private Sub Enable_Occupation_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enable_Occupation.CheckedChanged
        If Enable_Occupation.Checked = True Then Occupation.Enabled = True : Occ_Hidden.Enabled = True Else Occupation.Enabled = False : Occ_Hidden.Enabled = False
    End Sub
    Private Sub Enable_title_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enable_title.CheckedChanged
        If Enable_title.Checked = True Then Title_list.Enabled = True : Title_hidden.Enabled = True Else Title_list.Enabled = False : Title_hidden.Enabled = False
    End Sub
    ''' <summary>
    ''' This handler ignores the Checked value and runs on every change of add_medical. The notes
    ''' field is meant for adding a medical category.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles add_medical.CheckedChanged
        medical_notes.Enabled = True
        label_medical.Enabled = True
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles remove_medical.CheckedChanged
        medical_notes.Enabled = False
        label_medical.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies Relationship_To into the shared Global_listbox for the editor dialog to work on. The
    ''' list is copied back only when the dialog leaves pass1 at -1, so in every other case the
    ''' current list is kept unchanged.
    ''' </summary>
    Private Sub Btn_Add_relationship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add_relationship.Click
        If Relationship.SelectedIndex = -1 Then MsgBox("Please select a relationship first") : Exit Sub
        Global_listbox.Items.Clear()
        For X = 0 To Relationship_To.Items.Count - 1
            Global_listbox.Items.Add(Relationship_To.Items(X))
        Next
        PassA = ""
        Editor_Relationship_Add_Delete.ShowDialog()
        If pass1 <> -1 Then Exit Sub
        Relationship_To.Items.Clear()
        For X = 0 To Global_listbox.Items.Count - 1
            Relationship_To.Items.Add(Global_listbox.Items(X))
        Next
        Relationship_To.Focus()
    End Sub
    ''' <summary>
    ''' The relationship inputs are enabled only once a relationship is selected. Otherwise
    ''' Relationship_SelectedIndexChanged enables them when a selection is made.
    ''' </summary>
    Private Sub add_relationship_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles add_relationship.CheckedChanged
        If Relationship.SelectedIndex = -1 Then
        Else
            Btn_Add_relationship.Enabled = True
            relationship_label.Enabled = True
            Relationship_To.Enabled = True
            Relationship_To.BackColor = Color.White
        End If

    End Sub
    ''' <summary>
    ''' Removing a relationship needs no target list, so the list is disabled and greyed out.
    ''' </summary>
    Private Sub remove_relationship_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles remove_relationship.CheckedChanged
        Btn_Add_relationship.Enabled = False
        relationship_label.Enabled = False
        Relationship_To.Enabled = False
        Relationship_To.BackColor = Color.LightGray
    End Sub
    Private Sub Relationship_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Relationship.SelectedIndexChanged
        If Relationship.SelectedIndex = -1 Then
        Else
            If Btn_Add_relationship.Enabled = False Then
                Btn_Add_relationship.Enabled = True
                relationship_label.Enabled = True
                Relationship_To.Enabled = True
                Relationship_To.BackColor = Color.White
            End If
        End If

    End Sub
    Private Sub Enable_Family_Condition_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Enable_Family_Condition.CheckedChanged
        If Enable_Family_Condition.Checked = True Then family_Condition.Enabled = True Else family_Condition.Enabled = False
    End Sub
    Private Sub enabled_Memo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles enable_Memo.CheckedChanged
        If enable_Memo.Checked = True Then
            File_Memo.Enabled = True
            memo_opening.Enabled = True
            Label_additional.Enabled = True
        Else
            File_Memo.Enabled = False
            memo_opening.Enabled = False
            Label_additional.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' A visit request disables the post-visit note and enables the email option.
    ''' Send_Visitation_Request_Email reads Send_email after a request has been tagged.
    ''' </summary>
    Private Sub opt_Visit_request_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opt_Visit_request.CheckedChanged
        If opt_Visit_request.Checked = True Then
            Post_Visit_Note.Enabled = False
            Send_email.Enabled = True

            Label72.Enabled = False
        Else
            Post_Visit_Note.Enabled = True
            Send_email.Enabled = False

            Label72.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' A completed visit enables both the post-visit note and the email checkbox.
    ''' </summary>
    Private Sub Opt_visit_complete_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Opt_visit_complete.CheckedChanged
        If Opt_visit_complete.Checked = True Then
            Post_Visit_Note.Enabled = True
            Send_email.Enabled = True
        Else
            Post_Visit_Note.Enabled = False
            Send_email.Enabled = False
        End If

    End Sub

End Class
