''' <summary>
''' Pre-flight dialog that collects the options for an attendance report, then cuts the shared
''' Master_Table down to the people who qualify before it opens the report viewer. The global pass2
''' sets the mode: 1 searches for people by attendance or absence codes, and 2 keeps people whose
''' attendance percentage falls inside a range. Load fills the project combo, the category check
''' lists from the project's roll setup and the date combos. Choosing a report node and pressing
''' Process checks the choices and lets Build_Master_Table_Progress build Master_Table. The filter
''' for the mode then copies Master_Table into Temp_Table, empties it and re-adds only the matching
''' rows. Each roll value is decoded by convert_roll_decimal into a 12-slot flag array indexed by
''' category code, where -1 means present.
''' </summary>
Public Class Pre_Flight_Attendance_Percentage
    ''' <summary>
    ''' Becomes -1 in Shown. While it is 0, project changes are ignored and Load takes the full
    ''' setup path; once it is -1, Load only rebuilds the category lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Number taken from the name of a node starting with X; when above zero, a double-click opens
    ''' Custom_Full_Display with it in pass1.
    ''' </summary>
    Dim Full_view As Integer
    ''' <summary>
    ''' Snapshot of Master_Table taken by Make_tables; the filters read people from here while they
    ''' rebuild Master_Table.
    ''' </summary>
    Dim Temp_Table As New DataTable
    ''' <summary>
    ''' Upper bound of the chosen-codes array, so it is -1 when no code other than Unknown is
    ''' checked; the match subs loop from 0 to this value.
    ''' </summary>
    Dim max_items As Integer
    ''' <summary>
    ''' Set to -1 when the Unknown item (value 12) is checked in search mode; it decides how missing
    ''' roll dates are counted.
    ''' </summary>
    Dim unknown_attendance As Integer
    ''' <summary>
    ''' Mode the category lists were last built for; it starts at -1 so that it never equals a real
    ''' mode.
    ''' </summary>
    Dim Last_entry As Integer = -1
    ''' <summary>
    ''' Include flags for the four absence codes 8 to 11, read from the roll setup in percentage
    ''' mode; an included absence counts as attendance for every chosen category on that date.
    ''' </summary>
    Dim analysis_include(3) As Integer
    ''' <summary>
    ''' Copy of pass2 taken at load: 1 for the attendance search, 2 for the percentage analysis.
    ''' </summary>
    Dim current_mode As Integer


    ''' <summary>
    ''' Passes the key and the help tag for the mode (113 or 114, set in Load) to the help lookup.
    ''' </summary>
    Private Sub Pre_Flight_Attendance_Percentage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Call Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Scaling is set up around InitializeComponent, with one call before the designer creates the
    ''' controls and one after.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Picks the mode and its help tag from pass2. On a first load it does the full setup; once the
    ''' form has been shown it only rebuilds the category lists, and only when the mode has changed
    ''' since they were last built.
    ''' </summary>
    Private Sub Pre_Flight_Attendance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            current_mode = pass2
            If pass2 = 1 Then
                Tag = 113
                Percentage_panel.Visible = False
                Label5.Text = "Attendance or Absence to search for"
            Else
                Tag = 114
                Label5.Text = "Attendance to Analyse"
                Percentage_panel.Visible = True
            End If


            If loaded = -1 Then
                If Last_entry <> pass2 Then
                    Last_entry = current_mode
                    Call attendance_setup()

                End If

                Exit Sub
            End If
            ' Restores the report layout choice shared through Format_Family_Mode, which Cancel
            ' and Process write back.
            If Format_Family_Mode = -1 Then
                family_format.Checked = True
            Else
                Individual_format.Checked = True
            End If

            Call Help_Setup.LoadHelp(Me)
            ' Setup_values must run first: it selects the project, and load_dates queries by the
            ' id of the selected project.
            Call Setup_values()
            Call load_dates()
            Last_entry = current_mode
        Catch ex As Exception
            Call err("Attendance Find Pre Flight load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report tree and fills the project combo from Qry_Roll_load_project, with each
    ''' project's id as item data. It restores the saved project selection under slot 6, then builds
    ''' the category lists for that project. MaxRowSV is the last row index, so an empty result
    ''' makes no passes.
    ''' </summary>
    Sub Setup_values()


        Call Change_To_Arial_10_Font(attendance)
        Call Change_To_Arial_10_Font(Ignore_Family)

        Call Build_Report_tree(Report_tree, ImageList1)
        Call OpenSV("Qry_Roll_load_project")
        For loopc = 0 To MaxRowSV
            Call ComboBuild(Project, ViewSV("Roll_project", loopc), ViewSV("Roll_project_id", loopc))
        Next


        If Project.Items.Count > 0 Then
            Call Retrieve_Project_Position(6, Project)

        End If
        Call attendance_setup()

    End Sub
    ''' <summary>
    ''' Fills both check lists from the project's first Tbl_roll_setup row. Slots 0 to 6 are
    ''' services and 7 to 10 are absences, and each item's value is slot + 1, the index
    ''' convert_roll_decimal uses for that category. Search mode lists services, absences and
    ''' Unknown (12); percentage mode lists services only. Ignore_Family always gets services only.
    ''' </summary>
    Sub attendance_setup()

        attendance.Items.Clear()
        Ignore_Family.Items.Clear()
        Call OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
        ' With no setup row both lists stay empty, so Test_All_setups_are_Correct refuses to run
        ' the report.
        If MaxRowSV > -1 Then
            Dim Find_names(10) As String
            Dim loc_code(10) As Integer

            Find_names(0) = ViewSV("service1", 0)
            Find_names(1) = ViewSV("service2", 0)
            Find_names(2) = ViewSV("service3", 0)
            Find_names(3) = ViewSV("service4", 0)
            Find_names(4) = ViewSV("service5", 0)
            Find_names(5) = ViewSV("service6", 0)
            Find_names(6) = ViewSV("service7", 0)
            Find_names(7) = ViewSV("absent1", 0)
            Find_names(8) = ViewSV("absent2", 0)
            Find_names(9) = ViewSV("absent3", 0)
            Find_names(10) = ViewSV("absent4", 0)


            loc_code(0) = ViewSV("Location1", 0)
            loc_code(1) = ViewSV("Location2", 0)
            loc_code(2) = ViewSV("Location3", 0)
            loc_code(3) = ViewSV("Location4", 0)
            loc_code(4) = ViewSV("Location5", 0)
            loc_code(5) = ViewSV("Location6", 0)
            loc_code(6) = ViewSV("Location7", 0)
            loc_code(7) = ViewSV("Location8", 0)
            loc_code(8) = ViewSV("Location9", 0)
            loc_code(9) = ViewSV("Location10", 0)
            loc_code(10) = ViewSV("Location11", 0)
            Dim loopc As Integer
            ' Items are ordered by location number: pass loopb adds every slot whose location
            ' equals it. For example, if service3 has location 1 and service1 has location 2,
            ' service3 is listed first. Names of zero length are skipped.
            For loopb = 1 To 11
                For loopc = 0 To 10

                    If loc_code(loopc) = loopb Then
                        If Len(Find_names(loopc)) > 0 Then
                            If current_mode = 1 Then
                                Call ListBuild(attendance, Find_names(loopc), loopc + 1)
                            Else
                                If loopc < 7 Then
                                    Call ListBuild(attendance, Find_names(loopc), loopc + 1)
                                End If
                            End If
                            If loopc < 7 Then
                                Call ListBuild(Ignore_Family, Find_names(loopc), loopc + 1)
                            End If
                        End If
                    End If
                Next
            Next
            ' Slots with location 0 are added after the ordered ones, in slot order.
            For loopc = 0 To 10
                If loc_code(loopc) = 0 Then
                    If Len(Find_names(loopc)) > 0 Then
                        If current_mode = 1 Then
                            Call ListBuild(attendance, Find_names(loopc), loopc + 1)
                        Else
                            If loopc < 7 Then
                                Call ListBuild(attendance, Find_names(loopc), loopc + 1)
                            End If
                        End If
                        If loopc < 7 Then
                            Call ListBuild(Ignore_Family, Find_names(loopc), loopc + 1)
                        End If
                    End If
                End If
            Next


            ' Unknown gets value 12, outside the decoded range, so retrieve_attendance_records
            ' treats it as a flag rather than a code.
            If current_mode = 1 Then
                Call ListBuild(attendance, "Unknown", 12)
            End If
            ' Absence include flags only affect the percentage calculation.
            If current_mode = 2 Then

                analysis_include(0) = ViewSV("include1", 0)
                analysis_include(1) = ViewSV("include2", 0)
                analysis_include(2) = ViewSV("include3", 0)
                analysis_include(3) = ViewSV("include4", 0)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Marks the first display as done, so project changes now reload the lists and dates. DoEvents
    ''' lets the form finish drawing before the first tree node is selected; that selection raises
    ''' AfterSelect, which sets the Process button state.
    ''' </summary>
    Private Sub Pre_Flight_Attendance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
        Application.DoEvents()
        Report_tree.SelectedNode = Report_tree.Nodes(0)

    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Ignored until Shown has run, so filling the combo and restoring its position in Setup_values
    ''' do not trigger a second rebuild. After that, the new choice is saved and the category lists
    ''' and dates are reloaded for it.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Try
            If loaded = 0 Then Exit Sub
            Call Save_Project_Position(6, Project)
            Call attendance_setup()
            Call load_dates()
        Catch ex As Exception
            Call err("Attendance Find Pre Project change", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the From and To combos with the same roll dates for the project, each item carrying
    ''' its roll_date_id. retrieve_attendance_records counts dates by the gap between the two
    ''' selected indices, so both lists must match in content and order. With no dates Process is
    ''' disabled; otherwise both combos start on the first date.
    ''' </summary>
    Sub load_dates()
        Try
            Dim Sdate As String
            Dim sdate_id As Integer
            a_From.Items.Clear()
            A_To.Items.Clear()
            Call OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            For loopc = 0 To MaxRowSV
                Sdate = Date_Short_Time(ViewSV("roll_date", loopc))
                sdate_id = ViewSV("roll_date_id", loopc)
                Call ComboBuild(a_From, Sdate, sdate_id)
                Call ComboBuild(A_To, Sdate, sdate_id)
            Next

            If a_From.Items.Count = 0 Then
                MsgBox("This report is unable to be run because no records have been entered", vbInformation, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                a_From.SelectedIndex = 0
                A_To.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call err("Attendance Find Pre Flight Load Dates", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the layout choice for next time and sets pass1 to -1 before closing, the same value
    ''' used when the report cannot run.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        If family_format.Checked = True Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If
        pass1 = -1

        Me.Close()
    End Sub

    ''' <summary>
    ''' The first letter of the node name says what the node is. A to E pick a custom report of type
    ''' 1 to 5, named by the node text. X carries a number for the full custom list. R and S carry a
    ''' built-in report number after the letter, and S also disables Panel1. Process is enabled only
    ''' when a built-in or custom report has been picked.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect
        Custom_Report_type = 0

        Select Case CommonFunction.Left1(e.Node.Name, 1)
            Case "A"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 1
            Case "B"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 2
            Case "C"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 3
            Case "D"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 4
            Case "E"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
        End Select
        Full_view = 0
        If Left1(e.Node.Name, 1) = "X" Then
            ' A name such as X3 gives Full_view 3; any other node resets it to 0, so a
            ' double-click opens the custom list only from an X node.
            Full_view = Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If

        ' Starts at 0 for each selection and becomes -1 only for R and S nodes.
        Dim help_on As Integer

        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            help_on = -1
        End If
        If Left1(e.Node.Name, 1) = "S" Then
            Panel1.Enabled = False
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            help_on = -1
        Else
            Panel1.Enabled = True
        End If
        ' Clearing Selected_report_To_run here stops a report picked earlier from running while a
        ' folder or X node is selected.
        If help_on = 0 And Custom_Report_type = 0 Then
            btn_Process.Enabled = False
            Selected_report_To_run = 0


        Else
            btn_Process.Enabled = True

        End If

    End Sub

    Private Sub Report_tree_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Folder nodes (F) switch to the closed image, 0, before collapsing.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        ' Folder nodes switch to the open image, 1, before expanding.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' On an X node the full custom list dialog gets the number in pass1. It returns -1 in pass1
    ''' when nothing is chosen; otherwise it returns the report name in PassA and the type in pass1.
    ''' Any chosen report is then run at once through the Process handler, which does its own
    ''' checks.
    ''' </summary>
    Private Sub Report_tree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Report_tree.DoubleClick

        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
            btn_Process.Enabled = True
        End If
        If Selected_report_To_run <> 0 Or Custom_Report_type <> 0 Then
            btn_Process_Click(btn_Process, EventArgs.Empty)
        End If
    End Sub

    Private Sub Report_tree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        ' Enter runs the selected report through the Process button.
        If e.KeyCode = Keys.Enter Then
            btn_Process.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Enter also toggles the selected node. Expanding first collapses the whole tree so that only
    ''' this branch stays open; the node is held in temp1 and reselected after CollapseAll so that
    ''' the expand acts on the same node.
    ''' </summary>
    Private Sub Report_tree_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress
        If Char.ToUpper(e.KeyChar) = Chr(Keys.Return) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim temp1 = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = temp1
                Report_tree.SelectedNode.Expand()


            End If
        End If
    End Sub

    Private Sub p_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles p_to.KeyPress
        ' The percentage bounds accept digits only, through Numbers_Only.
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub p_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles p_from.KeyPress
        Call Numbers_Only(e, 0)
    End Sub


    ''' <summary>
    ''' Returns -1 when the report must not run and 0 when it may. The selection checks come first,
    ''' so Build_Master_Table_Progress only runs on a complete setup. After that dialog closes,
    ''' cancel_operation = -1 stops the run, and an empty Master_Table closes this form with pass1
    ''' set to -1.
    ''' </summary>
    Function Test_All_setups_are_Correct() As Integer

        If Project.SelectedIndex = -1 Then
            MsgBox("Before this report can be run a Roll Project needs to be selected")
            Return -1
        End If
        If a_From.SelectedIndex = -1 Or A_To.SelectedIndex = -1 Then
            MsgBox("Before this report can be run a Search Period needs to be selected")
            Return -1
        End If

        If attendance.CheckedItems.Count = 0 Then
            MsgBox("Before this report can be run you need to select at least one Attendance or Absent category", vbInformation, Pc)
            Return -1
        End If
        ' A report must come from either a built-in number or a custom type.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            MsgBox("Please select a report to run before continuing", vbInformation, Pc)
            Return -1
        End If
        Build_Master_Table_Progress.ShowDialog()
        If cancel_operation = -1 Then Return -1
        If Master_Table.Rows.Count = 0 Then
            MsgBox("No people found for placing on the report", vbInformation, Pc)
            pass1 = -1
            Me.Close()
            Return -1
        End If
        Return 0

    End Function
    ''' <summary>
    ''' Checks the setup and builds Master_Table, then narrows it with the filter for the current
    ''' mode. An empty result leaves the form open for new choices. Otherwise the layout choice is
    ''' stored and the report viewer opens modally after the shared report setup.
    ''' </summary>
    Private Sub btn_Process_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Process.Click

        Try
            If Test_All_setups_are_Correct() = -1 Then Exit Sub

            Call CursorBusy()

            If current_mode = 1 Then

                Call retrieve_attendance_records()
            End If
            If current_mode = 2 Then

                Call retrieve_percentage_records()
            End If
            Call CursorFree()

            ' At this point Master_Table holds only the rows the filter re-added.
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people have been found with the chosen setup", vbInformation, Pc)
                Exit Sub
            End If
            If family_format.Checked = True Then
                Format_Family_Mode = -1
            Else
                Format_Family_Mode = 0
            End If

            Basic_Report_Viewer = 0
            Dim Show_Viewer As Report_Viewer
            Report_Preview_button_show = -1
            ' A result of -1 from Pre_Flight_Test stops before the viewer opens.
            If Pre_Flight_Test() = -1 Then Exit Sub
            Call Refresh()
            Application.DoEvents()
            Call CursorBusy()


            Call Report_Pre_Setup()
            Report_Mode_Operation = 1

            Show_Viewer = New Report_Viewer
            Show_Viewer.ShowDialog()


        Catch ex As Exception
            Call err("Attendance Find Pre Flight Process", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps each person from the snapshot whose roll rows in the chosen date range match the
    ''' checked categories, using the rule chosen with Match_all, Match_any or Match_Any_Any.
    ''' Checked codes 1 to 11 go into analysis; Unknown only sets unknown_attendance. A family is
    ''' dropped whole when any of its rows carries a checked Ignore_Family service. Rows are looked
    ''' up in Dtset_S_V.Tables(0) by Surname_id and person_id after the range query.
    ''' </summary>
    Sub retrieve_attendance_records()
        Try
            Dim check_attendance As Integer
            Dim analysis(-1) As Integer
            Dim Ignore_attendance(-1) As Integer
            unknown_attendance = 0
            Dim ignore_family_flag As Integer = 0
            Dim prev_number As Integer = -1
            Dim sub_test_count As Integer = 0
            Dim list_values As Integer
            ' list_values is the gap between the two selected date indices, which is the number of
            ' dates in the range minus one. For example, From at index 2 and To at index 5 give 3,
            ' meaning four dates.
            If a_From.SelectedIndex > A_To.SelectedIndex Then
                list_values = a_From.SelectedIndex - A_To.SelectedIndex
            Else
                list_values = A_To.SelectedIndex - a_From.SelectedIndex
            End If


            For loopc = 0 To attendance.Items.Count - 1
                If attendance.GetItemChecked(loopc) Then
                    check_attendance = ListItemD(attendance, loopc)
                    If check_attendance < 12 Then
                        ReDim Preserve analysis(UBound(analysis) + 1)
                        analysis(analysis.GetUpperBound(0)) = check_attendance
                    Else
                        unknown_attendance = -1
                    End If

                End If
            Next
            ' max_items is -1 when only Unknown is checked, and then every match sub reports no
            ' match.
            max_items = UBound(analysis)
            For loopc = 0 To Ignore_Family.Items.Count - 1
                If Ignore_Family.GetItemChecked(loopc) Then
                    ignore_family_flag = -1
                    check_attendance = ListItemD(Ignore_Family, loopc)
                    ReDim Preserve Ignore_attendance(UBound(Ignore_attendance) + 1)
                    Ignore_attendance(Ignore_attendance.GetUpperBound(0)) = check_attendance

                End If
            Next

            ' Make_tables must run before the loop: it snapshots Master_Table into Temp_Table and
            ' empties Master_Table for the rows that are kept.
            Call Make_tables()
            Dim A_From_Date_selected As String = a_From.Items(a_From.SelectedIndex).ToString
            Dim A_To_Date_selected As String = A_To.Items(A_To.SelectedIndex).ToString
            Call Fix_actual_Dates(A_From_Date_selected, A_To_Date_selected)
            ' The dates pass through Fix_actual_Dates and are then placed between # marks, the
            ' Access date literal form.
            Call OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND (([roll_date] >=#" & A_From_Date_selected & "#) AND ([roll_date] <=#" & A_To_Date_selected & "#));")

            Dim prev_family_number As Integer = 0

            ' Temp_Table columns are 0 surname, 1 name, 2 surname_id (the family), 3 person_id and
            ' 4 position.
            For Loopc = 0 To Temp_Table.Rows.Count - 1
                If prev_family_number <> Val(Temp_Table.Rows(Loopc).Item(2)) Then
                    prev_family_number = Val(Temp_Table.Rows(Loopc).Item(2))
                    sub_test_count = 0

                End If

                Dim family_test As Integer = 0
                ' The family test runs once per family, and its result is reused through
                ' sub_test_count for the next rows of the same family. This only saves work when a
                ' family's people are adjacent in the snapshot; a family seen again later is
                ' simply tested again.
                If ignore_family_flag = -1 Then
                    If prev_number = Val(Temp_Table.Rows(Loopc).Item(2)) Then
                        family_test = sub_test_count

                    Else
                        prev_number = Val(Temp_Table.Rows(Loopc).Item(2))
                        ' Any roll row of the family that holds an ignored service marks the whole
                        ' family -1 and stops the scan.
                        Dim rows() As DataRow = Dtset_S_V.Tables(0).Select("Surname_id=" & Val(Temp_Table.Rows(Loopc).Item(2)))
                        For Each family_row As DataRow In rows
                            Dim attendance_found(11) As Integer
                            Dim Attendance_number As Integer = Mrow(family_row, "attendance")
                            Call convert_roll_decimal(attendance_found, Attendance_number)

                            If ignore_family_test(attendance_found, Ignore_attendance) = -1 Then
                                family_test = -1
                                sub_test_count = -1
                                Exit For
                            End If
                            sub_test_count = 0
                        Next
                    End If
                End If


                If family_test = 0 Then
                    Dim match_test As Integer = 0
                    ' Starts at -1, so after the loop it equals the person's row count minus one,
                    ' on the same footing as list_values.
                    Dim matches_found As Integer = -1
                    Dim rows() As DataRow = Dtset_S_V.Tables(0).Select("person_id=" & Val(Temp_Table.Rows(Loopc).Item(3)))
                    For Each person_row As DataRow In rows
                        matches_found += 1
                        Dim attendance_found(11) As Integer
                        Dim Attendance_number As Integer = Mrow(person_row, "attendance")
                        Call convert_roll_decimal(attendance_found, Attendance_number)
                        ' Each mode stops at the row that decides it. Match_all stops at the first
                        ' row lacking a checked code, so every row must hold all of them.
                        ' Match_any stops at the first row holding none, so every row must hold at
                        ' least one. Match_Any_Any stops at the first row holding any, so one row
                        ' is enough. With no rows, match_test stays 0.
                        If Match_all.Checked = True Then
                            Call match_all_sub(attendance_found, match_test, analysis)
                            If match_test = 0 Then
                                Exit For
                            End If
                        End If
                        If Match_any.Checked = True Then
                            Call match_any_sub(attendance_found, match_test, analysis)
                            If match_test = 0 Then
                                Exit For
                            End If
                        End If
                        If Match_Any_Any.Checked = True Then
                            Call match_any_any_sub(attendance_found, match_test, analysis)
                            If match_test = -1 Then
                                Exit For
                            End If
                        End If
                    Next
                    ' Fewer rows than dates means the person has no record on some dates, which is
                    ' what Unknown stands for. Match_all with Unknown keeps only a person with no
                    ' rows at all, and only when nothing else is checked. Match_any keeps a person
                    ' whose rows matched only if Unknown is checked, and also keeps a person with
                    ' no rows when it is. Match_Any_Any keeps anyone when Unknown is checked.
                    If matches_found < list_values Then
                        If Match_all.Checked = True And unknown_attendance = -1 Then
                            If max_items = -1 And matches_found = -1 Then
                                match_test = -1
                            Else
                                match_test = 0
                            End If
                        End If
                        If Match_any.Checked = True Then
                            If match_test = -1 Then
                                If unknown_attendance = -1 Then
                                    match_test = -1
                                Else
                                    match_test = 0
                                End If
                            Else
                                If matches_found = -1 Then
                                    If unknown_attendance = -1 Then
                                        match_test = -1
                                    End If
                                End If
                            End If
                        End If
                        If Match_Any_Any.Checked = True Then
                            If unknown_attendance = -1 Then
                                match_test = -1
                            End If
                        End If
                    Else
                        ' With a row for every date, Unknown cannot be met, so Match_all with
                        ' Unknown checked drops the person.
                        If Match_all.Checked = True Then
                            If unknown_attendance = -1 Then
                                match_test = 0
                            End If
                        End If
                    End If
                    If match_test = -1 Then

                        ' Matching people are copied unchanged from the snapshot into
                        ' Master_Table.
                        Master_Table.Rows.Add(Temp_Table.Rows(Loopc).Item(0), Temp_Table.Rows(Loopc).Item(1), Temp_Table.Rows(Loopc).Item(2), Temp_Table.Rows(Loopc).Item(3), Temp_Table.Rows(Loopc).Item(4))

                    End If
                End If
            Next
        Catch ex As Exception
            Call err("Attendance Find Pre Retrieve Records", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 when the decoded row holds any of the ignored codes and 0 otherwise; with no
    ''' ignored codes the loop does not run and 0 is returned.
    ''' </summary>
    Function ignore_family_test(ByVal attendance_found() As Integer, ByVal ignore_attendance As Integer()) As Integer
        For diffnum = 0 To UBound(ignore_attendance)
            If attendance_found(ignore_attendance(diffnum)) = -1 Then
                Return -1
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Sets include_person to -1 when the row holds every chosen code, by counting hits and
    ''' comparing the count with max_items + 1. For example, with codes 1 and 3 chosen (max_items
    ''' 1), both flagged gives a count of 2 and a match; only code 1 flagged gives 1 and no match.
    ''' With max_items -1 the result stays 0.
    ''' </summary>
    Sub match_all_sub(ByVal attendance_found() As Integer, ByRef include_person As Integer, ByVal chosen_attendance() As Integer)
        include_person = 0
        Dim Match_found_count As Integer
        If max_items <> -1 Then
            For loopc = 0 To max_items
                If attendance_found(chosen_attendance(loopc)) = -1 Then Match_found_count += 1
            Next
            If max_items = Match_found_count - 1 Then
                include_person = -1
            Else
                include_person = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets include_person to -1 as soon as the row holds any chosen code, and leaves it at 0
    ''' otherwise.
    ''' </summary>
    Sub match_any_sub(ByVal attendance_found() As Integer, ByRef include_person As Integer, ByVal chosen_attendance() As Integer)
        include_person = 0
        If max_items <> -1 Then
            For loopc = 0 To max_items
                If attendance_found(chosen_attendance(loopc)) = -1 Then
                    include_person = -1
                    Exit Sub
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Applies the same per-row test as match_any_sub; the two modes differ only in how
    ''' retrieve_attendance_records stops and uses the result.
    ''' </summary>
    Sub match_any_any_sub(ByVal attendance_found() As Integer, ByRef include_person As Integer, ByVal chosen_attendance() As Integer)
        include_person = 0
        If max_items <> -1 Then
            For loopc = 0 To max_items
                If attendance_found(chosen_attendance(loopc)) = -1 Then
                    include_person = -1
                    Exit Sub
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Keeps each person whose share of attendance over the range lies between the From and To
    ''' percentages, both inclusive, and can add the rounded figure to the name. Here analysis is a
    ''' 12-slot flag array indexed by code rather than a list, and how_many counts the checked
    ''' services. Family ignoring works as in retrieve_attendance_records.
    ''' </summary>
    Sub retrieve_percentage_records()
        Try
            Dim details As String = ""
            Dim check_attendance As Integer
            Dim analysis(-1) As Integer
            Dim Ignore_attendance(-1) As Integer
            Dim ignore_family_flag As Integer = 0
            Dim prev_number As Integer = -1
            Dim sub_test_count As Integer = 0
            ' Val of an empty or non-numeric box gives 0.
            Dim low_range As Integer = Val(p_from.Text)
            Dim high_range As Integer = Val(p_to.Text)
            ' A checked box converts to -1, the value the later test compares with.
            Dim display_per As Integer = Include_percentage.Checked
            Dim how_many As Integer = 0
            ReDim analysis(11)
            For loopc = 0 To attendance.Items.Count - 1
                If attendance.GetItemChecked(loopc) Then
                    how_many += 1
                    check_attendance = ListItemD(attendance, loopc)
                    analysis(check_attendance) = -1
                End If
            Next
            max_items = UBound(analysis)
            For loopc = 0 To Ignore_Family.Items.Count - 1
                If Ignore_Family.GetItemChecked(loopc) Then
                    ignore_family_flag = -1
                    check_attendance = ListItemD(Ignore_Family, loopc)
                    ReDim Preserve Ignore_attendance(UBound(Ignore_attendance) + 1)
                    Ignore_attendance(Ignore_attendance.GetUpperBound(0)) = check_attendance

                End If
            Next

            Call Make_tables()
            Dim A_From_Date_selected As String = a_From.Items(a_From.SelectedIndex).ToString
            Dim A_To_Date_selected As String = A_To.Items(A_To.SelectedIndex).ToString
            Call Fix_actual_Dates(A_From_Date_selected, A_To_Date_selected)
            Call OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND (([roll_date] >=#" & A_From_Date_selected & "#) AND ([roll_date] <=#" & A_To_Date_selected & "#));")

            Dim prev_family_number As Integer = 0

            For Loopc = 0 To Temp_Table.Rows.Count - 1
                If prev_family_number <> Val(Temp_Table.Rows(Loopc).Item(2)) Then
                    prev_family_number = Val(Temp_Table.Rows(Loopc).Item(2))
                    sub_test_count = 0

                End If

                Dim family_test As Integer = 0
                If ignore_family_flag = -1 Then
                    If prev_number = Val(Temp_Table.Rows(Loopc).Item(2)) Then
                        family_test = sub_test_count

                    Else
                        prev_number = Val(Temp_Table.Rows(Loopc).Item(2))
                        Dim rows() As DataRow = Dtset_S_V.Tables(0).Select("Surname_id=" & Val(Temp_Table.Rows(Loopc).Item(2)))
                        For Each family_row As DataRow In rows
                            Dim attendance_found(11) As Integer
                            Dim Attendance_number As Integer = Mrow(family_row, "attendance")
                            Call convert_roll_decimal(attendance_found, Attendance_number)

                            If ignore_family_test(attendance_found, Ignore_attendance) = -1 Then
                                family_test = -1
                                sub_test_count = -1
                                Exit For
                            End If
                            sub_test_count = 0
                        Next
                    End If
                End If


                If family_test = 0 Then
                    Dim match_test As Integer = 0
                    Dim total_attendance As Integer = 0
                    Dim routine_match As Integer = 0
                    Dim actual_check As Integer = 0
                    Dim rows() As DataRow = Dtset_S_V.Tables(0).Select("person_id=" & Val(Temp_Table.Rows(Loopc).Item(3)))
                    For Each person_row As DataRow In rows
                        ' Each roll row can give at most how_many points from services, so the
                        ' denominator grows by how_many for each row.
                        actual_check += how_many
                        Dim attendance_found(11) As Integer
                        routine_match = -1
                        Dim Attendance_number As Integer = Mrow(person_row, "attendance")
                        Call convert_roll_decimal(attendance_found, Attendance_number)
                        ' Codes 1 to 7 are services and add 1 each when checked. Codes 8 to 11 are
                        ' absences; when their include flag is set they add how_many, which is
                        ' full credit for that date.
                        For loopb = 1 To 11
                            If loopb < 8 Then
                                If attendance_found(loopb) = -1 Then
                                    If analysis(loopb) = -1 Then
                                        total_attendance += 1
                                    End If
                                End If
                            Else
                                If attendance_found(loopb) = -1 Then
                                    If analysis_include(loopb - 8) = -1 Then
                                        total_attendance += how_many
                                    End If
                                End If
                            End If
                        Next
                    Next
                    ' routine_match is -1 only when the person has at least one row; how_many is
                    ' at least 1 because a category must be checked, so actual_check is above zero
                    ' here.
                    If routine_match = -1 Then
                        ' For example, two services checked over four rows give an actual_check of
                        ' 8. Attending them 3 and 2 times plus one included absence gives 3 + 2 +
                        ' 2 = 7, which is 87.5%. A person with no rows is never kept.
                        Dim percentage_result As Single = (total_attendance / actual_check) * 100
                        If low_range <= percentage_result And high_range >= percentage_result Then
                            If display_per = -1 Then
                                ' Rounded to one decimal place and appended to the name column,
                                ' for example "(87.5%)".
                                details = "(" & Math.Round(percentage_result, 1) & "%)"
                            Else
                                details = ""
                            End If
                            match_test = -1

                        End If
                    End If
                    If match_test = -1 Then

                        Master_Table.Rows.Add(Temp_Table.Rows(Loopc).Item(0), Temp_Table.Rows(Loopc).Item(1) & details, Temp_Table.Rows(Loopc).Item(2), Temp_Table.Rows(Loopc).Item(3), Temp_Table.Rows(Loopc).Item(4))
                    End If
                End If
            Next
        Catch ex As Exception
            Call err("Attendance Percentage Pre Retrieve Records", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every Master_Table row into a freshly reset Temp_Table with the same five columns,
    ''' then resets Master_Table to those columns and no rows. Errors are skipped statement by
    ''' statement, so a failed step does not stop the ones after it.
    ''' </summary>
    Sub Make_tables()
        On Error Resume Next
        Temp_Table.Columns.Clear()
        Temp_Table.Reset()
        Temp_Table.Columns.Add("Surname", GetType(System.String))
        Temp_Table.Columns.Add("Name", GetType(System.String))
        Temp_Table.Columns.Add("surname_id", GetType(System.Int32))
        Temp_Table.Columns.Add("Person_id", GetType(System.Int32))
        Temp_Table.Columns.Add("Position", GetType(System.Int32))
        For Loopc = 0 To Master_Table.Rows.Count - 1
            Temp_Table.Rows.Add(Master_Table.Rows(Loopc).Item(0), Master_Table.Rows(Loopc).Item(1), Master_Table.Rows(Loopc).Item(2), Master_Table.Rows(Loopc).Item(3), Master_Table.Rows(Loopc).Item(4))

        Next

        Master_Table.Columns.Clear()
        Master_Table.Reset()
        Master_Table.Columns.Add("Surname", GetType(System.String))
        Master_Table.Columns.Add("Name", GetType(System.String))
        Master_Table.Columns.Add("surname_id", GetType(System.Int32))
        Master_Table.Columns.Add("Person_id", GetType(System.Int32))
        Master_Table.Columns.Add("Position", GetType(System.Int32))

    End Sub

    ''' <summary>
    ''' Decodes a stored roll value into flags set to -1 in attendance_found. Values -1 to -4 mark
    ''' absence slots 8 to 11 only. Other values are read as bits from 256 down to 1: the slot does
    ''' not advance until the first set bit, which marks slot 0, and each later bit moves one slot
    ''' on and marks that slot when set. For example, 5 marks slots 0 and 2, and 0 marks nothing.
    ''' attendance_code is ByRef, so the caller's variable ends reduced.
    ''' </summary>
    Sub convert_roll_decimal(ByRef attendance_found() As Integer, ByRef attendance_code As Integer)
        If attendance_code < 0 Then
            If attendance_code = 0 - 1 Then
                attendance_found(8) = -1
                Exit Sub
            End If
            If attendance_code = 0 - 2 Then
                attendance_found(9) = -1
                Exit Sub
            End If
            If attendance_code = 0 - 3 Then
                attendance_found(10) = -1
                Exit Sub
            End If
            If attendance_code = 0 - 4 Then
                attendance_found(11) = -1
                Exit Sub
            End If
        End If
        Dim number_found As Integer = 256
        Dim pos2 As Integer = 0
        Dim x2 As Integer
        Do While number_found > 0
            If attendance_code - number_found >= 0 Then
                attendance_code = attendance_code - number_found
                attendance_found(pos2) = -1
                pos2 += 1
                x2 = -1
            Else
                If x2 = -1 Then
                    pos2 += 1
                End If
            End If
            ' Dividing with / gives a fraction that is rounded when stored back in the Integer; 1
            ' / 2 = 0.5 rounds to 0, which ends the loop after nine passes.
            number_found = number_found / 2
        Loop
    End Sub


    Private Sub Btn_Tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Tag.Click
        ' Checks every category in the attendance list.
        For Loopc = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(Loopc, True)
        Next
    End Sub

    Private Sub btn_untag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        ' Clears every category check in the attendance list.
        For Loopc = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(Loopc, False)
        Next

    End Sub

End Class
