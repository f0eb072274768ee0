''' <summary>
''' A dialog that reports one person's roster details, absences and associations, filtered by the
''' projects ticked in the Project list and a date range. Load fills the project list and the date
''' combos, then ticks the project matching pass3. That tick runs Project_ItemCheck, which builds
''' the SQL filter strings project_id, project_absence_id and Duty_build in form fields. Shown then
''' runs analysis_off_data, which also sets analysis_person_id; Absence_Analysis and
''' Association_Analysis return early while that id is 0, so they must run after it. Shown then sets
''' form_loaded to -1, after which ticking projects reruns all three analyses and changing a date
''' reruns only analysis_off_data.
''' </summary>
Public Class Dashboard_Roster_Person

    ''' <summary>
    ''' SQL WHERE fragment for the ticked projects, such as " ([roster_project_id]=4 OR
    ''' [roster_project_id]=7)", or empty when none are ticked.
    ''' </summary>
    Dim project_id As String
    ''' <summary>
    ''' 0 until Shown has run the first analyses, then -1; at -1 Load exits at once and
    ''' Project_ItemCheck reruns the analyses.
    ''' </summary>
    Dim form_loaded As Integer
    ''' <summary>
    ''' Either empty, which means no duty restriction, or " AND ([Duty_id]=a OR [Duty_id]=b ...)",
    ''' appended after the project and date filters.
    ''' </summary>
    Dim Duty_build As String
    ''' <summary>
    ''' -1 while Load adds the project items, so Project_ItemCheck ignores the check events raised
    ''' during filling.
    ''' </summary>
    Dim loading_project As Integer
    ''' <summary>
    ''' -1 while Load fills and preselects the date combos, so their SelectedIndexChanged handlers
    ''' do not start an analysis before the filters exist.
    ''' </summary>
    Dim roster_date_setup As Integer
    ''' <summary>
    ''' Same shape as project_id but qualified with tbl_roster_project_1, for the association
    ''' queries that join the project table twice.
    ''' </summary>
    Dim project_absence_id As String
    ''' <summary>
    ''' Person id found by analysis_off_data; 0 means no person was found, and the absence and
    ''' association analyses then clear their grids and stop.
    ''' </summary>
    Dim analysis_person_id As Integer

    ''' <summary>
    ''' Closing the dialog leaves the form undisposed, so the same instance keeps its filled lists. With ControlBox
    ''' off, this button is the only way out.
    ''' </summary>
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Dashboard_Roster_Day_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Dashboard_Roster_Day_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Indexer As Integer
        Dim pass_date As String
        Dim flag As Integer
        Dim pass_project_id As Integer

        ' On a later showing of the same instance, the lists are already filled, so filling them
        ' again would duplicate every item.
        If form_loaded = -1 Then
            Exit Sub
        End If
        Try

            ' Adding items can raise ItemCheck; this flag keeps the handler from building filters
            ' from a half-filled list.
            loading_project = -1

            'Load up the project details
            DB_Family_View_Single.OpenSV("Qry_roster_load_project")

            ' MaxRowSV is the last row index of the open view, so the loop runs 0 to MaxRowSV and
            ' is skipped when it is -1 (no rows).
            For Indexer = 0 To Startup_Shutdown.MaxRowSV
                pass_project_id = CInt(DB_Family_View_Single.ViewSV("roster_project_id", Indexer))
                ' Each project is stored with its id, which ListItemD reads back later for the
                ' filter strings and the preselection below.
                ListBuild(Project, DB_Family_View_Single.ViewSV("roster_project", Indexer), pass_project_id)
            Next

            loading_project = 0

            Common_Scaling.Change_To_Arial_10_Font(Project)

            Roster_Details.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Roster_Details.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Roster_Details.EnableHeadersVisualStyles = False
            Roster_Details.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Common_Scaling.Change_To_Arial_10_Font(Roster_Details)
            Absence.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Absence.Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
            Absence.EnableHeadersVisualStyles = False
            Absence.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Common_Scaling.Change_To_Arial_10_Font(Absence)
            Associations.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Associations.EnableHeadersVisualStyles = False
            Associations.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Common_Scaling.Change_To_Arial_10_Font(Associations)

            roster_date_setup = -1
            ' Distinct roster dates, newest first, so index 0 of both combos is the latest date.
            DB_Family_View_Single.OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
            For Indexer = 0 To Startup_Shutdown.MaxRowSV
                pass_date = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("date1", Indexer))
                ' Dates that format to an empty string are skipped, so both combos always hold the
                ' same list in the same order.
                If Len(pass_date) > 0 Then
                    Roster_Start_date.Items.Add(pass_date)
                    Roster_To_date.Items.Add(pass_date)
                End If
            Next Indexer

            ' Preselect the date matching PassB in both combos, so the initial range is that
            ' single day.
            For Indexer = 0 To Roster_Start_date.Items.Count - 1
                If PassB = Roster_Start_date.Items(Indexer).ToString Then
                    Roster_Start_date.SelectedIndex = Indexer
                    Roster_To_date.SelectedIndex = Indexer
                    flag = -1
                    Exit For
                End If
            Next

            ' With no match, both combos fall back to the newest date; flag stays 0 when nothing
            ' matched.
            If flag = 0 And Roster_Start_date.Items.Count > 0 Then
                Roster_Start_date.SelectedIndex = 0
                Roster_To_date.SelectedIndex = 0
            End If

            ' The flag is cleared before the project is ticked, because the tick leads to filter
            ' building and later date changes must rerun the analysis.
            roster_date_setup = 0
            ' Ticking the project whose id equals pass3 fires Project_ItemCheck, which builds the
            ' filters. Because form_loaded is still 0, the analyses wait for Shown.
            For Indexer = 0 To Project.Items.Count - 1
                pass_project_id = CInt(ListItemD(Project, Indexer))
                If pass_project_id = pass3 Then
                    Project.SetItemChecked(Indexer, True)
                End If
            Next Indexer

        Catch ex As Exception
            err("Dashboard Roster Person Load", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the project and duty filters whenever a project is ticked or unticked, then
    ''' refreshes the grids once the form has been shown.
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck
        Dim Indexer As Integer
        Dim Count_1 As Integer
        Dim pass3 As Integer

        Try
            ' Ignores the check events raised while Load is adding the items.
            If loading_project = -1 Then Exit Sub
            project_id = ""
            project_absence_id = ""
            Count_1 = 0
            ' ItemCheck fires before the new state is stored. The item being changed is therefore
            ' judged by e.NewValue, and every other item by GetItemChecked.
            For Indexer = 0 To Project.Items.Count - 1
                If Indexer = e.Index Then
                    Select Case e.NewValue
                        Case CheckState.Checked
                            Count_1 = Count_1 + 1
                            ' Example: with id 7 already ticked and id 4 being ticked, the loop
                            ' yields "[roster_project_id]=4 OR [roster_project_id]=7 OR ".
                            project_id = project_id & "[roster_project_id]=" & ListItemD(Project, Indexer) & " OR "
                            project_absence_id = project_absence_id & "[tbl_roster_project_1.roster_project_id]=" & ListItemD(Project, Indexer) & " OR "
                    End Select
                ElseIf Project.GetItemChecked(Indexer) = True Then
                    Count_1 = Count_1 + 1
                    project_id = project_id & "[roster_project_id]=" & ListItemD(Project, Indexer) & " OR "
                    project_absence_id = project_absence_id & "[tbl_roster_project_1.roster_project_id]=" & ListItemD(Project, Indexer) & " OR "
                End If
            Next Indexer


            ' The last four characters, the trailing " OR ", are cut off and the rest is wrapped
            ' in brackets, giving " ([roster_project_id]=4 OR [roster_project_id]=7)".
            If Len(project_id) > 0 Then
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" & project_id & ")"
                project_absence_id = Left1(project_absence_id, Len(project_absence_id) - 4)
                project_absence_id = " (" & project_absence_id & ")"
            End If

            ' With no project ticked, all three grids are cleared and hidden and the date combos
            ' are disabled. Exit Sub here also skips the refresh at the end, and Duty_build keeps
            ' its earlier value.
            If Len(Trim(project_id)) = 0 Then
                Roster_Details.Rows.Clear()
                Absence.Rows.Clear()
                Associations.Rows.Clear()
                Dashboard_Sub.Turn_Grid_On_Off(0, Roster_Details, dummy_grid)
                Dashboard_Sub.Turn_Grid_On_Off(0, Absence, dummy_grid)
                Dashboard_Sub.Turn_Grid_On_Off(0, Associations, dummy_grid)
                Roster_To_date.Enabled = False
                Roster_Start_date.Enabled = False
                Label45.Enabled = False
                Exit Sub
            End If

            Dashboard_Sub.Turn_Grid_On_Off(-1, Roster_Details, dummy_grid)
            Dashboard_Sub.Turn_Grid_On_Off(-1, Absence, dummy_grid)
            Dashboard_Sub.Turn_Grid_On_Off(-1, Associations, dummy_grid)

            Roster_To_date.Enabled = True
            Roster_Start_date.Enabled = True
            Label45.Enabled = True

            ' Duties of the ticked projects go into the first view, and tbl_roster_project goes
            ' into the second view for the LRow2 lookup below.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & project_id & ";")
            DB_Family_View_Single2.OpenSV2("tbl_roster_project")

            Duty_build = ""

            ' A duty's id is added only when LRow2 gives a non-empty result for that duty's
            ' project id.
            For Indexer = 0 To Startup_Shutdown.MaxRowSV
                pass3 = CInt(DB_Family_View_Single.ViewSV("roster_project_id", Indexer))
                If DataRow_Retrieve_Data.LRow2("Roster_project_id =" & pass3).length > 0 Then
                    Duty_build = Duty_build & "[Duty_id]=" & DB_Family_View_Single.ViewSV("duty_id", Indexer) & " OR "
                End If
            Next Indexer

            ' Example: duties 12 and 15 give " AND ([Duty_id]=12 OR [Duty_id]=15)". With no duties
            ' the string stays empty and adds no duty restriction.
            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)
                Duty_build = " AND (" & Duty_build & ")"
            End If
        Catch ex As Exception
            err("Dashboard Roster Person project itemcheck", ex, "", 0)
        End Try

        ' Refreshing runs only after Shown, so the tick made inside Load builds the filters
        ' without querying the grids twice.
        If form_loaded = -1 Then
            analysis_off_data()
            Absence_Analysis()
            Association_Analysis()
        End If

    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills Roster_Details with the dates, projects and duties the person takes part in within the
    ''' chosen date range. It also sets analysis_person_id, which the other two analyses depend on.
    ''' </summary>
    Sub analysis_off_data()
        Dim date_from As String
        Dim date_to As String
        Dim date_filter As String
        Dim order_by As String

        Dim pass_person_id As Integer
        Dim save_person_id As Integer
        Dim Indexer As Integer
        Dim indexer2 As Integer

        Dim passA As Integer

        Try

            ' Reset first, so that any early exit leaves the id at 0 and makes the absence and
            ' association analyses clear their grids and stop.
            analysis_person_id = 0
            If Len(project_id) = 0 Then
                Roster_Details.Rows.Clear()
                Dashboard_Sub.Turn_Grid_On_Off(0, Roster_Details, dummy_grid)
                Dashboard_Sub.Turn_Grid_On_Off(0, Absence, dummy_grid)
                Dashboard_Sub.Turn_Grid_On_Off(0, Associations, dummy_grid)
                Exit Sub
            End If

            CursorBusy()

            Roster_Details.Rows.Clear()

            ' pass2 chooses the roster person, and row 0 gives the person_id used in every later
            ' query.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_report_availability_people] WHERE [Roster_People_id] =" & pass2 & ";")

            If MaxRowSV = -1 Then
                CursorFree()
                Exit Sub
            End If

            analysis_person_id = DB_Family_View_Single.ViewSV("person_id", 0)

            ' The two combo values go through Common_Dates.Fix_actual_Dates before they become the
            ' #...# bounds of the Date1 range filter.
            date_from = Common_Combobox.ComboDesc(Roster_To_date, -1)
            date_to = Common_Combobox.ComboDesc(Roster_Start_date, -1)
            Common_Dates.Fix_actual_Dates(date_from, date_to)
            date_filter = " AND ([Date1] >=#" & date_from & "# AND [Date1] <= #" & date_to & "#)"
            order_by = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"

            ' All filters are combined: the project brackets, the date range, the optional duty
            ' clause and the single person.
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_participation] WHERE " & project_id & date_filter & Duty_build & " AND [Person_id] =" & analysis_person_id & " " & order_by & ";")

            For Indexer = 0 To Startup_Shutdown.MaxRowSV
                pass_person_id = DB_Family_View_Single.ViewSV("person_id", Indexer)
                ' save_person_id starts at 0, so the first row with a non-zero person id triggers
                ' the detailed query. The query is limited to one person, so it runs once.
                If save_person_id <> pass_person_id Then
                    save_person_id = pass_person_id
                    'Ok, we need to analysis the person
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [qry_roster_participation_sub] WHERE " & project_id & date_filter & Duty_build & " AND Person_id=" & analysis_person_id & " ORDER BY [Date1] DESC;")
                    If Startup_Shutdown.MaxRowSV2 > -1 Then
                        For indexer2 = 0 To Startup_Shutdown.MaxRowSV2
                            passA = Roster_Details.Rows.Add
                            ' Each participation becomes one row: the formatted date, then
                            ' "project \ duty", newest date first.
                            Roster_Details.Rows(passA).Cells(0).Value = Common_Dates.Date_Short_Time(DB_Family_View_Single2.ViewSV2("date1", indexer2))
                            Roster_Details.Rows(passA).Cells(1).Value = DB_Family_View_Single2.ViewSV2("roster_project", indexer2) & " \ " & Duty_Fix(DB_Family_View_Single2.ViewSV2("duty", indexer2))
                        Next indexer2
                    End If
                End If
            Next Indexer
            ' CurrentRow may be Nothing, and the empty Catch lets the visibility and selection
            ' tidy-up fail without reporting an error.
            Try
                If Roster_Details.Rows.Count > 0 Then
                    Dashboard_Sub.Turn_Grid_On_Off(-1, Roster_Details, dummy_grid)
                    ' Clears the automatic highlight on the first row, so the grid opens with
                    ' nothing selected.
                    If Roster_Details.CurrentRow.Index > -1 Then
                        Roster_Details.Rows(Roster_Details.CurrentRow.Index).Selected = False
                    End If
                Else
                    Dashboard_Sub.Turn_Grid_On_Off(0, Roster_Details, dummy_grid)
                End If
            Catch ex As Exception
            End Try

            CursorFree()
        Catch ex As Exception
            err("Dashboard Roster Person analysis off data", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the first full analysis after the form is visible, and only then sets form_loaded.
    ''' After that, Load exits early and project ticks refresh the grids.
    ''' </summary>
    Private Sub Dashboard_Roster_Day_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Display_Field_A.Text = "Roster Information for " & PassA
            analysis_off_data()
            Absence_Analysis()
            Association_Analysis()
            form_loaded = -1
        Catch ex As Exception
            err("Dashboard Roster Person analysis off data", ex, "", 0)
        End Try

    End Sub

    Private Sub Roster_To_date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Roster_To_date.SelectedIndexChanged
        ' Only the participation grid depends on the date range, so the absence and association
        ' grids are not recomputed here.
        If roster_date_setup = 0 Then
            Roster_Details.Focus()
            analysis_off_data()
        End If
    End Sub

    Private Sub Roster_Start_date_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Roster_Start_date.SelectedIndexChanged
        If roster_date_setup = 0 Then
            Roster_Details.Focus()
            analysis_off_data()
        End If

    End Sub

    ''' <summary>
    ''' Lists, for the analysed person and the ticked projects, the date ranges when they are absent
    ''' and their recurring monthly and weekly unavailability, as rows of "project \ duty" and "Not
    ''' Available ...".
    ''' </summary>
    Sub Absence_Analysis()
        Dim Unavailable_Build1 As String
        Dim Unavailable_Build2 As String
        Dim Days_Build1 As String
        Dim Days_Build2 As Integer
        Dim Unavailable_Available As Integer
        Dim pass_available As Integer
        Dim Date_from As String
        Dim Date_to As String
        Dim Start_Date_To_Date As String
        Dim Start_Date_From_Date As String
        Dim absence_status As Integer
        Dim AD_label As String
        Dim ad_counter As Integer
        Dim pass_index As Integer
        Dim Indexer As Integer
        Dim count_1 As Integer

        Dim Absence_Indexer As Integer
        Dim Weekly_Detail As Integer
        Dim Queue_Detail As Integer

        Try

            Absence.Rows.Clear()
            ' No person found by analysis_off_data, so the grid is left empty.
            If analysis_person_id = 0 Then Exit Sub

            'Step 1 - Establish the roster_Duty_id(s) for individual projects
            DB_Family_View_Single2.OpenSV2("SELECT * FROM [qry_roster_availability_report_person] WHERE " & project_id & " AND [person_id] = " & analysis_person_id & ";")

            ' This is set when any availability rows exist. The value is reset at the end of each
            ' loop pass, so it only carries into the first row.
            If MaxRowSV2 > -1 Then Unavailable_Available = -1

            'Step 2 Load up the tbl_Roster_Unavailable table to see those days the person is not available
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [qry_roster_absence_report] WHERE " & project_id & " AND [person_id] = " & analysis_person_id & ";")

            Unavailable_Build1 = ""
            Unavailable_Build2 = ""
            ad_counter = 0

            ' Each absence range becomes its own grid row, "Not Available between X to Y". The
            ' label is rebuilt from "between " every time because ad_counter and the builder are
            ' reset after each row.
            For Absence_Indexer = 0 To Startup_Shutdown.MaxRowSV3
                If ad_counter = 0 Then
                    ad_counter = -1
                    Unavailable_Build1 = "between "
                End If
                Unavailable_Build1 = Unavailable_Build1 & Common_Dates.Date_Short_Time(DB_Family_View_Single3.ViewSV3("absent_from", Absence_Indexer)) & " to " & Common_Dates.Date_Short_Time(DB_Family_View_Single3.ViewSV3("absent_to", Absence_Indexer))

                'Add a new record to the datagrid
                count_1 = Absence.Rows.Add
                ' Column 0 reads row Weekly_Detail of the availability view, which is still 0 here
                ' because the weekly loop has not run yet.
                Absence.Rows(count_1).Cells(0).Value = DB_Family_View_Single2.ViewSV2("roster_project", Weekly_Detail) & " \ " & Duty_Fix(DB_Family_View_Single2.ViewSV2("duty", Weekly_Detail))
                Absence.Rows(count_1).Cells(1).Value = "Not Available " & Unavailable_Build1
                ad_counter = 0
                Unavailable_Build1 = ""
            Next Absence_Indexer

            Unavailable_Build1 = ""

            ' Each availability row is judged alone; its flags and text builders are all reset at
            ' the bottom of the loop.
            For Weekly_Detail = 0 To Startup_Shutdown.MaxRowSV2
                If DB_Family_View_Single2.ViewSV2("absent_1st", Weekly_Detail) > 0 Then
                    Unavailable_Build2 = Unavailable_Build2 & " 1st"
                    Unavailable_Available = -1
                    Days_Build2 = -1
                End If

                If DB_Family_View_Single2.ViewSV2("absent_2nd", Weekly_Detail) > 0 Then
                    Unavailable_Build2 = Unavailable_Build2 & " 2nd"
                    Unavailable_Available = -1
                    Days_Build2 = -1
                End If

                If DB_Family_View_Single2.ViewSV2("absent_3rd", Weekly_Detail) > 0 Then
                    Unavailable_Build2 = Unavailable_Build2 & " 3rd"
                    Unavailable_Available = -1
                    Days_Build2 = -1
                End If

                If DB_Family_View_Single2.ViewSV2("absent_4th", Weekly_Detail) > 0 Then
                    Unavailable_Build2 = Unavailable_Build2 & " 4th"
                    Unavailable_Available = -1
                    Days_Build2 = -1
                End If

                If DB_Family_View_Single2.ViewSV2("absent_5th", Weekly_Detail) > 0 Then
                    Unavailable_Build2 = Unavailable_Build2 & " 5th"
                    Unavailable_Available = -1
                    Days_Build2 = -1
                End If

                ' The weekday is appended only after at least one ordinal is set. Example:
                ' absent_1st and absent_3rd with absent_day 1 give " 1st 3rd Monday of each
                ' month".
                If Days_Build2 = -1 Then
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 0 Then Unavailable_Build2 = Unavailable_Build2 & " Sunday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 1 Then Unavailable_Build2 = Unavailable_Build2 & " Monday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 2 Then Unavailable_Build2 = Unavailable_Build2 & " Tuesday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 3 Then Unavailable_Build2 = Unavailable_Build2 & " Wednesday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 4 Then Unavailable_Build2 = Unavailable_Build2 & " Thursday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 5 Then Unavailable_Build2 = Unavailable_Build2 & " Friday of each month"
                    If DB_Family_View_Single2.ViewSV2("absent_day", Weekly_Detail) = 6 Then Unavailable_Build2 = Unavailable_Build2 & " Saturday of each month"

                End If

                ' if we have the every_start variable we are working with the weeks & days ofthe week
                ' otherwise it is based on the past weekly information and it doesn't measure up to the 
                ' calculation listing out the weeks

                Days_Build1 = ""

                ' A non-empty every_start marks a repeating weekly pattern. every_week and
                ' every_day are shown plus one; for example, 1 and 0 give "Absent Every 2 weeks
                ' for 1 week".
                If Len(DB_Family_View_Single2.ViewSV2("every_start", Weekly_Detail)) > 0 Then
                    Unavailable_Available = -1

                    If DB_Family_View_Single2.ViewSV2("every_day", Weekly_Detail) + 1 = 1 Then
                        Days_Build1 = "Absent Every " & DB_Family_View_Single2.ViewSV2("every_week", Weekly_Detail) + 1 & " weeks for " & DB_Family_View_Single2.ViewSV2("every_day", Weekly_Detail) + 1 & " week this person is away on "
                    Else
                        Days_Build1 = "Absent Every " & DB_Family_View_Single2.ViewSV2("every_week", Weekly_Detail) + 1 & " weeks for " & DB_Family_View_Single2.ViewSV2("every_day", Weekly_Detail) + 1 & " weeks this person is away on "
                    End If

                    ' Each ticked weekday is appended with a trailing comma, for example
                    ' "Monday,Friday, starting from " followed by the formatted start date.
                    If DB_Family_View_Single2.ViewSV2("every_monday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Monday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_tuesday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Tuesday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_wednesday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Wednesday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_thursday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Thursday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_Friday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Friday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_Saturday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Saturday,"
                    End If
                    If DB_Family_View_Single2.ViewSV2("every_Sunday", Weekly_Detail) > 0 Then
                        Days_Build1 = Days_Build1 & "Sunday,"
                    End If
                    Days_Build1 = Days_Build1 & " starting from " & Common_Dates.Date_Short_Time(DB_Family_View_Single2.ViewSV2("every_start", Weekly_Detail))
                End If

                ' Unavailable_Build1 was cleared before the loop, so the label is the trimmed
                ' monthly text, joined to the weekly text by " and " when both exist.
                If Unavailable_Available = -1 Then
                    AD_label = ""
                    If Len(Unavailable_Build1) > 0 Then
                        If Len(Unavailable_Build2) > 0 Then
                            AD_label = Trim(Unavailable_Build1) & " and " & Trim(Unavailable_Build2)
                        Else
                            AD_label = Trim(Unavailable_Build1)
                        End If
                    Else
                        If Len(Unavailable_Build2) > 0 Then AD_label = Trim(Unavailable_Build2)
                    End If

                    If Len(Days_Build1) > 0 And Len(AD_label) > 0 Then
                        AD_label = AD_label & " and " & Days_Build1
                    Else
                        AD_label = AD_label & Days_Build1
                    End If

                    ' A row is added only when some text resulted, so availability rows without
                    ' any absence flags add nothing.
                    If Len(AD_label) > 0 Then
                        count_1 = Absence.Rows.Add
                        Absence.Rows(count_1).Cells(0).Value = DB_Family_View_Single2.ViewSV2("roster_project", Weekly_Detail) & " \ " & Duty_Fix(DB_Family_View_Single2.ViewSV2("duty", Weekly_Detail))
                        Absence.Rows(count_1).Cells(1).Value = "Not Available " & AD_label
                    End If

                End If
                Unavailable_Available = 0
                Unavailable_Build2 = ""
                AD_label = ""
                Days_Build1 = ""
                Days_Build2 = 0
                Unavailable_Build1 = ""

            Next Weekly_Detail

            ' Same tidy-up as the participation grid: show it and clear the first-row highlight,
            ' or hide it when it is empty.
            Try
                If Absence.Rows.Count > 0 Then
                    Dashboard_Sub.Turn_Grid_On_Off(-1, Absence, dummy_grid)
                    If Absence.CurrentRow.Index > -1 Then
                        Absence.Rows(Absence.CurrentRow.Index).Selected = False
                    End If
                Else
                    Dashboard_Sub.Turn_Grid_On_Off(0, Absence, dummy_grid)
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            err("Dashboard Roster Person Absence Report", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the person's association rules as single text rows: first the people they are to be
    ''' associated with, then those they must not be, each shown as "project \ duty \ ... project \
    ''' duty \ name".
    ''' </summary>
    Sub Association_Analysis()
        Dim pass_details As String
        Dim pass_surname As String
        Dim pass_given As String
        Dim pass_index As Integer
        Dim Indexer As Integer

        Try

            Associations.Rows.Clear()
            If analysis_person_id = 0 Then Exit Sub

            ' PassC is not declared here, so assigning it overwrites its outer value. It holds the
            ' person filter appended to both queries.
            PassC = " AND [Person_id]=" & analysis_person_id

            ' Uses project_absence_id because these queries join the project table a second time
            ' under the tbl_roster_project_1 alias.
            DB_Family_View_Single2.OpenSV2("SELECT * FROM [qry_roster_association_get_people1] WHERE " & project_absence_id & PassC & ";")

            For Indexer = 0 To MaxRowSV2
                pass_details = DB_Family_View_Single2.ViewSV2("tbl_roster_project.roster_project", Indexer) & " \ " & DB_Family_View_Single2.ViewSV2("tbl_roster_duty.duty", Indexer) & " \ To Associate with "
                pass_surname = Roster_Surname3(Indexer)
                pass_given = Given_Name("QRY_1", Indexer, Dtset_S_V2)
                ' The second project and duty come from the _1 aliases, followed by the other
                ' person's given name and surname.
                pass_details = pass_details & DB_Family_View_Single2.ViewSV2("tbl_roster_project_1.roster_project", Indexer) & " \ " & DB_Family_View_Single2.ViewSV2("tbl_roster_duty_1.duty", Indexer) & " \ " & pass_given & " " & pass_surname
                pass_index = Associations.Rows.Add
                Associations.Rows(pass_index).Cells(0).Value = pass_details
            Next Indexer

            ' Same row layout as the first query but with "Not Associate with"; here the project
            ' filter is wrapped in one more pair of brackets.
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [qry_roster_association_get_people2] WHERE (" & project_absence_id & ")" & PassC & ";")
            For Indexer = 0 To MaxRowSV3
                pass_details = DB_Family_View_Single3.ViewSV3("tbl_roster_project.roster_project", Indexer) & " \ " & DB_Family_View_Single3.ViewSV3("tbl_roster_duty.duty", Indexer) & " \ Not Associate with "
                pass_surname = Roster_Surname4(Indexer)
                pass_given = Given_Name("QRY_1", Indexer, Dtset_S_V3)
                pass_details = pass_details & DB_Family_View_Single3.ViewSV3("tbl_roster_project_1.roster_project", Indexer) & " \ " & DB_Family_View_Single3.ViewSV3("tbl_roster_duty_1.duty", Indexer) & " \ " & pass_given & " " & pass_surname
                pass_index = Associations.Rows.Add
                Associations.Rows(pass_index).Cells(0).Value = pass_details
            Next Indexer

            Try
                If Associations.Rows.Count > 0 Then
                    Dashboard_Sub.Turn_Grid_On_Off(-1, Associations, dummy_grid)
                    If Associations.CurrentRow.Index > -1 Then
                        Associations.Rows(Associations.CurrentRow.Index).Selected = False
                    End If
                Else
                    Dashboard_Sub.Turn_Grid_On_Off(0, Associations, dummy_grid)
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception
            err("Dashboard Roster Person Association analysis", ex, "", 0)
        End Try

    End Sub

    Private Sub Roster_Details_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Roster_Details.CellContentClick
    End Sub

    Private Sub Display_Field_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Display_Field_A.Click
    End Sub

    Private Sub Associations_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Associations.CellContentClick
    End Sub

    ''' <summary>
    ''' When a grid gets focus, the highlighted current row in the other grids is cleared, so only
    ''' the grid in use shows a selection.
    ''' </summary>
    Private Sub Associations_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Associations.GotFocus
        If Absence.Rows.Count > 0 Then
            If Absence.CurrentRow.Index > -1 Then
                Absence.Rows(Absence.CurrentRow.Index).Selected = False
            End If
        End If
        If Roster_Details.Rows.Count > 0 Then
            If Roster_Details.CurrentRow.Index > -1 Then
                Roster_Details.Rows(Roster_Details.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    Private Sub Absence_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Absence.CellContentClick
    End Sub

    Private Sub Absence_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Absence.GotFocus
        If Associations.Rows.Count > 0 Then
            If Associations.CurrentRow.Index > -1 Then
                Associations.Rows(Associations.CurrentRow.Index).Selected = False
            End If
        End If
        If Roster_Details.Rows.Count > 0 Then
            If Roster_Details.CurrentRow.Index > -1 Then
                Roster_Details.Rows(Roster_Details.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the highlighted current row in Absence and in Roster_Details itself; the Associations
    ''' selection is left unchanged.
    ''' </summary>
    Private Sub Roster_Details_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Roster_Details.GotFocus
        If Absence.Rows.Count > 0 Then
            If Absence.CurrentRow.Index > -1 Then
                Absence.Rows(Absence.CurrentRow.Index).Selected = False
            End If
        End If
        If Roster_Details.Rows.Count > 0 Then
            If Roster_Details.CurrentRow.Index > -1 Then
                Roster_Details.Rows(Roster_Details.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub
End Class
