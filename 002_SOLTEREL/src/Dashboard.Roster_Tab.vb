' Drives the roster tab of the dashboard form. load_Roster fills the date and duty lists for the
' chosen project, and selecting a date or duty loads that slot's comments, rostered people and
' their teams. Selecting a person runs Roster_Statistic_Analysis, which fills the attendance and
' per-duty count grids for the chosen date range. Rostered_Date_Memory and Rostered_Duty_Memory
' let the selection handlers skip repeat reloads; load_Roster resets both to -1 so the next
' selection always reloads. Double-clicks hand values to modal dialogs through the shared pass and
' Pass variables, and the chart and gauge buttons copy saved settings out and back the same way.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    '   Roster
    Private roster_dont_load As Int32
    ''' <summary>
    ''' When nonzero, changing Roster_To_date or Roster_Start_date does not rerun
    ''' Roster_Statistic_Analysis.
    ''' </summary>
    Private Do_not_analyse_Roster As Int32

    ''' <summary>
    ''' Holds the text of the last selected date, stored by Select_date_SelectedIndexChanged. After
    ''' a reload, load_Roster reselects the first date on or after it, or falls back to today's date
    ''' when it is empty or finds no match.
    ''' </summary>
    Private memory_date As String

    '       Save options 

    Private Make_Roster_change As Int32

    ''' <summary>
    ''' Rebuilds the date and duty lists for the project chosen in roster_Project. Setting
    ''' Select_date.SelectedIndex fires Select_date_SelectedIndexChanged while Select_duty is still
    ''' empty, so that pass only sets the enabled state of the people and team lists. The later
    ''' selection of duty 0 performs the actual people and team load.
    ''' </summary>
    Public Sub load_Roster()

        Dim p As Int32

        Try

            ' Greys out and clears the statistics grids, because they belong to a person from the
            ' previous project.
            Turn_Roster_Stats_On_Off(0)

            If suppress_cursor = 0 Then CursorBusy()

            selected_people.Items.Clear()
            selected_Teams.Items.Clear()
            Select_duty.Items.Clear()
            ' Resetting both memories to -1 makes the next date and duty selections count as
            ' changes, so their handlers reload instead of skipping.
            Rostered_Duty_Memory = -1
            Rostered_Date_Memory = -1

            '           Get roster project
            Roster_id = ComboItemD(roster_Project, roster_Project.SelectedIndex)

            Select_date.Items.Clear()
            OpenSV("SELECT * FROM [qry_roster_date_load] " & "WHERE [roster_project_id]=" & Roster_id & ";")

            ' MaxRowSV is the last row index and is -1 when the query returns nothing, so the loop
            ' body does not run for an empty result.
            For x = 0 To MaxRowSV
                ListBuild(Select_date, Date_Short_Time(ViewSV("Date1", x)), ViewSV("date_id", x))
            Next

            '   get specific date in memory (when called from above)
            If Select_date.Items.Count > 0 Then

                ' Picks the selected date by scanning from the first item to the last and
                ' taking the first one on or after the test date. For example, with items 3 Mar,
                ' 10 Mar, 17 Mar and a test date of 9 Mar, the scan checks 3 Mar first, which
                ' does not match, then 10 Mar, so 10 Mar is selected. If memory_date finds no match, it is cleared and
                ' the loop runs again against today. If neither finds a match, index 0 is
                ' selected.
                While 1 = 1
120:
                    Dim test_date As Date

                    If Len(memory_date) > 0 Then
                        test_date = CDate(memory_date)
                    Else
                        test_date = CDate(Todays_Date())
                    End If

                    For xx = 0 To Select_date.Items.Count - 1
                        Dim test_list As Date = CDate(Select_date.Items(xx).ToString)
                        If test_date <= test_list Then
                            Select_date.SelectedIndex = xx
                            p = -1
                            Exit For
                        End If
                    Next

                    ' p starts at 0 and is set to -1 only when the scan finds a date, so a nonzero
                    ' value means a selection was made and the fallback to index 0 is skipped.
                    If p <> 0 Then GoTo exit_loop
                    If Len(memory_date) > 0 Then
                        memory_date = ""
                    Else
                        Exit While
                    End If

                End While

                Select_date.SelectedIndex = 0

exit_loop:
                Select_date.Enabled = True
                Select_duty.Enabled = True
                selected_people.Enabled = True
                selected_Teams.Enabled = True
                Label41.Enabled = True
                Label40.Enabled = True
                Label39.Enabled = True
                Label38.Enabled = True
                Btn_Date_Notes.Enabled = True
                individual_surnames.Enabled = True

            Else

                ' With no dates for the project, every roster control is disabled and the method
                ' returns before any duties are loaded.
                Select_date.Enabled = False
                Select_duty.Enabled = False
                selected_people.Enabled = False
                selected_Teams.Enabled = False
                Label41.Enabled = False
                Label40.Enabled = False
                Label39.Enabled = False
                Label38.Enabled = False
                Btn_Date_Notes.Enabled = False
                individual_surnames.Enabled = False

                If suppress_cursor = 0 Then CursorFree()
                Exit Sub

            End If


            '   Availabe duties
            OpenSV("SELECT * FROM [qry_roster_duty_load] " & "WHERE [roster_project_id]=" & Roster_id & ";")

            ' Each duty item carries its duty_id, max_people and max_team alongside the display
            ' text.
            For x = 0 To MaxRowSV
                ListBuild15(Select_duty, Roster_Module.Duty_Fix(ViewSV("duty", x)), ViewSV("duty_id", x), ViewSV("max_people", x), ViewSV("max_team", x))
            Next
            ' Selecting index 0 fires Select_duty_SelectedIndexChanged. Because
            ' Rostered_Duty_Memory was reset to -1, that handler loads the people and teams for
            ' the selected date and the first duty.
            If Select_duty.Items.Count > 0 Then Select_duty.SelectedIndex = 0


            If suppress_cursor = 0 Then CursorFree()


            Exit Sub


        Catch ex As Exception
            If suppress_cursor = 0 Then CursorFree()
            Err("Dashboard Load Roster", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' A nonzero roster_dont_load stops the reload. Otherwise the new index is kept in
    ''' Save_Roster_project and save_change is set to -1, marking the settings as changed.
    ''' </summary>
    Private Sub roster_Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles roster_Project.SelectedIndexChanged

        If roster_dont_load = 0 Then
            load_Roster()
            Save_Roster_project = roster_Project.SelectedIndex
            save_change = -1
        End If

    End Sub

    ''' <summary>
    ''' Hands the dialog its caption text in PassA, the duty id in pass1, the date text in PassB and
    ''' the project id in pass3.
    ''' </summary>
    Private Sub Select_duty_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_duty.DoubleClick

        PassA = "People assigned to '" & ListDesc(Select_duty, -1) & "' that can be rostered on"
        pass1 = ListitemD15(Select_duty, 1, -1)
        PassB = ListDesc(Select_date, -1)
        pass3 = ComboItemD(roster_Project, roster_Project.SelectedIndex)

        Dashboard_Roster_Duty.ShowDialog()

    End Sub

    ''' <summary>
    ''' Loads the comments, rostered people and distinct teams for the selected date and duty pair,
    ''' then enables or greys each list depending on whether it has items. Dash_Roster_Surname,
    ''' Given_Name and ViewSV all read the same current result set, so no other OpenSV call may come
    ''' between them.
    ''' </summary>
    Private Sub Select_duty_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Select_duty.SelectedIndexChanged

        Dim Xt, p, t As Int32

        Try

            If Select_date.SelectedIndex > -1 And Select_duty.SelectedIndex > -1 Then

                ' If the duty index has not changed, the reload is skipped.
                ' Select_date_SelectedIndexChanged sets Make_Roster_change to -1 to force a reload
                ' when only the date changed.
                If Rostered_Duty_Memory = Select_duty.SelectedIndex And Make_Roster_change = 0 Then Exit Sub
                Rostered_Duty_Memory = Select_duty.SelectedIndex

                Dim xxx(4) As Int32
                ' Starts with room for 11 distinct team ids and grows as more distinct teams
                ' are found across the rows.
                Dim disp_team_id(10) As Int32
                Dim clause As String = ""

                selected_people.Items.Clear()
                selected_Teams.Items.Clear()

                Turn_Roster_Stats_On_Off(0)

                Dim load_date_Id As Int32 = ListItemD(Select_date, -1)
                ' The value from ListitemD15 is used as the duty_id in both queries below.
                Dim load_roster_id As Int32 = ListitemD15(Select_duty, 1, -1)

                '   Load notes against roster
                OpenSV("SELECT * FROM [tbl_roster_comment] " & "WHERE [date_id]=" & load_date_Id & " AND [duty_id] = " & load_roster_id & ";")

                ' Comment lines are added with item id 0. Roster_Statistic_Analysis treats id 0 as
                ' "not a person" and turns the statistics off.
                For x = 0 To MaxRowSV
                    ListBuild(selected_people, ViewSV("comment", x), 0)
                Next

                OpenSV("SELECT * FROM [qry_roster_load_build] " & "WHERE [date_id]=" & load_date_Id & " AND [duty_id] = " & load_roster_id & ";")

                p = 0

                ' Each person row contributes a display name, keyed by roster_people_id, and up to
                ' five team ids that are gathered into disp_team_id.
                For x = 0 To MaxRowSV

                    Dash_Roster_Surname(x)

                    Dim roster_name As String = Dash_Roster_Surname(x) & " " & Given_Name("QRY_1", x, Dtset_S_V)

                    ' add_family is compared with 1, so only that exact value appends the family
                    ' marker.
                    If ViewSV("add_family", x) = 1 Then roster_name = roster_name & " + Family"

                    ListBuild(selected_people, roster_name, ViewSV("roster_people_id", x))

                    '   convert to array
                    xxx(0) = ViewSV("team_memory1", x)
                    xxx(1) = ViewSV("team_memory2", x)
                    xxx(2) = ViewSV("team_memory3", x)
                    xxx(3) = ViewSV("team_memory4", x)
                    xxx(4) = ViewSV("team_memory5", x)

                    ' Team ids of zero or less are ignored. Each positive id is added only once,
                    ' so with people on teams 4,7 and 7,9 the array ends as 4, 7, 9 and p is 3.
                    For y = 0 To 4

                        If xxx(y) > 0 Then

                            Xt = 0

                            '       Test for repeats
                            For a = 0 To p
                                ' The scan includes slot p, which is still zero, and since xxx(y)
                                ' is positive that slot never counts as a repeat.
                                If disp_team_id(a) = xxx(y) Then Xt = -1
                            Next

                            If Xt = 0 Then
                                disp_team_id(p) = xxx(y)
                                p = p + 1
                                ' When p reaches the upper bound, the array grows by one so slot p
                                ' stays available for the next new id.
                                If p > UBound(disp_team_id) Then ReDim Preserve disp_team_id(p)
                            End If

                        End If

                    Next

                Next

                If p > 0 Then

                    ' Slot p is always unfilled (zero) and is skipped by the positive test. For
                    ' ids 4, 7, 9 the clause becomes "[Team_id]=4 OR [Team_id]=7 OR [Team_id]=9".
                    For x = 0 To p

                        If disp_team_id(x) > 0 Then
                            If t = 0 Then
                                clause = "[Team_id]=" & disp_team_id(x)
                                t = 1
                            Else
                                clause = clause & " OR " & "[Team_id]=" & disp_team_id(x)
                            End If
                        End If

                    Next

                    OpenSV("SELECT * FROM [qry_roster_load_team] WHERE " & clause & ";")

                    For x = 0 To MaxRowSV
                        ListBuild(selected_Teams, ViewSV("team", x), ViewSV("team_id", x))
                    Next

                End If

            End If

            ' This runs even when no date or duty is selected, so emptied lists are disabled and
            ' greyed, and filled lists take the colour of Select_date.
            If selected_people.Items.Count = 0 Then
                Label39.Enabled = False
                selected_people.Enabled = False
                selected_people.BackColor = Color.LightGray
            Else
                Label39.Enabled = True
                selected_people.Enabled = True
                selected_people.BackColor = Select_date.BackColor
            End If

            If selected_Teams.Items.Count = 0 Then
                Label38.Enabled = False
                selected_Teams.Enabled = False
                selected_Teams.BackColor = Color.LightGray
            Else
                Label38.Enabled = True
                selected_Teams.Enabled = True
                selected_Teams.BackColor = Select_date.BackColor
            End If

            Exit Sub

        Catch ex As Exception
            Err("Dashboard Select Duty", ex, "", 0)
        End Try

    End Sub

    Private Sub Select_date_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Select_date.DoubleClick

        If Select_date.SelectedIndex > -1 Then
            pass1 = 0
            PassB = ListDesc(Select_date, -1)
            pass3 = ComboItemD(roster_Project, roster_Project.SelectedIndex)
            Dashboard_Roster_Day.ShowDialog()
        End If

    End Sub

    Private Sub Select_date_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Select_date.DragDrop

    End Sub

    Private Sub Select_date_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Select_date.SelectedIndexChanged

        If Select_date.SelectedIndex > -1 Then

            ' The same index is ignored. A reload clears the stored index first, so notes and
            ' people are still refreshed.
            If Rostered_Date_Memory <> Select_date.SelectedIndex Then

                Rostered_Date_Memory = Select_date.SelectedIndex
                ' Storing the item text lets a later load_Roster return to this date, or to the
                ' next one after it.
                memory_date = Select_date.Items(Select_date.SelectedIndex).ToString
                test_Notes_Active()

                ' The forced flag makes the duty handler reload for the new date even though the
                ' duty index is unchanged. It is cleared afterwards so that normal duty clicks on
                ' the same index are skipped again.
                Make_Roster_change = -1
                Select_duty_SelectedIndexChanged(sender, Dummy)
                Make_Roster_change = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the notes editor with pass1 = 4, the date id and the project id, then refreshes the
    ''' notes button icon, since the dialog may have added or removed a memo.
    ''' </summary>
    Private Sub Btn_Date_Notes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Date_Notes.Click

        If Select_date.SelectedIndex <> -1 Then

            Dim date_id As Integer = ListItemD(Select_date, -1)
            Roster_id = ComboItemD(roster_Project, roster_Project.SelectedIndex)
            pass1 = 4
            pass2 = date_id
            pass3 = Roster_id

            Common_Edit_Notes.ShowDialog()

            test_Notes_Active()

        End If

    End Sub

    ''' <summary>
    ''' Shows the active notes icon when any tbl_roster_memo row exists for the selected date, and
    ''' the empty icon otherwise. Any error is swallowed and the icon is left unchanged.
    ''' </summary>
    Private Sub test_Notes_Active()

        Try

            Dim date_id As Integer = ListItemD(Select_date, -1)
            OpenSV("SELECT * FROM [tbl_roster_memo] " & "WHERE [date_id]=" & date_id & ";")
            If MaxRowSV > -1 Then
                Btn_Date_Notes.Image = My.Resources.notes_active
            Else
                Btn_Date_Notes.Image = My.Resources.notes_none
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hands the dialog the person text, date text, duty id, roster_people_id and project id.
    ''' </summary>
    Private Sub selected_people_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles selected_people.DoubleClick

        If selected_people.SelectedIndex > -1 Then
            PassA = ListDesc(selected_people, -1)
            PassB = ListDesc(Select_date, -1)
            pass1 = ListitemD15(Select_duty, 1, -1)
            pass2 = ListItemD(selected_people, -1)
            pass3 = ComboItemD(roster_Project, roster_Project.SelectedIndex)
            Dashboard_Roster_Person.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Clicking into the people list clears the team selection, so only one of the two lists shows
    ''' a selection.
    ''' </summary>
    Private Sub selected_people_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles selected_people.GotFocus

        selected_Teams.SelectedIndex = -1

    End Sub

    Private Sub selected_people_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles selected_people.SelectedIndexChanged

        If selected_people.SelectedIndex > -1 Then
            Roster_Statistic_Analysis()
        End If

    End Sub

    ''' <summary>
    ''' Builds a person's history within the chosen date range. The attend grid gets one row per
    ''' participation, newest first. The Stats grid gets one row per distinct duty with its count.
    ''' The duty and r_event list boxes and duty_count_array are kept parallel by index, so entry n
    ''' in each describes the same duty.
    ''' </summary>
    Public Sub Roster_Statistic_Analysis()

        Dim person_id As Int32
        Dim duty_count_array() As Int32
        Dim date_string As String
        Dim actual_date As String
        Dim clause As String
        Dim storeA As Int32

        Try

            ' Comment rows carry id 0, so selecting one greys the statistics instead of analysing.
            person_id = ListItemD(selected_people, -1)
            If person_id = 0 Then
                Turn_Roster_Stats_On_Off(0)
                Exit Sub
            End If

            CursorBusy()

            attend.Rows.Clear()
            Stats.Rows.Clear()
            r_event.Items.Clear()
            duty.Items.Clear()

            ' Starts with an empty array (upper bound -1), so the first ReDim Preserve below
            ' produces a single slot at index 0.
            ReDim duty_count_array(-1)

            ' Maps the roster_people_id from the list to the underlying person_id. If no row
            ' matches, the method stops with the grids already cleared.
            OpenSV("SELECT * FROM [tbl_roster_people] " & "WHERE [roster_people_id] = " & person_id & ";")

            If MaxRowSV > -1 Then
                person_id = ViewSV("person_id", 0)
            Else
                CursorFree()
                Exit Sub
            End If

            '           Get dates
            date_string = ComboDesc(Roster_To_date, -1)
            actual_date = ComboDesc(Roster_Start_date, -1)

            Fix_actual_Dates(date_string, actual_date)

            ' Roster_To_date supplies the lower bound and Roster_Start_date the upper bound, after
            ' both pass through Fix_actual_Dates. Each value is wrapped in # delimiters as a date
            ' literal.
            clause = " ([Date1] >=#" & date_string & "# AND [Date1] <= #" & actual_date & "#)"

            OpenSV("SELECT * FROM [qry_roster_participation_sub] " & "WHERE " & clause & " AND [person_id]=" & person_id & " ORDER BY Date1 DESC;")

            For x = 0 To MaxRowSV

                '   store duty in array inc count
                person_id = ViewSV("duty_id", x)
                ' Inside this loop person_id is reused to hold the row's duty_id. For duty ids 5,
                ' 8, 5 the lists end as duty 5, 8 with counts 2, 1.
                storeA = 0

                '               test for multiple
                For n = 0 To duty.Items.Count - 1

                    If person_id = ListItemD(duty, n) Then
                        duty_count_array(n) = duty_count_array(n) + 1
                        storeA = -1
                        Exit For
                    End If

                Next

                If storeA = 0 Then
                    ListBuild(duty, Duty_Fix(ViewSV("duty", x)), person_id)
                    ListBuild(r_event, ViewSV("roster_project", x), person_id)
                    ' A new duty gets a matching count slot set to 1, keeping the array aligned
                    ' with the duty and r_event lists.
                    ReDim Preserve duty_count_array(UBound(duty_count_array) + 1)
                    duty_count_array(duty_count_array.GetUpperBound(0)) = 1
                End If

                actual_date = Date_Short_Time(ViewSV("date1", x))
                ' The fourth column holds roster_project_id, which attend_DoubleClick passes on as
                ' the project.
                attend.Rows.Add(actual_date, ViewSV("roster_project", x), Duty_Fix(ViewSV("duty", x)), ViewSV("roster_project_id", x))

            Next


            '       Select distinct duty from roster combo

            OpenSV("SELECT * FROM [qry_roster_duty_load] ;")

            ' Walks every duty from qry_roster_duty_load and adds a Stats row for each one present
            ' in the counted list. Column 3 holds the duty id and column 4 the project id, both
            ' read by Stats_DoubleClick.
            For x = 0 To MaxRowSV
                For y = 0 To duty.Items.Count - 1
                    Dim duty_count As Int32 = ViewSV("duty_id", x)
                    If ViewSV("duty_id", x) = ListItemD(duty, y) Then
                        Stats.Rows.Add(duty_count_array(y), ListDesc(r_event, y), ListDesc(duty, y), duty_count, ViewSV("roster_project_id", x))
                        Exit For
                    End If
                Next
            Next

            '   remove highlighting
            Try
                ' DataGridView selects its current row after filling. CurrentRow may be Nothing,
                ' and the empty Catch absorbs the resulting error.
                If Stats.Rows.Count > 0 Then
                    If Stats.CurrentRow.Index > -1 Then Stats.Rows(Stats.CurrentRow.Index).Selected = False
                End If

                If attend.Rows.Count > 0 Then
                    If attend.CurrentRow.Index > -1 Then attend.Rows(attend.CurrentRow.Index).Selected = False
                End If
            Catch ex As Exception
            End Try

            CursorFree()
            ' Enables and colours the grids only after a successful load. On the early exits the
            ' grids stay greyed.
            Turn_Roster_Stats_On_Off(-1)

            Exit Sub

        Catch ex As Exception
            CursorFree()
            Err("Dashboard Roster Statistics", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Reopens the day dialog for the clicked attendance row, passing its date text (cell 0) and
    ''' project id (cell 3).
    ''' </summary>
    Private Sub attend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles attend.DoubleClick

        If Select_date.SelectedIndex > -1 Then
            If attend.Rows.Count > 0 Then
                If attend.CurrentRow.Index > -1 Then
                    PassB = attend.Rows(attend.CurrentRow.Index).Cells(0).Value
                    pass3 = attend.Rows(attend.CurrentRow.Index).Cells(3).Value
                    Dashboard_Roster_Day.ShowDialog()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Focusing one grid clears the highlighted row in the other, so only one grid shows a
    ''' selection.
    ''' </summary>
    Private Sub attend_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles attend.GotFocus

        '   remove highlighting
        Try
            If Stats.Rows.Count > 0 Then
                If Stats.CurrentRow.Index > -1 Then Stats.Rows(Stats.CurrentRow.Index).Selected = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Passes the same date clause that Roster_Statistic_Analysis used, together with the
    ''' person_id, the person's text, and the duty id and project id from the current Stats row, so
    ''' the dialog can list the matching rosterings.
    ''' </summary>
    Private Sub Stats_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stats.DoubleClick

        Dim Dates1, actual_date, clause As String

        Try

            Dim person_id As Int32 = ListItemD(selected_people, -1)
            If person_id = 0 Then Exit Sub

            OpenSV("SELECT * FROM [tbl_roster_people] " & "WHERE [roster_people_id] = " & person_id & ";")

            If MaxRowSV > -1 Then
                pass1 = ViewSV("person_id", 0)
            Else
                Exit Sub
            End If

            Dates1 = ComboDesc(Roster_To_date, -1)
            actual_date = ComboDesc(Roster_Start_date, -1)
            Fix_actual_Dates(Dates1, actual_date)

            clause = " ([Date1] >=#" & Dates1 & "# AND [Date1] <= #" & actual_date & "#)"

            PassA = clause
            PassB = ListDesc(selected_people, -1)
            pass2 = Stats.Rows(Stats.CurrentRow.Index).Cells(3).Value
            pass3 = Stats.Rows(Stats.CurrentRow.Index).Cells(4).Value

            Dashboard_Rostered_On.ShowDialog()

        Catch ex As Exception
            Err("Dashboard Rostered On Launch", ex, "", 0)
        End Try

    End Sub

    Private Sub Stats_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stats.GotFocus

        '   remove highlighting
        Try
            If attend.Rows.Count > 0 Then
                If attend.CurrentRow.Index > -1 Then attend.Rows(attend.CurrentRow.Index).Selected = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Either range combo change reruns the analysis for the currently selected person.
    ''' </summary>
    Private Sub Roster_To_date_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Roster_To_date.SelectedIndexChanged

        If Do_not_analyse_Roster = 0 Then Roster_Statistic_Analysis()

    End Sub

    Private Sub Roster_Start_date_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Roster_Start_date.SelectedIndexChanged

        If Do_not_analyse_Roster = 0 Then Roster_Statistic_Analysis()

    End Sub

    ''' <summary>
    ''' fnt = 0 clears and greys both statistics grids. Any other value applies the active colours
    ''' without clearing the rows. The Int32 converts to Boolean for the Enabled properties, so 0
    ''' disables and nonzero enables.
    ''' </summary>
    Public Sub Turn_Roster_Stats_On_Off(ByVal fnt As Int32)
        ' Any failure while restyling or enabling skips to the next statement instead of raising
        ' an error.
        On Error Resume Next
        If fnt = 0 Then

            '   Stats
            Stats.Rows.Clear()
            Stats.EnableHeadersVisualStyles = False
            Stats.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            Stats.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Stats.BackgroundColor = Color.LightGray

            '   Attend
            attend.Rows.Clear()
            attend.EnableHeadersVisualStyles = False
            attend.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
            attend.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            attend.BackgroundColor = Color.LightGray

        Else

            '   Stats
            Stats.EnableHeadersVisualStyles = False
            Stats.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            Stats.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            ' The active background copies Finance_Cat's colour so the grids match that grid.
            Stats.BackgroundColor = Finance_Cat.BackgroundColor

            '   Attend
            attend.EnableHeadersVisualStyles = False
            attend.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
            attend.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            attend.BackgroundColor = Finance_Cat.BackgroundColor

        End If

        attend.Refresh()
        Stats.Refresh()
        ' Repaints the grids at once, before the slower queries that usually follow a call to this
        ' method.
        Application.DoEvents()

        Label43.Enabled = fnt
        Roster_To_date.Enabled = fnt
        Label45.Enabled = fnt
        Roster_Start_date.Enabled = fnt

        Stats.Enabled = fnt
        Label44.Enabled = fnt
        attend.Enabled = fnt

    End Sub

    ''' <summary>
    ''' Hands the dialog the team text, the team id and the duty id.
    ''' </summary>
    Private Sub selected_Teams_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles selected_Teams.DoubleClick

        If selected_Teams.SelectedIndex > -1 Then
            PassA = ListDesc(selected_Teams, -1)
            pass1 = ListItemD(selected_Teams, -1)
            pass2 = ListitemD15(Select_duty, 1, -1)
            Dashboard_Roster_Teams.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Team focus greys the person statistics and clears the people selection, since the statistics
    ''' describe a single person.
    ''' </summary>
    Private Sub selected_Teams_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles selected_Teams.GotFocus

        Turn_Roster_Stats_On_Off(0)
        selected_people.SelectedIndex = -1

    End Sub

#Region "Charts and gauges"

    Private Sub btn_Chart1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Chart1.Click

        pass1 = 1
        pass10 = Church_Row
        Run_Chart()

    End Sub

    ''' <summary>
    ''' Copies the saved chart style, chart type and save_change into pass6 to pass8, shows the
    ''' chart modally, then copies them back, so any change the dialog makes to those values becomes
    ''' the saved setting.
    ''' </summary>
    Public Sub Run_Chart()

        pass6 = Save_Chart_Style
        pass7 = Save_Chart_Type
        pass8 = save_change

        Dashboard_Chart.ShowDialog(Me)

        save_change = pass8
        Save_Chart_Style = pass6
        Save_Chart_Type = pass7

    End Sub

    Private Sub btn_Gauge1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Gauge1.Click

        Run_Gauge()

    End Sub

    ''' <summary>
    ''' Uses the same copy-out and copy-back pattern for the five gauge settings and save_change,
    ''' through pass3 to pass8.
    ''' </summary>
    Public Sub Run_Gauge()

        pass3 = Save_Gauge_Dipslay_On_Startup
        pass4 = Save_Gauge_Make_Same_Scale
        pass5 = Save_Gauge_Meter1
        pass6 = Save_Gauge_Meter2
        pass7 = Save_Gauge_Meter3
        pass8 = save_change

        Dashboard_Gauge_Church.ShowDialog(Me)

        Save_Gauge_Dipslay_On_Startup = pass3
        Save_Gauge_Make_Same_Scale = pass4
        Save_Gauge_Meter1 = pass5
        Save_Gauge_Meter2 = pass6
        Save_Gauge_Meter3 = pass7
        save_change = pass8

    End Sub

    ''' <summary>
    ''' Passes the selected group and family group texts, or empty strings when nothing is selected.
    ''' It differs from btn_Chart1 by setting pass1 to 2 and pass10 to Dates_Row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If In_group.SelectedIndex > -1 Then
            PassA = ListDesc(In_group, -1)
        Else
            PassA = ""
        End If

        If fam_group.SelectedIndex > -1 Then
            PassB = ListDesc(fam_group, -1)
        Else
            PassB = ""
        End If

        pass1 = 2
        pass10 = Dates_Row

        Run_Chart()

    End Sub

#End Region

End Class
