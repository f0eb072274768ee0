' Builds a read-only roster grid from database queries. Each column is a distinct duty name across
' the checked roster projects. Each row is one date-and-project occurrence, and each cell lists
' comments, people and teams. Load fills the project checklist and restores two checkbox settings
' from local files. Checking projects rebuilds the date lists, and each Load command runs
' Roster_Run_Startup, make_table, add_data and build_find_list in that order, since add_data
' depends on the duty mapping and arrays that make_table sets up. The find box, the duplicate
' search and the double-click editor then work from shared per-cell arrays: grid_people_find holds
' ids, grid_memory_people holds "B<id>B" person tokens and grid_memory_back holds shade and
' highlight flags.
Imports System.IO
''' <summary>
''' Integer fields used as flags here hold -1 for on, the value of VB True, and 0 for off, and the
''' checks throughout compare against those two values.
''' </summary>
Public Class Roster_View
    ''' <summary>
    ''' Index of the last duty column, or -1 before any column is added; add_data blanks cells 0 to
    ''' this index on each new row.
    ''' </summary>
    Dim duty_column_total As Integer
    Dim start_date_memory As String
    ''' <summary>
    ''' Set to -1 only while btn_duplicates_Click changes Find.SelectedIndex, so
    ''' Find_SelectedIndexChanged returns at once instead of clearing the duplicate highlight.
    ''' </summary>
    Dim duplicate_found As Integer
    ''' <summary>
    ''' Index in the Find list of the person whose duplicate scan resumes on the next click of the
    ''' duplicates button.
    ''' </summary>
    Dim duplicate_position As Integer
    ''' <summary>
    ''' -1 after a name has been highlighted from the Find list, telling the next duplicates click
    ''' to clear those yellow cells first.
    ''' </summary>
    Dim find_grid_active As Integer
    ''' <summary>
    ''' Grid row where the duplicate scan resumes, set one past the row last found, so duplicate_row
    ''' - 1 is the row whose colours get restored.
    ''' </summary>
    Dim duplicate_row As Integer
    Dim start_pos As Integer
    Dim finish_date_memory As String
    Dim finish_pos As Integer
    ''' <summary>
    ''' Person id chosen in individual mode; add_data and the double-click refresh show only this
    ''' person.
    ''' </summary>
    Dim person_view_id As Integer
    Dim loading_date As Integer
    Dim dont_change As Integer
    ''' <summary>
    ''' Indexed (column, row, slot): slot 0 holds the row's shading state (1 means grey) and slot 1
    ''' is -1 while the cell is painted yellow, which tells the clearing loops what colour to put
    ''' back.
    ''' </summary>
    Dim grid_memory_back(,,) As Integer
    Dim loading As Integer
    Dim found_person_id As Integer
    Dim font_bold As Integer
    ''' <summary>
    ''' -1 for individual mode, one person's duties only; 0 for the full roster. It changes how
    ''' add_data adds rows and blocks build_find_list.
    ''' </summary>
    Dim individual_record As Integer
    ''' <summary>
    ''' -1 when the last build produced no rows; double-click editing is then refused.
    ''' Roster_Run_Startup clears it on each build.
    ''' </summary>
    Dim no_information As Integer
    ''' <summary>
    ''' project_name and project_position are parallel: entry i holds a checked project's name, with
    ''' spaces made non-breaking, and its id, so add_data can put the project name under the date in
    ''' a row header.
    ''' </summary>
    Dim project_name() As String = {}
    Dim project_position() As Integer
    ''' <summary>
    ''' One entry per duty row of the duty query: slot 0 is the duty id and slot 1 its roster
    ''' project id. duty_position at the same index gives the grid column, so several project duties
    ''' can share one column.
    ''' </summary>
    Dim duty_id(400, 1) As Integer
    ''' <summary>
    ''' Per checked project: slot 0 is the project id and slot 1 a colour number 0 to 6;
    ''' double-click copies the number into colour_choice.
    ''' </summary>
    Dim find_colour(,) As Integer
    Dim colour_choice As Integer
    Dim colour_number(6) As Integer
    Dim duty_position(400) As Integer
    ''' <summary>
    ''' SQL condition for the checked projects, for example " ([roster_project_id]=3 OR
    ''' [roster_project_id]=7)", built in Project_ItemCheck and inserted after WHERE by make_table
    ''' and add_data.
    ''' </summary>
    Dim project_id As String
    ''' <summary>
    ''' Highest used index in duty_id and duty_position; add_data loops 0 to this value.
    ''' </summary>
    Dim duty_max As Integer
    Dim row_height As Integer
    Dim row_max_height() As Integer
    ''' <summary>
    ''' Indexed (row, column, slot) with slots date_id, duty_id and roster project id; a 0 date_id
    ''' tells double-click that the cell's project has no such duty.
    ''' </summary>
    Dim grid_people_find(,,) As Integer
    ''' <summary>
    ''' Team ids found for the cell being filled; entries start at index 1 because search_for_teams
    ''' increments memory_row_height before storing, so index 0 stays 0. Reset for every cell.
    ''' </summary>
    Dim team_store(10) As Integer
    ''' <summary>
    ''' Count of team ids held in team_store for the current cell, also its last used index.
    ''' </summary>
    Dim memory_row_height As Integer
    Dim max_row As Integer
    Dim max_col As Integer
    ''' <summary>
    ''' -1 once a roster has been built with rows; double-click editing is allowed only then.
    ''' </summary>
    Dim grid_active As Integer
    ''' <summary>
    ''' Set to -1 by search_for_teams whenever any team is stored; the load handlers use it to warn
    ''' that teams were asked for but none found.
    ''' </summary>
    Dim team_active As Integer
    Dim pref_cell_sizing As Integer
    Dim pref_cell_text As Integer
    Dim pref_cell_font As Integer
    Dim pref_cell_position As Integer
    Dim pref_cell_shade As Integer
    Dim pref_cell_bold As Integer
    Dim pref_date_format As Integer

    'Format Specifics
    Dim Font_Name As String
    Dim Font_Size As Integer
    Dim Bold_titles As Integer
    Dim Text_Alignment As Integer
    Dim Text_Format As Integer
    Dim Header_date As Date
    Dim format_date As Integer
    Dim Alternate_shading As Integer
    Dim Start_memory As String
    Dim finish_memory As String
    ''' <summary>
    ''' Spaces in headers and names are replaced with this non-breaking space so the grid does not
    ''' wrap the text at those spaces when it sizes cells.
    ''' </summary>
    Dim NBSP As Char = ChrW(160)
    Dim Title_Name As String
    Dim Title_Size As Integer
    Dim duplicates_active As Integer
    ''' <summary>
    ''' Roster project id the form was opened for; double-click compares a cell's project with it to
    ''' decide whether a network lock is needed.
    ''' </summary>
    Dim current_opened_roster As Integer
    ''' <summary>
    ''' 0 until Project_ItemCheck has read the saved view dates once; then -1.
    ''' </summary>
    Dim first_time_in As Integer
    ''' <summary>
    ''' 0 until Shown sets it to -1; it keeps the start-up item checks and checkbox restores from
    ''' writing back to the database or settings files.
    ''' </summary>
    Dim loaded As Integer

    Public Sub New()
        ' Scaling is set before InitializeComponent and rescaled after it, so the designer layout
        ' is built under the chosen mode and then adjusted.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProcId As String
        Try
            'Set Help Hooks
            LoadHelp(Me)
            ' pass2 is read here as the roster project id the caller set before opening the form.
            current_opened_roster = pass2
            ' The options form's Load and Shown handlers run here, without showing it, so its
            ' controls hold their settings before Roster_Run_Startup reads them.
            Roster_View_Options.Roster_View_Options_Load(Me, Dummy)
            Roster_View_Options.Roster_View_Options_Shown(Me, Dummy)
            ' Sets the project checklist font before it is filled.
            change_to_Arial_10_font(Project)
            Try

                ' The file's first line holds -1 for checked; any other number unchecks. A missing
                ' file leaves the designer default, and read errors are ignored. The
                ' CheckedChanged handler this fires does not rewrite the file because loaded is
                ' still 0.
                If File.Exists(Local_Path & "local_settings\Roster_View_2.dat") Then
                    Dim File_No As New StreamReader(Local_Path & "local_settings\Roster_View_2.dat")

                    If CInt(Val(File_No.ReadLine)) = -1 Then
                        substitute.Checked = True
                    Else
                        substitute.Checked = False
                    End If
                    File_No.Close()
                    File_No.Dispose()

                End If

            Catch ex As Exception

            End Try

            Try

                ' Same format as the substitute file, restoring whether team names are shown in
                ' place of their members.
                If File.Exists(Local_Path & "local_settings\Roster_View_3.dat") Then
                    Dim File_No As New StreamReader(Local_Path & "local_settings\Roster_View_3.dat")

                    If CInt(Val(File_No.ReadLine)) = -1 Then
                        teams.Checked = True
                    Else
                        teams.Checked = False
                    End If
                    File_No.Close()
                    File_No.Dispose()

                End If

            Catch ex As Exception

            End Try
            ' Each project is added with its name and id, and is checked when active_in_view is
            ' above 0. count is used as the list index, so the list must start empty. Each
            ' SetItemChecked fires Project_ItemCheck, which rebuilds the date lists but skips the
            ' database write while loaded is 0.
            OpenSV4("Qry_roster_load_project")
            For count = 0 To MaxRowSV4
                ListBuild(Project, ViewSV4("roster_project", count), ViewSV4("roster_project_id", count))
                If ViewSV4("active_in_view", count) > 0 Then
                    Project.SetItemChecked(count, True)
                End If
            Next

        Catch ex As Exception
            ProcId = ""
            ' ProcId is passed empty to err along with a text naming the handler that failed; the
            ' same pattern ends each method below.
            err("Roster View Load", ex, ProcId, 0)

        End Try
    End Sub
    Private Sub Roster_View_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Saves the chosen start and finish date texts into the first setup row, only when
            ' that row exists; no row is created, and failures are ignored so closing always goes
            ' on.
            OpenSE("tbl_roster_view_setup")
            If MaxRowSE > -1 Then
                EditSE("view_start", 0, ListDesc(start_date, -1))
                EditSE("view_finish", 0, ListDesc(to_date, -1))
                SaveSE()
            End If
        Catch ex As Exception

        End Try



        ' The options form was loaded hidden during Load, so it is disposed here with this form.
        Roster_View_Options.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub Roster_View_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Passes the key and this form's Tag to the help routine, so the help key opens the help
        ' tied to this form.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub Roster_View_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' pass1 is reset so the value left by the caller is not read later. loaded = -1 from here
        ' on turns on saving of project checks and checkbox states.
        pass1 = 0
        loaded = -1

        CursorFree()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the item being changed has to be read
    ''' from e.NewValue while every other item is read with GetItemChecked.
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck
        Dim max As Integer
        Dim stop_date, actual_start, actual_finish As String
        Dim look_for_date As Integer
        Dim found As Integer
        Dim ProcId As String

        Try

            ' Saves the new active_in_view state for the selected project only after Shown and
            ' only when an item is selected, so the checks made during Load are not written back.
            If loaded = -1 Then
                If Project.SelectedIndex > -1 Then
                    OpenSE("SELECT * FROM [tbl_roster_project] WHERE [roster_project_id]=" & ListItemD(Project, -1) & ";")
                    If MaxRowSE > -1 Then
                        If e.NewValue = CheckState.Checked Then
                            EditSE("active_in_view", 0, 1)
                        Else
                            EditSE("active_in_view", 0, 0)
                        End If

                        SaveSE()

                    End If
                End If
            End If

            ' Both date lists and the filter are rebuilt from scratch on every check change.
            start_date.Items.Clear()
            to_date.Items.Clear()
            project_id = ""

            'This is the method of how to rebuild a list box

            max = 0
            ' Example: ids 3 and 7 checked give "[roster_project_id]=3 OR [roster_project_id]=7 OR
            ' ". The trailing " OR " (4 characters) is cut, and the text is wrapped with a leading
            ' space because the SQL below has none after "where".
            For count = 0 To Project.Items.Count - 1
                If count = e.Index Then

                    If e.NewValue = CheckState.Checked Then
                        max = max + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, count) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(count) = True Then
                        max = max + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, count) & " OR "
                    End If
                End If
            Next

            If Len(project_id) > 0 Then
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" & project_id & ")"
            End If

            'Now we write the line
            If Len(project_id) > 0 Then

                ' Distinct dates of the checked projects, newest first, so index 0, the fallback
                ' choice below, is the latest date. Each non-empty formatted date goes into both
                ' lists.
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & project_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For look_for_date = 0 To MaxRowSV
                    stop_date = Date_Short_Time(ViewSV("Date1", look_for_date))
                    If Len(stop_date) > 0 Then
                        start_date.Items.Add(stop_date)
                        to_date.Items.Add(stop_date)
                    End If
                Next

            End If

            ' The load, filter and option controls are usable only when the checked projects have
            ' at least one date.
            If start_date.Items.Count > 0 Then
                ToolStripDropDownButton_Load.Enabled = True
                ToolStripButton_Filters.Enabled = True
                Label4.Enabled = True
                start_date.Enabled = True
                Label2.Enabled = True
                to_date.Enabled = True
                substitute.Enabled = True
                teams.Enabled = True
                btn_Options.Enabled = True

            Else
                ToolStripDropDownButton_Load.Enabled = False
                ToolStripButton_Filters.Enabled = False
                Label4.Enabled = False
                start_date.Enabled = False
                Label2.Enabled = False
                to_date.Enabled = False
                substitute.Enabled = False
                teams.Enabled = False
                btn_Options.Enabled = False

            End If
            ' On the first pass only, the saved view dates from the setup table are taken as the
            ' dates to reselect; empty values leave the memories as they were.
            If first_time_in = 0 Then
                first_time_in = -1
                OpenSV("tbl_roster_view_setup")
                If MaxRowSV > -1 Then
                    actual_start = ViewSV("view_start", 0)
                    actual_finish = ViewSV("view_finish", 0)
                    If Len(actual_start) > 0 Then
                        Start_memory = actual_start
                    End If

                    If Len(actual_finish) > 0 Then
                        finish_memory = actual_finish
                    End If
                End If

            End If


            ' Reselects the remembered start date by exact text match, else the first (newest)
            ' date. Selecting fires start_date_SelectedIndexChanged, which stores the text again,
            ' so the choice survives later project changes.
            If start_date.Items.Count > 0 Then
                found = 0
                If Len(Start_memory) > 0 Then
                    For count = 0 To start_date.Items.Count - 1
                        If Start_memory = start_date.Items.Item(count).ToString Then
                            start_date.SelectedIndex = count
                            found = -1
                            Exit For
                        End If
                    Next
                End If

                If found = 0 Then
                    start_date.SelectedIndex = 0
                End If
            End If


            ' Same reselection for the finish date, falling back to the newest date.
            If to_date.Items.Count > 0 Then
                found = 0
                If Len(finish_memory) > 0 Then
                    For count = 0 To to_date.Items.Count - 1
                        If finish_memory = to_date.Items.Item(count).ToString Then
                            to_date.SelectedIndex = count
                            found = -1
                            Exit For
                        End If
                    Next
                End If

                If found = 0 Then
                    to_date.SelectedIndex = 0
                End If
            End If


        Catch ex As Exception
            ProcId = ""
            err("Roster View Item check", ex, ProcId, 0)
        End Try

    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged

    End Sub
    Private Sub btn_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Options.Click
        Roster_View_Options.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem_Load_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Load_All.Click

        'Must now change the format filter to speed up the loading of information.
        Dim ProcId As String
        Try
            ' Autosizing is turned off during the build and turned back on after add_data, so the
            ' grid is sized once instead of after every cell write.
            roster_Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            roster_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            Roster_Cover.Visible = True
            build_label.Visible = True
            Bar.Visible = True
            Roster_Cover.Refresh()
            Roster_Filter_active = 0
            ' When any format filter is on, the progress dialog runs with Format_Progress_Run = 1
            ' and Roster_Filter_active becomes -1. add_data and build_find_list then keep only
            ' people whose id appears in Master_Table.
            If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()
                Roster_Filter_active = -1
            Else
                Roster_Filter_active = 0
            End If
            ' The order matters: options first, then columns and duty mapping, then rows and
            ' cells.
            Roster_Run_Startup()
            individual_record = 0
            make_table()
            add_data()
            roster_Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            roster_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Roster_Cover.Visible = False
            ' An empty grid sets no_information so double-click refuses edits. Otherwise
            ' grid_active enables them, and the message warns when teams were requested but none
            ' were stored.
            If roster_Grid.RowCount = 0 Then
                MsgBox("No Records have been found to place on the Roster", vbInformation, Pc)
                no_information = -1
            Else
                grid_active = -1
                Bar.Value = 0
                If teams.Checked Then
                    If team_active = 0 Then
                        MsgBox("The roster has now been built, Please note that you have chosen to view teams within the roster view, no teams have been found to include, a team is yet to be added to any duty within the roster. To edit a cell double click on it", vbInformation, Pc)
                    Else
                        MsgBox("The roster has now been built, to edit a cell double click on it", vbInformation, Pc)
                    End If
                Else
                    MsgBox("The roster has now been built, to edit a cell double click on it", vbInformation, Pc)

                End If

            End If

        Catch ex As Exception
            ProcId = ""
            err("Roster View Load All Data", ex, ProcId, 0)
        End Try
    End Sub
    Private Sub roster_Grid_AutoSizeRowsModeChanged(sender As Object, e As DataGridViewAutoSizeModeEventArgs) Handles roster_Grid.AutoSizeRowsModeChanged

    End Sub
    Public Sub Roster_Run_Startup()
        Dim find_max As Integer
        Dim run, built_up_colour As Integer
        Dim actual_name As String
        Dim ProcId As String

        Try

            ' Find and duplicate controls stay disabled until build_find_list has people to offer.
            btn_duplicates.Enabled = False
            Find.Enabled = False
            Label1.Enabled = False
            Current_Cell.Text = ""
            Label5.Enabled = True

            Find.Items.Clear()

            duplicate_row = 0
            duplicate_position = 0
            colour_choice = 0

            no_information = 0
            ' A fresh 401 by 2 table, so make_table can map at most 401 duty rows.
            duty_id = New Integer(400, 1) {}

            ' Emptied here; add_data sizes it once the number of date rows and columns is known.
            grid_people_find = New Integer(-1, -1, -1) {}

            Title_Name = Get_Font_Name(Roster_View_Options.Title_font)
            Title_Size = ComboItemD(Roster_View_Options.Title_Font_Size, -1)
            Font_Name = Get_Font_Name(Roster_View_Options.Grid_font)
            Font_Size = ComboItemD(Roster_View_Options.Grid_Font_Size, -1)

            ' Assigning a Boolean to an Integer gives -1 or 0, matching the -1 tests used with
            ' Bold_titles.
            Bold_titles = Roster_View_Options.Bold_Titles.Checked
            ' Only the checked radio button sets the value; when none is checked the value from
            ' the previous build stays. The same holds for Text_Format and format_date below.
            If Roster_View_Options.Align_left.Checked = True Then
                Text_Alignment = 0
            End If
            If Roster_View_Options.Align_middle.Checked = True Then
                Text_Alignment = 1
            End If
            If Roster_View_Options.Align_Right.Checked = True Then
                Text_Alignment = 2
            End If

            If Roster_View_Options.Cell_format1.Checked = True Then
                Text_Format = 1
            End If
            If Roster_View_Options.Cell_format2.Checked = True Then
                Text_Format = 2
            End If
            If Roster_View_Options.Cell_format3.Checked = True Then
                Text_Format = 3
            End If
            If Roster_View_Options.Cell_format4.Checked = True Then
                Text_Format = 4
            End If
            If Roster_View_Options.Cell_format5.Checked = True Then
                Text_Format = 5
            End If
            roster_Grid.Font = New Font(Font_Name, Font_Size)

            If Roster_View_Options.date_format1.Checked = True Then
                format_date = 1
            End If
            If Roster_View_Options.date_format2.Checked = True Then
                format_date = 2
            End If
            If Roster_View_Options.date_format3.Checked = True Then
                format_date = 3
            End If
            If Roster_View_Options.Shade.Checked = True Then
                Alternate_shading = -1
            End If

            'Look to see how many roster_projects if anyf as been found to print to the screen.
            find_max = 0
            ' Counts checked projects so the per-project arrays can be sized.
            For check_project = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(check_project) = True Then
                    find_max = find_max + 1
                End If
            Next
            'We are going to use this information to give each project a different colour.
            If find_max > 0 Then
                ' ReDim(find_max) gives find_max + 1 slots, one spare. Colour numbers cycle 0 to
                ' 6, so nine checked projects get 0,1,2,3,4,5,6,0,1. With none checked the arrays
                ' keep their previous contents.
                ReDim find_colour(find_max, 1)
                ReDim project_name(find_max)
                ReDim project_position(find_max)
                run = 0
                built_up_colour = 0
                For find_project = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(find_project) = True Then
                        actual_name = ListDesc(Project, find_project)
                        project_name(built_up_colour) = actual_name.Replace(" ", NBSP)
                        project_position(built_up_colour) = ListItemD(Project, find_project)
                        find_colour(built_up_colour, 0) = ListItemD(Project, find_project)
                        find_colour(built_up_colour, 1) = run
                        built_up_colour = built_up_colour + 1
                        run = run + 1
                        If run > 6 Then
                            run = 0
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ProcId = ""
            err("Roster View Load Startup for Data Run", ex, ProcId, 0)
        End Try
    End Sub
    Private Sub roster_Grid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles roster_Grid.CellClick

        ' Clicks on header cells, index -1, are ignored.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
            Exit Sub
        End If

        Try
            Dim colum_name As String
            Dim row_name As String
            colum_name = roster_Grid.Columns(e.ColumnIndex).HeaderCell.Value
            row_name = roster_Grid.Rows(e.RowIndex).HeaderCell.Value
            ' The row header holds date and project on separate lines. Dropping vbLf and turning
            ' vbCr into " \ " makes one line, so the label reads date \ project \ duty.
            row_name = row_name.Replace(vbLf, "")
            row_name = row_name.Replace(vbCr, " \ ")
            Current_Cell.Text = row_name & " \ " & colum_name
        Catch ex As Exception

        End Try

    End Sub

    Public Sub make_table()
        Dim run_table As Integer
        Dim duty_name As String
        Dim duty_placed As Integer
        Dim look_for_duty As Integer
        Dim store_position As Integer
        Dim store_duty_position As Integer
        Dim column_placed As Integer
        Dim ProcId As String

        Try

            ' Duty_list works as a lookup from upper-case duty name to column number; it is
            ' cleared with the grid so column numbers restart at 0.
            roster_Grid.Rows.Clear()
            roster_Grid.Columns.Clear()
            Duty_list.Items.Clear()
            ' One row per duty per checked project. Duties with the same name in different
            ' projects share one column.
            OpenSV("SELECT * FROM [qry_roster_display_duty] WHERE " & project_id & ";")
            run_table = 0
            duty_placed = -1
            column_placed = 0
            duty_column_total = -1

            For run_column = 0 To MaxRowSV
                duty_name = Duty_Fix(ViewSV("master_duty", run_column))
                store_position = 0

                ' Names are compared in upper case, so "Setup" and "SETUP" land in one column.
                For look_for_duty = 0 To Duty_list.Items.Count - 1
                    If UCase(duty_name) = ListDesc(Duty_list, look_for_duty) Then
                        store_duty_position = look_for_duty
                        store_position = -1
                        Exit For
                    End If
                Next

                ' A new name gets the next column number (duty_placed), a grid column and a
                ' Duty_list entry. A known name reuses its column number. Both branches record the
                ' duty and project ids at index run_table. Example: Setup (P1), Music (P1), SETUP
                ' (P2) give columns 0 and 1, and entry 2 maps to column 0.
                If store_position = 0 Then
                    duty_placed = duty_placed + 1
                    duty_id(run_table, 0) = ViewSV("duty_id", run_column)
                    duty_id(run_table, 1) = ViewSV("roster_project_id", run_column)
                    duty_position(run_table) = duty_placed
                    'Add the Column!!!!
                    roster_Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                    ' Add the date and duty to the tables.
                    Dim new_column As New DataGridViewTextBoxColumn
                    With new_column
                        .HeaderText = duty_name.Replace(" ", NBSP)
                        ' Column names follow the column index: "column0", "column1" and so on.
                        .Name = "column" & column_placed
                        If Bold_titles = -1 Then
                            .HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Bold)
                        Else
                            .HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Regular)
                        End If

                        ' Programmatic sort mode means header clicks do not reorder rows, which
                        ' would break the row indexes kept in the memory arrays.
                        .SortMode = DataGridViewColumnSortMode.Programmatic
                        .ReadOnly = True
                        .Resizable = DataGridViewTriState.True
                    End With
                    ' column_placed always equals the current column count here, so the insert
                    ' appends.
                    roster_Grid.Columns.Insert(column_placed, new_column)
                    ' Text_Alignment 0, 1 and 2 give left, centre and right alignment for the
                    ' column's cells.
                    If Text_Alignment = 0 Then
                        roster_Grid.Columns(column_placed).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End If

                    If Text_Alignment = 1 Then
                        roster_Grid.Columns(column_placed).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If

                    If Text_Alignment = 2 Then
                        roster_Grid.Columns(column_placed).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If

                    column_placed = column_placed + 1
                    ListBuild(Duty_list, UCase(duty_name), duty_placed)
                    duty_max = run_table
                    duty_column_total = duty_column_total + 1
                    run_table = run_table + 1
                Else
                    duty_id(run_table, 0) = ViewSV("duty_id", run_column)
                    duty_id(run_table, 1) = ViewSV("roster_project_id", run_column)
                    duty_position(run_table) = ListItemD(Duty_list, store_duty_position)
                    duty_max = run_table
                    run_table = run_table + 1
                End If

            Next
            roster_Grid.TopLeftHeaderCell.Value = "Date \ Duty"
            roster_Grid.TopLeftHeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Bold)
            ' Both arrays are sized ColumnCount + 1 by 401 rows. Rows past index 400 have no
            ' slots.
            ReDim grid_memory_back(roster_Grid.ColumnCount, 400, 1)
            ReDim grid_memory_people(roster_Grid.ColumnCount, 400)

        Catch ex As Exception
            ProcId = ""
            err("Roster View Make Table", ex, ProcId, 0)

        End Try
    End Sub
    Public Sub add_data()
        Dim count_alt As Integer
        Dim count_alt_max As Integer
        Dim run_count As Integer
        Dim stop_date As String
        Dim store_period As Integer
        Dim look_for_grid_date As Integer
        Dim variance As String
        Dim start_memory_date As String
        Dim finish_memory As String
        Dim actual_start As String
        Dim actual_finish As String
        Dim row_setting As Integer
        Dim existing_date As String
        Dim look_for_duty As Integer
        Dim find_max_col As Integer
        Dim loop_teams As Integer
        Dim row_id As Integer
        Dim store_member_position As Integer
        Dim Shade_won As Integer
        Dim existing_project_id As Integer
        Dim run_dates As Integer
        Dim add_row As Integer
        Dim duty_member_position As Integer
        Dim Sel_cell_col As String
        Dim sel_cell_row As String
        Dim ProcId As String
        Try

            Bar.Visible = True
            ToolStripLabel1.Text = "Progress"
            ToolStrip1.Refresh()
            CursorBusy()
            count_alt = 0
            stop_date = ""
            existing_date = ""
            ' Both date texts pass through Fix_actual_Dates before they go into the SQL date
            ' literals.
            actual_start = ListDesc(start_date, -1)

            actual_finish = ListDesc(to_date, -1)
            Fix_actual_Dates(actual_start, actual_finish)
            start_memory_date = actual_start
            finish_memory = actual_finish

            ' Bounds are written as #...# literals, giving " AND ([Date1] >=#start# AND [Date1] <=
            ' #finish#)" appended after the project filter.
            variance = " AND ([Date1] >=#" & start_memory_date & "# AND [Date1] <= #" & finish_memory & "#)"
            count_alt_max = 0
            For num_teams = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(num_teams) = True Then
                    count_alt_max = count_alt_max + 1
                End If
            Next
            ' One result row per date occurrence per checked project inside the range.
            OpenSV("SELECT * FROM [qry_roster_view_date_load] WHERE " & project_id & variance & ";")
            row_setting = 0
            look_for_grid_date = MaxRowSV
            ' The bar's maximum is the last result index; row_setting counts from 1, so the value
            ' is only set while it stays within that maximum.
            Bar.Maximum = look_for_grid_date
            If MaxRowSV > -1 Then
                ' Seeding with the first row's date keeps count_alt at 0 for the first date. Each
                ' later change of date flips it, so date groups alternate white, grey, white, and
                ' rows sharing a date share a shade.
                existing_date = ViewSV("date1", 0)
            End If
            find_max_col = roster_Grid.Columns.Count
            ' In full mode one grid row is added per result row, so result indexes and grid row
            ' indexes match in this array.
            ReDim grid_people_find(look_for_grid_date, find_max_col, 2)
            For look_for_grid_date = 0 To MaxRowSV
                row_setting = row_setting + 1
                If row_setting <= Bar.Maximum Then
                    Bar.Value = row_setting
                End If
                ' Full mode adds one grid row per result row and fills every duty cell with "" so
                ' later text is appended to an empty string.
                If individual_record = 0 Then
                    add_row = roster_Grid.Rows.Add()
                    For look_for_duty = 0 To duty_column_total
                        roster_Grid.Rows(add_row).Cells(look_for_duty).Value = ""
                    Next

                    row_id = roster_Grid.RowCount - 1
                    variance = ViewSV("date1", look_for_grid_date)

                    If existing_date <> variance Then
                        existing_date = variance
                        If count_alt = 1 Then
                            count_alt = 0
                        Else
                            count_alt = 1
                        End If
                    End If

                End If
                run_count = 0
                store_period = ViewSV("date_id", look_for_grid_date)
                existing_project_id = ViewSV("roster_project_id", look_for_grid_date)
                ' Shade_won decides whether this result row gets a header. Full mode always writes
                ' one; individual mode only once a shown person has added the row.
                If individual_record = 0 Then
                    Shade_won = -1
                Else
                    Shade_won = 0
                End If

                If individual_record = 0 And Alternate_shading = -1 Then
                    If count_alt = 1 Then

                        roster_Grid.Rows(row_id).DefaultCellStyle.BackColor = Color.LightGray
                    End If
                End If

                ' Only duty entries belonging to this row's project are filled. Cells of columns
                ' whose duties come from other projects keep 0 ids, which double-click reports as
                ' a missing duty.
                For run_project = 0 To duty_max
                    If duty_id(run_project, 1) = existing_project_id Then
                        duty_member_position = duty_position(run_project)
                        If individual_record = 0 Then
                            grid_people_find(row_id, duty_member_position, 0) = store_period
                            grid_people_find(row_id, duty_member_position, 1) = duty_id(run_project, 0)
                            grid_people_find(row_id, duty_member_position, 2) = existing_project_id
                        End If

                        'here we attach the roster comment.
                        If individual_record = 0 Then

                            ' Comments are placed before people, so they appear first in the cell.
                            OpenSV2("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & store_period & " AND [duty_id] = " & duty_id(run_project, 0) & ";")
                            For run_comment = 0 To MaxRowSV2
                                stop_date = ViewSV2("comment", run_comment)
                                place_text_in_cell(stop_date, row_id, duty_member_position)
                            Next
                        End If


                        ' Team collection starts afresh for each cell.
                        team_store = New Integer(10) {}
                        memory_row_height = 0
                        'Add roster people!!!
                        If individual_record = -1 Then
                            ' Individual mode also filters by the chosen person, so other people's
                            ' rows never come back.
                            OpenSV2("SELECT * FROM [qry_roster_display_people] WHERE [roster_project_id]=" & existing_project_id & " AND [duty_id]= " & duty_id(run_project, 0) & " AND [Date_id]= " & store_period & " AND [Person_id]= " & person_view_id & ";")
                        Else

                            OpenSV2("SELECT * FROM [qry_roster_display_people] WHERE [roster_project_id]=" & existing_project_id & " AND [duty_id]= " & duty_id(run_project, 0) & " AND [Date_id]= " & store_period & ";")

                        End If
                        For run_team = 0 To MaxRowSV2
                            found_person_id = ViewSV2("person_id", run_team)
                            ' With filters on, a person is kept only if Master_Table column 3
                            ' holds the same id; otherwise the GoTo skips to the end of this
                            ' person's loop step.
                            If Roster_Filter_active = -1 Then
                                store_member_position = 0

                                For check_filter = 0 To Master_Table.Rows.Count - 1
                                    If Val(Master_Table.Rows(check_filter).Item(3)) = found_person_id Then
                                        store_member_position = -1
                                        Exit For
                                    End If
                                Next
                                If store_member_position = 0 Then ' The person was not found within the list there for we do not add them to this roster view, as we are not interested in seeing them.
                                    GoTo bottom_person_not_found
                                End If

                            End If


                            ' Only rows below 300 get shading and person tokens. Each id is
                            ' wrapped as "B<id>B" so a search for person 12 ("B12B") finds
                            ' "B5BB12B" but not "B112B".
                            If row_id < 300 Then
                                grid_memory_back(duty_member_position, row_id, 0) = count_alt
                                grid_memory_people(duty_member_position, row_id) = grid_memory_people(duty_member_position, row_id) & "B" & found_person_id & "B"
                            End If

                            ' Individual mode adds a grid row only when the first shown person
                            ' turns up for this result row; run_count = -1 stops a second add for
                            ' the same result row. The ids are then stored at the new row.
                            If individual_record = -1 Then
                                If run_count = 0 Then
                                    roster_Grid.Rows.Add()
                                    If existing_date <> ViewSV("date1", look_for_grid_date) Then
                                        existing_date = ViewSV("date1", look_for_grid_date)
                                        If count_alt = 1 Then
                                            count_alt = 0
                                        Else
                                            count_alt = 1
                                        End If
                                    End If

                                    If Alternate_shading = -1 Then
                                        If count_alt = 1 Then

                                            roster_Grid.Rows(row_id).DefaultCellStyle.BackColor = Color.LightGray
                                        End If
                                    End If

                                    row_id = roster_Grid.RowCount - 1
                                    run_count = -1
                                End If
                                grid_people_find(row_id, duty_member_position, 0) = store_period
                                grid_people_find(row_id, duty_member_position, 1) = duty_id(run_project, 0)
                                grid_people_find(row_id, duty_member_position, 2) = existing_project_id
                            End If
                            ' Marks that this row now has content and needs its date and project
                            ' header.
                            Shade_won = -1

                            add_people_to_roster(run_team, row_id, duty_member_position)

bottom_person_not_found:
110:
                        Next
                        ' When any team id was gathered, attach_teams adds the team names once,
                        ' after all the people.
                        For loop_teams = 0 To memory_row_height
                            If team_store(loop_teams) > 0 Then
                                attach_teams(row_id, duty_member_position)
                                Exit For
                            End If
                        Next

                    End If
                Next

                If Shade_won = -1 Then
                    Header_date = ViewSV("date1", look_for_grid_date)

                    ' format_date 1 uses the short date helper, 2 gives day, short month name and
                    ' four-digit year, and 3 the same with the full month name.
                    Select Case format_date
                        Case 1
                            stop_date = Date_Short_Time(Header_date)
                        Case 2
                            Dim myCustomFormat As String = "d-MMM-yyyy"
                            stop_date = Header_date.ToString(myCustomFormat)
                        Case 3
                            Dim myCustomFormat As String = "d-MMMM-yyyy"
                            stop_date = Header_date.ToString(myCustomFormat)
                    End Select


                    ' The two calls make a two-line header, date then project name, joined by
                    ' Carriage_R. Double-click splits the header at its first vbCr to get the date
                    ' back.
                    place_Row_Header_in_cell(stop_date, row_id, 0)
                    existing_project_id = ViewSV("roster_project_id", look_for_grid_date)
                    For run_dates = 0 To UBound(project_name)
                        If project_position(run_dates) = existing_project_id Then
                            stop_date = project_name(run_dates)
                            Exit For
                        End If
                    Next
                    place_Row_Header_in_cell(stop_date, row_id, 0)

                End If

            Next
            ' Widens the row header column to fit the two-line headers.
            roster_Grid.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            Try
                ' Fills the Find list and shows the first cell's address as the current cell.
                ' Errors here are ignored so the progress controls below are still reset.
                If roster_Grid.RowCount > 0 Then
                    build_find_list()
                    Current_Cell.Enabled = True
                    Label5.Enabled = True
                    Sel_cell_col = roster_Grid.Columns(0).HeaderCell.Value
                    sel_cell_row = roster_Grid.Rows(0).HeaderCell.Value
                    sel_cell_row = sel_cell_row.Replace(vbLf, "")
                    sel_cell_row = sel_cell_row.Replace(vbCr, " \ ")
                    Current_Cell.Text = sel_cell_row & " \ " & Sel_cell_col
                End If

            Catch ex As Exception

            End Try

            Bar.Value = 0
            Bar.Visible = False
            ToolStripLabel1.Text = ""
            CursorFree()

        Catch ex As Exception
            ProcId = ""
            err("Roster View Add Data", ex, ProcId, 0)
        End Try
    End Sub
    Public Sub build_find_list()
        Dim ProcId As String
        Try
            Dim run_people As Integer
            Dim found_people_id As Integer
            Dim filter_check As Integer
            Dim look_people As Integer
            Dim stop_person As String
            Dim project_var As String
            Dim actual_start_date As String
            Dim actual_finish_date As String
            Dim actual_variance_date As String
            Dim start_memory_date As String
            Dim finish_memory As String

            ' Names are not listed in individual mode, so Find and duplicates stay disabled there.
            If individual_record = -1 Then
                Exit Sub
            End If

            Label1.Enabled = True
            Find.Enabled = True
            btn_duplicates.Enabled = True
            Find.Items.Clear()

            ' Uses the checked items' current states. The call also sets pass2 to the count of
            ' checked projects.
            project_var = find_in_project_id()

            actual_start_date = ListDesc(start_date, -1)

            actual_finish_date = ListDesc(to_date, -1)

            Fix_actual_Dates(actual_start_date, actual_finish_date)
            start_memory_date = actual_start_date
            finish_memory = actual_finish_date

            actual_variance_date = " AND ([Date1] >=#" & start_memory_date & "# AND [Date1] <= #" & finish_memory & "#)"
            OpenSV("SELECT * FROM [qry_roster_bulk_people_find] WHERE " & project_var & actual_variance_date & ";")
            For look_people = 0 To MaxRowSV
                found_people_id = ViewSV("person_id", look_people)
                ' Same Master_Table check as add_data, but here at least one of the three format
                ' filter flags must also be on.
                If Roster_Filter_active = -1 AndAlso (Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1) Then
                    filter_check = 0
                    For run_people = 0 To Master_Table.Rows.Count - 1
                        If Val(Master_Table.Rows(run_people).Item(3)) = found_people_id Then
                            filter_check = -1
                            Exit For
                        End If

                    Next
                    If filter_check = 0 Then

                        GoTo bottom_of_people_search
                    End If

                End If

                ' Each person id is added once, in query order; the text is surname then given
                ' name.
                run_people = 0
                For run_person = 0 To Find.Items.Count - 1
                    If ComboItemD(Find, run_person) = found_people_id Then
                        run_people = -1
                        Exit For
                    End If
                Next
                If run_people = 0 Then
                    stop_person = Roster_Surname(look_people) & " " & given_name("QRY_1", look_people, Dtset_S_V)
                    ComboBuild(Find, stop_person, found_people_id)
                End If

bottom_of_people_search:
110:
            Next
            ' The find and duplicate controls are enabled only when at least one person was
            ' listed.
            If Find.Items.Count = 0 Then
                Label1.Enabled = False
                Find.Enabled = False
                btn_duplicates.Enabled = False
            Else
                Label1.Enabled = True
                Find.Enabled = True
                btn_duplicates.Enabled = True

            End If
        Catch ex As Exception
            ProcId = ""
            err("Roster View Build Find", ex, ProcId, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Appends tx as a new line under any existing header text. If Row is past the last row, a new
    ''' row is added holding tx alone. Col is not used. The title font is applied on every call.
    ''' </summary>
    Public Sub place_Row_Header_in_cell(ByVal tx As String, ByVal Row As Integer, ByVal Col As Integer)
        Dim existing_text As String
        Dim add_row As Integer
        Dim ProcId As String
        Try
            If Row < roster_Grid.RowCount Then
                existing_text = roster_Grid.Rows(Row).HeaderCell.Value
                If Len(existing_text) > 0 Then
                    roster_Grid.Rows(Row).HeaderCell.Value = existing_text & Carriage_R & tx
                Else
                    roster_Grid.Rows(Row).HeaderCell.Value = tx
                End If
                If Bold_titles = -1 Then
                    roster_Grid.Rows(Row).HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Bold)
                Else
                    roster_Grid.Rows(Row).HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Regular)
                End If

            Else
                add_row = roster_Grid.Rows.Add()
                roster_Grid.Rows(add_row).HeaderCell.Value = tx
                If Bold_titles = -1 Then
                    roster_Grid.Rows(add_row).HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Bold)
                Else
                    roster_Grid.Rows(add_row).HeaderCell.Style.Font = New Font(Title_Name, Title_Size, FontStyle.Regular)
                End If
            End If

        Catch ex As Exception

            ProcId = ""
            err("Roster View Row Header in Cell", ex, ProcId, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Appends tx as a new line in the cell, so comments, people and teams stack in call order. A
    ''' Row past the grid adds a new row.
    ''' </summary>
    Public Sub place_text_in_cell(ByVal tx As String, ByVal Row As Integer, ByVal Col As Integer)
        Dim existing_text As String
        Dim add_row As Integer
        Dim ProcId As String
        Try
            If Row < roster_Grid.RowCount Then
                existing_text = roster_Grid.Rows(Row).Cells(Col).Value
                If Len(existing_text) > 0 Then
                    roster_Grid.Rows(Row).Cells(Col).Value = existing_text & Carriage_R & tx
                Else
                    roster_Grid.Rows(Row).Cells(Col).Value = tx
                End If
            Else
                add_row = roster_Grid.Rows.Add()
                roster_Grid.Rows(add_row).Cells(Col).Value = tx
            End If

        Catch ex As Exception

            ProcId = ""
            err("Roster View Place Text in Cell", ex, ProcId, 0)

        End Try
    End Sub

    ''' <summary>
    ''' team_done = -1 means the person was counted as a team member, so no name is written. Their
    ''' team name is added later by attach_teams.
    ''' </summary>
    Public Sub add_people_to_roster(ByVal yy As Integer, ByVal Row As Integer, ByVal Col As Integer)
        Dim place_person As String
        Dim team_done As Integer
        Dim ProcId As String

        Try

            place_person = ""
            ' yy is the row of the people result set being placed, as passed by the callers'
            ' loops.
            build_people(yy, place_person, team_done)

            If team_done = -1 Then
                Exit Sub
            End If
            place_text_in_cell(place_person, Row, Col)


        Catch ex As Exception
            ProcId = ""
            err("Roster View add people to roster", ex, ProcId, 0)
        End Try
    End Sub
    Public Sub build_people(ByVal yy As Integer, ByRef tx As String, ByRef team_done As Integer)
        Dim ProcId As String
        Try
            ' The name is built even when team_done was set, since only a return of -1 ends early;
            ' add_people_to_roster then drops it.
            If search_for_teams(yy, tx, team_done) = -1 Then
                Exit Sub
            End If
            Dim check_given_name As String
            Dim check_surname As String

            'Do the substitute
            check_given_name = cap_first(given_name("QRY_1", yy, Dtset_S_V2))
            check_surname = cap_first(Roster_Surname3(yy))

            ' With substitute checked, a non-empty display value replaces the formatted name, plus
            ' " + Family" when add_family is 1. It returns before the space replacement, so its
            ' spaces stay as typed.
            If substitute.Checked Then
                Dim existing_display As String
                existing_display = ViewSV2("display", yy)

                If Len(existing_display) > 0 Then
                    tx = existing_display
                    If ViewSV2("add_family", yy) = 1 Then
                        tx = tx & " + Family"
                    End If
                    Exit Sub
                End If
            End If

            ' For given name Anna and surname Smith: 1 gives "Anna Smith", 2 "A. Smith", 3 "Smith
            ' Anna", 4 "Smith", 5 "Anna S.". Any other Text_Format leaves tx empty.
            Select Case Text_Format
                Case 1
                    tx = check_given_name & " " & check_surname

                Case 2
                    tx = Left1(check_given_name, 1) & ". " & check_surname
                Case 3
                    tx = check_surname & " " & check_given_name
                Case 4
                    tx = check_surname
                Case 5
                    tx = check_given_name & " " & Left1(check_surname, 1) & "."
            End Select
            If ViewSV2("add_family", yy) = 1 Then
                tx = tx & " + Family"
            End If
            ' Spaces become non-breaking so a name is not split across lines when the grid sizes
            ' the cell.
            tx = tx.Replace(" ", NBSP)

        Catch ex As Exception
            ProcId = ""
            err("Roster View build people", ex, ProcId, 0)


        End Try
    End Sub
    Public Function search_for_teams(ByVal yy As Integer, ByRef tx As String, ByRef team_done As Integer) As Integer
        'here we add teams if we have them turned on for the team member.
        Dim team_memory As Integer
        Dim look_for_existing_team_id As Integer
        Dim done_team As Integer
        Dim ProcId As String
        Try

            ' Only when teams is checked: each of the person's five team columns with a positive
            ' id is looked up in team_store(0 to memory_row_height). A new id is appended and sets
            ' team_done; an id already stored sets done_team and GoTo moves on to the next column.
            If teams.Checked Then


                For count = 0 To 4
                    Select Case count
                        Case 0
                            team_memory = ViewSV2("team_memory1", yy)
                        Case 1
                            team_memory = ViewSV2("team_memory2", yy)
                        Case 2
                            team_memory = ViewSV2("team_memory3", yy)
                        Case 3
                            team_memory = ViewSV2("team_memory4", yy)
                        Case 4
                            team_memory = ViewSV2("team_memory5", yy)

                    End Select


                    If team_memory > 0 Then
                        For look_for_existing_team_id = 0 To memory_row_height
                            If team_store(look_for_existing_team_id) = team_memory Then
                                done_team = -1
                                GoTo bottom_make
                            End If
                        Next
                        ' Example: two people both in team 4. The first stores 4 at index 1 and
                        ' team_done becomes -1; the second finds 4 already stored. team_store has
                        ' indexes up to 10.
                        memory_row_height = memory_row_height + 1
                        team_store(memory_row_height) = team_memory
                        search_for_teams = -1
                        team_done = -1

                        team_active = -1 'Add this to see that teams are active

                    End If
bottom_make:
56:
                Next
                ' A return of -1 comes only from a match with an already stored team, or from an
                ' error. After a new team is added the function returns 0, but team_done is still
                ' -1, so the caller still writes no name.
                If done_team = -1 Then
                    team_done = -1
                    search_for_teams = -1
                    Exit Function
                End If


            End If

            search_for_teams = 0


        Catch ex As Exception

            ProcId = ""
            err("Roster View Search for Team", ex, ProcId, 0)
            search_for_teams = -1
        End Try



    End Function

    Public Sub attach_teams(ByVal Row As Integer, ByVal Col As Integer)
        Dim team_sql As String
        Dim team_count As Integer
        Dim team_name As String
        Dim ProcId As String

        Try
            ' Example: stored ids 4 and 9 give "[Team_id]=4 OR [Team_id]=9". Callers only call
            ' this when some entry is positive, so the condition is never empty.
            team_sql = ""
            team_count = 0
            For all_teams = 0 To memory_row_height
                If team_store(all_teams) > 0 Then
                    If team_count = 0 Then
                        team_sql = "[Team_id]=" & team_store(all_teams)
                        team_count = 1
                    Else
                        team_sql = team_sql & " OR [Team_id]=" & team_store(all_teams)
                    End If
                End If

            Next
            OpenSV3("SELECT * FROM [qry_roster_load_team] WHERE " & team_sql & ";")
            ' Each returned team name is appended as its own line under the people.
            For run_teams = 0 To MaxRowSV3
                team_name = ViewSV3("team", run_teams)
                place_text_in_cell(team_name, Row, Col)
            Next

        Catch ex As Exception

            ProcId = ""
            err("Roster View attach Teams", ex, ProcId, 0)

        End Try


    End Sub

    Private Sub ToolStripDropDownButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton_Load.Click

    End Sub

    Private Sub start_date_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles start_date.SelectedIndexChanged
        ' Remembers the chosen start date text so Project_ItemCheck can reselect it after
        ' rebuilding the list.
        If start_date.SelectedIndex > -1 Then
            Start_memory = ListDesc(start_date, -1)
        End If
    End Sub


    Private Sub to_date_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles to_date.SelectedIndexChanged
        ' Remembers the chosen finish date text for the same reselection.
        If to_date.SelectedIndex > -1 Then
            finish_memory = ListDesc(to_date, -1)
        End If


    End Sub

    Private Sub EditDutiesToolStripMenuItem_Load_indiviudal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDutiesToolStripMenuItem_Load_indiviudal.Click
        Dim ProcId As String
        Try
            roster_Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            roster_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            Roster_Cover.Visible = True
            build_label.Visible = True
            Bar.Visible = True
            Roster_Cover.Refresh()
            ' Format filters are not applied in individual mode.
            Roster_Filter_active = 0
            ' PassA carries the checked-project condition to the person picker; pass2 is also set
            ' to the count of checked projects.
            PassA = find_in_project_id()
            pass1 = -1
            Roster_View_Person.ShowDialog()
            ' pass1 = -1 means the picker was cancelled or closed by its title bar, as only OK sets
            ' it to 0. Otherwise pass2 now carries the chosen person id.
            If pass1 = -1 Then
                Roster_Cover.Visible = False
                build_label.Visible = False
                Bar.Visible = False
                Exit Sub
            End If
            ' pass2 now holds the chosen person id; the same build sequence as Load All then runs
            ' in individual mode.
            individual_record = -1
            person_view_id = pass2
            Roster_Run_Startup()
            make_table()
            add_data()

            ' Autosizing comes back on once the data is in, and the results are reported as in
            ' Load All.
            roster_Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            roster_Grid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Roster_Cover.Visible = False
            If roster_Grid.RowCount = 0 Then
                MsgBox("No information has been found to place in the grid", vbInformation, Pc)
                no_information = -1
            Else
                grid_active = -1
                Bar.Value = 0
                If teams.Checked Then
                    If team_active = 0 Then
                        MsgBox("The roster has now been built, Please note that you have chosen to view teams within the roster view, no teams have been found to include, a team is yet to be added to any duty within the roster. To edit a cell double click on it", vbInformation, Pc)
                    Else
                        MsgBox("The roster has now been built, to edit a cell double click on it", vbInformation, Pc)
                    End If
                Else
                    MsgBox("The roster has now been built, to edit a cell double click on it", vbInformation, Pc)

                End If
            End If

        Catch ex As Exception
            ProcId = ""
            err("Roster View Load Individual", ex, ProcId, 0)
        End Try
    End Sub

    Public Function find_in_project_id() As String
        Dim stop_project As String
        Dim max As Integer
        stop_project = ""
        max = 0
        ' Same condition as in Project_ItemCheck but from the current check states and without the
        ' leading space. Example: "([roster_project_id]=3 OR [roster_project_id]=7)". No checked
        ' items give "".
        For count = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(count) = True Then
                max = max + 1
                stop_project = stop_project & "[roster_project_id]=" & ListItemD(Project, count) & " OR "
            End If
        Next


        If Len(stop_project) > 0 Then
            stop_project = Left1(stop_project, Len(stop_project) - 4)
            stop_project = "(" & stop_project & ")"
        End If


        ' Side effect: pass2 receives the number of checked projects.
        pass2 = max
        Return stop_project
    End Function

    Private Sub Find_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Find.SelectedIndexChanged
        ' Errors are skipped line by line, so a failure in one highlight does not stop the rest.
        On Error Resume Next
        ' Returns when the duplicate search itself changed the selection (duplicate_found), or
        ' while a duplicates click is running (duplicates_active).
        If duplicate_found = -1 Then
            Exit Sub
        End If

        If duplicates_active = -1 Then
            Exit Sub
        End If

        If Find.Items.Count = -1 Then
            Exit Sub
        End If

        Dim search_for As String

        ' Picking a name during a duplicate walk ends the walk: the last duplicate row is
        ' recoloured and the button and label return to their start text.
        If btn_duplicates.Text = "Next>>" Then

            If duplicate_position > 0 Then

                For run_colour_back = 0 To roster_Grid.Columns.Count - 1
                    ' Comparing with True works because True converts to -1, the value the
                    ' highlight code stores. Slot 0 = 1 puts back grey, anything else white.
                    If grid_memory_back(run_colour_back, duplicate_row - 1, 1) = True Then
                        If grid_memory_back(run_colour_back, duplicate_row - 1, 0) = 1 Then
                            roster_Grid(run_colour_back, duplicate_row - 1).Style.BackColor = Color.LightGray
                        Else
                            roster_Grid(run_colour_back, duplicate_row - 1).Style.BackColor = Color.White
                        End If

                        grid_memory_back(run_colour_back, duplicate_row - 1, 1) = 0
                    End If
                Next

            End If
            btn_duplicates.Text = "Duplicates"
            Label1.Text = "Name to Highlight"
            duplicate_row = 0
            duplicate_position = 0
        Else
            ' Outside a duplicate walk, every earlier yellow cell is reset to its row shade before
            ' the new name is highlighted.
            For look_row = 0 To roster_Grid.Rows.Count - 1
                For look_col = 0 To roster_Grid.Columns.Count - 1
                    If grid_memory_back(look_col, look_row, 1) = True Then
                        If grid_memory_back(look_col, look_row, 0) = 1 Then
                            roster_Grid(look_col, look_row).Style.BackColor = Color.LightGray
                        Else
                            roster_Grid(look_col, look_row).Style.BackColor = Color.White
                        End If
                        grid_memory_back(look_col, look_row, 1) = 0
                    End If
                Next
            Next
            find_grid_active = 0
        End If

        ' Str puts a leading space before positive numbers, and Trim removes it, so the token
        ' matches the "B<id>B" form stored by add_data.
        search_for = "B" & Trim(Str(ComboItemD(Find, -1))) & "B"
        Dim find_position As Integer
        Dim store_row As Integer
        Dim store_col As Integer
        find_position = 0
        ' Every cell whose token string holds the person turns yellow and is flagged. The first
        ' match in row-major order becomes the current cell, and ClearSelection keeps the
        ' selection colour from hiding the yellow.
        For cycle_row = 0 To roster_Grid.Rows.Count - 1
            For cycle_col = 0 To roster_Grid.Columns.Count - 1
                If InStr(grid_memory_people(cycle_col, cycle_row), search_for) > 0 Then
                    If find_position = 0 Then
                        find_position = -1
                        store_row = cycle_row
                        store_col = cycle_col
                    End If

                    roster_Grid(cycle_col, cycle_row).Style.BackColor = Color.Yellow
                    grid_memory_back(cycle_col, cycle_row, 1) = -1

                End If
            Next
        Next
        If find_position = -1 Then
            roster_Grid.CurrentCell = roster_Grid(store_col, store_row)

            roster_Grid.ClearSelection()
            Current_Cell.Text = ""
        End If
        find_grid_active = -1


    End Sub

    Private Sub btn_duplicates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_duplicates.Click

        On Error Resume Next
        Dim search_for As String
        Dim colour_cell_position As Integer
        Dim ans As Integer
        Dim check_row As Integer
        Dim check_col As Integer

        ' The start text means a fresh search from the first person and first row; "Next>>"
        ' carries on from the stored position.
        If btn_duplicates.Text = "&Duplicates" Then
            duplicate_position = 0
            duplicate_row = 0
        End If

        ' Blocks Find_SelectedIndexChanged while this method clears and sets Find's selection.
        duplicates_active = -1


        ' Clears any name highlight left by the Find list before duplicates are painted.
        If find_grid_active = -1 Then
            For look_row = 0 To roster_Grid.Rows.Count - 1
                For look_col = 0 To roster_Grid.Columns.Count - 1
                    If grid_memory_back(look_col, look_row, 1) = True Then
                        If grid_memory_back(look_col, look_row, 0) = 1 Then
                            roster_Grid(look_col, look_row).Style.BackColor = Color.LightGray
                        Else
                            roster_Grid(look_col, look_row).Style.BackColor = Color.White
                        End If

                        grid_memory_back(look_col, look_row, 1) = 0
                    End If
                Next
            Next
        End If
        Find.SelectedIndex = -1
        ' Restores the colours of the row found by the previous click, which is duplicate_row - 1.
        If duplicate_position > 0 Then

            For run_colour_back = 0 To roster_Grid.Columns.Count - 1
                If grid_memory_back(run_colour_back, duplicate_row - 1, 1) = True Then
                    If grid_memory_back(run_colour_back, duplicate_row - 1, 0) = 1 Then
                        roster_Grid(run_colour_back, duplicate_row - 1).Style.BackColor = Color.LightGray

                    Else
                        roster_Grid(run_colour_back, duplicate_row - 1).Style.BackColor = Color.White
                    End If

                    grid_memory_back(run_colour_back, duplicate_row - 1, 1) = 0

                End If
            Next
        End If

        ' Once every listed person has been checked, the search wraps round to the first person.
        If duplicate_position > Find.Items.Count - 1 Then
            ans = MsgBox("The duplicate search has completed everybody, the search function is now going to restart the search again", vbInformation, Pc)
            duplicate_position = 0
        End If

        ' A duplicate is one person appearing in more than one cell of the same row, that is the
        ' same date and project. Example: person 12 in columns 0 and 3 of row 5 gives check_row 2,
        ' so both cells go yellow and the next click resumes at row 6 for the same person.
        For run_people = duplicate_position To Find.Items.Count - 1
            search_for = "B" & Trim(Str(ComboItemD(Find, run_people))) & "B"

            For look_row = duplicate_row To roster_Grid.Rows.Count - 1
                check_row = 0
                For look_col = 0 To roster_Grid.Columns.Count - 1
                    If InStr(grid_memory_people(look_col, look_row), search_for) > 0 Then

                        check_row = check_row + 1
                    End If
                Next

                If check_row > 1 Then
                    colour_cell_position = 0
                    For put_colour = 0 To roster_Grid.Columns.Count - 1
                        If InStr(grid_memory_people(put_colour, look_row), search_for) > 0 Then

                            If colour_cell_position = 0 Then
                                colour_cell_position = -1
                                check_col = put_colour
                            End If

                            roster_Grid(put_colour, look_row).Style.BackColor = Color.Yellow
                            grid_memory_back(put_colour, look_row, 1) = -1

                        End If
                    Next

                    duplicate_row = look_row
                    ' duplicate_found is raised around the selection change so Find's handler does
                    ' not treat it as a user choice and wipe the highlight.
                    duplicate_found = -1
                    Find.SelectedIndex = run_people
                    duplicate_found = 0

                    roster_Grid.CurrentCell = roster_Grid(check_col, look_row)

                    roster_Grid.ClearSelection()

                    btn_duplicates.Text = "Next>>"
                    Label1.Text = "Duplicate Found..."
                    duplicate_row = look_row + 1
                    duplicate_position = run_people
                    duplicates_active = 0
                    Exit Sub

                End If
            Next
            ' The next person's scan starts again from row 0.
            duplicate_row = 0
        Next
        ' Nothing more from the resume point onward: state and button text are reset for a fresh
        ' search.
        duplicate_position = 0
        duplicate_row = 0
        duplicates_active = 0
        btn_duplicates.Text = "&Duplicates"
        Label1.Text = "Name to Highlight"
        ans = MsgBox("No more duplicates found", vbInformation, Pc)
    End Sub

    Private Sub roster_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles roster_Grid.CellContentClick

    End Sub

    Private Sub roster_Grid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles roster_Grid.CellDoubleClick
        Dim ans As Integer
        Dim find_actual_id As Integer
        Dim found As Integer
        Dim run_row As Integer
        Dim run_col As Integer
        Dim run_team As Integer
        Dim period As String
        Dim ProcId As String

        Try

            If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
                Exit Sub
            End If

            ' Reset before the edit dialog opens. After the dialog, 0 means only the clicked cell
            ' is rebuilt and any other value means every cell in the row is rebuilt.
            roster_view_multi_build = 0


            If no_information = -1 Then
                Exit Sub
            End If

            If grid_active = -1 Then
                ' PassA gets the duty header. PassB gets the row header cut at its first vbCr,
                ' which leaves only the date line, then reformatted. A one-line header is passed
                ' whole.
                PassA = roster_Grid.Columns(e.ColumnIndex).HeaderCell.Value
                PassB = roster_Grid.Rows(e.RowIndex).HeaderCell.Value
                For find_actual_date = 1 To Len(PassB)
                    If Mid(PassB, find_actual_date, 1) = vbCr Then
                        PassB = Date_Short_Time(Left1(PassB, find_actual_date - 1))
                        Exit For
                    End If
                Next
                ' The cell's date_id, duty_id and project id go to the edit dialog. A 0 date_id
                ' means no duty of this row's project sits in this column.
                pass2 = grid_people_find(e.RowIndex, e.ColumnIndex, 0)
                pass3 = grid_people_find(e.RowIndex, e.ColumnIndex, 1)
                pass4 = grid_people_find(e.RowIndex, e.ColumnIndex, 2)

                If pass2 = 0 Then
                    If individual_record = -1 Then
                        ans = MsgBox("While in individual build mode you can only edit the cell which the person you are analysing exists", vbInformation, Pc)
                        Exit Sub
                    Else

                        ans = MsgBox("This duty does not exist within this roster event, unable to edit the cell", vbInformation, Pc)
                        Exit Sub
                    End If
                End If

                roster_date_id = pass2
                reset_roster_grid = 0
                roster_today = PassB
                roster_date_actual = PassB
                ' Cells of a project other than the one the form was opened for are checked for a
                ' network lock. found = -1 aborts, and find_actual_id remembers to unlock after
                ' the dialog.
                If current_opened_roster <> pass4 Then

                    check_network_locked(found, pass4)
                    If found = -1 Then
                        Exit Sub
                    End If
                    find_actual_id = -1
                End If
                Roster_View_Edit.ShowDialog()

                If find_actual_id = -1 Then
                    unlock_roster(pass4)
                End If

                ' The colour number of the cell's project goes to colour_choice; the last matching
                ' entry wins.
                For run_colour = 0 To UBound(find_colour)
                    If find_colour(run_colour, 0) = pass4 Then
                        colour_choice = find_colour(run_colour, 1)
                    End If
                Next

                ' The edit dialog sets reset_roster_grid to -1 when the cell needs redrawing.
                If reset_roster_grid = -1 Then


                    pass1 = -1

                    If roster_view_multi_build = 0 Then

                        ' The cell and its token string are rebuilt from the database so
                        ' highlights and the duplicate search see the new people. The filters
                        ' match add_data, and row_id is not limited to 300 here.
                        roster_Grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        run_row = e.RowIndex
                        run_col = e.ColumnIndex
                        team_store = New Integer(10) {}
                        memory_row_height = 0
                        Roster_id = current_opened_roster

                        If individual_record = 0 Then

                            OpenSV("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & pass2 & " AND [duty_id] = " & pass3 & ";")
                            For run_comment = 0 To MaxRowSV
                                period = ViewSV("comment", run_comment)
                                place_text_in_cell(period, run_row, run_col)
                            Next
                        End If

                        grid_memory_people(run_col, run_row) = ""

                        OpenSV2("SELECT * FROM [qry_roster_display_people] WHERE [roster_project_id]=" & pass4 & " AND [duty_id]= " & pass3 & " AND [Date_id]= " & pass2 & ";")

                        For run_team = 0 To MaxRowSV2
                            found_person_id = ViewSV2("person_id", run_team)
                            ' As add_data places them: in individual mode only the chosen person, and with
                            ' filters on only people in Master_Table.
                            If individual_record = -1 AndAlso found_person_id <> person_view_id Then Continue For
                            If Roster_Filter_active = -1 AndAlso Master_Table.Select("[Person_id] = " & found_person_id).Length = 0 Then Continue For
                            grid_memory_people(run_col, run_row) = grid_memory_people(run_col, run_row) & "B" & Trim(Str(found_person_id)) & "B"
                            add_people_to_roster(run_team, run_row, run_col)

                        Next
                        For test = 0 To memory_row_height
                            If team_store(test) > 0 Then
                                attach_teams(run_row, run_col)
                                Exit For
                            End If


                        Next

                    Else
                        ' Every column of the row is rebuilt from its own stored date and duty
                        ' ids. pass4, the clicked cell's project, is used for all of them; in full
                        ' mode every cell of a row belongs to the row's project.
                        For set_col = 0 To roster_Grid.Columns.Count - 1
                            pass2 = grid_people_find(e.RowIndex, set_col, 0)
                            pass3 = grid_people_find(e.RowIndex, set_col, 1)
                            roster_Grid.Rows(e.RowIndex).Cells(set_col).Value = ""

                            run_row = e.RowIndex
                            run_col = e.ColumnIndex
                            team_store = New Integer(10) {}
                            memory_row_height = 0
                            Roster_id = current_opened_roster

                            If individual_record = 0 Then

                                OpenSV("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & pass2 & " AND [duty_id] = " & pass3 & ";")
                                For run_comment = 0 To MaxRowSV
                                    period = ViewSV("comment", run_comment)
                                    place_text_in_cell(period, run_row, set_col)
                                Next
                            End If

                            grid_memory_people(set_col, run_row) = ""

                            OpenSV2("SELECT * FROM [qry_roster_display_people] WHERE [roster_project_id]=" & pass4 & " AND [duty_id]= " & pass3 & " AND [Date_id]= " & pass2 & ";")

                            For run_team = 0 To MaxRowSV2
                                found_person_id = ViewSV2("person_id", run_team)
                                If individual_record = -1 AndAlso found_person_id <> person_view_id Then Continue For
                                If Roster_Filter_active = -1 AndAlso Master_Table.Select("[Person_id] = " & found_person_id).Length = 0 Then Continue For
                                grid_memory_people(set_col, run_row) = grid_memory_people(set_col, run_row) & "B" & Trim(Str(found_person_id)) & "B"
                                add_people_to_roster(run_team, run_row, set_col)

                            Next
                            For test = 0 To memory_row_height
                                If team_store(test) > 0 Then
                                    attach_teams(run_row, set_col)
                                    Exit For
                                End If


                            Next
                        Next

                    End If

                End If
            Else
                ans = MsgBox("Please press the Load button in the Toolbar to load a roster first before attempting to edit a cell", vbInformation, Pc)
            End If

        Catch ex As Exception
            ProcId = ""
            err("Roster View Cell Double click", ex, ProcId, 0)
        End Try
    End Sub

    Private Sub substitute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles substitute.CheckedChanged
        Dim actual_state As Integer
        ' Writes only after Shown, so the restore during Load does not rewrite the file. The file
        ' is replaced with -1 or 0, the format Load reads back, and write errors are ignored.
        If loaded <> 0 Then
            Try
                If File.Exists(Local_Path & "local_settings\Roster_View_2.dat") Then
                    File.Delete(Local_Path & "local_settings\Roster_View_2.dat")
                End If

                If substitute.Checked = True Then
                    actual_state = -1
                Else
                    actual_state = 0
                End If

                Dim file_no As New StreamWriter(Local_Path & "local_settings\Roster_View_2.dat")
                file_no.WriteLine(actual_state)
                file_no.Close()
                file_no.Dispose()
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub teams_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles teams.CheckedChanged
        Dim actual_state As Integer
        ' Same persistence as the substitute box, for the teams setting file.
        If loaded <> 0 Then
            Try
                If File.Exists(Local_Path & "local_settings\Roster_View_3.dat") Then
                    File.Delete(Local_Path & "local_settings\Roster_View_3.dat")
                End If

                If teams.Checked = True Then
                    actual_state = -1
                Else
                    actual_state = 0
                End If

                Dim file_no As New StreamWriter(Local_Path & "local_settings\Roster_View_3.dat")
                file_no.WriteLine(actual_state)
                file_no.Close()
                file_no.Dispose()
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        ' After the filter dialog, the button icon shows whether any of the three filter flags is
        ' on.
        Format_Filters.ShowDialog()
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' The dialog can ask for an immediate rebuild. The flag is cleared before Load All runs,
        ' so the request is handled only once.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripMenuItem_Load_All_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Roster_Cover_Paint(sender As Object, e As PaintEventArgs) Handles Roster_Cover.Paint

    End Sub

End Class
