' The Dashboard form code here handles changes of the Program_Selection index and prepares the
' backup label, library, registry, roster and finance areas by loading query rows into combo boxes
' and grids. When the selection changes, the handler sets Me.Tag and the toolbar state, checks
' access through Report_Secure_Test, and runs an area's first-visit setup once, guarded by a
' tabN_first_time flag that goes from 0 to -1. Flags such as loading_roll_dates,
' library_dont_load, roster_dont_load, finance_startup, Do_not_analyse_Roster,
' Do_only_one_finance_analysis and Do_only_one_weekly_analysis are set True around code that
' assigns SelectedIndex and are set back to False right after. Each setup method opens a query
' with OpenSV and reads its rows through ViewSV and MaxRowSV before it opens the next one. Finance
' dates depend on the selected Finance_project, so Load_Finance_dates needs Setup_Finance to have
' filled that combo first.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every index change. It first maps the index to Me.Tag and the toolbar state, then
    ''' runs at most one area block below, because SelectedIndex holds a single value. The Tag
    ''' values are not in index order: index 9 gives 251, 10 gives 252 and 11 gives 250. The filter
    ''' button is enabled for indices 0 to 4 and disabled for 5 to 11. An index outside 0 to 11,
    ''' such as -1 when nothing is selected, matches no Case, so Tag and the toolbar keep their
    ''' previous state.
    ''' </summary>
    Private Sub Program_Selection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Program_Selection.SelectedIndexChanged
        Try
            Select Case Program_Selection.SelectedIndex
                Case 0
                    Me.Tag = 223
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = True
                Case 1
                    Me.Tag = 224
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = True
                Case 2
                    Me.Tag = 225
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = True
                Case 3
                    Me.Tag = 226
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = True
                Case 4
                    Me.Tag = 227
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = True
                Case 5
                    Me.Tag = 228
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 6
                    Me.Tag = 229
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 7
                    Me.Tag = 240
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 8
                    Me.Tag = 241
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 9
                    Me.Tag = 251
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 10
                    Me.Tag = 252
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
                Case 11
                    Me.Tag = 250
                    ToolStripLabel2.Visible = True
                    ToolStripButton_Filters.Enabled = False
            End Select
            ' Refresh repaints the selector and DoEvents processes the queued window messages, so
            ' the new selection is drawn before any area loading below starts.
            Program_Selection.Refresh()
            Application.DoEvents()
            ' On the first visit to index 1, this block clears the highlighted current row in both
            ' date grids and selects the first group in each group combo, or disables a combo that
            ' has no items.
            If Program_Selection.SelectedIndex = 1 Then
                ' The flag is set to -1 before the setup work runs. If an exception reaches the
                ' Catch partway through, later visits still skip this setup.
                If tab2_first_time = 0 Then
                    tab2_first_time = -1
                    ' Rows.Count is tested before CurrentRow is read, so an empty grid is never
                    ' indexed.
                    If In_date.Rows.Count > 0 Then
                        If In_date.CurrentRow.Index > -1 Then
                            In_date.Rows(In_date.CurrentRow.Index).Selected = False
                        End If
                    End If
                    If fam_date.Rows.Count > 0 Then
                        If fam_date.CurrentRow.Index > -1 Then
                            fam_date.Rows(fam_date.CurrentRow.Index).Selected = False
                        End If
                    End If
                    If In_group.Items.Count > 0 Then
                        In_group.Enabled = True
                        In_group.SelectedIndex = 0
                    Else
                        In_group.Enabled = False
                    End If
                    If fam_group.Items.Count > 0 Then
                        fam_group.Enabled = True
                        fam_group.SelectedIndex = 0
                    Else
                        fam_group.Enabled = False
                    End If
                End If
            End If
            If Program_Selection.SelectedIndex = 2 Then
                If tab3_first_time = 0 Then
                    tab3_first_time = -1
                    If Group_Choice.Items.Count > 0 Then
                        Group_Choice.Enabled = True
                        Group_Choice.SelectedIndex = 0
                    Else
                        Group_Choice.Enabled = False
                    End If
                End If
            End If
            ' The access check runs before the first-visit flag is tested or changed. A denied
            ' visit leaves tab4_first_time at 0, so the setup still runs on the first visit after
            ' access is granted. A denial sets return_to_Church_tab and exits before any loading.
            If Program_Selection.SelectedIndex = 3 Then
                If Report_Secure_Test(3) = False Then
                    MsgBox("Your security access does not allow you to access any of the Roll Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Roll", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab4_first_time = 0 Then
                    tab4_first_time = -1
                    If Roll_Date.Items.Count > 0 Then
                        Roll_Date.Enabled = True
                        ' Setting SelectedIndex raises Roll_Date's SelectedIndexChanged
                        ' synchronously, so loading_roll_dates is True while that handler runs for
                        ' this assignment.
                        loading_roll_dates = True
                        Roll_Date.SelectedIndex = 0
                        loading_roll_dates = False
                    Else
                        Roll_Date.Enabled = False
                    End If
                End If
            End If
            If Program_Selection.SelectedIndex = 4 Then
                ' Access is refused only when both tests fail, so either check 4 or check 5 is
                ' enough. With And, which does not short-circuit, both tests are always evaluated.
                If Report_Secure_Test(5) = False And Report_Secure_Test(4) = False Then
                    MsgBox("Your security access does not allow you to access any of the Financial Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Financial area", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab5_first_time = 0 Then
                    tab5_first_time = -1
                    If A_To.Items.Count > 0 Then
                        A_To.Enabled = True
                        a_From.Enabled = True
                        ' Two SelectedIndex assignments follow, so two change events can fire, and
                        ' Do_only_one_finance_analysis stays True across both of them.
                        Do_only_one_finance_analysis = True
                        A_To.SelectedIndex = 0
                        a_From.SelectedIndex = 0
                        Do_only_one_finance_analysis = False
                    Else
                        A_To.Enabled = False
                        a_From.Enabled = False
                    End If
                End If
            End If

            If Program_Selection.SelectedIndex = 5 Then
                If Report_Secure_Test(62) = False Then
                    MsgBox("Your security access does not allow you to access any of the Weekly Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Weekly area", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab6_first_time = 0 Then
                    tab6_first_time = -1
                    If Weekly_to.Items.Count > 0 Then
                        Weekly_to.Enabled = True
                        Weekly_from.Enabled = True
                        ' This follows the finance pattern. Do_only_one_weekly_analysis stays True
                        ' while both weekly combos are moved to index 0.
                        Do_only_one_weekly_analysis = True
                        Weekly_to.SelectedIndex = 0
                        Weekly_from.SelectedIndex = 0
                        Do_only_one_weekly_analysis = False
                    Else
                        Weekly_to.Enabled = False
                        Weekly_from.Enabled = False
                    End If
                End If
            End If

            If Program_Selection.SelectedIndex = 6 Then
                If Report_Secure_Test(36) = False Then
                    MsgBox("Your security access does not allow you to access any of the Roster Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Roster", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab7_first_time = 0 Then
                    tab7_first_time = -1
                    ' The roster is loaded only on the first permitted visit. Later visits keep
                    ' whatever load_Roster produced.
                    load_Roster()
                End If
            End If

            If Program_Selection.SelectedIndex = 7 Then
                If Report_Secure_Test(44) = False Then
                    MsgBox("Your security access does not allow you to access any of the Library Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Library", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab8_first_time = 0 Then
                    tab8_first_time = -1
                    ' Library_Project is filled in setup_Library. If it has no items, load_library
                    ' is skipped and the combo is disabled.
                    If Library_Project.Items.Count > 0 Then
                        load_library()
                    Else
                        Library_Project.Enabled = False
                    End If
                End If
            End If

            If Program_Selection.SelectedIndex = 8 Then
                If Report_Secure_Test(70) = False Then
                    MsgBox("Your security access does not allow you to access any of the Registry Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Registry", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab9_first_time = 0 Then
                    tab9_first_time = -1
                    load_Registry()
                End If
            End If

            ' The highlight setup on the six CarePlus controls runs while tab12_first_time is
            ' still 0, before the access and password checks. Because the flag changes only after
            ' both checks pass, each refused attempt runs this setup again.
            If Program_Selection.SelectedIndex = 11 Then
                If tab12_first_time = 0 Then
                    Setup_Registry_Highlight(CarePlus_Risk)
                    Setup_Registry_Highlight(CarePlus_Status)
                    Setup_Registry_Highlight(CarePlus_Review)
                    Setup_Registry_Highlight(CarePlus_Procedure)
                    Setup_Registry_Highlight(CarePlus_Event)
                    Setup_Registry_Highlight(CarePlus_Comment)
                End If
                If Report_Secure_Test(41) = False Then
                    MsgBox("Your security access does not allow you to access any of the Child Safe Records." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Child Safe", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                ' The password dialog is shown modally only while Careplus_Password_Active is
                ' False and current_loaded_church is below 8 or equal to 10. For example, 9 skips
                ' the dialog and 7 shows it. pass1 is cleared first, so the visit continues only
                ' if pass1 is True once the dialog closes.
                If Careplus_Password_Active = False Then
                    If (current_loaded_church < 8) Or (current_loaded_church = 10) Then
                        pass1 = False
                        ChildSafe_Password.ShowDialog()
                        If pass1 = False Then
                            return_to_Church_tab = True
                            Exit Sub
                        End If
                    End If
                End If
                If tab12_first_time = 0 Then
                    ' Careplus_Password_Active is set True here, so later visits skip the password
                    ' prompt as long as the flag stays True.
                    Careplus_Password_Active = True
                    tab12_first_time = -1
                    Load_CarePlus()
                End If
            End If

            If Program_Selection.SelectedIndex = 9 Then
                If Report_Secure_Test(73) = False Then
                    MsgBox("Your security access does not allow you to access to the Alerts." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Alerts", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab10_first_time = 0 Then
                    tab10_first_time = -1
                    Load_Alerts()
                End If
            End If

            ' As with the other areas, a denied visit exits before tab11_first_time is set, so the
            ' venue load is still pending for the next permitted visit.
            If Program_Selection.SelectedIndex = 10 Then 'this is for loading the Venue tab with bookings
                If Report_Secure_Test(71) = False Then
                    MsgBox("Your security access does not allow you to access to the Venue Booking area." & Carriage_R_D & "Please speak to your administrator of the program to gain security access to the Venue Booking area", MsgBoxStyle.Information, Pc)
                    return_to_Church_tab = True
                    Exit Sub
                End If
                If tab11_first_time = 0 Then
                    tab11_first_time = -1
                    load_Venue()
                End If
            End If
        Catch ex As Exception
            ' Any exception thrown anywhere in the handler ends up here and is passed to err with
            ' the label "Dashboard Tab Control" and an empty message. The area block that was
            ' running stops partway through.
            Dim sMessage As String = ""
            err("Dashboard Tab Control", ex, sMessage, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the backup_date of row MaxRowDVSV after Load_DV on the archive table. A value of -1
    ''' means there are no rows, and the label then shows the red notice text. An exception is
    ''' caught with nothing done, so the label keeps its previous text.
    ''' </summary>
    Public Sub setup_Backup()
        Try
            Call Load_DV("Tbl_backup_archive")
            If MaxRowDVSV > -1 Then
                Backup_Date.Text = Date_short_AND_Time(DVE1("backup_date", MaxRowDVSV))
            Else
                Backup_Date.ForeColor = Color.Red
                Backup_Date.Text = "No Backup has Occurred"
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' There is no Try block in this method, so an exception, including one from a grid that has
    ''' fewer than six columns when Columns(5) is read, goes to the caller.
    ''' </summary>
    Public Sub setup_Library()
        Change_To_Arial_10_Font(Loan_OverDue)
        Change_To_Arial_10_Font(Loan_Current)

        Loan_OverDue.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_OverDue.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_OverDue.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_OverDue.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
        ' Column 4 is colored light yellow, unlike the light cyan used for the other columns. Both
        ' loan grids share the same layout.
        Loan_OverDue.Columns(4).DefaultCellStyle.BackColor = Color.LightYellow
        Loan_OverDue.Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_OverDue.EnableHeadersVisualStyles = False
        Loan_OverDue.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        Loan_Current.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_Current.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_Current.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_Current.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_Current.Columns(4).DefaultCellStyle.BackColor = Color.LightYellow
        Loan_Current.Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
        Loan_Current.EnableHeadersVisualStyles = False
        Loan_Current.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

        OpenSV("qry_library_name_load")
        ' One combo entry is built for each row, from library_name and library_id, with indices 0
        ' to MaxRowSV in query order.
        For x = 0 To MaxRowSV
            ComboBuild(Library_Project, ViewSV("library_name", x), ViewSV("library_id", x))
        Next
        If Library_Project.Items.Count > 0 Then
            library_dont_load = True
            ' Restores the saved index only when it is within range. For example, with 3 items a
            ' saved value of 5 is greater than 2, so index 0 is used instead. library_dont_load is
            ' True while either assignment raises the change event.
            If Save_dashboard_Librarys_Project > (Library_Project.Items.Count - 1) Then
                Library_Project.SelectedIndex = 0
            Else
                Library_Project.SelectedIndex = Save_dashboard_Librarys_Project
            End If
            library_dont_load = False
        Else
            ' With no libraries, the combo, both loan grids and their labels are disabled.
            Label33.Enabled = False
            Library_Project.Enabled = False
            Label37.Enabled = False
            Loan_OverDue.Enabled = False
            Label49.Enabled = False
            Loan_Current.Enabled = False
        End If
    End Sub

    Public Sub Setup_Registry()
        Dim Year1 As Integer
        Dim Total_number_of_years As Integer
        Dim RT_score As String
        Dim W_CAT_ID As Integer
        ' Sets the length of the year list. While Year1 - 10 is not above 2015, the count is 10.
        ' After that it is Year1 - 2015, so the oldest year listed never goes later than 2015. For
        ' example, Year1 = 2030 gives 15.
        Year1 = Now.Year
        If (Year1 - 10) > 2015 Then
            Total_number_of_years = Year1 - 2015
        Else
            Total_number_of_years = 10
        End If
        M_Year_record.Items.Add("All Years")
        ' The loop is inclusive, so it adds Total_number_of_years + 1 years, from the current year
        ' downward, after "All Years" at index 0. Selecting index 0 therefore chooses "All Years".
        For a = 0 To Total_number_of_years
            M_Year_record.Items.Add((Year1 - a))
        Next a
        M_Year_record.SelectedIndex = 0
        ' All eight grids get the same setup call before any rows are added. Each row then holds a
        ' name, an empty second cell and the id in the third cell.
        Call Setup_Registry_Grid(Registry_Commitment_type, -1)
        Call Setup_Registry_Grid(Registry_Commitment_locations, -1)
        Call Setup_Registry_Grid(Registry_Commitment_officiating, -1)
        Call Setup_Registry_Grid(Registry_Marriage_Location, -1)
        Call Setup_Registry_Grid(Registry_Marriage_Officiating, -1)
        Call Setup_Registry_Grid(Registry_Funeral_Location, -1)
        Call Setup_Registry_Grid(Registry_Funeral_Officiating, -1)
        Call Setup_Registry_Grid(Registry_Funeral_Directors, -1)

        OpenSV("Qry_Registry_Comittment_list")
        For x = 0 To MaxRowSV
            Registry_Commitment_type.Rows.Add(ViewSV("Commitment", x), "", ViewSV("Commitment_id", x))
        Next x

        OpenSV("Qry_Registry_Location_List")
        For x = 0 To MaxRowSV
            ' Each location row is read once and added to all three location grids, so the same
            ' name and id appear in the same order in each. The officiating loop below works the
            ' same way.
            RT_score = ViewSV("Location", x)
            W_CAT_ID = ViewSV("Location_id", x)
            Registry_Commitment_locations.Rows.Add(RT_score, "", W_CAT_ID)
            Registry_Marriage_Location.Rows.Add(RT_score, "", W_CAT_ID)
            Registry_Funeral_Location.Rows.Add(RT_score, "", W_CAT_ID)
        Next x

        OpenSV("Qry_Registry_Officiating_list")
        For x = 0 To MaxRowSV
            RT_score = ViewSV("Officiating", x)
            W_CAT_ID = ViewSV("Officiating_id", x)
            Registry_Commitment_officiating.Rows.Add(RT_score, "", W_CAT_ID)
            Registry_Marriage_Officiating.Rows.Add(RT_score, "", W_CAT_ID)
            Registry_Funeral_Officiating.Rows.Add(RT_score, "", W_CAT_ID)
        Next x

        OpenSV("Qry_Registry_Director_list")
        For x = 0 To MaxRowSV
            Registry_Funeral_Directors.Rows.Add(ViewSV("Director", x), "", ViewSV("Director_id", x))
        Next x

    End Sub

    ''' <summary>
    ''' The project combo, the date range combos, the grid colors and the stats toggle are all set
    ''' up here. Any exception stops the remaining steps and is passed to err with the label
    ''' "Dashboard Roster Setup".
    ''' </summary>
    Public Sub setup_Roster()
        Dim report_date As String
        Dim sMessage As String
        Try
            Change_To_Arial_10_Font(Stats)
            Change_To_Arial_10_Font(attend)

            OpenSV("Qry_roster_load_project")
            For x = 0 To MaxRowSV
                ComboBuild(roster_Project, ViewSV("roster_project", x), ViewSV("roster_project_id", x))
            Next

            If roster_Project.Items.Count > 0 Then
                roster_dont_load = True
                ' Uses the same range-checked restore as the library combo, with roster_dont_load
                ' True while the index is assigned.
                If Save_Roster_project > (roster_Project.Items.Count - 1) Then
                    roster_Project.SelectedIndex = 0
                Else
                    roster_Project.SelectedIndex = Save_Roster_project
                End If
                roster_dont_load = False
            Else
                ' This branch disables Roster_Start_date and Roster_To_date, but the date block
                ' below enables them again whenever roster dates exist, whether or not there are
                ' any projects.
                roster_Project.Enabled = False
                Select_date.Enabled = False
                Select_duty.Enabled = False
                selected_people.Enabled = False
                selected_Teams.Enabled = False
                Label41.Enabled = False
                Label40.Enabled = False
                Label39.Enabled = False
                Label38.Enabled = False
                Roster_Start_date.Enabled = False
                Roster_To_date.Enabled = False
                Label43.Enabled = False
                Stats.Enabled = False
                Label45.Enabled = False
                Label44.Enabled = False
                attend.Enabled = False
            End If


            ' Loads distinct roster dates, newest first. A date whose formatted text is empty is
            ' skipped, so both combos hold the same non-empty entries in the same order.
            OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
            For x = 0 To MaxRowSV
                report_date = Date_Short_Time(ViewSV("date1", x))
                If Len(report_date) > 0 Then
                    Roster_Start_date.Items.Add(report_date)
                    Roster_To_date.Items.Add(report_date)
                End If
            Next

            If Roster_Start_date.Items.Count > 0 Then
                Do_not_analyse_Roster = True
                ' Index 0 is the latest date and the last index is the earliest one. The start
                ' combo therefore shows the newest date and the end combo the oldest, and
                ' Do_not_analyse_Roster stays True while both assignments raise their change
                ' events.
                Roster_Start_date.SelectedIndex = 0
                Roster_To_date.SelectedIndex = Roster_To_date.Items.Count - 1
                Do_not_analyse_Roster = False
                Roster_Start_date.Enabled = True
                Roster_To_date.Enabled = True
            Else
                Roster_Start_date.Enabled = False
                Roster_To_date.Enabled = False
            End If

            Stats.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Stats.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Stats.EnableHeadersVisualStyles = False
            Stats.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            attend.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            attend.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            attend.EnableHeadersVisualStyles = False
            attend.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            ' Turn_Roster_Stats_On_Off is called with 0 as the last setup step, after the grids
            ' have been styled.
            Call Turn_Roster_Stats_On_Off(0)
        Catch ex As Exception
            sMessage = ""
            err("Dashboard Roster Setup", ex, sMessage, 0)
        End Try
    End Sub

    Public Sub Setup_Finance()
        Dim sMessage As String
        Try
            ' Finance_Hide_Names is set True only when security_mode is on, level 4 is granted and
            ' level 5 is not. Nothing here sets it back to False.
            If security_mode = True Then
                If security_level(4) = True Then
                    If security_level(5) = False Then
                        Finance_Hide_Names = True
                    End If
                End If
            End If
            Finance_Records.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Records.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Records.Columns(3).DefaultCellStyle.BackColor = Color.LightYellow
            Finance_Records.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Records.Columns(5).DefaultCellStyle.BackColor = Color.LightCyan
            Finance_Records.EnableHeadersVisualStyles = False
            Finance_Records.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Call Change_To_Arial_10_Font(Finance_Records)

            ' Project entries are built from finance_project and finance_project_id, in query
            ' order.
            OpenSV("Qry_finance_load_project")
            For x = 0 To MaxRowSV
                ComboBuild(Finance_project, ViewSV("finance_project", x), ViewSV("finance_project_id", x))
            Next

            If Finance_project.Items.Count > 0 Then
                ' finance_startup is True while the saved or default project index is assigned.
                ' Load_Finance_dates checks this flag to decide whether to select the first dates.
                finance_startup = True
                If Save_Finance_project > (Finance_project.Items.Count - 1) Then
                    Finance_project.SelectedIndex = 0
                Else
                    Finance_project.SelectedIndex = Save_Finance_project
                End If
                finance_startup = False
            Else
                Label28.Enabled = False
                Total_received.Enabled = False
                Label29.Enabled = False
                Label30.Enabled = False
                Average_received.Enabled = False
                Label30.Enabled = False
                lowest.Enabled = False
                Label31.Enabled = False
                Highest.Enabled = False
                Label27.Enabled = False
                Finance_project.Enabled = False
                A_To.Enabled = False
                a_From.Enabled = False
                Finance_Records.Enabled = False
                ' Under implicit conversion, the Integer 0 becomes the text "0" in each summary
                ' box.
                Total_received.Text = 0
                Average_received.Text = 0
                lowest.Text = 0
                Highest.Text = 0
                ' The finance grid is toggled with 0 when there are no projects, which matches the
                ' empty case in Load_Finance_dates.
                Call Turn_Grid_On_Off(0, Finance_Records, dummy_grid)
            End If
        Catch ex As Exception
            sMessage = ""
            err("Dashboard Finance Setup", ex, sMessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both date combos for the currently selected Finance_project, then enables or
    ''' disables the summary controls depending on whether any dates came back. Any exception is
    ''' passed to err with the label "Dashboard Load Finance Dates".
    ''' </summary>
    Public Sub Load_Finance_dates()
        Dim finance_date1 As String
        Dim finance_date_id As Integer
        Dim sMessage As String
        Try
            ' Both combos are cleared first, so changing the project replaces the date list
            ' instead of adding to it.
            a_From.Items.Clear()
            A_To.Items.Clear()

            ' The project id is taken with ComboItemD at the selected index and concatenated into
            ' the SQL WHERE clause, so a project must be selected before this runs.
            OpenSV("SELECT * FROM [Qry_finance_load_dates] WHERE [finance_project_id]=" & ComboItemD(Finance_project, Finance_project.SelectedIndex) & ";")
            For x = 0 To MaxRowSV
                finance_date1 = Date_Short_Time(ViewSV("finance_date", x))
                finance_date_id = ViewSV("finance_date_id", x)
                ' Each date is added to both combos in the same order, so a given index refers to
                ' the same finance_date_id in a_From and A_To.
                ComboBuild(a_From, finance_date1, finance_date_id)
                ComboBuild(A_To, finance_date1, finance_date_id)
            Next

            ' With no dates, the grid, labels and both combos are disabled and the four summary
            ' boxes show 0.
            If a_From.Items.Count = 0 Then
                Call Turn_Grid_On_Off(0, Finance_Records, dummy_grid)
                Label25.Enabled = False
                Label21.Enabled = False
                Label27.Enabled = False
                Label28.Enabled = False
                Total_received.Enabled = False
                Label29.Enabled = False
                Average_received.Enabled = False
                Label30.Enabled = False
                lowest.Enabled = False
                Label31.Enabled = False
                Highest.Enabled = False
                A_To.Enabled = False
                a_From.Enabled = False
                Finance_Records.Enabled = False
                Total_received.Text = 0
                Average_received.Text = 0
                lowest.Text = 0
                Highest.Text = 0
            Else
                Call Turn_Grid_On_Off(True, Finance_Records, dummy_grid)
                Label25.Enabled = True
                Label21.Enabled = True
                Label27.Enabled = True
                Label28.Enabled = True
                Total_received.Enabled = True
                Label29.Enabled = True
                Average_received.Enabled = True
                Label30.Enabled = True
                lowest.Enabled = True
                Label31.Enabled = True
                Highest.Enabled = True
                A_To.Enabled = True
                a_From.Enabled = True
                Finance_Records.Enabled = True
                ' While finance_startup is True, as it is during Setup_Finance's project
                ' assignment, the combos are filled but left unselected. Otherwise both are moved
                ' to index 0 with Do_only_one_finance_analysis set True for the two change events.
                If finance_startup = False Then
                    Do_only_one_finance_analysis = True
                    A_To.SelectedIndex = 0
                    a_From.SelectedIndex = 0
                    Do_only_one_finance_analysis = False
                End If
            End If
        Catch ex As Exception
            sMessage = ""
            err("Dashboard Load Finance Dates", ex, sMessage, 0)
        End Try
    End Sub

End Class
