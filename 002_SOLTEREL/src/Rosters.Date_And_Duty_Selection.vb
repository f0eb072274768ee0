' Handles the roster screen where a user picks a roster event, then a date and a duty, and sees
' who can be rostered and who already is. The Load button locks the event against other network
' users, fills the date and duty lists and selects a duty; selecting a duty or a date rebuilds the
' available and selected people and team lists from the database. The handlers share form-level
' state such as Roster_id, Date_Id, Duty_Id, duty_memory, current_Roster and Roster_loaded, so
' Load must run before the date and duty handlers have anything to work on. Dialogs are handed
' their inputs through the shared pass1 to pass3 values.
Partial Public Class Rosters
    Inherits System.Windows.Forms.Form

#Region "Combobox Event changes"

    Private Sub ToolStripButton_Load_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click
        Dim ctr As Integer

        Dim row_position As Integer
        Try

            If Project.SelectedIndex = -1 Then
                ctr = MsgBox("Unable to Load the Roster Event as no Roster Events have been setup. Please go to the Roster setup area that is accessed from the main menu setup tab.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Roster_id is set before the lock checks, so it holds the new event's id even if a
            ' lock stops the load.
            Roster_id = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))

            ' Locking only applies in network mode; a single-user setup skips straight to filling
            ' the lists.
            If Network = -1 Then
                DB_Family_View_Single.OpenSV("tbl_locked_area")

                For ctr = 0 To MaxRowSV

                    ' Any row in tbl_locked_area with value 7 blocks entry for every roster event,
                    ' not just the selected one.
                    If DB_Family_View_Single.ViewSV("locked_area", ctr) = 7 Then
                        MsgBox("Unable to enter this Roster Event as another user in the Roster Setup area" & Carriage_R_D & "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
                Try
                    ' The lock row is only written when the chosen event differs from the one
                    ' already loaded, so reloading the same event does not trip over its own lock.
                    If Roster_loaded <> Common_Combobox.ComboItemD(Project, Project.SelectedIndex) Or row_position = -1 Then
                        row_position = 0
                        DB_Family_Edit_Single.OpenSE("tbl_Roster_locked")

                        Dim Temp_pos As Integer

                        Temp_pos = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))

                        Dim match As Integer
                        match = 0
                        ' MaxRowSE is the last row index, so when the table is empty the loop does
                        ' not run and match stays 0.
                        For ctr = 0 To MaxRowSE
                            If DB_Family_Edit_Single.ViewSE("Roster_locked", ctr) = Temp_pos Then
                                match = -1
                                Exit For
                            End If
                        Next

                        ' No existing lock for this event: a lock row holding the event id is
                        ' added and saved at once, so other users see it before this user starts
                        ' editing.
                        If match = 0 Then
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("Roster_locked", Common_Combobox.ComboItemD(Project, Project.SelectedIndex))
                            DB_Family_Edit_Single.UpdateRowSE()
                            DB_Family_Edit_Single.SaveSE()

                        Else
                            MsgBox("Unable to enter this Roster Event as another user is either editing this Roster Event or is in the Roster Setup area." & Carriage_R_D & "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Roster Event. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Roster Event found in the Setup area at the Main Menu.", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If

                        ' Both values record the locked event; Project_SelectedIndexChanged
                        ' compares against current_Roster and clears Roster_loaded when it
                        ' releases the lock.
                        Roster_loaded = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))
                        current_Roster = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))
                    End If
                Catch ex As Exception
                    MsgBox("Unable to enter this Roster Event as another user is either editing this Roster Event or is in the Roster Setup area." & Carriage_R_D & "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Roster Event. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Roster Event found in the Setup area at the Main Menu.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try
            End If

            CursorBusy()

            available_people.Items.Clear()
            available_teams.Items.Clear()
            selected_people.Items.Clear()
            selected_Teams.Items.Clear()
            ' Dates are rebuilt before the duty list, so a duty selected below can use the current
            ' date when it builds the selected lists.
            Load_Roster_Dates()
            Select_duty.Items.Clear()

            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Roster_id & ";")

            For ctr = 0 To MaxRowSV
                ' Each duty item stores its id, maximum people and maximum teams in slots 1, 2 and
                ' 3, which the duty handler and the add-person check read back with ListitemD15.
                ListBuild15(Select_duty, Duty_Fix(DB_Family_View_Single.ViewSV("duty", ctr)), DB_Family_View_Single.ViewSV("duty_id", ctr), DB_Family_View_Single.ViewSV("max_people", ctr), DB_Family_View_Single.ViewSV("max_team", ctr))
            Next

            If Select_duty.Items.Count > 0 Then
                ' row_position is reused here as a flag: 0 means no remembered duty was found, -1
                ' means one was found and already selected.
                row_position = 0

                ' duty_memory holds the text of the last selected duty, so switching events keeps
                ' the same duty if the new event has one with that name.
                If Len(duty_memory) > 0 Then
                    For i As Integer = 0 To Select_duty.Items.Count - 1
                        If duty_memory = Select_duty.Items(i).ToString Then
                            ' Setting SelectedIndex raises Select_duty_SelectedIndexChanged, which
                            ' fills the people and team lists.
                            Select_duty.SelectedIndex = i
                            row_position = -1
                            Exit For
                        End If
                    Next
                End If

                If row_position = 0 Then Select_duty.SelectedIndex = 0
                btn_Comment.Enabled = True
            Else
                btn_Comment.Enabled = False
            End If

            ToolStripButton_Load.Enabled = False
            Panel1.Enabled = True
            ' Runs after the duty selection so the add and remove buttons start disabled even
            ' though a duty is now selected.
            Turn_options_off()
            CursorFree()


        Catch ex As Exception
            Dim Crntline As String = ""
            err("Roster Load Records", ex, Crntline, 0)
        End Try
    End Sub


    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Dim current_roster_id As Integer

        Dim Crntline As String
        Try

            ' loaded is 0 while the form is still starting, so selection changes made during setup
            ' do nothing.
            If loaded = 0 Then Exit Sub

            If Project.SelectedIndex > -1 Then

                ' MOVE CODE When changing Roster
                If current_Roster = Common_Combobox.ComboItemD(Project, Project.SelectedIndex) Then
                    Exit Sub
                End If

                If Network = -1 Then


                    ' The previous event only holds a lock if it was loaded, which Panel1 being
                    ' enabled shows; its lock row is then deleted so other users can enter it.
                    If current_Roster > -1 AndAlso Panel1.Enabled = True Then
                        'delete the prior row.
                        Try

                            current_roster_id = current_Roster

                            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_locked] WHERE [roster_locked]=" & current_roster_id & ";")


                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            DB_Family_Edit_Single.SaveSE()
                            ' Resetting Roster_loaded to -1 makes the next Load write a fresh lock
                            ' row even if the user comes back to the same event.
                            Roster_loaded = -1


                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If

            current_Roster = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))

            Save_Project_Position(7, Project)
            Roster_Name = Common_Combobox.ComboDesc(Project, -1)
            Roster_id = CInt(Common_Combobox.ComboItemD(Project, Project.SelectedIndex))
            ' Everything tied to the old event is cleared and the panel disabled until the user
            ' presses Load again.
            Panel1.Enabled = False
            Select_date.Items.Clear()
            Select_duty.Items.Clear()
            available_people.Items.Clear()
            available_teams.Items.Clear()
            selected_people.Items.Clear()
            selected_Teams.Items.Clear()
            Btn_Date_Notes.Enabled = False
            btn_Date_Analysis.Enabled = False
            duty_label.Text = ""
            ToolStripButton_Load.Enabled = True

        Catch ex As Exception
            Crntline = ""
            err("Roster Event Change", ex, Crntline, 0)
        End Try
    End Sub


    Private Sub Select_date_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_date.DoubleClick
        btn_Date_Analysis.PerformClick()
    End Sub


    Private Sub Select_date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_date.SelectedIndexChanged
        Dim Crntline As String
        Try
            If Select_date.SelectedIndex = -1 Then Exit Sub
            ' The selected date's id and text are kept in shared fields used by the notes dialog,
            ' the build query and the add-person path.
            Date_Id = CInt(ListItemD(Select_date, -1))
            date_memory = ListDesc(Select_date, -1)

            roster_date_position(date_memory)

            test_Notes_Active()
            ' Rerunning the duty handler rebuilds the selected people and teams for the new date
            ' with the current duty.
            If Select_duty.SelectedIndex > -1 Then
                Select_duty_SelectedIndexChanged(sender, Dummy)

            End If


            ' This must come after the duty handler, which turns btn_Comment on; the comment
            ' button stays off after a date change.
            btn_Comment.Enabled = False


        Catch ex As Exception
            Crntline = ""
            err("Roster Date Change", ex, Crntline, 0)
        End Try
    End Sub

#End Region

#Region "Notes"

    Private Sub Btn_Date_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Date_Notes.Click
        If Select_date.SelectedIndex = -1 Then Exit Sub

        ' The notes dialog reads its inputs from the shared pass values: 4 as the first value,
        ' then the date and the roster event.
        pass1 = 4
        pass2 = Date_Id
        pass3 = Roster_id
        Common_Edit_Notes.ShowDialog()

        ' The dialog may have added or removed notes, so the notes icon is refreshed.
        test_Notes_Active()
    End Sub

#End Region

#Region "Dont do"

    Private Sub Select_duty_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_duty.DoubleClick

        ' The duty properties dialog receives -1 plus the selected event and duty positions
        ' through the shared pass values.
        pass1 = -1
        pass2 = Project.SelectedIndex
        pass3 = Select_duty.SelectedIndex
        Roster_Duty_Properties.ShowDialog()

    End Sub

    Private Sub Select_duty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_duty.SelectedIndexChanged
        Dim ctr As Integer
        Dim temp_test As String = ""
        Dim Crntline As String

        Try

            If Select_duty.SelectedIndex = -1 Then Exit Sub
            ' Add and remove buttons are disabled on every duty change, so nothing can be added
            ' until a person or team is picked again.
            turn_options_off()

            duty_memory = ListDesc(Select_duty, -1)
            Duty_Id = CInt(ListitemD15(Select_duty, 1, -1))
            available_people.Items.Clear()

            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & Duty_Id & ";")
            For ctr = 0 To MaxRowSV
                ' Each available person shows surname then given name, with " + Family" when
                ' add_family is 1, and keeps roster_people_id as item data.
                temp_test = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                If DB_Family_View_Single.ViewSV("add_family", ctr) = 1 Then
                    temp_test = temp_test & " + Family"
                End If
                ListBuild(available_people, temp_test, DB_Family_View_Single.ViewSV("roster_people_id", ctr))
            Next

            available_teams.Items.Clear()
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & Duty_Id & ";")
            For ctr = 0 To MaxRowSV
                ListBuild(available_teams, DB_Family_View_Single.ViewSV("team", ctr), DB_Family_View_Single.ViewSV("team_id", ctr))
            Next


            ' The filter is rebuilt for the new Duty_Id before the selected lists are rebuilt.
            find_roster_dont_do()
            update_build_list()

            If Select_duty.SelectedIndex > -1 Then
                ' Slots 2 and 3 of the duty item are the maximum people and maximum teams stored
                ' at load time.
                duty_label.Text = ListDesc(Select_duty, -1) & " Max People = " & ListitemD15(Select_duty, 2, -1) & ", Max Teams = " & ListitemD15(Select_duty, 3, -1)
            Else
                duty_label.Text = ""
            End If
            btn_Comment.Enabled = True


        Catch ex As Exception
            Crntline = ""
            err("Roster Duty Change", ex, Crntline, 0)
        End Try
    End Sub


    Sub Turn_options_off()

        btn_add_people.Enabled = False
        btn_remove_people.Enabled = False
        Edit_Comments.Enabled = False
        btn_stats.Enabled = False
        auto_analysis.Enabled = False
        btn_add_team.Enabled = False
        btn_remove_team.Enabled = False

    End Sub


    Private Sub test_Notes_Active()
        Try
            Date_Id = CInt(ListItemD(Select_date, -1))
            DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_roster_memo] WHERE [date_id]=" & Date_Id & ";")
            ' MaxRowSV is -1 when the query returns no rows, which selects the empty-notes icon.
            If MaxRowSV > -1 Then
                Btn_Date_Notes.Image = My.Resources.notes_active
            Else
                Btn_Date_Notes.Image = My.Resources.notes_none
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds roster_duty_dont, a WHERE fragment naming the duties listed for Duty_Id in
    ''' tbl_roster_duty_dont_do. For rows 5 and 9 the result is "AND ([Duty_id]=5 OR [Duty_id]=9)";
    ''' with no rows it stays an empty string.
    ''' </summary>
    Public Sub find_roster_dont_do()

        Dim ctr As Integer
        Dim ctr2 As Integer

        roster_duty_dont = ""

        ctr2 = 0
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_roster_duty_dont_do] WHERE [duty_id]=" & Duty_Id & ";")
        For ctr = 0 To MaxRowSV
            ' ctr2 marks whether the first term is written, so only later terms get a leading " OR
            ' ".
            If ctr2 = 0 Then
                ctr2 = 1
                roster_duty_dont = "[Duty_id]=" & DB_Family_View_Single.ViewSV("duty_dont_do", ctr)
            Else
                roster_duty_dont = roster_duty_dont & " OR [Duty_id]=" & DB_Family_View_Single.ViewSV("duty_dont_do", ctr)
            End If
        Next

        If Len(roster_duty_dont) > 0 Then
            ' The leading AND lets the fragment be appended after an existing WHERE clause.
            roster_duty_dont = "AND (" & roster_duty_dont & ")"
        End If

    End Sub


#End Region

#Region " Build Analysis "


    ''' <summary>
    ''' Fills the selected lists for the current date and duty: saved comments first, then rostered
    ''' people, then each distinct team linked to those people.
    ''' </summary>
    Private Sub update_build_list()


        Dim temp_text As String
        Dim team_memory(4) As Integer
        Dim team_filled(10) As Integer
        Dim team_count As Integer
        Dim team_match As Integer
        Dim found_count As Integer
        Dim ctr As Integer
        Dim ctr2 As Integer
        Dim ctr3 As Integer
        Dim person_found As String

        If Select_date.SelectedIndex > -1 And Select_duty.SelectedIndex > -1 Then

            temp_text = ""

            selected_people.Items.Clear()
            selected_Teams.Items.Clear()

            DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & Date_Id & " AND [duty_id] = " & Duty_Id & ";")
            For ctr = 0 To MaxRowSV
                ' Comment rows get item data 0, so they sit above the people and never match a
                ' person id in the duplicate check in btn_add_people_Click.
                ListBuild(selected_people, DB_Family_View_Single.ViewSV("comment", ctr), 0)
            Next


            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_build] WHERE [date_id]=" & Date_Id & " AND [duty_id] = " & Duty_Id & ";")

            team_count = 0

            For ctr = 0 To MaxRowSV

                person_found = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                If DB_Family_View_Single.ViewSV("add_family", ctr) = 1 Then
                    person_found = person_found & " + Family"
                End If

                ListBuild(selected_people, person_found, DB_Family_View_Single.ViewSV("roster_people_id", ctr))

                ' Each build row carries up to five team ids; values of 0 or less are skipped as
                ' empty slots.
                team_memory(0) = DB_Family_View_Single.ViewSV("team_memory1", ctr)
                team_memory(1) = DB_Family_View_Single.ViewSV("team_memory2", ctr)
                team_memory(2) = DB_Family_View_Single.ViewSV("team_memory3", ctr)
                team_memory(3) = DB_Family_View_Single.ViewSV("team_memory4", ctr)
                team_memory(4) = DB_Family_View_Single.ViewSV("team_memory5", ctr)

                For ctr2 = 0 To 4

                    If team_memory(ctr2) > 0 Then

                        found_count = 0
                        ' The scan runs to team_count inclusive. That extra slot is still 0 and
                        ' cannot equal a positive id. team_filled grows as teams are added, so
                        ' that slot always exists.
                        For ctr3 = 0 To team_count
                            If team_filled(ctr3) = team_memory(ctr2) Then
                                found_count = -1
                            End If
                        Next

                        ' Only ids not already in team_filled are added. For example, rows with
                        ' teams (3) and (3, 7) give team_filled = {3, 7} and team_count = 2.
                        If found_count = 0 Then
                            team_filled(team_count) = team_memory(ctr2)
                            team_count = team_count + 1
                            ' Eleven slots exist at first; once team_count passes the upper bound
                            ' the array grows by one, keeping the zero slot at team_count that the
                            ' scan and the loop below rely on.
                            If team_count > UBound(team_filled) Then ReDim Preserve team_filled(team_count)
                        End If
                    End If
                Next

            Next
            team_match = 0

            If team_count > 0 Then

                For ctr = 0 To team_count

                    ' The slot at team_count is still 0 and is skipped, so the example above
                    ' yields "[Team_id]=3 OR [Team_id]=7".
                    If team_filled(ctr) > 0 Then
                        If team_match = 0 Then
                            temp_text = "[Team_id]=" & CStr(team_filled(ctr))
                            team_match = 1
                        Else
                            temp_text = temp_text & " OR [Team_id]=" & CStr(team_filled(ctr))
                        End If
                    End If
                Next

                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_team] WHERE " & temp_text & ";")

                For ctr = 0 To MaxRowSV
                    ListBuild(selected_Teams, DB_Family_View_Single.ViewSV("team", ctr), DB_Family_View_Single.ViewSV("team_id", ctr))
                Next
            End If

        End If

    End Sub


    ''' <summary>
    ''' Returns -1 after showing a message at the first check that fails, else 0. The checks run in
    ''' order: date, then duty, then an available person when typ is 1 or an available team when typ
    ''' is 2; any other typ checks only date and duty.
    ''' </summary>
    Function check_listbox_state(ByVal typ As Integer) As Integer

        If Select_date.SelectedIndex = -1 Then
            ' An empty date list gets a different message that points the user to building dates
            ' first.
            If Select_date.Items.Count = 0 Then
                MsgBox("You need to firstly build dates for the roster before attempting in adding people to the roster, this is done by pressing the Roster button in the toolbar then choosing Build Dates", MsgBoxStyle.Information, Pc)
                check_listbox_state = -1
            Else
                MsgBox("Please select a date first before adding people to the roster", MsgBoxStyle.Information, Pc)
                check_listbox_state = -1
            End If
        ElseIf Select_duty.SelectedIndex = -1 Then

            MsgBox("Please select a duty first before adding people to the roster", MsgBoxStyle.Information, Pc)

            check_listbox_state = -1

        ElseIf typ = 1 AndAlso available_people.SelectedIndex = -1 Then

            MsgBox("Please select a person first before adding them to the roster", MsgBoxStyle.Information, Pc)
            check_listbox_state = -1

        ElseIf typ = 2 AndAlso available_teams.SelectedIndex = -1 Then

            MsgBox("Please select a team first before adding them to the roster", MsgBoxStyle.Information, Pc)
            check_listbox_state = -1
        Else
            check_listbox_state = 0
        End If

    End Function


    Private Sub btn_add_people_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_people.Click
        Dim ctr As Integer
        Dim person_position As Integer
        Dim date_added As String

        Dim Crntline As String

        Try

            If check_listbox_state(1) = -1 Then Exit Sub
            If Select_date.SelectedIndex = -1 Then Exit Sub
            If available_people.SelectedIndex = -1 Then Exit Sub

            person_position = CInt(ListItemD(available_people, -1))

            ' Compares against the item data of every selected row; comment rows carry 0 and so
            ' cannot match a person.
            For ctr = 0 To selected_people.Items.Count - 1
                If person_position = ListItemD(selected_people, ctr) Then

                    MsgBox("This person has already been selected", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next

            ' Applies only with auto analysis on. Count > max - 1 means the list already holds at
            ' least the maximum: with a maximum of 3 and 3 entries, 3 > 2 asks for confirmation.
            ' Comment rows in the list count toward this total.
            If auto_analysis.Checked AndAlso selected_people.Items.Count > (ListitemD15(Select_duty, 2, Select_duty.SelectedIndex)) - 1 Then
                If MsgBox("The Maximum amount of people that has been set for this duty has been reached. Do you wish to continue to add this person?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            date_added = ListDesc(Select_date, -1)
            Roster_Name = ListDesc(available_people, -1)
            ' These shared roster values are set before build_person, which gets the rest of its
            ' inputs as arguments.
            roster_analysis = auto_analysis.Checked

            roster_date_id = CInt(ListItemD(Select_date, -1))
            roster_date_actual = ListDesc(Select_date, -1)
            roster_Duty_Id = ListitemD15(Select_duty, 1, -1)

            build_person(1, CInt(ListItemD(available_people, -1)), 0, date_added, selected_people, selected_Teams, Project)

            ' Adding a person sets this flag to -1 after build_person returns.
            Roster_PreFlight_needs_Resetting = -1

        Catch ex As Exception
            Crntline = ""
            err("Add Individual", ex, Crntline, 0)
        End Try
    End Sub


#End Region

End Class
