''' <summary>
''' Builds roster dates for the checked roster projects in one of three ways, chosen by the tab
''' page: a stepped or weekday-pattern date range, a single calendar date, or moving a span of
''' existing dates to new dates. btn_Build_Click checks the input, copies control values into the
''' shared date and step fields, fills lock_roster to mark which projects may be processed, calls
''' the matching Build_ method, then refreshes the date lists and releases locks. When Cloud_Active
''' is -1, each change also appends a ☺-separated line to a stream file. That file is opened in Load
''' and closed in FormClosing. Checking a project reloads the existing dates offered on the replace
''' tab.
''' </summary>
Public Class Roster_Build_Dates
    ''' <summary>
    ''' Open only while Cloud_Active is -1, from Load until FormClosing; every cloud record line
    ''' goes through it.
    ''' </summary>
    Dim DateBuild_Cloud_Writer As System.IO.StreamWriter
    ''' <summary>
    ''' Index in Project of the roster passed in through pass1 at load; that item is skipped by both
    ''' the lock check and the unlock pass.
    ''' </summary>
    Dim current_active_roster As Integer
    ''' <summary>
    ''' One row per Project item: column 0 holds the project id and column 1 is -1 when the project
    ''' may be built. It is zero-filled by ReDim on each build, so unchecked or locked items read 0
    ''' and are skipped.
    ''' </summary>
    Dim lock_roster(,) As Integer
    ''' <summary>
    ''' Short-date strings shared between btn_Build_Click and the Build_ methods. date_start and
    ''' date_finish hold the range bounds, or the chosen existing span on the replace tab.
    ''' </summary>
    Dim date_start As String
    Dim date_finish As String
    Dim single_date As String
    ''' <summary>
    ''' Replace tab only: the first new date given to the existing records.
    ''' </summary>
    Dim start_date_begin As String
    ''' <summary>
    ''' Path of the cloud stream file, kept so FormClosing can delete it if nothing was written.
    ''' </summary>
    Dim Stream_File As String
    ''' <summary>
    ''' Days between generated dates; taken from separator or Separator2 depending on the tab.
    ''' </summary>
    Dim sp As Integer

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Roster_Build_Dates_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The try block also absorbs the failure when the writer or file was never created.
        If Cloud_Active = -1 Then
            Try
                DateBuild_Cloud_Writer.Close()
                DateBuild_Cloud_Writer.Dispose()

                ' An empty stream means no date changes were recorded this session, so the file is
                ' removed rather than left behind.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If

        MyBase.Dispose()
    End Sub

    Private Sub Roster_Build_Dates_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' Scaling mode is set before the designer builds the controls and rescaled afterwards, so
        ' this order has to stay around InitializeComponent.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub Create_Cloud_Dates_Records(ByVal Data_To_Save As String)
        Try
            ' Every cloud line from the three Build_ methods passes through here; a write failure
            ' shows the cloud error and does not stop the build.
            DateBuild_Cloud_Writer.WriteLine(Data_To_Save)
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub
    Private Sub Roster_Build_Dates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim err_ref As String

        Try
            If Cloud_Active = -1 Then
                Stream_File = Cloud_File_Roster_Update()
                ' True opens in append mode, so lines are added after any existing content of the
                ' file.
                DateBuild_Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)
            End If

            LoadHelp(Me)
            Change_To_Arial_10_Font(Project)
            ' pass1 carries a Project index in from the caller; Shown later checks that item and
            ' resets pass1.
            current_active_roster = pass1
            OpenSV("Qry_roster_load_project")
            For i = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", i), ViewSV("roster_project_id", i))
            Next

            ' avail_day and range_day list Sunday at index 0 through Saturday at 6; the pattern
            ' tests compare roster_day_position with these indexes.
            Date_to_make.Text = Date_Short_Time(Now)

            avail_day.Items.Add("Sunday")
            avail_day.Items.Add("Monday")
            avail_day.Items.Add("Tuesday")
            avail_day.Items.Add("Wednesday")
            avail_day.Items.Add("Thursday")
            avail_day.Items.Add("Friday")
            avail_day.Items.Add("Saturday")
            avail_day.SelectedIndex = 0

            range_day.Items.Add("Sunday")
            range_day.Items.Add("Monday")
            range_day.Items.Add("Tuesday")
            range_day.Items.Add("Wednesday")
            range_day.Items.Add("Thursday")
            range_day.Items.Add("Friday")
            range_day.Items.Add("Saturday")
            range_day.SelectedIndex = 0
        Catch ex As Exception
            err_ref = ""
            err("Roster Delete Dates Load", ex, err_ref)
        End Try
    End Sub
    Private Sub Roster_Build_Dates_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Project.SelectedIndex = pass1
            ' Checking the item raises Project_ItemCheck, which loads that roster's existing dates
            ' into the replace-tab combos.
            Project.SetItemChecked(Project.SelectedIndex, True)
            pass1 = 0
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Build_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Build.Click
        Dim res, p_id, cnt2, cnt3 As Integer
        Dim err_ref, lock_project As String

        Try
            If evaluation = 1 Then
                res = MsgBox("Unable to build dates while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            ' cnt2 is reused: here it flags that at least one project is checked, and later it
            ' flags that a locked-roster message replaced the success message.
            cnt2 = 0
            For i = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(i) Then
                    cnt2 = -1
                    Exit For
                End If
            Next

            If cnt2 = 0 Then
                res = MsgBox("Please choose a roster event before continuing with adding new roster dates", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Tab 2 replaces dates, so it needs an existing start date; date_started is empty when
            ' the checked projects have no dates.
            If TabControl1.SelectedIndex = 2 And date_started.SelectedIndex = -1 Then
                res = MsgBox("Unable to replace existing dates as no previous dates exist. Use the 'Build a Date Range' option to build new dates", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Pattern mode needs at least one of the 1st to 5th boxes ticked, or no date can match.
            If TabControl1.SelectedIndex = 2 And range2.Checked And Not (rn1.Checked Or rn2.Checked Or rn3.Checked Or rn4.Checked Or rn5.Checked) Then
                res = MsgBox("Please choose at least one weekday occurrence before replacing dates by pattern", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            res = MsgBox("Please confirm that you wish to build new dates", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)

            If res = vbNo Then
                Exit Sub
            End If

            CursorBusy()
            My.Forms.Roster_Auto_Build.Dispose()


            If TabControl1.SelectedIndex = 0 Then
                date_start = Date_Short_Time(roster_date_Start.Value)
                date_finish = Date_Short_Time(roster_date_end.Value)
                sp = separator.Value
            End If

            If TabControl1.SelectedIndex = 1 Then
                single_date = Date_Short_Time(MonthView1.SelectionRange.Start)

            End If

            If TabControl1.SelectedIndex = 2 Then
                date_start = ComboDesc(date_started, -1)
                date_finish = ComboDesc(date_finished, -1)
                start_date_begin = Date_Short_Time(Date_Replace.Value)
                sp = Separator2.Value
            End If

            ' Rebuilt on every click so lock flags from an earlier build never carry over.
            ReDim lock_roster(Project.Items.Count - 1, 1)

            If Network = -1 Then
                For i = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(i) Then
                        p_id = ListItemD(Project, i)
                        ' A lock check is made only for a checked project that is not the active
                        ' roster and only when pass2 is -1. Otherwise the project is marked
                        ' buildable without being checked.
                        If current_active_roster <> i And pass2 = -1 Then
                            check_network_locked2(cnt3, p_id)

                            ' When check_network_locked2 returns cnt3 = -1, the project's flag is
                            ' set to 0, so the Build_ methods skip it and its name is reported
                            ' afterwards.
                            If cnt3 = -1 Then
                                lock_roster(i, 0) = p_id
                                lock_roster(i, 1) = 0
                            Else
                                lock_roster(i, 0) = p_id
                                lock_roster(i, 1) = -1
                            End If
                        Else
                            lock_roster(i, 1) = -1
                        End If
                    End If
                Next
            Else
                ' Without a network every project is marked buildable, and the Build_ methods
                ' still filter by checked state.
                For i = 0 To Project.Items.Count - 1
                    lock_roster(i, 1) = -1
                Next
            End If
            'for each selected project roster lock. If roster already locked then end and declare which project is in use
            If TabControl1.SelectedIndex = 0 Then
                Build_New_Dates()
            End If

            If TabControl1.SelectedIndex = 1 Then
                Build_Single_Date()
            End If

            If TabControl1.SelectedIndex = 2 Then
                Build_Replace_Date()
            End If

            ' Reloads the date combos so the replace tab shows the dates that now exist.
            refresh_dates()

            cnt2 = 0
            If Network = -1 Then
                lock_project = ""
                For i = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(i) Then
                        p_id = ListItemD(Project, i)
                        ' Mirrors the lock pass: non-active projects that were built are unlocked,
                        ' and those left at 0 are collected by display name for the message.
                        If current_active_roster <> i Then
                            If lock_roster(i, 1) = -1 Then
                                unlock_roster(lock_roster(i, 0))
                            Else
                                lock_project = lock_project & ListDesc(Project, i) & " "
                            End If
                        End If
                    End If
                Next

                If Len(lock_project) > 0 Then
                    ' For example, skipped rosters A and B give lock_project "(A B)".
                    lock_project = "(" & Trim(lock_project) & ")"
                    CursorFree()
                    res = MsgBox("The following roster events where unable to have their dates built because another user is on the system editing those roster events. " & lock_project, MsgBoxStyle.Information, Pc)
                    cnt2 = -1
                End If

            End If

            If cnt2 = 0 Then
                MsgBox("Roster Dates have been built", MsgBoxStyle.Information, Pc)
            End If

            ' Sets pass1 to -1 once a build finishes without an exception.
            pass1 = -1
        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Build Dates", ex, err_ref)
        End Try
    End Sub
    Public Sub Build_Replace_Date()
        Dim p_id, process_date As Integer
        Dim start_date, finish_date, extra_SQL As String
        Dim err_ref, TodayDateCloud As String
        Dim IDCloud As Integer
        Try

            For i = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(i) = True Then
                    If lock_roster(i, 1) = -1 Then 'only process project if it is not locked against the current process

                        'obtain roster project ID reference
                        p_id = ListItemD(Project, i)
                        ' The String fields are converted to Date by assignment. new_date is the
                        ' next replacement date, and it moves forward as records are assigned.
                        Dim new_date As Date = start_date_begin
                        Dim end_date As Date = date_finish

                        start_date = date_start
                        finish_date = date_finish
                        ' Fix_actual_Dates adjusts the two bounds in place before they are
                        ' inserted between # delimiters in the filter.
                        Fix_actual_Dates(start_date, finish_date)
                        extra_SQL = " AND ([Date1] >=#" & start_date & "# AND [Date1] <=#" & finish_date & "#) "
                        OpenSE("SELECT * FROM [qry_roster_date_rebuild] WHERE [roster_project_id]=" & CStr(p_id) & extra_SQL & ";")

                        For DelRec = 0 To MaxRowSE
110:
                            ' On each record (and on each return through label 110) the mode
                            ' decides whether new_date is used. range1 uses every date; range2
                            ' uses only dates matching the weekday and ticked occurrences.
                            If range1.Checked Then
                                process_date = -1
                            End If

                            If range2.Checked Then
                                ' roster_date_position sets roster_day_position, compared with
                                ' range_day's index, and roster_month_position, compared with the
                                ' ticked rn1 to rn5 boxes.
                                roster_today = new_date
                                roster_date_position(roster_today)
                                process_date = 0
                                If roster_day_position = range_day.SelectedIndex Then
                                    If rn1.Checked And roster_month_position = 1 Then
                                        process_date = -1
                                    End If

                                    If rn2.Checked And roster_month_position = 2 Then
                                        process_date = -1
                                    End If

                                    If rn3.Checked And roster_month_position = 3 Then
                                        process_date = -1
                                    End If

                                    If rn4.Checked And roster_month_position = 4 Then
                                        process_date = -1
                                    End If

                                    If rn5.Checked And roster_month_position = 5 Then
                                        process_date = -1
                                    End If

                                End If
                            End If


                            ' Only the Date1 field of the existing record changes, so its Date_id
                            ' is kept; the cloud line carries the new date and that id.
                            If process_date = -1 Then
                                EditSE("Date1", DelRec, new_date)
                                If Cloud_Active = -1 Then 'update cloud stream
                                    IDCloud = ViewSE("Date_id", DelRec)
                                    ' The date is written as year#month#day with no padding; for
                                    ' example month 3, day 5 of year Y gives Y#3#5.
                                    TodayDateCloud = new_date.Year & "#" & new_date.Month & "#" & new_date.Day
                                    Create_Cloud_Dates_Records("23☺" & TodayDateCloud & "☺" & CStr(IDCloud))
                                End If
                            End If

                            ' In step mode, with sp = 7 and a replacement start of day 1, three
                            ' records get days 1, 8 and 15.
                            If range1.Checked Then
                                new_date = DateAdd("d", sp, new_date).ToString(Forced_Date_Format) 'add number of days
                            End If

                            ' The result is formatted with Forced_Date_Format and then converted
                            ' back to Date by the assignment.
                            If range2.Checked Then
                                new_date = DateAdd("d", 1, new_date).ToString(Forced_Date_Format) 'add number of days
                            End If

                            ' A date that did not match jumps back to label 110 without moving to
                            ' the next record, so new_date is advanced one day at a time until a
                            ' matching date is found for this record.
                            If process_date = 0 Then GoTo 110
                        Next
                        'save all changes for that roster project ID reference
                        SaveSE()

                    End If
                End If
            Next

        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Replace Date Range", ex, err_ref)
        End Try

    End Sub
    Public Sub Build_Single_Date()
        Dim p_id, dt_id As Integer
        Dim s_date, extra_SQL, DateCloud As String
        Dim err_ref As String

        Try

            For i = 0 To Project.Items.Count - 1
                ' Only checked projects whose lock flag is -1 get the single date.
                If Project.GetItemChecked(i) And lock_roster(i, 1) = -1 Then
                    p_id = ListItemD(Project, i)

                    s_date = DB_Date_Format(single_date)
                    extra_SQL = " AND ([Date1] =#" & s_date & "#) "
                    ' The query looks for an existing row for this project on the chosen date; a
                    ' new row is added only when none is found (MaxRowSE = -1), so the same date
                    ' is never added twice.
                    OpenSE("SELECT * FROM [tbl_roster_date] WHERE [roster_project_id]=" & CStr(p_id) & extra_SQL & ";")
                    If MaxRowSE = -1 Then
                        ' The row is written only when get_unique_id returns -1; the id it fills
                        ' in dt_id becomes the new row's date_id and is also sent in the cloud
                        ' line.
                        If get_unique_id(dt_id, 25) = -1 Then
                            AddRowSE()
                            RowDataSE("roster_project_id", p_id)
                            RowDataSE("Date1", single_date)
                            RowDataSE("date_id", dt_id)
                            UpdateRowSE()
                            ' Saved per project, because OpenSE replaces the record set on the
                            ' next loop pass.
                            SaveSE()

                            If Cloud_Active = -1 Then
                                ' The cloud date is taken from the calendar selection itself
                                ' rather than the single_date string.
                                DateCloud = MonthView1.SelectionRange.Start.Year & "#" & MonthView1.SelectionRange.Start.Month & "#" & MonthView1.SelectionRange.Start.Day
                                Create_Cloud_Dates_Records("22☺" & CStr(p_id) & "☺" & DateCloud & "☺" & CStr(dt_id))
                            End If
                        End If

                    End If
                End If
            Next

        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Build Single", ex, err_ref)
        End Try

    End Sub

    Public Sub Build_New_Dates()
        Dim p_id, seq_record, process_date, dt_id As Integer
        Dim s_date, extra_SQL As String
        Dim err_ref, DateCloud As String
        Try

            For i = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(i) = True And lock_roster(i, 1) = -1 Then
                    p_id = ListItemD(Project, i)
                    seq_record = 0
                    Dim current_date As Date = date_start
                    Dim last_date As Date = date_finish
                    ' The whole table is opened once per project; duplicates are then checked in
                    ' memory with SE_LRow rather than by a new query for each date.
                    OpenSE("tbl_roster_date")

                    ' DateValue compares only the day, so the finish date is included. For
                    ' example, a start of day 1, a finish of day 31 and sp = 7 give days 1, 8, 15,
                    ' 22 and 29.
                    Do Until DateValue(current_date) > DateValue(last_date)
                        s_date = DB_Date_Format(Date_Short_Time(current_date))
                        If date_1.Checked Then
                            process_date = -1
                        End If

                        ' The pattern test uses avail_day and ab1 to ab5, the same way
                        ' Build_Replace_Date uses range_day and rn1 to rn5.
                        If date_2.Checked Then
                            roster_today = current_date
                            roster_date_position(roster_today)
                            process_date = 0
                            If roster_day_position = avail_day.SelectedIndex Then
                                If ab1.Checked And roster_month_position = 1 Then
                                    process_date = -1
                                End If

                                If ab2.Checked And roster_month_position = 2 Then
                                    process_date = -1
                                End If

                                If ab3.Checked And roster_month_position = 3 Then
                                    process_date = -1
                                End If

                                If ab4.Checked And roster_month_position = 4 Then
                                    process_date = -1
                                End If

                                If ab5.Checked And roster_month_position = 5 Then
                                    process_date = -1
                                End If
                            End If
                        End If

                        If process_date = -1 Then
                            extra_SQL = " AND (Date1 =#" & s_date & "#) "
                            ' A row is added only when this project has no row for s_date yet, so
                            ' rebuilding an overlapping range adds only the missing dates.
                            If DataRow_Retrieve_Data.SE_LRow("roster_project_id=" & CStr(p_id) & extra_SQL).length = 0 Then
                                If get_unique_id(dt_id, 25) = -1 Then
                                    AddRowSE()
                                    RowDataSE("roster_project_id", p_id)
                                    RowDataSE("Date1", Date_Short_Time(current_date))
                                    RowDataSE("date_id", dt_id)

                                    UpdateRowSE()
                                    ' seq_record counts rows added for this project in this build
                                    ' only, not rows that already existed.
                                    seq_record += 1
                                    If Cloud_Active = -1 Then
                                        DateCloud = current_date.Year & "#" & current_date.Month & "#" & current_date.Day
                                        Create_Cloud_Dates_Records("21☺" & CStr(p_id) & "☺" & DateCloud & "☺" & CStr(dt_id))
                                    End If
                                End If
                            End If

                            ' After more than 10000 added rows the loop stops; the rows added so
                            ' far are still saved by SaveSE below.
                            If seq_record > 10000 Then
                                MsgBox("You have entered too many dates for this roster, you need to delete some dates before continuing", MsgBoxStyle.Information, Pc)
                                Exit Do
                            End If
                        End If

                        If date_1.Checked Then
                            ' In step mode the date advances by sp days. In pattern mode it
                            ' advances one day at a time, so every day in the range is tested.
                            current_date = DateAdd("d", sp, current_date).ToString(Forced_Date_Format) 'add number of days
                        End If

                        If date_2.Checked Then
                            current_date = DateAdd("d", 1, current_date).ToString(Forced_Date_Format) 'add number of days
                        End If
                    Loop
                    SaveSE()
                End If
            Next

        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Build New Dates", ex, err_ref)
        End Try

    End Sub

    ''' <summary>
    ''' Pattern mode: the weekday panel is enabled and the day separator is disabled, because each
    ''' day is stepped through.
    ''' </summary>
    Private Sub date_2_CheckedChanged(sender As Object, e As EventArgs) Handles date_2.CheckedChanged
        Panel1.Enabled = True
        separator.Enabled = False
        Label2.Enabled = False
    End Sub

    Private Sub date_1_CheckedChanged(sender As Object, e As EventArgs) Handles date_1.CheckedChanged
        Panel1.Enabled = False
        separator.Enabled = True
        Label2.Enabled = True
    End Sub

    ''' <summary>
    ''' Same switch as date_2, for the replace tab.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles range2.CheckedChanged
        Panel2.Enabled = True
        Separator2.Enabled = False
        Label5.Enabled = False
        Label10.Text = "Start Search Pattern from"
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles range1.CheckedChanged
        Panel2.Enabled = False
        Separator2.Enabled = True
        Label5.Enabled = True
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the item's checked state changes, so the item being changed is read
    ''' from e.NewValue and the other items from GetItemChecked.
    ''' </summary>
    Private Sub Project_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project.ItemCheck
        Dim s_sql As String
        Dim cnt As Integer
        Dim display, err_ref As String

        Try
            date_started.Items.Clear()
            date_finished.Items.Clear()

            s_sql = ""
            cnt = 0
            For i = 0 To Project.Items.Count - 1
                If i = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        cnt += 1
                        s_sql = s_sql & "[roster_project_id]=" & ListItemD(Project, i) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(i) Then
                        cnt += 1
                        s_sql = s_sql & "[roster_project_id]=" & ListItemD(Project, i) & " OR "
                    End If
                End If
            Next

            If Len(s_sql) > 0 Then
                ' The trailing " OR " (four characters) is removed and the clauses are wrapped.
                ' For example, ids 3 and 7 give " ([roster_project_id]=3 OR
                ' [roster_project_id]=7)".
                s_sql = Left1(s_sql, Len(s_sql) - 4)
                s_sql = " (" & s_sql & ")"
            End If

            ' When nothing is checked, no query runs and both combos stay empty, which the tab 2
            ' check in btn_Build_Click then reports.
            If Len(s_sql) > 0 Then
                ' GROUP BY gives each date once across all checked projects, newest first.
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & s_sql & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For i = 0 To MaxRowSV
                    display = Date_Short_Time(ViewSV("Date1", i))
                    If Len(display) > 0 Then
                        date_started.Items.Add(display)
                        date_finished.Items.Add(display)
                    End If

                Next
                If date_started.Items.Count > 0 Then
                    ' The list is newest first, so the last index is the earliest date: the start
                    ' combo takes the earliest date and the finish combo the latest.
                    date_started.SelectedIndex = date_started.Items.Count - 1
                    date_finished.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Load Dates In", ex, err_ref)
        End Try
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged


    End Sub
    ''' <summary>
    ''' Returns the same OR filter as Project_ItemCheck, built from the current checked states, or
    ''' an empty string when nothing is checked.
    ''' </summary>
    Public Function find_p_id() As String
        Dim p_id As String
        Dim cnt As Integer


        p_id = ""

        cnt = 0
        For i = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(i) Then
                cnt += 1
                p_id = p_id & "[roster_project_id]=" & ListItemD(Project, i) & " OR "
            End If
        Next
        If Len(p_id) > 0 Then
            p_id = Left1(p_id, Len(p_id) - 4)
            p_id = " (" & p_id & ")"
        End If

        find_p_id = p_id
    End Function
    ''' <summary>
    ''' Reloads both combos after a build; unlike Project_ItemCheck, it selects index 0, the newest
    ''' date, in both.
    ''' </summary>
    Public Sub refresh_dates()
        Dim p_id, display As String
        Dim err_ref As String

        Try
            date_started.Items.Clear()
            date_finished.Items.Clear()
            p_id = find_p_id()

            If Len(p_id) > 0 Then
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & p_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For i = 0 To MaxRowSV
                    display = Date_Short_Time(ViewSV("Date1", i))
                    If Len(display) > 0 Then
                        date_started.Items.Add(display)
                        date_finished.Items.Add(display)
                    End If

                Next
                If date_started.Items.Count > 0 Then
                    date_started.SelectedIndex = 0
                    date_finished.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            err_ref = ""
            err("Roster Date Build - Refresh Dates", ex, err_ref)
        End Try
    End Sub

    Private Sub MonthView1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthView1.DateChanged
        Date_to_make.Text = Date_Short_Time(MonthView1.SelectionRange.Start)
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub roster_date_Start_ValueChanged(sender As Object, e As EventArgs) Handles roster_date_Start.ValueChanged
        ' Moving the start date also moves the end date to match, so the end date is set after the
        ' start date.
        roster_date_end.Value = roster_date_Start.Value
    End Sub
End Class
