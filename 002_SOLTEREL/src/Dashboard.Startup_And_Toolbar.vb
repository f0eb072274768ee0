' This partial class drives the dashboard form's startup, its analysis reload chain, its roll
' grids, the saving of its settings on close, its toolbar and help menus, and its grid focus and
' double-click handling. On the first Shown event, Process_data clears the result grids,
' optionally rebuilds Dash_Master_Table through a progress dialog, and then opens the analysing
' dialog. After that, the alert state or the saved default picks the first view. The Filters
' button reruns the whole chain through Load_Family_Record_Files. Values are handed to other forms
' through shared variables such as PassA, PassB, pass1 and pass3, and these must be set before the
' dialog that reads them is shown. Closing the form writes Dashboard.dat in a fixed line order.
Imports System.IO

Partial Public Class Dashboard
    Inherits Form

    ''' <summary>
    ''' Each of these public arrays has an upper bound of 200, so it holds 201 slots, indices 0
    ''' through 200.
    ''' </summary>
    Public Analysis_type(200) As Integer
    Public Analysis_description(200) As String
    Public Analysis_item(200) As Integer
    Dim Rostered_Date_Memory As Integer = -1
    Dim Rostered_Duty_Memory As Integer = -1
    ''' <summary>
    ''' Holds -1 once True is assigned to it in Load_Family_Record_Files. Clear_Format_Sort compares
    ''' it with True, which becomes -1 when compared with an Integer, so a value of 1 would not
    ''' trigger the disposal of Format_Sort.
    ''' </summary>
    Dim Format_Window_Activated As Integer
    Dim First_Time_Alerts As Integer

    ''' <summary>
    ''' Copies the checkbox state into Dashboard_Roster_surnames on every change, so the flag
    ''' matches the box after each toggle.
    ''' </summary>
    Private Sub individual_surnames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles individual_surnames.CheckedChanged
        If individual_surnames.Checked = True Then
            Dashboard_Roster_surnames = True
        Else
            Dashboard_Roster_surnames = False
        End If
    End Sub

    ''' <summary>
    ''' When this grid takes focus, the highlighted current row is cleared in the other four summary
    ''' grids, so that only one grid shows a selection; the Age_info and Church_Info focus handlers
    ''' do the same for their own set of grids. A grid that has rows but no current cell has
    ''' CurrentRow set to Nothing, which throws NullReferenceException; the empty Catch absorbs it,
    ''' and any grids not yet reached stay selected.
    ''' </summary>
    Private Sub dates_unknown_GotFocus(sender As Object, e As EventArgs) Handles dates_unknown.GotFocus
        Try

            If Age_info.Rows.Count > 0 Then
                If Age_info.CurrentRow.Index > -1 Then
                    Age_info.Rows(Age_info.CurrentRow.Index).Selected = False
                End If
            End If

            If Church_Info.Rows.Count > 0 Then
                If Church_Info.CurrentRow.Index > -1 Then
                    Church_Info.Rows(Church_Info.CurrentRow.Index).Selected = False
                End If
            End If

            If In_Condition.Rows.Count > 0 Then
                If In_Condition.CurrentRow.Index > -1 Then
                    In_Condition.Rows(In_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If Family_Condition.Rows.Count > 0 Then
                If Family_Condition.CurrentRow.Index > -1 Then
                    Family_Condition.Rows(Family_Condition.CurrentRow.Index).Selected = False
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Try
            ' The flag is True only while the modal Format_Filters dialog is open, because
            ' ShowDialog does not return until that dialog closes.
            Hide_Format_Filters_process = True
            Format_Filters.ShowDialog()
            Hide_Format_Filters_process = False

            ' The "no filter" icon is shown only when all three filter flags are 0. For example,
            ' Format_Filter_Active = 0 with Format_Filter_Tagging_Active = 1 gives the
            ' Filter_Active icon.
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                ToolStripButton_Filters.Image = My.Resources.Filter_None
            Else
                ToolStripButton_Filters.Image = My.Resources.Filter_Active
            End If

            ' Runs after every close of the filter dialog, whatever was chosen there, and
            ' recomputes every dashboard section under the current filters.
            Load_Family_Record_Files()

        Catch ex As Exception
            Dim strMsg As String
            strMsg = ""
            Call err("Dashboard Filters", ex, strMsg, False)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the four roll grids and sets the Arial 10 font on them and on attendance. It then
    ''' fills Roll_Project from the Qry_Roll_load_project query and restores the saved project
    ''' selection; if the query yields no projects, the combo is disabled instead.
    ''' </summary>
    Sub Setup_Roll()
        Try

            Roll_Day_Event.Columns(3).DefaultCellStyle.BackColor = Color.LightYellow
            Roll_Day_Event.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Roll_Day_Event.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Roll_Day_Event.EnableHeadersVisualStyles = False
            Roll_Day_Event.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            Roll_Day_Absent.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Roll_Day_Absent.EnableHeadersVisualStyles = False
            Roll_Day_Absent.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            Roll_Day_Other.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Roll_Day_Other.EnableHeadersVisualStyles = False
            Roll_Day_Other.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            Roll_Analysis.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
            Roll_Analysis.EnableHeadersVisualStyles = False
            Roll_Analysis.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Change_To_Arial_10_Font(Roll_Day_Event)
            Change_To_Arial_10_Font(Roll_Day_Absent)
            Change_To_Arial_10_Font(Roll_Day_Other)
            Change_To_Arial_10_Font(Roll_Analysis)
            Change_To_Arial_10_Font(attendance)

            Call OpenSV("Qry_Roll_load_project")
            ' Rows 0 through MaxRowSV inclusive are read, and each row adds one item built from
            ' its Roll_project text and its Roll_project_id.
            For i = 0 To MaxRowSV
                ComboBuild(Roll_Project, ViewSV("Roll_project", i), ViewSV("Roll_project_id", i))
            Next

            If Roll_Project.Items.Count > 0 Then

                ' loading_roll_dates is -1 only while SelectedIndex is being set, which is the
                ' step that raises the combo's SelectedIndexChanged event, and it returns to 0
                ' straight after.
                loading_roll_dates = -1
                ' A saved index beyond the list falls back to 0. For example, with 3 items and
                ' Save_Roll_project = 5, item 0 is chosen. A saved value of -1 leaves nothing
                ' selected, and anything lower throws ArgumentOutOfRangeException into the Catch.
                If Save_Roll_project <= Roll_Project.Items.Count - 1 Then
                    Roll_Project.SelectedIndex = Save_Roll_project
                Else
                    Roll_Project.SelectedIndex = 0
                End If
                loading_roll_dates = 0

            Else
                Roll_Project.Enabled = False
            End If

        Catch ex As Exception
            Dim strMsg As String
            strMsg = ""
            Call err("Dashboard Roll setup", ex, strMsg, False)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the result grids through Reset_Fields, rebuilds the master table unless
    ''' Ignore_loading_in_records is nonzero, and then hands start_date and Adult_age to the
    ''' Dashboard_Analysing_Records dialog through PassB and pass3. The default ignore of 0 also
    ''' clears the Family_Condition and In_Condition grids. A cancelled build or an empty table ends
    ''' the method early, so the analysing dialog is not opened.
    ''' </summary>
    Public Sub Process_data(Optional ByRef ignore As Integer = 0)
        Try
            Call Reset_Fields(ignore)
            If Ignore_loading_in_records = 0 Then

                Format_Progress_Run = 3
                ' The table's columns and state are wiped before the progress dialog opens, so the
                ' Rows.Count test afterwards sees only what that dialog built.
                Dash_Master_Table.Columns.Clear()
                Dash_Master_Table.Reset()

                Build_Master_Table_Progress.ShowDialog()
                ' An early exit leaves the grids blank, as Reset_Fields left them, and skips
                ' CursorBusy. Callers such as Load_Family_Record_Files are not told, because this
                ' is a Sub, so they carry on with their later steps.
                If cancel_operation = True Then
                    Exit Sub
                End If
                If Dash_Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found for Analysing", vbInformation + vbOKOnly, Pc)
                    Exit Sub
                End If
                Refresh()
            End If

            ' The & with a string literal converts start_date to its string form before it is
            ' stored in PassB.
            PassB = "" & start_date

            pass3 = Adult_age

            Call CursorBusy()
            Dashboard_Analysing_Records.ShowDialog(Me)

        Catch ex As Exception
            Dim strMsg As String
            strMsg = ""
            Call err("Dashboard Process Data", ex, strMsg, False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes blanks into the value cells of rows 0 to 16 of Church_Info and Age_info, rows 0 to 1
    ''' of dates_unknown, and, when ignore is 0, rows 0 to 3 of Family_Condition and rows 0 to 5 of
    ''' In_Condition. Each grid therefore needs at least that many rows. There is no Try here, so an
    ''' out-of-range row throws up into the caller's Catch. Refresh and DoEvents paint the blank
    ''' grids before the long work that follows.
    ''' </summary>
    Public Sub Reset_Fields(ignore As Integer)
        ' On Error Resume Next
        Dim x As Integer
        For x = 0 To 16
            Church_Info.Rows(x).Cells(1).Value = ""
            Church_Info.Rows(x).Cells(2).Value = ""

            Age_info.Rows(x).Cells(1).Value = ""
            Age_info.Rows(x).Cells(2).Value = ""

            If x < 2 Then
                dates_unknown.Rows(x).Cells(1).Value = ""
            End If

            If ignore = 0 Then
                If x < 4 Then
                    Family_Condition.Rows(x).Cells(1).Value = ""
                    Family_Condition.Rows(x).Cells(2).Value = ""
                End If
                If x < 6 Then
                    In_Condition.Rows(x).Cells(1).Value = ""
                    In_Condition.Rows(x).Cells(2).Value = ""
                End If
            End If
        Next
        Average_Child.Text = ""
        Average_Adult.Text = ""
        Average_Age.Text = ""
        Refresh()
        System.Windows.Forms.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' First brings the Format_Sort form's checkboxes into line with In_Surname1, then runs the
    ''' full analysis pipeline in a fixed order: master data, group, individual, family, the
    ''' specific roll date, roll attendance, the date range analysis, status, and finance.
    ''' </summary>
    Sub Load_Family_Record_Files()
        Try

            If In_Surname1.Checked = True Then
                ' The flag is set only in this checked branch, so Clear_Format_Sort disposes
                ' Format_Sort only if the surname option was on during at least one load.
                Format_Window_Activated = True
                Format_Sort_Active = True
                Format_Sort.Individual_Format.Checked = True
                Format_Sort.In_Use_In_surname.Checked = True
            Else
                Format_Sort_Active = False
                Format_Sort.Individual_Format.Checked = False
                Format_Sort.In_Use_In_surname.Checked = False

            End If

            ' Every later step runs even when Process_data has returned early because of a cancel
            ' or because no people were found.
            Call Process_data()
            Call CursorBusy()

            suppress_cursor = True

            Call Group_Analysis_Records()

            Call Process_Individual_group()
            Call Process_family_group()

            ' The roll project, date and result controls are passed in, so this call and
            ' Dash_Date_Analysis fill those grids and labels directly.
            Call Specific_Date_Analysis(Roll_Project, Roll_Date, Roll_Day_Event, Roll_Day_Absent, Roll_Day_Other, Day_Label)
            Call Get_Roll_attendance(roll_active)

            Call Dash_Date_Analysis(roll_active, Roll_Project, Roll_Date, lookback,
                                    Roll_Analysis, attendance, Average_Label, Roll_Analysis_from, Roll_Analysis_to)

            Call check_status()
            Call financial_analaysis()

            Call CursorFree()

        Catch ex As Exception
            Dim strMsg As String
            strMsg = ""
            Call err("Dashboard Load Family Files", ex, strMsg, False)
        End Try
    End Sub

    ''' <summary>
    ''' The full startup runs only while form_active is 0, and form_active is set nonzero at the
    ''' end, so any later Shown event only clears TopMost. When no alert is pending, the saved
    ''' default view is opened; when an alert is pending, its grid row is selected instead.
    ''' </summary>
    Private Sub Dashboard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim left_alone As Integer
        If form_active = 0 Then
            Call Process_data()
            save_change = 0

            ' The gauges open at startup only when the saved setting is exactly 1 and no alert is
            ' pending.
            If Save_Gauge_Dipslay_On_Startup = 1 And Dashboard_Alert_Active = 0 Then
                btn_Gauge1_Click(sender, Dummy)
            End If

            If Dashboard_Alert_Active = 0 Then
                ' Dashboard_Default is mapped to the menu handlers with 0 and 1 swapped: 0 opens
                ' Menu2, 1 opens Menu1, and 2 to 11 open Menu3 to Menu12. Any other value opens no
                ' view.
                Select Case Dashboard_Default
                    Case 0
                        Call Menu2_Click(sender, Dummy)
                    Case 1
                        Call Menu1_Click(sender, Dummy)
                    Case 2
                        Call Menu3_Click(sender, Dummy)
                    Case 3
                        Call Menu4_Click(sender, Dummy)
                    Case 4
                        Call Menu5_Click(sender, Dummy)
                    Case 5
                        Call Menu6_Click(sender, Dummy)
                    Case 6
                        Call Menu7_Click(sender, Dummy)
                    Case 7
                        Call Menu8_Click(sender, Dummy)
                    Case 8
                        Call Menu9_Click(sender, Dummy)
                    Case 9
                        Call Menu10_Click(sender, Dummy)
                    Case 10
                        Call Menu11_Click(sender, Dummy)
                    Case 11
                        Call Menu12_Click(sender, Dummy)
                End Select
            End If

            If Dashboard_Alert_Active = True Then
                Application.DoEvents()
                Try
                    ' The panel is disabled first and re-enabled only in the type 1 and type 2
                    ' branches.
                    Alert_panel.Enabled = False
                    If Dashboard_Alert_type = 1 Then
                        If Date_Alert_Displays.Rows.Count > 0 Then
                            Date_Alert_Displays.Rows(0).Selected = False
                        End If
                        If Conflict_Grid.Rows.Count > 0 Then
                            Conflict_Grid.Rows(0).Selected = False
                        End If
                        If Reminder_Grid.Rows.Count > 0 Then
                            Reminder_Grid.Rows(0).Selected = False
                        End If

                        Btn_Conflict.Enabled = False
                        Alert_panel.Enabled = True

                        ' Dashboard_Alert_listItem must be a valid row index in this grid. An
                        ' index past the end throws, and the Catch below then picks row 0 of the
                        ' first alert grid that has rows.
                        CarePlus_Alert_Displays.Rows(Dashboard_Alert_listItem).Selected = True
                        CarePlus_Alert_Displays.Focus()

                    End If

                    If Dashboard_Alert_type = 2 Then
                        If CarePlus_Alert_Displays.Rows.Count > 0 Then
                            CarePlus_Alert_Displays.Rows(0).Selected = False
                        End If
                        If Conflict_Grid.Rows.Count > 0 Then
                            Conflict_Grid.Rows(0).Selected = False
                        End If
                        If Reminder_Grid.Rows.Count > 0 Then
                            Reminder_Grid.Rows(0).Selected = False
                        End If

                        Btn_Conflict.Enabled = False
                        Alert_panel.Enabled = True

                        Date_Alert_Displays.Rows(Dashboard_Alert_listItem).Selected = True
                        Date_Alert_Displays.Focus()
                    End If

                    btn_Open_Booking.Enabled = False
                    ' For type 3, a conflict wins focus: if Conflict_Grid has rows, its first row
                    ' is selected, Venue_Alert_Focus becomes 1, and left_alone stops the reminder
                    ' grid from taking focus. For example, with 0 conflicts and 2 reminders,
                    ' reminder row 0 is selected and Venue_Alert_Focus becomes 2.
                    If Dashboard_Alert_type = 3 Then
                        If Conflict_Grid.Rows.Count > 0 Then

                            Conflict_Grid.Rows(0).Selected = True
                            Btn_Conflict.Enabled = True
                            btn_Open_Booking.Enabled = True
                            Conflict_Grid.Focus()
                            Venue_Alert_Focus = 1
                            left_alone = True
                        Else
                            If Conflict_Grid.Rows.Count > 0 Then
                                Conflict_Grid.Rows(0).Selected = False
                            End If
                            Btn_Conflict.Enabled = False
                        End If
                        ' left_alone is an Integer, so True is stored as -1 and False is compared
                        ' as 0. The test therefore passes only while no conflict row has been
                        ' chosen.
                        If Reminder_Grid.Rows.Count > 0 And left_alone = False Then
                            btn_Open_Booking.Enabled = True
                            Reminder_Grid.Rows(0).Selected = True
                            Reminder_Grid.Focus()
                            Venue_Alert_Focus = 2
                        Else
                            If Reminder_Grid.Rows.Count > 0 Then
                                Reminder_Grid.Rows(0).Selected = False
                            End If
                        End If
                    End If

                Catch ex As Exception
                    ' This is the fallback when the selection above throws: select row 0 of the
                    ' CarePlus alerts if there are any, and otherwise row 0 of the date alerts.
                    If CarePlus_Alert_Displays.Rows.Count > 0 Then
                        CarePlus_Alert_Displays.Rows(0).Selected = True
                        left_alone = True
                    End If
                    If left_alone = False Then
                        If Date_Alert_Displays.Rows.Count > 0 Then
                            Date_Alert_Displays.Rows(0).Selected = True
                        End If
                    End If
                End Try
            End If
            Application.DoEvents()
            loading_Alert_data = True
            ' The alert flag is cleared here, so alert mode applies to this first showing only.
            Dashboard_Alert_Active = 0
            form_active = True
        End If
        ' TopMost is cleared on every Shown event, including the first.
        TopMost = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer controls are created and Scale_Mode_Rescale_Set
    ''' runs after, so these two calls must stay on either side of InitializeComponent.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Disposes the Dashboard_Roster_Person form along with this one once closing has finished.
    ''' </summary>
    Private Sub Dashboard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dashboard_Roster_Person.Dispose()
        Dispose()
    End Sub

    ''' <summary>
    ''' Resets the loading flag and empties the master table, then saves the settings file if
    ''' save_change is True. After that, it clears the sort form and returns to the main menu.
    ''' </summary>
    Private Sub Dashboard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dashboard_loading_complete = 0

        Dash_Master_Table.Columns.Clear()
        Dash_Master_Table.Reset()

        ' Any write error is reported and the settings are not saved, but Clear_Format_Sort and
        ' Return_To_Main_Menu below still run because they are outside the Try.
        Try

            If save_change = True Then

                ' Dashboard.dat is fifteen lines in positional order: the roll, finance, weekly
                ' and roster projects, three placeholder lines, the libraries project, the gauge
                ' startup and same-scale settings, the three meters, the chart style and the chart
                ' type. Adding, removing or reordering a line shifts the position of every line
                ' after it.
                Dim file_name As String = local_setting_path & "Dashboard.dat"
                If File.Exists(file_name) Then
                    File.Delete(file_name)
                End If

                Using Dashboard_File_Opened As StreamWriter = New StreamWriter(file_name)
                Dashboard_File_Opened.WriteLine(Save_Roll_project)
                Dashboard_File_Opened.WriteLine(Save_Finance_project)
                Dashboard_File_Opened.WriteLine(Save_Weekly_project)
                ' dummy is never assigned, so each placeholder line is written as 0, which keeps
                ' the three slots in place.
                Dim dummy As Integer
                Dashboard_File_Opened.WriteLine(Save_Roster_project)
                Dashboard_File_Opened.WriteLine(dummy)
                Dashboard_File_Opened.WriteLine(dummy)
                Dashboard_File_Opened.WriteLine(dummy)
                Dashboard_File_Opened.WriteLine(Save_dashboard_Librarys_Project)

                Dashboard_File_Opened.WriteLine(Save_Gauge_Dipslay_On_Startup)
                Dashboard_File_Opened.WriteLine(Save_Gauge_Make_Same_Scale)
                Dashboard_File_Opened.WriteLine(Save_Gauge_Meter1)
                Dashboard_File_Opened.WriteLine(Save_Gauge_Meter2)
                Dashboard_File_Opened.WriteLine(Save_Gauge_Meter3)
                Dashboard_File_Opened.WriteLine(Save_Chart_Style)
                Dashboard_File_Opened.WriteLine(Save_Chart_Type)
                Dashboard_File_Opened.Close()
                Dashboard_File_Opened.Dispose()
                End Using
            End If

        Catch ex As Exception
            Dim strMsg As String
            strMsg = ""
            Call err("Dashboard Save Settings", ex, strMsg, False)
        End Try
        Call Clear_Format_Sort()
        Call Return_To_Main_Menu(Me)
    End Sub

    ''' <summary>
    ''' Acts only when Format_Window_Activated holds -1. It then resets both format flags and
    ''' disposes the Format_Sort form.
    ''' </summary>
    Sub Clear_Format_Sort()
        ' On Error Resume Next
        If Format_Window_Activated = True Then
            Format_Window_Activated = 0
            format_sort_on = 0
            Format_Sort.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which saves the settings, and then FormClosed, which disposes the
    ''' forms.
    ''' </summary>
    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' The six help entries differ only in the number passed with Me.Tag to ToolBox_Help: About is
    ''' 1, Contents 2, Index 3, the two product entries 4 and 5, and Getting Started 6.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        Call ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Call Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Call Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(23)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        Call ToolBox_Navigate(Me, 60)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' A zero-initialised local is passed, so Toolbox_Close receives 0, and anything it might
        ' write back is dropped.
        Dim dummy_F_Switch As Integer
        Toolbox_Close(dummy_F_Switch)
    End Sub

    ''' <summary>
    ''' Opens the people list for the chosen unknown-date row, unless that row's count in column 1
    ''' reads as 0. Val of a blanked cell is also 0, so cells cleared by Reset_Fields show the
    ''' message. pass1 carries the row index plus 50, which marks this grid as the source. For
    ''' example, row 1 gives pass1 = 51, and the label and total are read back from row 51 - 50 = 1.
    ''' PassF is left empty here, because this grid has no percentage column.
    ''' </summary>
    Private Sub dates_unknown_DoubleClick(sender As Object, e As EventArgs) Handles dates_unknown.DoubleClick
        If dates_unknown.Rows.Count > 0 Then
            If dates_unknown.CurrentRow.Index > -1 Then
                If Val(dates_unknown.Rows(dates_unknown.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", vbInformation + vbOKOnly, Pc)
                Else


                    pass1 = dates_unknown.CurrentRow.Index + 50
                    PassA = "Unknown " & dates_unknown.Rows(pass1 - 50).Cells(0).Value
                    PassE = "Total = " & dates_unknown.Rows(pass1 - 50).Cells(1).Value
                    PassF = ""

                    PassB = "" & start_date

                    pass3 = Adult_age
                    pass5 = 0
                    Dashboard_People.ShowDialog()

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the unknown-date handler but adds 20, so row 3 sends pass1 = 23. The label is
    ''' trimmed and prefixed with "Age ", and the column 2 percentage gets a "%" appended, so "12"
    ''' becomes "12%".
    ''' </summary>
    Private Sub Age_info_DoubleClick(sender As Object, e As EventArgs) Handles Age_info.DoubleClick
        If Age_info.Rows.Count > 0 Then
            If Age_info.CurrentRow.Index > -1 Then
                If Val(Age_info.Rows(Age_info.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", vbInformation + vbOKOnly, Pc)
                Else

                    pass1 = Age_info.CurrentRow.Index + 20
                    PassA = "Age " & Trim(Age_info.Rows(pass1 - 20).Cells(0).Value)
                    PassE = "Total = " & Age_info.Rows(pass1 - 20).Cells(1).Value
                    PassF = Trim(Age_info.Rows(pass1 - 20).Cells(2).Value) & "%"

                    PassB = "" & start_date

                    pass3 = Adult_age
                    pass5 = 0
                    Dashboard_People.ShowDialog()

                End If
            End If
        End If

    End Sub

    Private Sub Age_info_GotFocus(sender As Object, e As EventArgs) Handles Age_info.GotFocus

        Try
            ' Church_Row is 1 while the age grid has focus and 0 while the church grid has it.
            Church_Row = 1

            If Church_Info.Rows.Count > 0 Then
                If Church_Info.CurrentRow.Index > -1 Then
                    Church_Info.Rows(Church_Info.CurrentRow.Index).Selected = False
                End If
            End If

            If In_Condition.Rows.Count > 0 Then
                If In_Condition.CurrentRow.Index > -1 Then
                    In_Condition.Rows(In_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If Family_Condition.Rows.Count > 0 Then
                If Family_Condition.CurrentRow.Index > -1 Then
                    Family_Condition.Rows(Family_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If dates_unknown.Rows.Count > 0 Then
                If dates_unknown.CurrentRow.Index > -1 Then
                    dates_unknown.Rows(dates_unknown.CurrentRow.Index).Selected = False
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Church_Info_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Church_Info.CellContentClick

    End Sub

    Private Sub Church_Info_ControlRemoved(sender As Object, e As ControlEventArgs) Handles Church_Info.ControlRemoved

    End Sub

    ''' <summary>
    ''' Here pass1 is the raw row index, 0 to 16, with no offset. The label from column 0 is passed
    ''' without any prefix or Trim, and the percentage gets "%" appended.
    ''' </summary>
    Private Sub Church_Info_DoubleClick(sender As Object, e As EventArgs) Handles Church_Info.DoubleClick
        If Church_Info.Rows.Count > 0 Then
            If Church_Info.CurrentRow.Index > -1 Then
                If Val(Church_Info.Rows(Church_Info.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", vbInformation + vbOKOnly, Pc)
                Else

                    pass1 = Church_Info.CurrentRow.Index 'row
                    PassA = Church_Info.Rows(pass1).Cells(0).Value
                    PassE = "Total = " & Church_Info.Rows(pass1).Cells(1).Value
                    PassF = Church_Info.Rows(pass1).Cells(2).Value & "%"

                    PassB = "" & start_date

                    pass3 = Adult_age
                    pass5 = 0
                    Dashboard_People.ShowDialog()

                End If
            End If
        End If
    End Sub

    Private Sub Church_Info_GotFocus(sender As Object, e As EventArgs) Handles Church_Info.GotFocus
        Try
            ' Sets Church_Row to 0, then clears the current-row highlight in the other four grids,
            ' in the same way as the age grid's focus handler.
            Church_Row = 0

            If Age_info.Rows.Count > 0 Then
                If Age_info.CurrentRow.Index > -1 Then
                    Age_info.Rows(Age_info.CurrentRow.Index).Selected = False
                End If
            End If

            If In_Condition.Rows.Count > 0 Then
                If In_Condition.CurrentRow.Index > -1 Then
                    In_Condition.Rows(In_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If Family_Condition.Rows.Count > 0 Then
                If Family_Condition.CurrentRow.Index > -1 Then
                    Family_Condition.Rows(Family_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If dates_unknown.Rows.Count > 0 Then
                If dates_unknown.CurrentRow.Index > -1 Then
                    dates_unknown.Rows(dates_unknown.CurrentRow.Index).Selected = False
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub In_Condition_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles In_Condition.CellContentClick

    End Sub

End Class
