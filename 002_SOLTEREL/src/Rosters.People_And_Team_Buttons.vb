' Manages the roster form's buttons and list events that put people, teams and comments on the
' selected duty for the selected date. Removing a person or a team deletes that member's row in
' tbl_roster_build, or blanks one of its team_memory1 to team_memory5 slots, and adding a comment
' writes tbl_roster_comment rows for one duty or for several duties found by query. Each change
' refreshes the lists through update_build_list. When Cloud_Active is -1, each change also sends a
' "☺"-separated record to Create_Cloud_Roster_Record_Update. The handlers share form-level state
' such as Date_Id, Duty_Id, delete_Comment, adding_comment and the pass1, PassA and pass8 values
' exchanged with the statistics and comment dialogs, and flags use -1 for on and 0 for off.
Partial Public Class Rosters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected row of selected_people, which is either a comment or a rostered person,
    ''' and then clears any team slots that tie the remaining people to the removed person's teams.
    ''' </summary>
    Private Sub btn_remove_people_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove_people.Click
        Try
            Dim exit_flag As Integer
            Dim carrier_id As Integer
            Dim bypass_flag As Integer
            Dim counter As Integer
            Dim team_no As Integer
            Dim comment_text As String
            '<Added post build 9>
            Dim ref_num As Integer
            '</Added post build 9>

            comment_text = ""
            Dim cloud_record As String
            cloud_record = ""
            '<Added post build 9>
            Dim team_array(4) As Integer
            '</Added post build 9>

            If selected_people.SelectedIndex > -1 Then
                ' The item data is 0 for comment rows and the person's id otherwise, so carrier_id
                ' picks which table the removal works on.
                carrier_id = ListItemD(selected_people, -1)

                ' When delete_Comment is -1 the confirmation is skipped and the flag is cleared,
                ' so only that one removal goes through unasked.
                If delete_Comment = -1 Then
                    delete_Comment = 0
                Else
                    If carrier_id = 0 Then
                        exit_flag = MsgBox("Are you sure that you wish to remove this comment from the roster duty?", vbQuestion + vbYesNo, Pc)
                    Else
                        exit_flag = MsgBox("Are you sure that you wish to remove " & ListDesc(selected_people, -1) & " from being rostered on with the duty " & ListDesc(Select_duty, -1) & "?", vbQuestion + vbYesNo, Pc)
                    End If
                    ' Exit Try also skips the cloud record at the end, so a declined removal sends
                    ' nothing.
                    If exit_flag = vbNo Then
                        Exit Try
                    End If
                End If

                'delete a duty aspect
100:
                ' Every comment row has id 0, so the comment is found by its text, and only the
                ' first row with equal text is deleted. Duplicate texts are removed one per call.
                If carrier_id = 0 Then
                    ref_num = 14 '<cloud_record>
                    'deleting the comment
                    OpenSE("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & Date_Id & " AND [duty_id] = " & Duty_Id & ";")
                    comment_text = ListDesc(selected_people, -1)
                    For counter = 0 To MaxRowSE
                        If ViewSE("comment", counter) = comment_text Then
                            DeleteRowSE(counter)
                            SaveSE()
                            Exit For
                        End If
                    Next
                    ' The edit button is turned off because the comment it would act on has just
                    ' been deleted.
                    Edit_Comments.Enabled = False
                Else
                    ' The query is limited to this date and person, and only row 0 is read and
                    ' deleted.
                    ref_num = 15 '<cloud_record>
                    'deleting record from build
                    OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & Date_Id & " AND [Roster_people_id]= " & carrier_id & ";")
                    ' The five team slots are copied before the row is deleted, because the
                    ' cleanup below needs them to find the other members of the same teams.
                    If MaxRowSE > -1 Then
                        '<Added post build 9>
                        team_array(0) = ViewSE("team_memory1", 0)
                        team_array(1) = ViewSE("team_memory2", 0)
                        team_array(2) = ViewSE("team_memory3", 0)
                        team_array(3) = ViewSE("team_memory4", 0)
                        team_array(4) = ViewSE("team_memory5", 0)
                        '</Added post build 9>
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                ' The list is rebuilt here so the loop below walks the people that remain after
                ' the deletion.
                update_build_list()

                '<Added post build 9>
                cloud_record = ""
                ' For the comment path team_array stays all zero. For a person in teams, every
                ' listed person with a build row is checked, and any of their slots holding one of
                ' the removed person's team ids is blanked.
                If (team_array(0) > 0 Or team_array(1) > 0 Or team_array(2) > 0 Or team_array(3) > 0) Or team_array(4) Then
                    For counter = 0 To selected_people.Items.Count - 1
                        OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & Date_Id & " AND [Roster_people_id]= " & ListItemD(selected_people, counter) & ";")
                        If MaxRowSE > -1 Then
                            ' cloud_record collects the id of every person who has a build row,
                            ' each followed by "#", for the cloud message.
                            cloud_record = cloud_record & ListItemD(selected_people, counter) & "#"
                            For team_no = 0 To 4
                                ' Each of the five stored team ids is compared against all five
                                ' slots. For example, if the removed person held team 7 and
                                ' another person has team_memory2 = 7, that slot is emptied.
                                If team_array(team_no) = ViewSE("team_memory1", 0) Then
                                    EditSE("team_memory1", 0, "")
                                    bypass_flag = -1
                                End If
                                If team_array(team_no) = ViewSE("team_memory2", 0) Then
                                    EditSE("team_memory2", 0, "")
                                    bypass_flag = -1
                                End If
                                If team_array(team_no) = ViewSE("team_memory3", 0) Then
                                    EditSE("team_memory3", 0, "")
                                    bypass_flag = -1
                                End If
                                If team_array(team_no) = ViewSE("team_memory4", 0) Then
                                    EditSE("team_memory4", 0, "")
                                    bypass_flag = -1
                                End If
                                If team_array(team_no) = ViewSE("team_memory5", 0) Then
                                    EditSE("team_memory5", 0, "")
                                    bypass_flag = -1
                                End If
                                ' bypass_flag becomes -1 once any slot has been blanked, and
                                ' SaveSE is called only when it is -1.
                                If bypass_flag = -1 Then
                                    SaveSE()
                                End If
                            Next
                        End If
                    Next
                End If
                '</Added post build 9>

                update_build_list()

                '<Added post build 10>
                Roster_PreFlight_needs_Resetting = -1
                '</Added post build 10>
                btn_remove_people.Enabled = False
                ' No row is selected after the removal, so the buttons that need a selection are
                ' turned off.
                btn_stats.Enabled = False
            End If
            ListDesc(Select_date, -1)
            ' The fields are sent in this order: ref_num (14 for a comment, 15 for a person),
            ' carrier_id, Duty_Id, the "#"-joined ids, the comment text, the project's item data
            ' and Date_Id.
            If Cloud_Active = -1 Then
                Create_Cloud_Roster_Record_Update(CStr(ref_num) & "☺" & carrier_id & "☺" & Duty_Id & "☺" & cloud_record & "☺" & comment_text & "☺" & ComboItemD(Project, Project.SelectedIndex) & "☺" & Date_Id)
            End If
        Catch ex As Exception
            Dim exstr As String = ""
            ' Any exception is passed to err with a label naming this action, so the handler never
            ' throws to the form.
            err("Roster Remove Individual", ex, exstr, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the statistics dialog for one person, whose id goes in pass1 and name in PassA.
    ''' </summary>
    Private Sub btn_stats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stats.Click
        Try
            ' A selection in either people list is required.
            If available_people.SelectedIndex = -1 And selected_people.SelectedIndex = -1 Then
                MsgBox("Please Select a person in the available people list for finding their statistics", vbInformation, Pc)
                Exit Try
            End If
            If available_people.SelectedIndex > -1 Then
                If ListItemD(available_people, -1) = 0 Then
                    MsgBox("Unable to do statistics on comments, you need to choose an actual person", vbInformation, Pc)
                    Exit Try
                End If
                pass1 = ListItemD(available_people, -1)
                PassA = ListDesc(available_people, -1)
            End If
            ' This check runs after the available_people one, so when both lists have a selection
            ' the selected_people person is the one passed on.
            If selected_people.SelectedIndex > -1 Then
                ' Comment rows carry id 0 and are refused, since statistics need a real person.
                If ListItemD(selected_people, -1) = 0 Then
                    MsgBox("Unable to do statistics on comments, you need to choose an actual person", vbInformation, Pc)
                    Exit Try
                End If
                pass1 = ListItemD(selected_people, -1)
                PassA = ListDesc(selected_people, -1)
            End If
            Roster_Statisics.ShowDialog()
        Catch ex As Exception
            Dim exstr As String = ""
            err("Roster Individual Statistics Run", ex, exstr, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a comment for the selected date, with the scope chosen in the Roster_Comment dialog.
    ''' </summary>
    Private Sub btn_Comment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Comment.Click
        Try
            ' A date must be selected first, and the message differs depending on whether any
            ' dates have been built at all.
            If Select_date.SelectedIndex = -1 Then
                If Select_date.Items.Count = 0 Then
                    Dim exit_flag As Integer
                    exit_flag = MsgBox("You need to firstly build dates for the roster before attempting in adding a comment to the roster, this is done by pressing the 'Build Dates' button", vbInformation, Pc)
                    Exit Try
                Else
                    Dim exit_flag As Integer
                    exit_flag = MsgBox("Please select a date first before adding a comment to the roster", vbInformation, Pc)
                    Exit Try
                End If
            End If

            '<Added post build 7>
            Dim no_of_duties As Integer
            Dim open_flag As Integer
            Dim array_duty As Integer
            Dim array_date As Integer
            Dim counter_c As Integer
            '<Added post build 9>
            Dim local_selected_duty As Integer
            '</Added post build 9>
            local_selected_duty = 0
            '</Added post build 7>


            pass8 = 0
            ' pass8 is reset to 0 before the dialog opens. Afterwards -1 cancels, 1, 2 or 3 picks
            ' a scope handled below, and PassA holds the comment text; an empty text adds nothing.
            Roster_Comment.ShowDialog()
            If pass8 = -1 Then
                Exit Try
            End If

            ' The remove buttons are turned off because the selected_people selection is about to
            ' change.
            comment_selected_duty = pass8
            If btn_remove_people.Enabled Then
                btn_remove_people.Enabled = False
                btn_stats.Enabled = False
            End If

            '<Added post build 7>
            Dim duty_array(500) As Integer
            '</Added post build 7>

            If comment_selected_duty = 1 Then 'Adding Comment to current duty
                '<Added post build 9>
                local_selected_duty = 1
                '</Added post build 9>
                If Len(PassA) > 0 Then
                    ' Scope 1 writes a single row for the current date and duty.
                    OpenSE("tbl_roster_comment")
                    AddRowSE()
                    RowDataSE("date_id", Date_Id)
                    RowDataSE("duty_id", Duty_Id)
                    RowDataSE("comment", PassA)
                    UpdateRowSE()
                    SaveSE()
                    ' adding_comment is -1 only while the new comment is being placed in
                    ' selected_people, and it goes back to 0 right after.
                    adding_comment = -1
                    If selected_people.Items.Count = 0 Then
                        ListBuild(selected_people, PassA, 0)
                    Else
                        ListBuild(selected_people, PassA, 0)
                        ' Example of the reordering: [c1, p5, p9, new] finds its first person at
                        ' index 1. Inserting the selected copy there gives [c1, new, p5, p9, new],
                        ' and dropping the last item leaves [c1, new, p5, p9].
                        selected_people.SelectedIndex = selected_people.Items.Count - 1 'to fire off listbox pic load functions
                        'moving comments to the top of the list
                        For counter_c = 0 To selected_people.Items.Count - 1
                            If ListItemD(selected_people, counter_c) > 0 Then
                                ' The selected new comment is inserted before the first person row
                                ' (id > 0), and its copy at the end is then removed so
                                ' comments stay ahead of people. If no person row exists, the
                                ' comment stays last.
                                selected_people.Items.Insert(counter_c, selected_people.SelectedItem) 'moving comment to the top of the list
                                selected_people.Items.RemoveAt(selected_people.Items.Count - 1) 'moving comment to the top of the list
                                Exit For
                            End If
                        Next
                    End If
                    adding_comment = 0
                End If
            End If

            '<Added post build 7>
            If comment_selected_duty = 2 Then 'Adding Comment to others that have no comment on the same day
                '<Added post build 9>
                local_selected_duty = 2
                '</Added post build 9>
                If Len(PassA) > 0 Then
                    ' Scope 2 gives the comment to every distinct duty that the project query
                    ' returns, all on the current Date_Id.
                    Roster_view_multi_build = -1
                    OpenSV("SELECT * FROM [qry_roster_comment_duty_find] WHERE [Roster_project_id] = " & Roster_id & ";")
                    ' This builds the list of distinct duty ids in duty_array. For example, query
                    ' rows 4, 7, 4 leave [4, 7, 0, ...] with no_of_duties = 2, and unfilled
                    ' entries stay 0, which marks the end of the list.
                    no_of_duties = 0
                    For array_duty = 0 To MaxRowSV
                        array_date = ViewSV("duty_id", array_duty)
                        open_flag = 0
                        For counter_c = 0 To no_of_duties
                            If duty_array(counter_c) = array_date Then open_flag = -1
                        Next
                        If open_flag = 0 Then
                            duty_array(no_of_duties) = array_date
                            no_of_duties = no_of_duties + 1
                        End If
                    Next

                    OpenSE("tbl_roster_comment")
                    ' Rows are written until the first entry that is 0 or less, and SaveSE is
                    ' called once after all the rows are added.
                    For array_duty = 0 To 500
                        If duty_array(array_duty) <= 0 Then Exit For
                        AddRowSE()
                        RowDataSE("date_id", Date_Id)
                        RowDataSE("duty_id", duty_array(array_duty))
                        RowDataSE("comment", PassA)
                        UpdateRowSE()
                    Next
                    SaveSE()

                    ' The new comment is added to the visible list with the same move-to-top step
                    ' as scope 1.
                    adding_comment = -1
                    If selected_people.Items.Count = 0 Then
                        ListBuild(selected_people, PassA, 0)
                    Else
                        ListBuild(selected_people, PassA, 0)
                        selected_people.SelectedIndex = selected_people.Items.Count - 1 'to fire off listbox pic load functions
                        'moving comments to the top of the list
                        For counter_c = 0 To selected_people.Items.Count - 1
                            If ListItemD(selected_people, counter_c) > 0 Then
                                selected_people.Items.Insert(counter_c, selected_people.SelectedItem) 'moving comment to the top of the list
                                selected_people.Items.RemoveAt(selected_people.Items.Count - 1) 'moving comment to the top of the list
                                Exit For
                            End If
                        Next
                    End If
                    adding_comment = 0
                End If
            End If
            '</Added post build 7>

            '<Added post build 9>
            If comment_selected_duty = 3 Then 'Adding Comment to others that have no comment for this duty day
                ' diverting_code becomes -1 only when the current Duty_Id is among the duties that
                ' get the comment, and only then is the visible list updated.
                Dim diverting_code As Integer
                local_selected_duty = 3
                If Len(PassA) > 0 Then
                    diverting_code = 0
                    Roster_view_multi_build = -1
                    ' Scope 3 uses the same project query as scope 2, but it skips duties that
                    ' already have something on this date.
                    OpenSV("SELECT * FROM [qry_roster_comment_duty_find] WHERE [Roster_project_id] = " & Roster_id & ";")
                    no_of_duties = 0
                    For array_duty = 0 To MaxRowSV
                        array_date = ViewSV("duty_id", array_duty)
                        open_flag = 0
                        For counter_c = 0 To no_of_duties
                            If duty_array(counter_c) = array_date Then open_flag = -1
                        Next
                        If open_flag = 0 Then
                            ' A duty is added only when qry_roster_comment_duty_find2 returns no
                            ' rows for that duty and Date_Id.
                            OpenSV2("SELECT * FROM [qry_roster_comment_duty_find2] WHERE [duty_id] = " & array_date & " and [Date_id]=" & Date_Id & ";")
                            If MaxRowSV2 = -1 Then
                                If Duty_Id = array_date Then
                                    diverting_code = -1
                                End If
                                duty_array(no_of_duties) = array_date
                                no_of_duties = no_of_duties + 1
                            End If
                        End If
                    Next

                    ' The write step is the same as in scope 2, with one row per collected duty
                    ' for Date_Id.
                    OpenSE("tbl_roster_comment")
                    For array_duty = 0 To 500
                        If duty_array(array_duty) <= 0 Then Exit For
                        AddRowSE()
                        RowDataSE("date_id", Date_Id)
                        RowDataSE("duty_id", duty_array(array_duty))
                        RowDataSE("comment", PassA)
                        UpdateRowSE()
                    Next
                    SaveSE()

                    If diverting_code = -1 Then
                        adding_comment = -1
                        If selected_people.Items.Count = 0 Then
                            ListBuild(selected_people, PassA, 0)
                        Else
                            ListBuild(selected_people, PassA, 0)
                            selected_people.SelectedIndex = selected_people.Items.Count - 1 'to fire off listbox pic load functions
                            'moving comments to the top of the list
                            For counter_c = 0 To selected_people.Items.Count - 1
                                If ListItemD(selected_people, counter_c) > 0 Then
                                    selected_people.Items.Insert(counter_c, selected_people.SelectedItem) 'moving comment to the top of the list
                                    selected_people.Items.RemoveAt(selected_people.Items.Count - 1) 'moving comment to the top of the list
                                    Exit For
                                End If
                            Next
                        End If
                        adding_comment = 0
                    End If
                    ' Only scope 3 sets these reset flags to -1.
                    reset_roster = -1
                    reset_roster_grid = -1
                End If
            End If
            '</Added post build 9>

            If Cloud_Active = -1 Then
                ListDesc(Select_date, -1)
                ' The fields are sent in this order: 16, the scope that ran (0 if none did),
                ' Duty_Id, the comment text, the project's item data and Date_Id.
                Create_Cloud_Roster_Record_Update("16☺" & CStr(local_selected_duty) & "☺" & Duty_Id & "☺" & PassA & "☺" & ComboItemD(Project, Project.SelectedIndex) & "☺" & Date_Id)
            End If
        Catch ex As Exception
            Dim exstr As String = ""
            err("Roster Add Comment", ex, exstr, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds every member of the selected available team to the duty, after several checks that each
    ''' stop the add.
    ''' </summary>
    Private Sub btn_add_team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_team.Click
        Try
            Dim x As Integer
            Dim exit_flag As Integer
            Dim Carrier_id As Integer

            ' The trailing note gives 2 as the available-teams add case, and a result of -1 stops
            ' the add.
            If check_listbox_state(2) = -1 Then Exit Try '2 is for available teams add button
            If available_teams.SelectedIndex = -1 Then Exit Try

            Carrier_id = ListItemD(available_teams, -1)
            ' A team that is already in selected_Teams is rejected.
            For x = 0 To selected_Teams.Items.Count - 1
                If Carrier_id = ListItemD(selected_Teams, x) Then
                    exit_flag = MsgBox("This team has already been selected", vbInformation, Pc)
                    Exit Try
                End If
            Next

            If available_teams.SelectedIndex > -1 Then 'All checks must be complete
                ' A count above 4 means five teams are already listed, so a sixth is refused.
                If selected_Teams.Items.Count > 4 Then
                    exit_flag = MsgBox("Unable to add any more teams, the maximum amount of teams allowed per duty per day is five.", vbInformation, Pc)
                    Exit Try
                End If
                ' The team's people are loaded here, and a team with no people cannot be added.
                OpenSV4("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & Carrier_id & ";")
                If (MaxRowSV4 = -1) Then
                    exit_flag = MsgBox("People are yet to be assigned to this team", vbInformation, Pc)
                    Exit Try
                End If

                'Are we exceeding our total amount of teams that we set
                If auto_analysis.Checked = True Then
                    ' With auto_analysis checked, column 3 of the duty item is the limit, and
                    ' count > limit - 1 asks before adding. For example, with a limit of 3, two
                    ' listed teams pass (2 > 2 is false) and three listed teams prompt (3 > 2).
                    If selected_Teams.Items.Count > (ListitemD15(Select_duty, 3, Select_duty.SelectedIndex) - 1) Then
                        exit_flag = MsgBox("The Maximum amount of teams that has been set for this duty has been reached. Do you wish to continue to add this team?", vbQuestion + vbYesNo, Pc)
                        If exit_flag = vbNo Then
                            Exit Try
                        End If
                    End If

                End If

                'Open the people that are on the select team
                Dim y_location As Integer
                Dim proceed_flag As Integer
                Dim X_location As Integer
                Dim PassB As String
                ' The shared roster_* values are filled from the current date, duty and team
                ' selections before each member is passed to build_person.
                PassB = ListDesc(Select_date, -1)
                roster_analysis = auto_analysis.Checked
                roster_date_id = ListItemD(Select_date, -1)
                roster_date_actual = ListDesc(Select_date, -1)
                roster_Duty_Id = ListitemD15(Select_duty, 1, -1)
                roster_team_id = ListItemD(available_teams, -1)
                ' The first argument to build_person is 2, which the code marks as the team case.
                y_location = 2 'team
                For X_location = 0 To MaxRowSV4
                    proceed_flag = ViewSV4("roster_people_id", X_location)
                    ' Roster_Name is rebuilt for each row from the surname and given name of that
                    ' query row before the call.
                    Roster_Name = Roster_Surname2(X_location) & " " & Given_Name("QRY_1", X_location, Dtset_S_V4)
                    Roster_Module_Add_Records.build_person(y_location, proceed_flag, 1, PassB, selected_people, selected_Teams, Project)
                Next
                ' The lists are refreshed once, after all the members have been added.
                update_build_list()

                '<Added post build 11>
                Roster_PreFlight_needs_Resetting = -1
                '</Added post build 11>

            End If
        Catch ex As Exception
            Dim exstr As String = ""
            err("Roster Add Team", ex, exstr, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the selected team off the duty by updating the build row of each person shown in
    ''' selected_people.
    ''' </summary>
    Private Sub btn_remove_team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove_team.Click
        Try
            Dim action As String
            Dim exit_flag As Integer
            Dim x As Integer
            Dim Found_Duty As Integer
            Dim MB_Count As Integer
            Dim MB_Assigned As Integer
            action = ""

            If selected_Teams.SelectedIndex <= -1 Then
                Exit Try
            End If
            Dim MB_Lock(4) As Integer
            ' Nothing changes unless the removal is confirmed.
            exit_flag = MsgBox("Are you sure that you wish to remove the team from the roster duty?", vbQuestion + vbYesNo, Pc)
            If exit_flag = vbNo Then
                Exit Try
            End If

            Dim Teams As Integer
            Teams = ListItemD(selected_Teams, -1)

            For x = 0 To selected_people.Items.Count - 1
                Dim member As Integer
                member = ListItemD(selected_people, x)
                ' action collects every listed member id, each followed by "#", even those without
                ' a build row, for the cloud message.
                action = action & member & "#"
                Found_Duty = 0
                OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & Date_Id & " AND [Roster_people_id]= " & member & ";")
                If MaxRowSE > -1 Then
                    '<Post build Released 4 change>
                    MB_Count = 0
                    MB_Assigned = ViewSE("team_memory1", 0)
                    If MB_Assigned > 0 Then
                        If Teams = MB_Assigned Then
                            Found_Duty = 1
                        End If
                        MB_Count = MB_Count + 1
                    End If
                    MB_Assigned = ViewSE("team_memory2", 0)
                    If MB_Assigned > 0 Then
                        If Teams = MB_Assigned Then
                            Found_Duty = 2
                        End If
                        MB_Count = MB_Count + 1
                    End If
                    MB_Assigned = ViewSE("team_memory3", 0)
                    If MB_Assigned > 0 Then
                        If Teams = MB_Assigned Then
                            Found_Duty = 3
                        End If
                        MB_Count = MB_Count + 1
                    End If
                    MB_Assigned = ViewSE("team_memory4", 0)
                    If MB_Assigned > 0 Then
                        If Teams = MB_Assigned Then
                            Found_Duty = 4
                        End If
                        MB_Count = MB_Count + 1
                    End If
                    MB_Assigned = ViewSE("team_memory5", 0)
                    If MB_Assigned > 0 Then
                        If Teams = MB_Assigned Then
                            Found_Duty = 5
                        End If
                        MB_Count = MB_Count + 1
                    End If
                    ' If this team is the person's only filled slot, the whole row is deleted;
                    ' otherwise only that slot is blanked. For example, slots 7,0,3,0,0 with team
                    ' 3 give MB_Count 2 and Found_Duty 3, so team_memory3 is cleared, while slots
                    ' 0,3,0,0,0 give MB_Count 1 and the row is deleted.
                    If MB_Count = 1 Then
                        If Found_Duty > 0 Then
                            DeleteRowSE(0)
                            SaveSE()
                        End If
                    Else
                        If Found_Duty > 0 Then
                            If Found_Duty = 1 Then EditSE("team_memory1", 0, "")
                            If Found_Duty = 2 Then EditSE("team_memory2", 0, "")
                            If Found_Duty = 3 Then EditSE("team_memory3", 0, "")
                            If Found_Duty = 4 Then EditSE("team_memory4", 0, "")
                            If Found_Duty = 5 Then EditSE("team_memory5", 0, "")
                            SaveSE()
                        End If
                    End If
                    '</Post build Released 4 change>
                End If
            Next
            If Cloud_Active = -1 Then
                ' The fields are sent in this order: 17, the "#"-joined member ids, the team id,
                ' the project's item data and Date_Id.
                Create_Cloud_Roster_Record_Update("17☺" & action & "☺" & Teams & "☺" & ComboItemD(Project, Project.SelectedIndex) & "☺" & Date_Id)
            End If
            ' The lists are refreshed after all members are updated, and the remove button is
            ' turned off since the selected team is gone.
            update_build_list()
            '<Added post build 11>
            Roster_PreFlight_needs_Resetting = -1
            '</Added post build 11>
            btn_remove_team.Enabled = False
        Catch ex As Exception
            Dim exstr As String = ""
            err("Roster Remove Team", ex, exstr, 0)
        End Try
    End Sub



    Private Sub available_people_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles available_people.DoubleClick
        ' A double-click adds the person through the add button's own click handler.
        btn_add_people.PerformClick()
    End Sub

    ''' <summary>
    ''' Selecting an available person clears the selections in the other three lists and enables
    ''' only the buttons that act on an available person.
    ''' </summary>
    Private Sub available_people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles available_people.SelectedIndexChanged
        If available_people.SelectedIndex = -1 Then
            Exit Sub
        End If
        selected_people.SelectedIndex = -1
        available_teams.SelectedIndex = -1
        selected_Teams.SelectedIndex = -1
        btn_add_people.Enabled = True
        btn_remove_people.Enabled = False
        btn_Comment.Enabled = True
        btn_stats.Enabled = True
        auto_analysis.Enabled = True
        btn_add_team.Enabled = False
        btn_remove_team.Enabled = False
        Edit_Comments.Enabled = False

    End Sub

    ''' <summary>
    ''' A double-click on a comment row (id 0) sends the current date, duty and comment flags to
    ''' Update_Comments, while a double-click on a person runs the remove handler.
    ''' </summary>
    Private Sub selected_people_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selected_people.DoubleClick
        If selected_people.SelectedIndex > -1 Then
            If CInt(ListItemD(selected_people, -1)) = 0 Then
                Dim Counted As Integer
                Update_Comments(Date_Id, adding_comment, Duty_Id, delete_Comment, btn_remove_people, selected_people, Counted)
            Else
                btn_remove_people.PerformClick()
            End If
        End If
    End Sub
End Class
