''' <summary>
''' Builds a roster grid of duty columns and one row per dated roster record, fills cells with
''' people, team names and comments, then closes the form. On Shown, settings are read into globals,
''' Roster_Run_Startup indexes the projects, make_table creates duty columns and fills duty_id and
''' duty_position, and add_data fills one row per date record. Each person passes through
''' build_people and search_for_teams, and all text enters cells via place_text_in_cell, which
''' shares Name_count, team_store and memory_row_height with them. Person tokens kept in
''' grid_memory_people let Button2 build a trimmed personal copy, and Reverse_Roster_Grids swaps
''' rows and columns last.
''' </summary>
Public Class Pre_Flight_Create_Roster

#Region "configure dynamic tables"
    Dim Date_Memory As String
    ''' <summary>
    ''' Upper-cased names of the selected duties, filled by load_in_First_Duties; make_table only
    ''' adds query rows whose name matches one of these.
    ''' </summary>
    Dim done_duties() As String
    ''' <summary>
    ''' UBound of Roster_Duty_Selected, so loops over done_duties run from 0 to this value
    ''' inclusive.
    ''' </summary>
    Dim done_duties_total As Integer
    ''' <summary>
    ''' Index of the last duty column created, starting at -1 in make_table; add_data clears cells 0
    ''' through this value on each new row.
    ''' </summary>
    Dim duty_column_total As Integer
    Dim start_date_memory As String
    Dim duplicate_found As Integer
    Dim duplicate_position As Integer
    Dim find_grid_active As Integer
    Dim duplicate_row As Integer
    Dim start_pos As Integer
    Dim finish_date_memory As String
    Dim finish_pos As Integer
    Dim person_view_id As Integer
    Dim loading_date As Integer
    Dim dont_change As Integer
    Dim loading As Integer
    Dim found_person_id As Integer
    Dim font_bold As Integer
    Dim individual_record As Integer
    Dim no_information As Integer
    ''' <summary>
    ''' Starts with no elements (UBound -1), so the project lookup in add_data runs no iterations
    ''' until Roster_Run_Startup fills it.
    ''' </summary>
    Dim project_name(-1) As String
    Dim project_position() As Integer
    ''' <summary>
    ''' Row n maps one duty record to the grid: (n, 0) is its duty id and (n, 1) its roster project
    ''' id; entries 0 to 400 exist, and entries past duty_max are ignored.
    ''' </summary>
    Dim duty_id(400, 1) As Integer
    ''' <summary>
    ''' Per project: (k, 0) holds the project id and (k, 1) a colour index cycling 0 to 6.
    ''' </summary>
    Dim find_colour(,) As Integer
    Dim colour_choice As Integer
    Dim colour_number(6) As Integer
    ''' <summary>
    ''' Logical column of duty_id entry n, as stored in Duty_list; several entries share one column
    ''' when their duty names match.
    ''' </summary>
    Dim duty_position(400) As Integer
    Dim project_id As String
    ''' <summary>
    ''' Index of the last filled duty_id entry; add_data loops z from 0 to this value.
    ''' </summary>
    Dim duty_max As Integer
    Dim row_height As Integer
    Dim row_max_height() As Integer
    ''' <summary>
    ''' Team ids already placed in the current cell, from index 1 up to memory_row_height; index 0
    ''' stays 0 because search_for_teams increments before storing.
    ''' </summary>
    Dim team_store(10) As Integer
    ''' <summary>
    ''' Last used index of team_store; add_data resets it to 0 before each duty cell.
    ''' </summary>
    Dim memory_row_height As Integer

#End Region

#Region "Setup Variables"
    Dim max_row As Integer
    Dim max_col As Integer
    Dim grid_active As Integer
    Dim team_active As Integer
    Dim pref_cell_sizing As Integer
    Dim pref_cell_text As Integer
    Dim pref_cell_font As Integer
    Dim pref_cell_position As Integer
    Dim pref_cell_shade As Integer
    Dim pref_cell_bold As Integer
    Dim pref_date_format As Integer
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
    ''' Used as the replacement for spaces in headers and names.
    ''' </summary>
    Dim NBSP As Char
    Dim Title_Name As String
    Dim Title_Size As Integer
    Dim duplicates_active As Integer
    Dim current_opened_roster As Integer
    Dim first_time_in As Integer
    Dim loaded As Integer
    ''' <summary>
    ''' Names allowed on one line of a cell before place_text_in_cell starts a new line; 1 or less
    ''' means one entry per line.
    ''' </summary>
    Dim Number_per_line As Integer
    ''' <summary>
    ''' Entries already on the current line of each column's cell in the current row; add_data
    ''' reallocates it, clearing it, for every date record.
    ''' </summary>
    Dim Name_count() As Integer
    Dim wide_line_between_dates As Integer
    Dim shade_dates As Integer
#End Region

    Public Sub New()
        ' The scaling calls bracket InitializeComponent, so one runs before the designer builds
        ' the controls and the other after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Create_Roster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stores this instance in Access_Form_Roster_Grid, which is declared outside this class.
        Access_Form_Roster_Grid = Me

        If Email_Roster_Active = 0 Then
            NBSP = ChrW(160)
        Else
            NBSP = ChrW(32)
        End If

        ' This later assignment wins, so NBSP is a plain space after Load whatever
        ' Email_Roster_Active holds, and every Replace(" ", NBSP) in this class leaves text as it
        ' was.
        NBSP = ChrW(32)

    End Sub

    Private Sub Pre_Flight_Create_Roster_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Dim yep As Boolean
        Dim Start_date As String
        Dim finish_date As String
        Dim Function_name As String
        Dim Load_order As String

        Try
            ' Refresh and DoEvents paint the form before the long database work below keeps the UI
            ' thread busy.
            Refresh()
            Application.DoEvents()

            Roster_No_Records = 0
            individual_record = 0

            Roster_Shade_Dates_Now = 0
            ' These settings must be in the globals before Roster_Run_Startup, which copies
            ' Roster_Name_Format and Roster_Date_Format into Text_Format and format_date.
            Number_per_line = Roster_Number_Names_Per_Line()
            Roster_Wide_Line_Dates = Roster_Wide_Line_Between_Dates()
            roster_shade_dates = Roster_Shade_Between_Dates()
            Roster_Cell_Sizing = Roster_Cell_Sizing_setup()
            Roster_Page_Size = Roster_Page_Size_setup()
            Roster_Name_Format = Roster_Name_Format_setup()
            Roster_Date_Format = Roster_Date_Format_setup()

            Roster_Run_Startup()

            ' make_table must run before add_data, which reads duty_id, duty_position, duty_max
            ' and duty_column_total.
            make_table()       'read all the names of the headers and build the grid

            '======================================================================================
            Try
                ' Contact details are added only when the contact setup form has Enabled_Contact
                ' ticked; -1 is the True value that build_people later compares against. Any error
                ' here is swallowed, so the roster still builds without contact data.
                If Pre_Flight_Roster_Contact_Setup.Enabled_Contact.Checked = True Then
                    Roster_Add_Details = -1
                Else
                    Roster_Add_Details = 0
                End If

                If Roster_Add_Details = -1 Then 'add contact phone
                    Table_Switch = New Integer(50) {}
                    Table_Switch(0) = -1
                    Table_Switch(2) = -1
                    '  =======================================================================================
                    Setup_Report_Data_Tables()
                    '  =======================================================================================
                End If
            Catch ex As Exception

            End Try
            '======================================================================================

            add_data()         'add names to grid

            'if no data exists then pop-up message informing user that there is no data
            If roster_Grid.RowCount = 0 Then
                ' Reached when add_data added no rows, including when it failed early and err
                ' reported the failure.
                MsgBox("No Records have been found to place on the Roster", MsgBoxStyle.Information, PC)
                no_information = -1
                Roster_No_Records = -1
            End If
            grid_active = -1
            bar.Value = 0

            ' Cleared only after add_data, so the Master_Table filter inside add_data used
            ' whatever value the global held on entry.
            Roster_Filter_active = 0

            Roster_Load_Title_Details()
            Roster_Load_Grid_Details()

            Setup_Roster_Test_Objects()
            Roster_Load_Shading_Colours()

            If Roster_Design_Duty_Top = True Then
                ' The transpose runs after the grid is filled, so it moves the finished cell
                ' values and headers.
                Reverse_Roster_Grids()
            End If

            ' The form closes itself once the grid is built; everything above runs inside this
            ' Shown handler.
            Me.Close()
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Load All Data", ex, Function_name, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Transposes roster_Grid: old row headers become column headers, old column headers become row
    ''' headers, and cell (row r, column c) moves to (row c, column r). For example, 4 date rows by
    ''' 3 duty columns become 3 rows by 4 columns, and the old cell at row 1, column 2 ends up at
    ''' row 2, column 1.
    ''' </summary>
    Sub Reverse_Roster_Grids()
        ' reverse the grid
        Dim Duty_Amount As Integer
        Dim Date_Amount As Integer

        Dim Grid(,) As String
        Dim Rows(-1) As String
        Dim Columns(-1) As String

        ' Despite their names, Date_Amount is the last column index and Duty_Amount the last row
        ' index of the grid as it stands now.
        Date_Amount = roster_Grid.Columns.Count - 1
        Duty_Amount = roster_Grid.Rows.Count - 1

        ' Headers and values are copied out first because clearing the grid below discards them;
        ' Grid is indexed (column, row).
        ReDim Grid(roster_Grid.Columns.Count - 1, roster_Grid.Rows.Count - 1)
        ReDim Rows(roster_Grid.Rows.Count - 1)
        ReDim Columns(roster_Grid.Columns.Count - 1)

        For k = 0 To roster_Grid.Columns.Count - 1
            Columns(k) = roster_Grid.Columns(k).HeaderText
        Next

        For k = 0 To roster_Grid.Rows.Count - 1
            Rows(k) = roster_Grid.Rows(k).HeaderCell.Value
        Next

        For x = 0 To roster_Grid.Rows.Count - 1
            For y = 0 To roster_Grid.Columns.Count - 1
                Grid(y, x) = roster_Grid.Rows(x).Cells(y).Value
            Next
        Next
        roster_Grid.Rows.Clear()
        roster_Grid.Columns.Clear()

        ' One new column per old row, titled with that row's header.
        For k = 0 To Duty_Amount
            roster_Grid.Columns.Add("Column" + CStr(k), Rows(k))
        Next

        ' One new row per old column, its header taken from the old column header.
        For k = 0 To Date_Amount
            Dim index As Integer = roster_Grid.Rows.Add()
            roster_Grid.Rows(index).HeaderCell.Value = Columns(k)
        Next

        ' Grid(p, q) holds old column p, old row q, which is exactly new row p, new column q.
        For p = 0 To Date_Amount
            For q = 0 To Duty_Amount
                roster_Grid.Rows(p).Cells(q).Value = Grid(p, q)
            Next
        Next

        ' Replaces the "Date \ Duty" label set by make_table to match the swapped axes.
        roster_Grid.TopLeftHeaderCell.Value = "Event \ Date"

    End Sub

    Sub Setup_Roster_Test_Objects()
        Dim font_italic As Integer
        'Load grid detail on screen to measure font sizes in order to reset the column widths
        Try
            Dim Thai_range As Boolean
            Dim style_run As FontStyle
            Dim work_space As String
            Dim length As Integer
            Dim utfChar As Char
            Dim utfString As String

            ' Style flags are OR-ed onto Regular, so any mix of bold, italic and underline can be
            ' combined.
            style_run = New System.Drawing.FontStyle
            style_run = FontStyle.Regular
            If Roster_Title_Bold = True Then
                style_run = style_run Or FontStyle.Bold
            End If
            If font_italic = True Then
                style_run = style_run Or FontStyle.Italic
            End If
            If Roster_Title_underline = True Then
                style_run = style_run Or FontStyle.Underline
            End If

            length = Roster_Title_Font_size
            length = Len(Roster_Title_Font)

            Thai_range = False

            ' An invalid size such as 0 makes the Font constructor throw, and the Catch then gives
            ' Title_Test Arial 8.
            Title_Test.Font = New Font(Roster_Title_Font, Roster_Title_Font_size, style_run)

        Catch ex As Exception
            Title_Test.Font = New Font("Arial", 8)
        End Try

        Try
            Dim style_run As FontStyle

            style_run = New System.Drawing.FontStyle
            style_run = FontStyle.Regular
            If Roster_Grid_Bold = True Then
                style_run = style_run Or FontStyle.Bold
            End If
            If Roster_Grid_Italic = True Then
                style_run = style_run Or FontStyle.Italic
            End If
            If Roster_Grid_underline = True Then
                style_run = style_run Or FontStyle.Underline
            End If

            If Roster_Title_Font_size = 0 Then
                Font_Size = 8
            End If
            If Len(Roster_Grid_Font) = 0 Then
                Font_Name = "Arial"
            End If

            ' Grid_Test gets the grid font; the same fallback to Arial 8 applies when construction
            ' fails, for example with a size of 0.
            Grid_Test.Font = New Font(Roster_Grid_Font, Roster_Grid_Font_size, style_run)

        Catch ex As Exception
            Grid_Test.Font = New Font("Arial", 8)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the per-run state and builds the project lookup tables from the Roster_Project_Report
    ''' list; it must run before make_table and add_data, which rely on duty_id being cleared and on
    ''' project_name.
    ''' </summary>
    Sub Roster_Run_Startup()
        Dim f As Integer
        Dim col_position As Integer
        Dim Function_name As String
        Try
            duplicate_row = 0
            duplicate_position = 0
            colour_choice = 0
            no_information = 0

            ' Reallocating clears every duty_id entry from any earlier run.
            ReDim duty_id(400, 1)

            Title_Name = "Arial"
            Title_Size = 14

            Font_Name = "Arial"
            Font_Size = 8

            Bold_titles = 0
            Text_Alignment = 0
            ' Copies the formats read in the Shown handler; build_people chooses its name layout
            ' from Text_Format.
            Text_Format = Roster_Name_Format
            format_date = Roster_Date_Format
            Alternate_shading = 0

            ' With no projects listed the arrays below are not resized, so project_name keeps its
            ' earlier contents.
            f = Roster_Project_Report.Items.Count
            If f > 0 Then
                ' Arrays get f + 1 slots (0 to f) while only 0 to f - 1 are filled, so the last
                ' slot stays empty.
                ReDim find_colour(f, 1)
                ReDim project_name(f)
                ReDim project_position(f)
                Dim j As Integer
                Dim k As Integer

                j = 0
                k = 0
                For i As Integer = 0 To Roster_Project_Report.Items.Count - 1
                    Dim jan As String

                    jan = ListDesc(Roster_Project_Report, i)
                    project_name(k) = jan.Replace(" ", NBSP)
                    ' The item's stored number is what add_data compares with each record's
                    ' roster_project_id to find the project name.
                    project_position(k) = ListItemD(Roster_Project_Report, i)
                    find_colour(k, 0) = ListItemD(Roster_Project_Report, i)
                    ' j cycles 0 to 6, giving seven colour indexes; with nine projects the indexes
                    ' are 0, 1, 2, 3, 4, 5, 6, 0, 1.
                    find_colour(k, 1) = j
                    k += 1
                    j += 1
                    If j > 6 Then
                        j = 0
                    End If
                Next i
            End If
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Load Startup for Data Run", ex, Function_name, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a column for each user-selected duty, in selection order, before make_table adds the
    ''' rest; all four ByRef counters advance so make_table carries on from where this left off.
    ''' Each duty's name is upper-cased into done_duties, its ids go to duty_id(f), and Duty_list
    ''' gets the name with its logical column.
    ''' </summary>
    Sub load_in_First_Duties(ByRef f As Integer, ByRef col_position As Integer, ByRef pos As Integer, ByRef duty_column_total As Integer)

        ' done_duties gets one slot per selected id; dx starts at 0, so when a selected id finds
        ' no row the later slots stay Nothing.
        done_duties_total = UBound(Roster_Duty_Selected)
        ReDim done_duties(done_duties_total)
        Dim dx As Integer
        For kk As Integer = 0 To UBound(Roster_Duty_Selected)
            ' A selected id with no matching row adds nothing and leaves f, pos and col_position
            ' unchanged.
            Dim Row = LRow("duty_id=" & Roster_Duty_Selected(kk))
            If Row.length > 0 Then
                Dim cx As String = Vrow(Row(0)("master_duty"))
                ' With Roster_Split_Duty the % marks in the name become line breaks in the header;
                ' otherwise Duty_Fix cleans the name as make_table does for the other duties.
                If Roster_Split_Duty = True Then
                    cx = cx.Replace("%", Carriage_R)
                Else
                    cx = Duty_Fix(cx)
                End If
                done_duties(dx) = UCase(cx)
                dx += 1
                col_position = col_position + 1
                duty_id(f, 0) = Vrow(Row(0)("duty_id"))
                duty_id(f, 1) = Vrow(Row(0)("roster_project_id"))
                duty_position(f) = col_position
                roster_Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                Dim ColumnT As New DataGridViewTextBoxColumn
                ColumnT.HeaderText = cx.Replace(" ", NBSP)
                ColumnT.Name = "column" + CStr(pos)
                ColumnT.ReadOnly = True
                ' pos is the physical column index; col_position is the logical number stored with
                ' the name in Duty_list and in duty_position.
                roster_Grid.Columns.Insert(pos, ColumnT)
                pos = pos + 1
                ListBuild(Duty_list, UCase(cx), col_position)
                duty_column_total = duty_column_total + 1
                duty_max = f
                f = f + 1
            End If

        Next kk

    End Sub
    ''' <summary>
    ''' Builds the duty columns for the output projects: selected duties first, then any further
    ''' duty record whose name matches a selected duty. Each accepted record gets a duty_id entry; a
    ''' name not yet in Duty_list gets a new column, otherwise the record shares the existing
    ''' column. For example, if duty 7 named SETUP is selected and duty 12 in another project is
    ''' also named Setup, duty 12 gets its own entry but the SETUP column's position, so both
    ''' projects' people land there.
    ''' </summary>
    Sub make_table()
        Dim duty_count As Integer
        Dim list_position As Integer
        Dim col_position As Integer
        Dim col As Integer
        Dim Duty As String
        Dim Duty_number As Integer
        Dim linecol As Integer
        Dim duty_found As Integer
        Dim found_position As Integer
        Dim Function_name As String

        Try
            roster_Grid.Rows.Clear()
            roster_Grid.Columns.Clear()
            Duty_list.Items.Clear()

            ' All duties of the output projects; Roster_Output_Project supplies the WHERE
            ' condition text.
            OpenSV("SELECT * FROM [qry_roster_display_duty] WHERE " & Roster_Output_Project & ";")

            duty_count = 0 'this is the recordset position and is also in duty_id(n,0)
            col_position = -1  'this is where the column is with the duty id set in duty_id(n,1)
            col = 0              'this is the actual column in the table - the table columns are dynamically set here
            ' -1 means no duty column yet; each new column adds 1, so it ends as the last column
            ' index.
            duty_column_total = -1
            load_in_First_Duties(duty_count, col_position, col, duty_column_total)
            For y = 0 To MaxRowSV
                Duty = Duty_Fix(ViewSV("master_duty", y))
                Duty_number = ViewSV("duty_id", y)
                ' Duties that were selected were already added by load_in_First_Duties, so they
                ' are skipped.
                For i As Integer = 0 To done_duties_total
                    If Roster_Duty_Selected(i) = Duty_number Then
                        GoTo skip_duty
                    End If
                Next

                ' found_position becomes -1 only when this record's upper-cased name equals
                ' Duty_Fix2 of a selected duty name; records with other names are not added to the
                ' roster at all.
                found_position = 0
                For j As Integer = 0 To done_duties_total
                    If Duty_Fix2(done_duties(j)) = UCase(Duty) Then
                        found_position = -1
                        Exit For
                    End If
                Next j

                If found_position <> 0 Then
                    duty_found = 0

                    ' Finds the existing column for this name; list_position is the Duty_list
                    ' index, and its stored number is the logical column.
                    For i As Integer = 0 To Duty_list.Items.Count - 1
                        If UCase(Duty) = Duty_Fix2(ListDesc(Duty_list, i)) Then   'first look for the column in the list and match it with the duty_position
                            list_position = i
                            duty_found = -1
                            Exit For
                        End If
                    Next i

                    ' A new name gets a new read-only column inserted at col and registered in
                    ' Duty_list.
                    If duty_found = 0 Then
                        col_position = col_position + 1
                        duty_id(duty_count, 0) = Duty_number
                        duty_id(duty_count, 1) = ViewSV("roster_project_id", y)
                        duty_position(duty_count) = col_position

                        Dim ColumnT As New DataGridViewTextBoxColumn
                        ColumnT.HeaderText = Duty.Replace(" ", NBSP)
                        ColumnT.Name = "column" + CStr(col)
                        ColumnT.ReadOnly = True
                        ColumnT.Resizable = DataGridViewTriState.NotSet
                        roster_Grid.Columns.Insert(col, ColumnT)
                        col = col + 1

                        ListBuild(Duty_list, UCase(Duty), col_position)
                        duty_column_total = duty_column_total + 1
                        duty_max = duty_count
                        duty_count = duty_count + 1
                    Else

                        ' A repeated name reuses the column already in Duty_list, so this duty_id
                        ' entry points at that column's position.
                        duty_id(duty_count, 0) = Duty_number
                        duty_id(duty_count, 1) = ViewSV("roster_project_id", y)
                        duty_position(duty_count) = ListItemD(Duty_list, list_position)
                        duty_max = duty_count
                        duty_count = duty_count + 1
                    End If
                End If
skip_duty:
120:
            Next

            roster_Grid.TopLeftHeaderCell.Value = "Date \ Duty"

            ' grid_memory_people is sized (column, row) normally and (row, column) when duties go
            ' on top, matching the index order add_data uses for each layout; both allow rows 0 to
            ' 400.
            If Roster_Design_Duty_Top = False Then
                ReDim grid_memory_people(roster_Grid.ColumnCount, 400)
            Else
                ReDim grid_memory_people(400, roster_Grid.ColumnCount)
            End If
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Make Table", ex, Function_name, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Fills one grid row per record of the date query within the roster period. For each record it
    ''' visits every duty_id entry of that record's project, placing comments first and then each
    ''' scheduled person, and adds team names after the people. It then builds the row header from
    ''' the date, formatted per Roster_Date_Format, and the project name. Name_count is reset per
    ''' record so the per-line name limit applies to each row separately.
    ''' </summary>
    Sub add_data()
        Dim Function_name As String
        Dim Row_description As String
        Dim Col_description As String
        Dim place_column As Integer

        Dim Date_Description As String
        Dim old_date As Integer
        Dim Date_cell As Date
        Dim first_date_id As Integer
        Dim end_date As Date
        Dim Date_id As Integer
        Dim start_pos As Integer
        Dim finish_pos As Integer
        Dim Row As Integer
        Dim col As Integer
        Dim col_title As Integer
        Dim y As Integer
        Dim end_multi As Integer
        Dim loop_date As Integer
        Dim start_pos_memory As Integer
        Dim finish_pos_memory As Integer
        Dim track_pos As Integer
        Dim actual_amount As Integer
        Dim actual_start_pos As Integer
        Dim memory_col As Integer
        Dim find_pos As Integer
        Dim Display As String
        Dim people_start_memory As String
        Dim people_finish_memory As String
        Dim master_details As String
        Dim master_id_position As Integer
        Dim done_match As Integer
        Dim created_date As Decimal
        Dim current_time As Decimal
        Dim duty_pos As Integer
        Dim worker As Integer
        Dim label_id As Integer
        Dim Matched_record As Integer
        Dim Match_found As Integer
        Dim person_idx As Integer
        Dim date_counter As Integer
        Dim matched As Integer
        Dim period_count As Integer
        Dim found_person As Integer
        Dim Given_Name_memory As String
        Dim Surname_Memory As String
        Dim Surname_Id As Integer
        Dim value1 As Integer
        Dim value2 As Integer
        Dim person_value As Integer
        Dim row_project_id As Integer
        Dim alpha_sort As List(Of String)
        Dim alpha_memory As List(Of String)
        Dim workers() As String
        Dim found_worker As Integer
        Dim date_pos As Integer
        Dim duplicate As Integer
        Dim actual_duty_pos As Integer
        Dim loop_max__date_array As Integer
        Dim Description As String

        Try
            bar.Visible = True
            CursorBusy()
            Dim Start_date As String
            Dim finish_date As String
            Dim roster_project_id As Integer
            Dim display_start_date As Boolean

            Description = ""
            Start_date = Roster_Start_Date
            finish_date = Roster_Finish_Date
            ' Fix_actual_Dates receives both strings, and the values it leaves are used in the
            ' date filter below.
            Fix_actual_Dates(Start_date, finish_date)

            Dim new_date_time_start As String
            Dim new_date_time_end As String
            Dim linked_filter As String
            new_date_time_start = Start_date
            new_date_time_end = finish_date
            ' The # delimiters form date literals in the query text; both ends of the range are
            ' inclusive.
            linked_filter = " AND ([Date1] >=#" & new_date_time_start & "# AND [Date1] <= #" & new_date_time_end & "#)"

            OpenSV("SELECT * FROM [qry_roster_view_date_load] WHERE " & Roster_Output_Project & linked_filter & ";")

            loop_date = 0
            loop_max__date_array = MaxRowSV
            ' MaxRowSV is -1 when no records came back, so the maximum is clamped to 0.
            bar.Maximum = Math.Max(loop_max__date_array, 0)
            If MaxRowSV > -1 Then
                Date_Description = ViewSV("date1", 0)
            End If

            col_title = roster_Grid.Columns.Count

            ' Comparison binds tighter than Or, so this reads Roster_Wide_Line_Dates Or
            ' (roster_shade_dates = True); Roster_Date_Change then gets one flag per date record,
            ' indexed by row.
            If Roster_Wide_Line_Dates Or roster_shade_dates = True Then
                ReDim Roster_Date_Change(MaxRowSV)
            End If

            For p = 0 To MaxRowSV

                ' Reallocating clears all counters, giving each date row fresh per-line name
                ' counts.
                ReDim Name_count(duty_max)

                loop_date = loop_date + 1
                If loop_date <= bar.Maximum Then
                    bar.Value = loop_date
                End If
                If individual_record = 0 Then

                    ' individual_record is set to 0 in the Shown handler, so each record gets a
                    ' new row with its duty cells set to empty strings; Row is that new row's
                    ' index.
                    Dim index As Integer = roster_Grid.Rows.Add()
                    For k As Integer = 0 To duty_column_total
                        roster_Grid.Rows(index).Cells(k).Value = ""
                    Next k
                    Row = roster_Grid.RowCount - 1
                    Date_Description = ViewSV("date1", p)
                End If

                Date_id = ViewSV("date_id", p)
                roster_project_id = ViewSV("roster_project_id", p)
                duty_pos = -1
                ' Only duty_id entries whose project matches this record's project are filled;
                ' cells for other projects stay empty in this row.
                For z = 0 To duty_max

                    If duty_id(z, 1) = roster_project_id Then
                        actual_duty_pos = duty_position(z)

                        ' Comments for this date and duty go into the cell before any names, and
                        ' stored Chr(160) characters become line breaks.
                        OpenSV2("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & Date_id & " AND [duty_id] = " & duty_id(z, 0) & ";")
                        For k = 0 To MaxRowSV2
                            Description = ViewSV2("comment", k)
                            Description = Description.Replace(Chr(160), Carriage_R)
                            place_text_in_cell(Description, Row, actual_duty_pos)
                        Next

                        'this is the bit which adds the duty and the data
                        team_store = New Integer(10) {}
                        ' team_store and memory_row_height are reset per cell, so the
                        ' duplicate-team check only applies within one cell.
                        memory_row_height = 0

                        ' Selects the people booked for this project, duty and date.
                        OpenSV2("SELECT * FROM [qry_roster_display_people] WHERE [roster_project_id]=" & roster_project_id & " AND [duty_id]= " & duty_id(z, 0) & " AND [Date_id]= " & Date_id & ";")

                        For k = 0 To MaxRowSV2
                            found_person_id = ViewSV2("person_id", k)
                            If Roster_Personal_Individual_Format = False Then
                                Surname_Id = ViewSV2("surname_id", k)
                            End If
                            'match people against the roster_filters
                            If Roster_Filter_active = -1 Then
                                ' With the filter on, only people whose id appears in column 3 of
                                ' a Master_Table row are placed.
                                matched = 0
                                For n = 0 To Master_Table.Rows.Count - 1
                                    If Val(Master_Table.Rows(n)(3)) = found_person_id Then
                                        matched = -1
                                        Exit For
                                    End If
                                Next
                                If matched = 0 Then
                                    GoTo skip_person
                                End If
                            End If

                            ' Each person's token is appended as B<id>B (the surname id when the
                            ' layout is not individual), so ids 5 and 12 give B5BB12B and a search
                            ' for B1B matches neither. Only rows below 300 are recorded.
                            If Row < 300 Then             ' the people on each cell are kept in an array to find names quickly
                                If Roster_Design_Duty_Top = False Then
                                    If Roster_Personal_Individual_Format = True Then
                                        grid_memory_people(actual_duty_pos, Row) = grid_memory_people(actual_duty_pos, Row) + "B" & found_person_id & "B"
                                    Else
                                        grid_memory_people(actual_duty_pos, Row) = grid_memory_people(actual_duty_pos, Row) + "B" & Surname_Id & "B"
                                    End If
                                Else
                                    If Roster_Personal_Individual_Format = True Then
                                        grid_memory_people(Row, actual_duty_pos) = grid_memory_people(Row, actual_duty_pos) + "B" & found_person_id & "B"
                                    Else
                                        grid_memory_people(Row, actual_duty_pos) = grid_memory_people(Row, actual_duty_pos) + "B" & Surname_Id & "B"
                                    End If
                                End If
                            End If

                            duty_pos = -1

                            ' Team members are not placed here; their teams are listed after all
                            ' people of the cell are processed.
                            add_people_to_roster(k, Row, actual_duty_pos)

skip_person:
110:
                        Next k
                        ' attach_teams runs if any team was stored for this cell; one call lists
                        ' all of them.
                        For x = 0 To memory_row_height
                            If team_store(x) > 0 Then
                                attach_teams(Row, actual_duty_pos)
                                Exit For
                            End If
                        Next x
                    End If
                Next
                'build the date heading

                If duty_pos = -1 Then
                    ' duty_pos is only ever set to -1 in this method, so this heading block runs
                    ' for every date record.
                    Header_date = ViewSV("date1", p)

                    ' Flags the row where the date differs from the previous record's date;
                    ' records dated A, A, B flag only the third row, and the first record only
                    ' seeds Date_Memory.
                    If Roster_Wide_Line_Dates Or roster_shade_dates = True Then
                        If date_counter = 0 Then
                            date_counter = -1
                            Date_Memory = Header_date
                        Else
                            If Date_Memory <> Header_date Then
                                Date_Memory = Header_date
                                Roster_Date_Change(Row) = True
                            End If
                        End If
                    End If

                    ' Any other format value leaves Description holding its previous text, which
                    ' is then placed in the header.
                    Select Case Roster_Date_Format
                        Case 1
                            Description = Date_Short_Time(Header_date)      'short form
                        Case 2
                            Dim Format = "d-MMM-yyyy"
                            Description = Header_date.ToString(Format)
                        Case 3
                            Dim Format = "d-MMMM-yyyy"
                            Description = Header_date.ToString(Format)
                    End Select
                    place_Row_Header_in_cell(Description, Row, 0)

                    ' When projects are shown, the record's project name is added under the date;
                    ' place_Row_Header_in_cell joins them with a line break.
                    If Roster_Disable_Project = 0 Then
                        row_project_id = ViewSV("roster_project_id", p)

                        For x = 0 To UBound(project_name)
                            If project_position(x) = row_project_id Then
                                Description = project_name(x)
                                Exit For
                            End If
                        Next
                        place_Row_Header_in_cell(Description, Row, 0)
                    End If

                End If
            Next p

            bar.Value = 0
            CursorFree()

        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Add Data", ex, Function_name, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the display text for person row yy and appends it to the cell, unless the person was
    ''' handled as part of a team.
    ''' </summary>
    Sub add_people_to_roster(yy As Integer, Row As Integer, Col As Integer)

        Dim Function_name As String
        Dim tx As String
        Dim team_done As Integer
        Try
            tx = ""
            build_people(yy, tx, team_done)
            If team_done = -1 Then
                Exit Sub
            End If

            place_text_in_cell(tx, Row, Col)

        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View add people to roster", ex, Function_name, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Picks one phone number for a person and writes it to Roster_Detail, prefixed by a space or a
    ''' line break according to Position_Beside. A number is usable only if its hidden flag is False
    ''' or Hidden_Contact is ticked. Numbers are tried in the order of the checked Order items,
    ''' whose stored values 0 to 3 select person mobile, family mobile, family landline and business
    ''' phone; the first non-empty one wins.
    ''' </summary>
    Sub Get_Personal_Contact_Data(ByRef Roster_Detail As String, Person_id As Integer, Family_id As Integer)
        Dim Phone_Used As String
        Dim Function_name As String
        Try
            'Only Person data

            Dim Fout As Boolean
            Dim Order As Integer
            Dim Person_Mobile As String
            Dim Person_Business As String
            Dim Family_Mobile As String
            Dim Family_Landline As String
            Dim Selected_Phone As String
            Dim D_row As Object
            Phone_Used = ""
            Person_Mobile = ""
            Person_Business = ""
            Family_Mobile = ""
            Family_Landline = ""
            Selected_Phone = ""

            ' Table C is searched by person id and table D by family (surname) id. A person with
            ' no row in C makes D_row(0) throw, and the empty Catch leaves Roster_Detail
            ' unchanged.
            D_row = DtsetMV0.Tables("C").Select("person_id=" & "" & Person_id)
            If Vrow(D_row(0)("mobile_hidden")) = False Or Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked = True Then
                If Len(Vrow(D_row(0)("Mobile_phone"))) > 0 Then
                    Person_Mobile = Vrow(D_row(0)("Mobile_phone"))
                End If
            End If

            If (Vrow(D_row(0)("Bussiness_phone_hidden"))) = False Or Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked = True Then
                If Len(Vrow(D_row(0)("business_phone"))) > 0 Then
                    Person_Business = Vrow(D_row(0)("business_phone"))
                End If
            End If

            D_row = DtsetMV0.Tables("D").Select("surname_id=" & "" & Family_id)
            If D_row.length > 0 Then
                If Vrow(D_row(0)("Phone_hidden")) = False Or Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked = True Then
                    Family_Landline = Vrow(D_row(0)("Phone"))
                End If

                If Vrow(D_row(0)("Family_mobile_hidden")) = False Or Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked = True Then
                    Family_Mobile = Vrow(D_row(0)("family_mobile"))
                End If
            End If

            ' For example, with Family mobile checked above Person mobile and only a person mobile
            ' on record, the family case finds an empty string and the loop moves on to the person
            ' mobile.
            For Order = 0 To Pre_Flight_Roster_Contact_Setup.Order.Items.Count - 1
                If Pre_Flight_Roster_Contact_Setup.Order.GetItemChecked(Order) = True Then
                    Select Case CInt(ListItemD(Pre_Flight_Roster_Contact_Setup.Order, Order))
                        Case 0
                            If Len(Person_Mobile) > 0 Then
                                Selected_Phone = Person_Mobile
                                Exit For
                            End If
                        Case 1
                            If Len(Family_Mobile) > 0 Then
                                Selected_Phone = Family_Mobile
                                Exit For
                            End If
                        Case 2
                            If Len(Family_Landline) > 0 Then
                                Selected_Phone = Family_Landline
                                Exit For
                            End If
                        Case 3
                            If Len(Person_Business) > 0 Then
                                Selected_Phone = Person_Business
                                Exit For
                            End If
                    End Select
                End If
            Next

            If Len(Selected_Phone) > 0 Then
                If Pre_Flight_Roster_Contact_Setup.Position_Beside.Checked = True Then
                    Roster_Detail = " " + Selected_Phone
                Else
                    Roster_Detail = Carriage_R + Selected_Phone
                End If
            Else
                ' With no usable number Roster_Detail stays as passed in unless no_Contact asks
                ' for a (No Phone) marker.
                If Pre_Flight_Roster_Contact_Setup.no_Contact.Checked = True Then
                    If Pre_Flight_Roster_Contact_Setup.Position_Beside.Checked = True Then
                        Roster_Detail = " " + "(No Phone)"
                    Else
                        Roster_Detail = Carriage_R + "(No Phone)"
                    End If
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Produces the cell text for people row yy in tx. A person covered by a team leaves tx empty.
    ''' Otherwise the name is built from the given name and Roster_Surname3, optionally followed by
    ''' the contact detail and a + Family suffix, unless a substitute display text replaces it.
    ''' </summary>
    Sub build_people(ByVal yy As Integer, ByRef tx As String, ByRef team_done As Integer)

        Dim first_name As String
        Dim Roster_Detail As String
        Dim person_id As Integer
        Dim Surname_Id As Integer
        Dim Original_Tx As String
        Dim substitute_data As String
        Dim Function_name As String
        Try

            Roster_Detail = ""
            ' A -1 result means the person's team is already listed, so nothing is built.
            If search_for_teams(yy, tx, team_done) = -1 Then
                Exit Sub
            End If

            first_name = cap_first(DB_Common.Given_Name("QRY_1", yy, Dtset_S_V2))

            Try

                ' Roster_Add_Details holds -1 when contact details were enabled, which equals True
                ' here. Lookup errors are swallowed, leaving Roster_Detail empty.
                If Roster_Add_Details = True Then
                    person_id = Dtset_S_V2.Tables("QRY_1").Rows(yy).Item("person_id")
                    Surname_Id = Dtset_S_V2.Tables("QRY_1").Rows(yy).Item("surname_id")
                    Call Get_Personal_Contact_Data(Roster_Detail, person_id, Surname_Id)
                End If
            Catch ex As Exception

            End Try

            Original_Tx = cap_first(Roster_Surname3(yy)) + Roster_Detail

            ' A non-empty display value replaces the name entirely; the contact detail follows the
            ' family suffix here, and the method returns before spaces are replaced.
            If Roster_Substitute_text() = True Then
                substitute_data = DB_Family_View_Single2.ViewSV2("display", yy)
                If Len(substitute_data) > 0 Then
                    tx = substitute_data
                    If DB_Family_View_Single2.ViewSV2("add_family", yy) = 1 Then
                        tx += NBSP + "+" + NBSP + "Family" + Roster_Detail + NBSP + NBSP

                    Else
                        tx += Roster_Detail

                    End If
                    Exit Sub

                End If
            End If

            ' Original_Tx already carries the contact detail. Case 3 builds surname and given name
            ' and then adds the detail, and case 5 keeps only the surname initial, so the detail is
            ' dropped. For example, with given name "Given", case 2 gives "G. " followed by the
            ' surname. Any other Text_Format leaves tx empty.
            Select Case Text_Format
                Case 1
                    tx = first_name + " " + Original_Tx
                Case 2
                    tx = Left1(first_name, 1) + ". " + Original_Tx
                Case 3
                    tx = cap_first(Roster_Surname3(yy)) + " " + first_name + Roster_Detail
                Case 4
                    tx = Original_Tx
                Case 5
                    tx = first_name + " " & Left1(Original_Tx, 1) + "."
            End Select

            ' The family suffix is added after the name and any contact detail chosen above.
            If DB_Family_View_Single2.ViewSV2("add_family", yy) = 1 Then
                tx = tx + NBSP & "+" & NBSP & "Family"

            End If

            tx = tx.Replace(" ", NBSP)

        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View build people", ex, Function_name, 0)

        End Try
    End Sub
    ''' <summary>
    ''' When both team settings are on, checks the person's five team columns against team_store for
    ''' the current cell. A new positive team id is appended; a team already stored sets
    ''' team_matched. team_done becomes -1 whenever the person has any positive team id, so
    ''' add_people_to_roster never places that person individually. For example, with A in team 3
    ''' and then B in teams 3 and 5, A stores 3, and B matches 3, stores 5 and returns -1.
    ''' </summary>
    Function search_for_teams(yy As Integer, ByRef tx As String, ByRef team_done As Integer) As Integer
        Dim Function_name As String

        Dim team_matched As Integer
        Dim Team_id As Integer  ' This looks for teams on the person's record and if found the whole team is added to the roster once instead of the person.

        Try
            If Roster_Team_Active = True Then
                If Roster_Team_Active_Setup() = True Then
                    For v = 0 To 4
                        Select Case v
                            Case 0
                                Team_id = CInt(DB_Family_View_Single2.ViewSV2("team_memory1", yy))
                            Case 1
                                Team_id = CInt(DB_Family_View_Single2.ViewSV2("team_memory2", yy))
                            Case 2
                                Team_id = CInt(DB_Family_View_Single2.ViewSV2("team_memory3", yy))
                            Case 3
                                Team_id = CInt(DB_Family_View_Single2.ViewSV2("team_memory4", yy))
                            Case 4
                                Team_id = CInt(DB_Family_View_Single2.ViewSV2("team_memory5", yy))
                        End Select
                        If Team_id > 0 Then
                            ' The scan starts at index 0, which is always 0, and stops at
                            ' memory_row_height, the last stored team.
                            For i As Integer = 0 To memory_row_height
                                If team_store(i) = Team_id Then
                                    team_matched = -1
                                    GoTo Skip
                                End If
                            Next
                            ' team_store has 11 slots, so more than 10 distinct teams in one cell
                            ' overflow it and the Catch reports the error and returns -1.
                            memory_row_height = memory_row_height + 1
                            team_store(memory_row_height) = Team_id
                            search_for_teams = -1
                            team_done = -1
                            team_active = -1
                        End If
Skip:
56:
                    Next v

                    If team_matched = -1 Then
                        ' if the name is part of a team which is already on the roster then there is no entry for this person.
                        team_done = -1
                        search_for_teams = -1
                        Exit Function
                    End If

                End If
            End If
            ' Also reached after only new teams were stored, so their result is 0 here; team_done,
            ' already -1, is what stops the person being placed.
            search_for_teams = 0
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Search for Team", ex, Function_name, 0)
            search_for_teams = -1
        End Try

    End Function
    ''' <summary>
    ''' Lists every team stored for the current cell by querying them with one OR filter; for stored
    ''' ids 3 and 5 the filter is [Team_id]=3 OR [Team_id]=5. Each returned team text goes through
    ''' place_text_in_cell like a person's name. add_data calls this only when at least one stored
    ''' id is positive, so the filter is never empty.
    ''' </summary>
    Sub attach_teams(Row As Integer, Col As Integer)

        Dim stext As String
        Dim Function_name As String
        Dim member_no As Integer
        Dim tx As String
        Try

            stext = ""
            member_no = 0
            For x = 0 To memory_row_height
                If team_store(x) > 0 Then
                    If member_no = 0 Then
                        stext = "[Team_id]=" & team_store(x)
                        member_no = 1
                    Else
                        stext = stext + " OR [Team_id]=" & team_store(x)
                    End If

                End If
            Next x

            OpenSV3("SELECT * FROM [qry_roster_load_team] WHERE " & stext & ";")

            For k = 0 To MaxRowSV3
                tx = ViewSV3("team", k)
                place_text_in_cell(tx, Row, Col)
            Next

        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View attach Teams", ex, Function_name, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Appends tx to the cell at Row and Col, or to a new row when Row is past the end. With
    ''' Number_per_line above 1, entries are joined with a comma until a line holds that many, then
    ''' a line break starts the next line; otherwise each entry goes on its own line.
    ''' </summary>
    Sub place_text_in_cell(ByVal tx As String, Row As Integer, Col As Integer)
        Dim Function_name As String
        Dim pesent_value As String
        Try

            If Number_per_line > 1 Then
                If Row < roster_Grid.RowCount Then

                    pesent_value = roster_Grid.Rows(Row).Cells(Col).Value
                    If Len(pesent_value) > 0 Then
                        ' For example, with Number_per_line 3, adding A, B, C, D gives counts 1,
                        ' 2, 3, and D sees 3 > 2, so the cell reads A, B, C and then D on a new
                        ' line, with the count back at 1.
                        If Name_count(Col) > (Number_per_line - 1) Then
                            roster_Grid.Rows(Row).Cells(Col).Value = pesent_value + Carriage_R + tx
                            Name_count(Col) = 1
                        Else
                            roster_Grid.Rows(Row).Cells(Col).Value = pesent_value + ", " + tx
                            Name_count(Col) = Name_count(Col) + 1
                        End If
                    Else
                        roster_Grid.Rows(Row).Cells(Col).Value = tx
                        Name_count(Col) = 1
                    End If
                Else
                    ' Past the last row a new row is added; the text goes to that row's cell in
                    ' column Col.
                    Dim index As Integer = roster_Grid.Rows.Add()
                    roster_Grid.Rows(index).Cells(Col).Value = tx
                    Name_count(Col) = 1
                End If

            Else
                If Row < roster_Grid.RowCount Then

                    pesent_value = roster_Grid.Rows(Row).Cells(Col).Value
                    If Len(pesent_value) > 0 Then
                        roster_Grid.Rows(Row).Cells(Col).Value = pesent_value + Carriage_R + tx
                    Else
                        roster_Grid.Rows(Row).Cells(Col).Value = tx
                    End If
                Else
                    Dim index As Integer = roster_Grid.Rows.Add()
                    roster_Grid.Rows(index).Cells(Col).Value = tx
                End If

            End If
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Place Text in Cell", ex, Function_name, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same joining rule for the row header without a per-line limit: existing header text gets a
    ''' line break before the new text. Col is not used.
    ''' </summary>
    Sub place_Row_Header_in_cell(ByVal tx As String, Row As Integer, Col As Integer)
        Dim Function_name As String
        Dim pesent_value As String
        Try
            If Row < roster_Grid.RowCount Then
                pesent_value = roster_Grid.Rows(Row).HeaderCell.Value
                If Len(pesent_value) > 0 Then
                    roster_Grid.Rows(Row).HeaderCell.Value = pesent_value + Carriage_R + tx
                Else
                    roster_Grid.Rows(Row).HeaderCell.Value = tx
                End If
            Else
                Dim index As Integer = roster_Grid.Rows.Add()
                roster_Grid.Rows(index).HeaderCell.Value = tx
            End If
        Catch ex As Exception
            Function_name = ""
            Call err("Roster Report - Roster View Row Header in Cell", ex, Function_name, 0)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    ''' <summary>
    ''' Copies roster_Grid into Personal_Roster_Grid and, unless Roster_Personal_Show_All_Duties is
    ''' set, removes the columns whose cells never contain the token of the person id in
    ''' field_person. The search reads grid_memory_people as (column, row), the layout make_table
    ''' sets when duties are not on top.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim columns As Integer
        Dim found As Integer

        Dim Num As Integer
        Dim Nom As Integer
        Dim field_person As Integer
        Dim indx As Integer
        Dim indxb As Integer

        Personal_Roster_Grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Personal_Roster_Grid.Rows.Clear()
        Personal_Roster_Grid.Columns.Clear()
        field_person = 1
        columns = 0
        For x As Integer = 0 To roster_Grid.Columns.Count - 1
            Dim ColumnT As New DataGridViewTextBoxColumn
            ColumnT.HeaderText = roster_Grid.Columns(x).HeaderCell.Value
            ColumnT.Name = "column" + CStr(columns)
            ColumnT.ReadOnly = True
            ColumnT.Resizable = DataGridViewTriState.NotSet
            Personal_Roster_Grid.Columns.Insert(columns, ColumnT)
            columns = columns + 1
        Next
        For k As Integer = 0 To roster_Grid.Rows.Count - 1
            found = 0
            For j As Integer = 0 To roster_Grid.Columns.Count - 1
                If found = 0 Then
                    found = -1
                    ' Rows.Add with a value creates the row with that value in its first cell; the
                    ' other cells of the row are then set one by one.
                    Personal_Roster_Grid.Rows.Add(roster_Grid.Rows(k).Cells(j).Value)
                Else
                    Personal_Roster_Grid.Rows(k).Cells(j).Value = roster_Grid.Rows(k).Cells(j).Value
                End If
            Next
            Personal_Roster_Grid.Rows(k).HeaderCell.Value = roster_Grid.Rows(k).HeaderCell.Value

        Next

        If Roster_Personal_Show_All_Duties = 0 Then
            Dim unmatched(300) As Integer
            Dim unmatch As Integer
            Dim not_done As Integer
            Dim jk As Integer
            Dim reversed(Personal_Roster_Grid.Columns.Count - 1) As Integer

            unmatch = 0
            not_done = 0
            ' Row here runs over columns and cl over rows, matching the (column, row) order of
            ' grid_memory_people.
            For Row = 0 To Personal_Roster_Grid.Columns.Count - 1
                jk = 0
                For cl = 0 To Personal_Roster_Grid.Rows.Count - 1
                    ' field_person is 1, so this looks for the token B1B, which a cell of person
                    ' 11 (B11B) does not match.
                    If InStr(grid_memory_people(Row, cl), "B" + CStr(field_person) + "B") > 0 Then
                        jk = -1
                        If reversed(Row) = 0 Then
                            reversed(not_done) = Row
                            not_done = not_done + 1
                        End If
                    End If
                Next
                If jk = 0 Then
                    unmatched(unmatch) = Row
                    unmatch = unmatch + 1
                End If
            Next
            ' Removing a column shifts the later ones left, so each index is reduced by the count
            ' removed so far; unmatched columns 0, 2 and 4 remove index 2 and then index 3. Column
            ' 0 is never removed because of the > 0 test.
            For x As Integer = 0 To unmatch - 1
                Num = unmatched(0)
                If unmatched(x) > 0 Then
                    Personal_Roster_Grid.Columns.RemoveAt(unmatched(x) - Nom)
                    Nom = Nom + 1
                End If
            Next
        End If

    End Sub

    Private Sub bar_Click(sender As Object, e As EventArgs) Handles bar.Click

    End Sub
End Class
