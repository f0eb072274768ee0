' Runs the weekly statistics window. Choosing a project fills two grids with its giving groups
' (Records_M) and attendance groups (Records_A); the setup panel then picks a new date to add or
' an existing date to view, and loading that date copies its stored amounts from tbl_weekly_amount
' into the grids and switches to the entry panel. Values typed into Money_In, attendance_in or the
' grid cells are kept in step with the selected row and the totals by calc_fin_total and
' calc_att_total. save_weekly rewrites every amount row for the loaded date, then either keeps the
' record open or clears it and returns to the setup panel, with Current_Date_id and Cloud_Date
' carrying the loaded date between these steps and, on a network, a tbl_weekly_locked row holding
' the project until the reset, navigation or close. The second tab lists reports in a tree whose
' selection previews a stored image and whose process button opens the report viewer.
Imports System.IO

Public Class Weekly
    ''' <summary>
    ''' The loaded or deleted date as produced by DB_Date_Format, with each "/" turned into "_". The
    ''' load and delete handlers set it and the cloud calls receive it, so save_weekly depends on
    ''' the last ToolStripButton_Load_Click having set it.
    ''' </summary>
    Dim Cloud_Date As String
    ''' <summary>
    ''' Integer used as a flag, so assigning True stores -1. It stays False until Weekly_Shown,
    ''' which lets the cell edit handlers and Project_SelectedIndexChanged ignore the events raised
    ''' while the form is still being filled.
    ''' </summary>
    Dim loaded As Integer
    Dim c_date As String
    ''' <summary>
    ''' weekly_date_id of the date open in the entry panel, or of the date picked for notes.
    ''' save_weekly writes amounts under it and Test_Notes_Active looks up memos with it.
    ''' </summary>
    Dim Current_Date_id As Integer
    ''' <summary>
    ''' True between a grid's CellBeginEdit and CellEndEdit.
    ''' </summary>
    Dim edit_active As Integer
    ''' <summary>
    ''' Unsaved-edit flag. Keystrokes in the entry boxes and the start of a cell edit set it;
    ''' loading a record and save_weekly clear it. The close, navigate and exit handlers ask about
    ''' saving only while it is True.
    ''' </summary>
    Dim change As Integer
    Dim Full_view As Integer

    ''' <summary>
    ''' Report_Preview_Activated is a shared flag raised elsewhere. It is cleared before the reload
    ''' so the preview refreshes once per raise, and the nonzero True argument takes the show path
    ''' of Load_Weekly_Preview for the current Selected_report_To_run.
    ''' </summary>
    Private Sub Weekly_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If Report_Preview_Activated = True Then
            Report_Preview_Activated = False
            Load_Weekly_Preview(True)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Yes saves through save_weekly with exit_save True, so no second prompt appears, and with
    ''' update 0, so save_weekly also resets the form and releases the lock. No closes without
    ''' saving. Cancel stops the close before any lock is released or any window is disposed.
    ''' </summary>
    Private Sub Weekly_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Entry_Panel.Enabled = True Then
            If change = True Then
                Dim answer As MsgBoxResult = MsgBox("Data exists that needs saving" & Carriage_R_D & "Save Data now?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Pc)
                If answer = MsgBoxResult.Yes Then
                    save_weekly(0, True)
                End If
                If answer = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Runs after both Yes and No, so the project lock does not outlive the form.
            Unlock_network()
        End If
        Close_Preflight_Windows()
        Weekly_Graph_Setup.Dispose()
        Access_Form_Page.Dispose()

        Return_To_Main_Menu(Me)
    End Sub
    ''' <summary>
    ''' Disposes the three pre-flight analysis windows. It is called whenever a date is added,
    ''' renamed or deleted, and when the form closes. On Error Resume Next lets each later Dispose
    ''' run even if an earlier one raises.
    ''' </summary>
    Public Sub Close_Preflight_Windows()
        On Error Resume Next

        Pre_Flight_Weekly_Monthly_Analysis.Dispose()
        Pre_Flight_Weekly_Yearly_Analysis.Dispose()
        Pre_Flight_Weekly_Records_Notes.Dispose()
    End Sub
    Private Sub Weekly_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()

        ' The two scaling calls bracket InitializeComponent: the first runs before the
        ' designer-created controls exist and the second after, so neither can be moved across it.
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Weekly_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            PictureBox1.Image = My.Resources.Report_Background
            Call Setup_Window_Size(Me)
            Call Setup_Caption(Me)

            Call LoadHelp(Me)
            Prepare_Tab(TabControl, 0)

            ' The ids 0 and 1 become the ItemData values that Item_list_SelectedIndexChanged uses
            ' directly as the TabControl page index, so their order has to match the tabs.
            Dim Stuff() As String = {"Add/Edit Records", "Reports"}
            Dim id() As Integer = {0, 1}
            Create_List(Stuff, id, Item_list)

            Call Setup_Form_Settings()


        Catch ex As Exception
            err("Weekly Load event", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Fills Project from Qry_weekly_load_project, with the project name as text and
    ''' weekly_project_id as item data. Restoring the saved position selects a project, which raises
    ''' Project_SelectedIndexChanged while loaded is still False; the grids get filled but the
    ''' position is not written back. With no projects the item list and setup panel are disabled,
    ''' and Weekly_Shown explains why.
    ''' </summary>
    Public Sub Setup_Form_Settings()

        'LOAD PROJECTS
        OpenSV("Qry_weekly_load_project")
        For i = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("weekly_project", i), ViewSV("weekly_project_id", i))
        Next i

        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(8, Project)
        Else
            Item_list.Enabled = False
            setup_panel.Enabled = False
        End If

        ' Starts both grids in the same gray-header state that Switch_Data_Entry_On_Off uses while
        ' the entry panel is disabled.
        Change_To_Arial_10_Font(Records_M)
        Records_M.EnableHeadersVisualStyles = False
        Records_M.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

        Change_To_Arial_10_Font(Records_A)
        Records_A.EnableHeadersVisualStyles = False
        Records_A.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Tag)
    End Sub
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click

        Focus_Box.Focus()
        Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(8)
    End Sub
    ''' <summary>
    ''' Unlike closing the form, this prompt offers no Cancel. Yes saves and resets; No abandons the
    ''' navigation entirely, leaving the record open and still locked.
    ''' </summary>
    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        If Entry_Panel.Enabled = True Then
            If change = True Then
                Dim answer As MsgBoxResult = MsgBox("Data exists that needs saving" & Carriage_R_D & "Save Data now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                If answer = MsgBoxResult.Yes Then save_weekly(0, True)
                If answer = MsgBoxResult.No Then Exit Sub
            End If
            Unlock_network()
        End If
        ToolBox_Navigate(Me, 5)
    End Sub
    ''' <summary>
    ''' Same Yes/No rule as Navigate: No stays on the form with the record still loaded.
    ''' </summary>
    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim exit_view As Integer
        If Entry_Panel.Enabled = True Then
            If change = True Then
                Dim answer As MsgBoxResult = MsgBox("Data exists that needs saving" & Carriage_R_D & "Save Data now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                If answer = MsgBoxResult.Yes Then save_weekly(0, True)
                If answer = MsgBoxResult.No Then Exit Sub
            End If
            Unlock_network()
        End If
        Toolbox_Close(exit_view)
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()

    End Sub
    ''' <summary>
    ''' The help menu handlers differ only in the selector passed to ToolBox_Help along with the
    ''' form's Tag.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Tag, 1)
    End Sub
    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Tag, 2)
    End Sub
    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Tag, 3)
    End Sub
    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Tag, 4)
    End Sub
    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub
    Private Sub Btn_Date_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Date_Notes.Click
        ' pass1 to pass3 are read by Common_Edit_Notes: here 2, the loaded date id (or the selected
        ' date id when no record is loaded) and the project id. The notes icon is refreshed once
        ' the dialog closes.
        If Entry_Panel.Enabled = False AndAlso Old_Record.SelectedIndex > -1 Then
            Current_Date_id = ListItemD(Old_Record, Old_Record.SelectedIndex)
        End If
        pass1 = 2
        pass2 = Current_Date_id
        pass3 = ComboItemD(Project, Project.SelectedIndex)
        Common_Edit_Notes.ShowDialog()
        Test_Notes_Active()
    End Sub
    ''' <summary>
    ''' Any memo row for Current_Date_id shows the active notes icon; an empty result shows the
    ''' plain one. It reads Current_Date_id, so it must run after that field is set.
    ''' </summary>
    Public Sub Test_Notes_Active()
        OpenSV("SELECT * FROM [Qry_weekly_memo] WHERE [weekly_date_id]=" & Current_Date_id & ";")
        If MaxRowSV > -1 Then
            Btn_Date_Notes.Image = My.Resources.notes_active
            Exit Sub
        End If
        Btn_Date_Notes.Image = My.Resources.notes_none
        Exit Sub
    End Sub

    ''' <summary>
    ''' Rebuilds Old_Record from Qry_weekly_load_dates for the selected project, showing each date
    ''' through Date_Short_Time and keeping weekly_date_id as item data. Besides the radio button
    ''' event, it is called after a project change and after a date edit to refresh the list.
    ''' CheckedChanged also fires when the option is cleared, so the list is rebuilt then as well.
    ''' </summary>
    Private Sub View_Record_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_Record.CheckedChanged

        Try

            CursorBusy()

            Old_Record.Items.Clear()
            OpenSV("SELECT * FROM [Qry_weekly_load_dates] WHERE [weekly_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
            For i = 0 To MaxRowSV
                ListBuild(Old_Record, Date_Short_Time(ViewSV("weekly_date", i)), ViewSV("weekly_date_id", i))
            Next i

            CursorFree()

            ' A non-empty list selects its first date, which gives Load, Delete, Edit date and
            ' Notes a target. An empty list disables all four.
            If Old_Record.Items.Count > 0 Then
                Old_Record.SelectedIndex = 0
                Btn_Date_Notes.Enabled = True
                btn_Delete.Enabled = True
                Old_Record.Enabled = True
                btn_edit_date.Enabled = True
            Else
                Btn_Date_Notes.Enabled = False
                btn_Delete.Enabled = False
                Old_Record.Enabled = False
                btn_edit_date.Enabled = False
            End If

            ' add_date belongs to Add mode only; Add_Record_CheckedChanged enables it again.
            add_date.Enabled = False
        Catch ex As Exception
            err("Weekly View Record Option", ex, "", 0)
        End Try

    End Sub

    Private Sub Weekly_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' DoEvents lets pending paint messages run before the report tree is built.
        Application.DoEvents()
        Build_Weekly_Report_tree(Report_tree, ImageList1)

        ' From here on, cell edits mark changes and project changes save the position.
        loaded = True
        If Project.Items.Count = 0 Then
            MsgBox("Currently the Weekly Records area is yet to be setup with any Weekly projects" & Carriage_R_D & _
                   "To create a Weekly project return to the main menu then choose the 'Setup' option then choose 'Roll - Finance - Weekly Statistics'", MsgBoxStyle.Information, Pc)
            setup_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Both grids get one row per group: column 0 holds the group name, column 1 the value (empty
    ''' until a date is loaded), and column 2 the group_id that loading and saving match on.
    ''' Group_type 1 rows go to the giving grid Records_M and type 2 rows to the attendance grid
    ''' Records_A.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Try
            If Project.SelectedIndex = -1 Then
                Exit Sub
            End If

            Records_M.Rows.Clear()
            Records_A.Rows.Clear()

            Dim item As Integer = ComboItemD(Project, -1)
            OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=1 AND [weekly_project_id]=" & item & ";")
            For i = 0 To MaxRowSV2
                Records_M.Rows.Add(ViewSV2("group1", i), "", ViewSV2("group_id", i))
            Next i

            OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=2 AND [weekly_project_id]=" & item & ";")
            For i = 0 To MaxRowSV2
                Records_A.Rows.Add(ViewSV2("group1", i), "", ViewSV2("group_id", i))
            Next i

            ' The rows were just replaced, so this reselects row 0 when the entry panel is active
            ' and reapplies the colours for the current mode.
            Call Switch_Data_Entry_On_Off()


            ' During startup, while loaded is False, the handler stops here, so restoring the
            ' saved project does not save it again.
            If loaded = False Then Exit Sub

            Save_Project_Position(8, Project)

            ' Refreshes the date list for the new project only in View mode; Add mode keeps the
            ' list empty.
            If View_Record.Checked = True Then View_Record_CheckedChanged(sender, Dummy)
        Catch ex As Exception
            err("Changing Weekly Project", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' While the entry panel is disabled: gray text, no selection and flat headers. While it is
    ''' enabled: black text, first rows selected and styled headers. The method reads
    ''' Entry_Panel.Enabled, so callers set the panel state before calling it.
    ''' </summary>
    Sub Switch_Data_Entry_On_Off()
        If Entry_Panel.Enabled = False Then
            Records_M.EnableHeadersVisualStyles = False
            Records_A.EnableHeadersVisualStyles = False
            Records_M.ClearSelection()
            Records_A.ClearSelection()
            Records_M.RowsDefaultCellStyle.ForeColor = Color.Gray
            Records_A.RowsDefaultCellStyle.ForeColor = Color.Gray
        Else
            If Records_M.Rows.Count > 0 Then Records_M.Rows(0).Selected = True
            If Records_A.Rows.Count > 0 Then Records_A.Rows(0).Selected = True
            Records_M.EnableHeadersVisualStyles = True
            Records_A.EnableHeadersVisualStyles = True
            Records_M.RowsDefaultCellStyle.ForeColor = Color.Black
            Records_A.RowsDefaultCellStyle.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The selected item's Value1 (0 or 1 from Weekly_Load) is both the tab index and the case. On
    ''' the entry tab, Load is offered only while no record is open and Save/Update only while one
    ''' is. The report tab enables only Format and Process.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        Dim result As Integer = CType(Item_list.SelectedItem, ItemData).Value1
        TabControl.SelectedIndex = result
        Select Case result
            Case 0
                'DATA ENTRY

                ToolStripButton_format.Enabled = False
                ToolStripButton_Process.Enabled = False
                If Entry_Panel.Enabled = False Then
                    ToolStripButton1_Update.Enabled = False
                    ToolStripButton1_save.Enabled = False
                    ToolStripButton_Load.Enabled = True
                Else
                    ToolStripButton1_Update.Enabled = True
                    ToolStripButton1_save.Enabled = True
                    ToolStripButton_Load.Enabled = False
                End If
            Case 1
                'REPORT 
                ToolStripButton_format.Enabled = True
                ToolStripButton_Process.Enabled = True
                ToolStripButton1_Update.Enabled = False
                ToolStripButton1_save.Enabled = False
                ToolStripButton_Load.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Opens a date for editing. Checks run in order: read-only security, a project exists, a date
    ''' is chosen in View mode, then on a network the setup-area lock and this project's lock. Add
    ''' mode next inserts the new date row. Both modes then copy the stored amounts into the grids
    ''' and hand over to the entry panel. Each refusal after the project lock is taken calls
    ''' Unlock_network before leaving.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click

        Dim msg As String
        Dim i As Integer
        Dim new_id As Integer
        Dim new_date As String
        Dim db_date As String
        Dim weekly_output As String

        Try
            ' security_level is read at the same fixed slot here and in save_weekly; both refuse
            ' when security mode is on and that slot is set.
            If security_mode = True AndAlso security_level(31) = True Then
                msg = "Unable to create a new record or perform a save operation with your password." & vbCr & vbCr
                msg = msg & "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                MsgBox(msg, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            If Project.SelectedIndex = -1 Then
                i = MsgBox("Unable to enter a Weekly project as no Weekly projects have been setup. Please go to the Weekly setup area that is accessed from the main menu setup tab to enter a new weekly project.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' In View mode Cloud_Date comes from the selected list text; in Add mode it is set
            ' further down from add_date.
            If View_Record.Checked Then

                If Old_Record.SelectedIndex = -1 Then
                    MsgBox("Please choose which date you wish to load first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                new_date = Date_Short_Time(ListDesc(Old_Record, -1))
                db_date = DB_Date_Format(new_date)
                Cloud_Date = db_date.Replace("/", "_")
            End If

            ' A locked_area row equal to 5 blocks entry, with a message pointing at the setup
            ' area. The project's own lock is taken by inserting its id into tbl_weekly_locked,
            ' and any exception from that insert is treated as another user holding the lock.
            If Network = True Then
                OpenSV("tbl_locked_area")
                For i = 0 To MaxRowSV
                    If ViewSV("locked_area", i) = 5 Then
                        weekly_output = "Unable to enter this Weekly Statistics as another user in the Weekly Statistics Setup area" & Carriage_R_D
                        weekly_output = weekly_output & "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                        MsgBox(weekly_output, MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next i
                Try
                    OpenSE("tbl_weekly_locked")
                    AddRowSE()
                    RowDataSE("weekly_locked", ComboItemD(Project, Project.SelectedIndex))
                    UpdateRowSE()
                    SaveSE()
                Catch ex As Exception


                    weekly_output = "Unable to enter this Weekly Statistics Project as another user is either editing this Weekly Project or is in the Weekly Setup area." & Carriage_R_D
                    weekly_output = weekly_output & "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Weekly Project. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Weekly project found in the Setup area at the Main Menu."
                    MsgBox(weekly_output, MsgBoxStyle.Information, Pc)
                    Exit Sub

                End Try
            End If

            If Add_Record.Checked Then
                Close_Preflight_Windows()
                new_date = Date_Short_Time(add_date.Value)
                db_date = DB_Date_Format(new_date)
                Cloud_Date = db_date.Replace("/", "_")

                ' Duplicate check on date and project, using a #-delimited date literal built from
                ' DB_Date_Format. A match releases the lock that was just taken.
                OpenSE("SELECT * FROM [tbl_weekly_date] WHERE [weekly_date] = #" & db_date & "# AND [weekly_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                If MaxRowSE > -1 Then
                    i = MsgBox("This date has already been used. Please enter another date or choose the View / Alter option to edit an existing date.", MsgBoxStyle.Information, Pc)
                    Unlock_network()
                    Exit Sub
                End If

                ' After get_unique_id returns True, new_id becomes the new date's id. The new
                ' tbl_weekly_date row stores the short date text rather than db_date.
                If get_unique_id(new_id, 19) = True Then
                    ' save date
                    AddRowSE()
                    RowDataSE("weekly_date_id", new_id)
                    RowDataSE("weekly_date", new_date)
                    RowDataSE("weekly_project_id", ComboItemD(Project, Project.SelectedIndex))
                    UpdateRowSE()
                    SaveSE()
                Else
                    MsgBox("Unable to create unique weekly ID for a new record, please close Pastoral Care and restart it then try again", MsgBoxStyle.Information, Pc)
                    Unlock_network()
                    Exit Sub
                End If


            End If

            ToolStripButton_Load.Enabled = False
            c_date = ""
            If Add_Record.Checked = True Then
                ' From here both modes share one path keyed on Current_Date_id. A newly added date
                ' has no amount rows yet, so the grids stay blank.
                Current_Date_id = new_id
            Else
                Current_Date_id = ListItemD(Old_Record, Old_Record.SelectedIndex)
            End If

            ' Each stored amount is matched by group_id against column 2 of the giving grid first,
            ' and only when no giving row matches is the attendance grid searched. Giving amounts
            ' are shown as currency, zero included, so 12.5 appears as $12.50 under a dollar
            ' locale. Attendance amounts are shown as stored. An amount whose group_id matches no
            ' row in either grid is not shown.
            OpenSV("SELECT * FROM [tbl_weekly_amount] WHERE [date_id]=" & Current_Date_id & ";")

            For i = 0 To MaxRowSV
                ' Integer flag that becomes True (-1) once a giving row matches, which skips the
                ' attendance search for this amount.
                Dim item_not_found As Integer = 0
                Dim search_id As Integer = ViewSV("group_id", i)
                For item As Integer = 0 To Records_M.Rows.Count - 1
                    If Records_M.Rows(item).Cells(2).Value = search_id Then
                        Records_M.Rows(item).Cells(1).Value = FormatCurrency(ViewSV("amount", i), , , TriState.True, TriState.False)
                        item_not_found = True
                        Exit For
                    End If
                Next item

                ' Attendance 
                If item_not_found = False Then
                    For item As Integer = 0 To Records_A.Rows.Count - 1
                        If Records_A.Rows(item).Cells(2).Value = search_id Then
                            Records_A.Rows(item).Cells(1).Value = ViewSV("amount", i)
                            Exit For
                        End If
                    Next item
                End If
            Next i

            ' Besides the totals, these calls copy the current row's value into Money_In and
            ' attendance_in.
            calc_fin_total()
            calc_att_total()

            ' Other handlers take an enabled Entry_Panel to mean a record is open.
            ' Switch_Data_Entry_On_Off, called below, relies on the panel already being enabled so
            ' that it picks the editing style and selects row 0.
            setup_panel.Enabled = False
            Entry_Panel.Enabled = True

            ToolStripButton_Load.Enabled = False
            ToolStripButton1_save.Enabled = True
            ToolStripButton1_Update.Enabled = True

            Call Switch_Data_Entry_On_Off()
            If Add_Record.Checked = True Then
                c_date = Date_Short_Time(add_date.Value)
            Else
                c_date = Old_Record.SelectedItem.ToString
            End If

            ' In View mode c_date is the list entry exactly as displayed.
            Total_Label.Text = "Records for " & c_date

            change = False

            Test_Notes_Active()

            ' Puts the grid cursor on the first value cell, in the giving grid if it has rows,
            ' otherwise in the attendance grid. When neither grid has rows the indexer throws and
            ' the exception is ignored.
            Try
                If Records_M.RowCount > 0 Then
                    Records_M.Focus()
                    Records_M.CurrentCell = Records_M(1, 0)
                Else
                    Records_A.Focus()
                    Records_A.CurrentCell = Records_A(1, 0)
                End If
            Catch ex As Exception

            End Try
            Try
                If Records_A.Rows.Count > 0 Then Records_A.Rows(0).Selected = True
                If Records_M.Rows.Count > 0 Then Records_M.Rows(0).Selected = True
            Catch ex As Exception

            End Try

            Money_In.Focus()
            Me.BringToFront()
            ' change is cleared again after the focus and selection moves above, so the record
            ' opens with nothing marked unsaved.
            change = False
        Catch ex As Exception
            err("Weekly Load Record", ex, "", 0)
        End Try


    End Sub

    ''' <summary>
    ''' Recomputes the giving total and mirrors the current row into Money_In. With no giving rows,
    ''' Money_In is disabled and the label is reset. For editing, the current value loses a leading
    ''' $ and a trailing .00, so $25.00 becomes 25 and $12.50 becomes 12.50, with the caret at the
    ''' end. The total strips only the $, because Val reads $25.00 as 0, and adds Val of each cell,
    ''' blanks counting as 0: cells of $25.00, blank and $10.50 give Giving Total = $35.50.
    ''' </summary>
    Sub calc_fin_total()
        If Records_M.RowCount = 0 Then
            Money_In.Enabled = False
            fin_label.Text = "Giving"
            Exit Sub
        End If

        Money_In.Enabled = True

        Dim value As String


        Dim total As Single

        If Records_M.CurrentRow.Index > -1 Then
            ' Money
            value = Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value
            If Len(value) > 0 Then
                If Left1(value, 1) = "$" Then
                    value = Right1(value, Len(value) - 1)
                End If

                Try
                    If Right1(value, 3) = ".00" Then
                        value = Left1(value, Len(value) - 3)
                    End If
                Catch ex As Exception

                End Try
                Money_In.Text = value
                Money_In.SelectionStart = Len(value)
            Else
                Money_In.Text = ""
            End If
        End If
        Dim i As Integer

        For i = 0 To Records_M.Rows.Count - 1
            value = Records_M.Rows(i).Cells(1).Value
            If Len(value) > 0 Then
                If Left1(value, 1) = "$" Then
                    value = Right1(value, Len(value) - 1)
                End If
            End If

            total = total + Val(value)
        Next i

        fin_label.Text = "Giving Total = " & FormatCurrency(total, , , TriState.True, TriState.False)

    End Sub

    ''' <summary>
    ''' Same pattern for attendance, without currency handling: the current cell goes into
    ''' attendance_in and the cells are summed with Val into an Integer, blanks counting as 0. For
    ''' example, 15, blank and 20 give Attendance Total = 35.
    ''' </summary>
    Sub calc_att_total()
        If Records_A.RowCount = 0 Then
            attendance_in.Enabled = False
            All_label.Text = "Attendance"
            Exit Sub
        End If

        attendance_in.Enabled = True

        Dim value As String


        If Records_A.CurrentRow.Index > -1 Then

            value = Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value
            If Len(value) > 0 Then

                attendance_in.Text = value
                attendance_in.SelectionStart = Len(value)
            Else
                attendance_in.Text = ""

            End If
        End If
        Dim i As Integer
        Dim total As Integer
        For i = 0 To Records_A.Rows.Count - 1
            value = Records_A.Rows(i).Cells(1).Value

            total = total + Val(value)
        Next i


        All_label.Text = "Attendance Total = " & total

    End Sub
    ''' <summary>
    ''' Deletes this project's rows from tbl_weekly_locked when on a network. Any error is
    ''' swallowed, so no caller is stopped by it.
    ''' </summary>
    Sub Unlock_network()
        If Network = True Then
            Try
                OpenSE("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                DeleteAllRowsSE()
                SaveSE()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Old_Record_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.DoubleClick

        ' Double-clicking a date loads it exactly as the Load button does, including all of its
        ' checks.
        ToolStripButton_Load_Click(sender, Dummy)

    End Sub

    Private Sub Old_Record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Down and Up write Money_In into the current giving row, move one row, and recompute, which
    ''' refills Money_In from the new row. A value over 99999 stops the move with a message and
    ''' leaves the cell unchanged. Zero or blank clears the cell; anything else is stored as
    ''' currency. Down does nothing on the last row, while Up writes on any row. SuppressKeyPress
    ''' keeps the textbox itself from handling the arrow.
    ''' </summary>
    Private Sub Money_In_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Money_In.KeyDown
        On Error Resume Next

        If e.KeyCode = 40 Then 'DOWN ARROW
            e.SuppressKeyPress = True
            If Records_M.CurrentRow.Index < Records_M.RowCount - 1 Then
                If Val(Money_In.Text) > 99999 Then
                    MsgBox("Please enter an amount under $99,999", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If Val(Money_In.Text) = 0 Then
                    Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = ""
                Else
                    Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = FormatCurrency(Val(Money_In.Text), , , TriState.True, TriState.False)
                End If
                set_Row(Records_M, Records_M.CurrentRow.Index + 1)
                calc_fin_total()
            End If
        End If
        If e.KeyCode = 38 Then 'UP ARROW
            e.SuppressKeyPress = True
            If Records_M.CurrentRow.Index > -1 Then
                If Val(Money_In.Text) > 99999 Then
                    MsgBox("Please enter an amount under $99,999", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If Val(Money_In.Text) = 0 Then
                    Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = ""
                Else
                    Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = FormatCurrency(Val(Money_In.Text), , , TriState.True, TriState.False)
                End If

                If Records_M.CurrentRow.Index > -1 Then
                    set_Row(Records_M, Records_M.CurrentRow.Index - 1)
                    calc_fin_total()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Numbers_Only filters the key first. Dot, backspace, comma and digit keys (ASCII 46, 8, 44
    ''' and 48 to 57) mark the record changed. Enter (13) writes the value the way Down arrow does,
    ''' but on the last row it stores the value without moving. The over-limit check returns before
    ''' anything is stored.
    ''' </summary>
    Private Sub Money_In_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Money_In.KeyPress
        On Error Resume Next
        Numbers_Only(e, True)

        If Asc(e.KeyChar) = 46 Then change = True
        If Asc(e.KeyChar) = 8 Then change = True
        If Asc(e.KeyChar) = 44 Then change = True
        If Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 58 Then change = True

        If Asc(e.KeyChar) = 13 Then
            If Val(Money_In.Text) > 99999 Then
                MsgBox("Please enter an amount under $99,9999", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Val(Money_In.Text) = 0 Then
                Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = ""
            Else
                Records_M.Rows(Records_M.CurrentRow.Index).Cells(1).Value = FormatCurrency(Val(Money_In.Text), , , TriState.True, TriState.False)

            End If

            If Records_M.CurrentRow.Index < Records_M.RowCount - 1 Then
                set_Row(Records_M, Records_M.CurrentRow.Index + 1)
                calc_fin_total()
            End If

        End If

    End Sub

    Private Sub Money_In_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Money_In.KeyUp

    End Sub
    Private Sub Money_In_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Money_In.TextChanged

    End Sub
    ''' <summary>
    ''' Attendance twin of Money_In_KeyDown. Values are stored as plain numbers from Val, so 15
    ''' stays 15 rather than becoming currency, with the same 99999 limit and the same rule that
    ''' zero clears the cell.
    ''' </summary>
    Private Sub attendance_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance_in.KeyDown
        On Error Resume Next

        If e.KeyCode = 40 Then 'DOWN ARROW
            e.SuppressKeyPress = True
            If Records_A.CurrentRow.Index < Records_A.RowCount - 1 Then
                If Val(attendance_in.Text) > 99999 Then
                    MsgBox("Please enter an amount under 99999", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If Val(attendance_in.Text) = 0 Then
                    Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = ""
                Else
                    Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = Val(attendance_in.Text)
                End If
                set_Row(Records_A, Records_A.CurrentRow.Index + 1)
                calc_att_total()
            End If
        End If
        If e.KeyCode = 38 Then 'UP ARROW
            e.SuppressKeyPress = True
            If Records_A.CurrentRow.Index > -1 Then
                If Val(attendance_in.Text) > 99999 Then
                    MsgBox("Please enter an amount under $99,999", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If Val(attendance_in.Text) = 0 Then
                    Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = ""
                Else
                    Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = Val(attendance_in.Text)
                End If

                If Records_A.CurrentRow.Index > -1 Then
                    set_Row(Records_A, Records_A.CurrentRow.Index - 1)
                    calc_att_total()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Attendance twin of Money_In_KeyPress, with the same change-marking keys and the same Enter
    ''' behaviour.
    ''' </summary>
    Private Sub attendance_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles attendance_in.KeyPress
        On Error Resume Next
        Numbers_Only(e, True)

        If Asc(e.KeyChar) = 46 Then change = True
        If Asc(e.KeyChar) = 8 Then change = True
        If Asc(e.KeyChar) = 44 Then change = True
        If Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 58 Then change = True

        If Asc(e.KeyChar) = 13 Then
            If Val(attendance_in.Text) > 99999 Then
                MsgBox("Please enter an amount under 99999", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Val(attendance_in.Text) = 0 Then
                Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = ""
            Else
                Records_A.Rows(Records_A.CurrentRow.Index).Cells(1).Value = Val(attendance_in.Text)

            End If

            If Records_A.CurrentRow.Index < Records_A.RowCount - 1 Then
                set_Row(Records_A, Records_A.CurrentRow.Index + 1)
                calc_att_total()
            End If

        End If

    End Sub


    Private Sub attendance_in_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles attendance_in.TextChanged

    End Sub
    ''' <summary>
    ''' Attached to the grid's cell editor by Records_M_EditingControlShowing. Unlike the entry
    ''' boxes, every key that reaches it marks the record changed. Attendance_Filter_KeyPress
    ''' differs only in the second argument passed to Numbers_Only.
    ''' </summary>
    Private Sub Money_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Money_Filter.KeyPress
        Numbers_Only(e, True)
        change = True
    End Sub

    Private Sub Money_Filter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Money_Filter.TextChanged

    End Sub
    Private Sub Attendance_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Attendance_Filter.KeyPress
        Numbers_Only(e, False)
        change = True

    End Sub

    ''' <summary>
    ''' Acts only after Weekly_Shown. It marks an edit in progress and an unsaved change, then
    ''' rewrites the cell for editing by dropping its first character (the $ from FormatCurrency)
    ''' and a trailing .00, so $25.00 becomes 25 and $12.50 becomes 12.50. Money_In receives the
    ''' same text.
    ''' </summary>
    Private Sub Records_M_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Records_M.CellBeginEdit
        If loaded Then
            edit_active = True
            change = True

            Dim value As String
            value = Records_M.Rows(e.RowIndex).Cells(1).Value
            If Len(value) > 0 Then
                value = Right1(value, Len(value) - 1)
                Try
                    If Right1(value, 3) = ".00" Then
                        value = Left1(value, Len(value) - 3)
                    End If
                Catch ex As Exception

                End Try
                Records_M.Rows(e.RowIndex).Cells(1).Value = value
                Money_In.Text = value
            Else
                Records_M.Rows(e.RowIndex).Cells(1).Value = ""
                Money_In.Text = ""
            End If

        End If

    End Sub


    Private Sub Records_M_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Records_M.CellContentClick

    End Sub

    ''' <summary>
    ''' Reformats the committed text. Over 99999, it warns and stores 99999 as currency. Above 0, it
    ''' stores Val as currency, so 12.5 becomes $12.50. Zero, blank or non-numeric text becomes
    ''' empty. Only the last two cases recompute the total here.
    ''' </summary>
    Private Sub Records_M_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Records_M.CellEndEdit
        edit_active = False

        If Val(Records_M.Rows(e.RowIndex).Cells(1).Value) > 99999 Then
            MsgBox("Please enter an amount under $99,999", MsgBoxStyle.Information, Pc)
            Records_M.Rows(e.RowIndex).Cells(1).Value = FormatCurrency(99999, , , TriState.True, TriState.False)
        Else
            If Val(Records_M.Rows(e.RowIndex).Cells(1).Value) > 0 Then
                Records_M.Rows(e.RowIndex).Cells(1).Value = FormatCurrency(Val(Records_M.Rows(e.RowIndex).Cells(1).Value), , , TriState.True, TriState.False)
            Else
                Records_M.Rows(e.RowIndex).Cells(1).Value = ""
            End If
            calc_fin_total()
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses its TextBox editor across cells, so the filter handler is removed before it
    ''' is conditionally added; without the removal, each edit would stack another KeyPress handler.
    ''' Only column 1 gets the filter.
    ''' </summary>
    Private Sub Records_M_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Records_M.EditingControlShowing

        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        RemoveHandler tb.KeyPress, AddressOf Money_Filter_KeyPress
        If Records_M.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Money_Filter_KeyPress
        End If

    End Sub

    ''' <summary>
    ''' Attendance version of Records_M_CellBeginEdit. There is no currency sign to strip, so the
    ''' value is copied unchanged into attendance_in.
    ''' </summary>
    Private Sub Records_A_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Records_A.CellBeginEdit
        If loaded Then
            edit_active = True
            change = True
            Dim value As String
            value = Records_A.Rows(e.RowIndex).Cells(1).Value
            If Len(value) > 0 Then
                Records_A.Rows(e.RowIndex).Cells(1).Value = value
                attendance_in.Text = value
            Else
                Records_A.Rows(e.RowIndex).Cells(1).Value = ""
                attendance_in.Text = ""
            End If

        End If
    End Sub

    Private Sub Records_A_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Records_A.CellContentClick

    End Sub

    ''' <summary>
    ''' Attendance values are stored as numbers. Over 99999 is capped at 99999; a positive value is
    ''' replaced by its Val, so 07 becomes 7; anything else clears the cell.
    ''' </summary>
    Private Sub Records_A_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Records_A.CellEndEdit
        edit_active = False

        If Val(Records_A.Rows(e.RowIndex).Cells(1).Value) > 99999 Then
            MsgBox("Please enter an amount under 99999", MsgBoxStyle.Information, Pc)
            Records_A.Rows(e.RowIndex).Cells(1).Value = 99999

        Else
            If Val(Records_A.Rows(e.RowIndex).Cells(1).Value) > 0 Then
                Records_A.Rows(e.RowIndex).Cells(1).Value = Val(Records_A.Rows(e.RowIndex).Cells(1).Value)
            Else
                Records_A.Rows(e.RowIndex).Cells(1).Value = ""
            End If
            calc_att_total()
        End If
    End Sub

    ''' <summary>
    ''' Same editor-reuse rule as Records_M_EditingControlShowing, using the attendance filter.
    ''' </summary>
    Private Sub Records_A_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Records_A.EditingControlShowing

        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        RemoveHandler tb.KeyPress, AddressOf Attendance_Filter_KeyPress
        If Records_A.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Attendance_Filter_KeyPress
        End If

    End Sub

    ''' <summary>
    ''' Every selection move reruns the total, which also refreshes Money_In from the newly current
    ''' row.
    ''' </summary>
    Private Sub Records_M_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Records_M.SelectionChanged
        calc_fin_total()

    End Sub

    Private Sub Records_A_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Records_A.SelectionChanged

        calc_att_total()

    End Sub

    ''' <summary>
    ''' Renames the selected date. PassA carries the current list text into Common_Edit_Date and
    ''' brings the chosen date back out, and a True pass1 after the dialog abandons the edit. The
    ''' new short date must not equal any listed date, the selected one included. When the cloud is
    ''' active, the old and new dates become "_"-separated names for Create_Cloud_Weekly_Edit_Date,
    ''' with the new one prefixed by _A.
    ''' </summary>
    Private Sub btn_edit_date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit_date.Click
        Dim a As Integer
        Dim newdate As String
        Dim db_date As String
        Dim cloud_old_date As String
        Dim cloud_filename As String

        If Old_Record.Items.Count = 0 Then
            MsgBox("Unable to load any dates as none exist", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please select which date that you wish to edit", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        cloud_old_date = ""
        cloud_filename = ""

        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please Select a date to edit first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        PassA = Old_Record.SelectedItem.ToString

        If Cloud_Active = True Then
            db_date = DB_Date_Format(Date_Short_Time(ListDesc(Old_Record, -1)))
            cloud_old_date = db_date.Replace("/", "_")
        End If
        Common_Edit_Date.ShowDialog()
        If pass1 = True Then Exit Sub

        newdate = Date_Short_Time(PassA)

        If Cloud_Active = True Then
            Call Date_Short_Time(ListDesc(Old_Record, -1))
            db_date = DB_Date_Format(newdate)
            cloud_filename = "_A" & db_date.Replace("/", "_")
        End If

        For a = 0 To Old_Record.Items.Count - 1
            If ListDesc(Old_Record, a) = newdate Then
                a = MsgBox("Unable to change to this date as it already exists, please choose a date which has not been used yet.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Next a

        ' Updates weekly_date on the row matching both the project and the selected
        ' weekly_date_id. The id is unchanged, so amount rows keyed by date_id and memos keyed by
        ' weekly_date_id still point at it.
        OpenSE("SELECT * FROM [tbl_weekly_date] WHERE [weekly_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [weekly_date_id] = " & ListItemD(Old_Record, Old_Record.SelectedIndex) & " ;")
        If MaxRowSE > -1 Then
            EditSE("weekly_date", 0, newdate)
            SaveSE()
        End If

        Inform_Cloud_Aware_Has_changed()

        If Cloud_Active = True Then
            Call Create_Cloud_Weekly_Edit_Date(cloud_old_date, cloud_filename, ComboItemD(Project, Project.SelectedIndex))
        End If

        Close_Preflight_Windows()

        ' Rebuilds the list so that the renamed date appears.
        View_Record_CheckedChanged(sender, Dummy)
    End Sub

    ''' <summary>
    ''' Switches to Add mode: every control that needs an existing date is disabled, the list is
    ''' emptied, and add_date becomes the source of the date that Load will create.
    ''' </summary>
    Private Sub Add_Record_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Record.CheckedChanged
        Btn_Date_Notes.Enabled = False
        btn_Delete.Enabled = False
        btn_edit_date.Enabled = False
        Old_Record.Enabled = False
        add_date.Enabled = True
        Old_Record.Items.Clear()
    End Sub

    ''' <summary>
    ''' Deletes the selected date after confirmation. On a network it first takes the project lock,
    ''' refusing if the insert fails, and afterwards removes any lock rows for the project. The date
    ''' row is matched on both weekly_date_id and project id, the cloud copy is removed by
    ''' Cloud_Date, and the list entry is removed last.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click

        Dim a As Integer
        Dim new_date As String
        Dim db_date As String


        Try
            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a record to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            a = MsgBox("Please confirm that you wish to remove this record", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If a = MsgBoxResult.No Then Exit Sub

            If Network = True Then
                Try
                    OpenSE("tbl_weekly_locked")
                    AddRowSE()
                    RowDataSE("weekly_locked", ComboItemD(Project, -1))
                    UpdateRowSE()
                    SaveSE()
                Catch ex As Exception
                    MsgBox("Unable to delete this date as another user is editing this Weekly Project.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try
            End If
            new_date = Date_Short_Time(ListDesc(Old_Record, -1))
            db_date = DB_Date_Format(new_date)
            Cloud_Date = db_date.Replace("/", "_")

            OpenSE("SELECT * FROM [tbl_weekly_date] WHERE [weekly_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & " AND [weekly_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
            If MaxRowSE > -1 Then DeleteRowSE(0)
            SaveSE()

            Inform_Cloud_Aware_Has_changed()
            If Cloud_Active = True Then
                Call Create_Cloud_Weekly_Delete(Cloud_Date, ComboItemD(Project, Project.SelectedIndex))
            End If
            If Network = True Then
                OpenSE("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                End If
            End If

            Close_Preflight_Windows()

            ' Removed last because the queries above still read the current selection.
            Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)
        Catch ex As Exception
            err("Delete Weekly Date", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Save passes update False, so the record is written and then closed; Update passes True, so
    ''' it is written and kept open.
    ''' </summary>
    Private Sub ToolStripButton1_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_save.Click
        Focus_Box.Focus()

        save_weekly(False, False)

    End Sub

    Private Sub ToolStripButton1_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Update.Click
        Focus_Box.Focus()

        save_weekly(True, False)
    End Sub
    ''' <summary>
    ''' With update True the record stays open after a successful save; with False, control
    ''' continues to label 100, which releases the lock and resets to the setup panel. exit_save
    ''' True skips the confirmation prompt. A security refusal or No at the prompt jumps to 100
    ''' without writing, so the record is still closed, while Cancel leaves everything as it was.
    ''' With no changes nothing is written, but the reset still follows unless update is True.
    ''' </summary>
    Public Sub save_weekly(ByVal update As Integer, Optional ByVal exit_save As Integer = False)


        Dim i As Integer
        Dim seq_no As Integer
        Dim message As String
        Dim value As String

        Try
            If security_mode = True AndAlso security_level(31) = True Then
                message = "Unable to save this record with your current security level on your password." & vbCr & vbCr
                message = message & "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                MsgBox(message, MsgBoxStyle.Information, Pc)

                GoTo 100
            End If


            Try
                ' Commits any open giving cell edit so CellEndEdit formats it before it is read.
                Records_M.EndEdit()
                If change = True Then
                    If exit_save = False Then

                        i = MsgBox("Do you wish to save the Weekly data entered?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Pc)
                        If i = MsgBoxResult.No Then GoTo 100
                        If i = MsgBoxResult.Cancel Then Exit Sub
                    End If

                    CursorBusy()
                    ' Saving replaces rather than merges: all amount rows for the date are
                    ' deleted, then one row per grid row is added back, giving rows first and
                    ' attendance rows after. Blank cells are stored as amount 0.
                    OpenSE("SELECT * FROM [tbl_weekly_amount] WHERE [date_id]=" & Current_Date_id & ";")
                    DeleteAllRowsSE()

                    For i = 0 To Records_M.Rows.Count - 1
                        AddRowSE()
                        seq_no = Val(Records_M.Rows(i).Cells(2).Value)
                        value = Records_M.Rows(i).Cells(1).Value

                        ' Drops the first character (the $) and a trailing .00 before Val, so
                        ' $12.50 stores 12.5 and $25.00 stores 25.
                        If Len(value) > 0 Then
                            value = Right1(value, Len(value) - 1)
                            Try
                                If Right1(value, 3) = ".00" Then
                                    value = Left1(value, Len(value) - 3)
                                End If
                            Catch ex As Exception

                            End Try


                        End If

                        RowDataSE("date_id", Current_Date_id)
                        RowDataSE("group_id", seq_no)


                        RowDataSE("amount", Val(value))

                        UpdateRowSE()


                    Next i


                    For i = 0 To Records_A.Rows.Count - 1
                        AddRowSE()
                        seq_no = Val(Records_A.Rows(i).Cells(2).Value)

                        value = Records_A.Rows(i).Cells(1).Value

                        RowDataSE("date_id", Current_Date_id)
                        RowDataSE("group_id", seq_no)
                        RowDataSE("amount", Val(value))
                        UpdateRowSE()

                    Next i
                    SaveSE()
                    ' The timestamp is taken after SaveSE. When the cloud is active, it is passed
                    ' with both grids, Cloud_Date and the project id to Create_Cloud_Weekly_File.
                    Cloud_Stamp = Cloud_Weekly_Date_TimeStamp(Current_Date_id)
                    Inform_Cloud_Aware_Has_changed()
                    If Cloud_Active = True Then
                        Call Create_Cloud_Weekly_File(Cloud_Date, Records_M, Records_A, ComboItemD(Project, Project.SelectedIndex), Cloud_Stamp)
                    End If
                    CursorFree()

                End If
                change = False

            Catch ex As Exception
                ' A failure here reports the error and leaves without reaching label 100, so the
                ' record stays open and the project lock stays held.
                CursorFree()
                err("Weekly Saving Records", ex, "", 0)
                Exit Sub
            End Try

            If update = True Then Exit Sub

100:
            ' Reset: the group rows stay but every value is cleared, the panels swap back, and the
            ' toolbar returns to offering Load only.
            Unlock_network()
            ToolStripButton_Load.Enabled = True
            ToolStripButton1_save.Enabled = False
            ToolStripButton1_Update.Enabled = False
            ToolStripButton_Load.Enabled = True
            Total_Label.Text = ""
            Btn_Date_Notes.Image = My.Resources.notes_none


            Money_In.Text = ""
            attendance_in.Text = ""
            For i = 0 To Records_A.Rows.Count - 1

                Records_A.Rows(i).Cells(1).Value = ""
            Next i

            For i = 0 To Records_M.Rows.Count - 1
                Records_M.Rows(i).Cells(1).Value = ""

            Next i

            ' Entry_Panel is disabled before Switch_Data_Entry_On_Off runs, because that method
            ' reads the panel state to pick the gray style.
            Entry_Panel.Enabled = False
            setup_panel.Enabled = True
            Call Switch_Data_Entry_On_Off()

            ' In Add mode no date is selected, so the notes button stays off.
            If Add_Record.Checked Then

                Btn_Date_Notes.Enabled = False
            End If
            change = False
            Exit Sub

        Catch ex As Exception
            err("Weekly Save Record", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' A node named R followed by a number is a report, so R12 selects report 12. Any other node,
    ''' such as an F node, leaves Load_report at 0, which hides the preview and clears
    ''' Selected_report_To_run. On Error Resume Next ignores failures in this handler.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect
        On Error Resume Next

        Dim Load_report As Integer
        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            Load_report = True
        End If
        Load_Weekly_Preview(Load_report)

    End Sub

    ''' <summary>
    ''' fnd 0 hides the preview and clears the selected report. Otherwise the preview image is the
    ''' report number plus .Rjg, looked up in Preview_Path_User and then in Preview_Path, so report
    ''' 12 reads 12.Rjg. The old image is disposed only after the new one is assigned, so the
    ''' PictureBox never holds a disposed image. If no file is found, the cover is shown instead.
    ''' </summary>
    Public Sub Load_Weekly_Preview(ByVal fnd As Integer)

        Dim rpt_path As String = ""

        If fnd = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
            Exit Sub
        End If

        ToolStripButton_Process.Enabled = True

        rpt_path = Preview_Path_User & Selected_report_To_run & ".Rjg"

        If Not File.Exists(rpt_path) Then
            rpt_path = Preview_Path & Selected_report_To_run & ".Rjg"
        End If

        If File.Exists(rpt_path) Then
            Dim Old_image As Image = Preview_Report.Image
            Preview_Report.Image = Gdip_GetImageFromFile(rpt_path)
            If Old_image IsNot Nothing Then Old_image.Dispose()

            Preview_cover.Visible = False
            Preview_Report.Visible = True
            Preview_Background.Visible = True
        Else
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Preview_Background.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' F nodes switch to image 0 when collapsing and to image 1 when expanding, for both the normal
    ''' and the selected image.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If

    End Sub

    Private Sub Report_tree_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Runs only after AfterSelect has set a report, so double-clicking an F node does nothing.
    ''' </summary>
    Private Sub Report_tree_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Report_tree.DoubleClick
        If Selected_report_To_run = 0 Then Exit Sub
        ToolStripButton_Process_Click(sender, Dummy)

    End Sub


    ''' <summary>
    ''' Enter in KeyDown runs the selected report; the same Enter also reaches Report_tree_KeyPress,
    ''' which toggles expansion.
    ''' </summary>
    Private Sub Report_tree_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode = Keys.Enter Then
            Report_tree_DoubleClick(sender, Dummy)
        End If
    End Sub

    ''' <summary>
    ''' Enter on a collapsed node collapses every other branch, then reselects and expands this one,
    ''' leaving one branch open. Enter on an expanded node just collapses it.
    ''' </summary>
    Private Sub Report_tree_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress
        If Char.ToUpper(e.KeyChar) = ChrW(13) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim myNode As Object = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = myNode
                Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same user-then-shared path rule as Load_Weekly_Preview and opens Full_Preview only
    ''' when a preview file exists.
    ''' </summary>
    Private Sub Preview_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preview_Report.Click
        Dim rpt_path As String = ""

        rpt_path = Preview_Path_User & Selected_report_To_run & ".Rjg"

        If Not File.Exists(rpt_path) Then
            rpt_path = Preview_Path & Selected_report_To_run & ".Rjg"
        End If

        If File.Exists(rpt_path) Then
            Full_Preview.ShowDialog()
        End If


    End Sub

    Private Sub ToolStripButton_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Process.Click
        Try
            If Project.Items.Count = 0 Then
                MsgBox("Unable to run any reports as no Weekly Statistics projects have been setup yet", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Nothing compares equal to the 0 that AfterSelect sets for non-report nodes, so this
            ' catches both no selection and a non-report selection.
            If Selected_report_To_run = Nothing Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Graph_Active = Nothing

            ' The project id reaches the report code through pass2. A True result from
            ' Pre_Flight_Weekly_Test stops before the viewer opens.
            pass2 = ComboItemD(Project, Project.SelectedIndex)

            If Pre_Flight_Weekly_Test() = True Then Exit Sub
            Report_Preview_button_show = True

            ' ensures that the In out is turned off
            Report_Pre_Setup()

            Report_Mode_Operation = 4 '1 preview / processing 2 - designing 3 identify area 4 - Weekly Statistics
            Dim rf As Report_Viewer = New Report_Viewer()
            rf.ShowDialog()

        Catch ex As Exception
            Dim qqq As String = ""
            err("Weekly Main Report Area Process", ex, qqq, 0)

        End Try

    End Sub

    Private Sub ToolStripButton_format_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_format.Click
        Format_Window_Mode = 3 'Weekly
        Format_Page.ShowDialog()
        ' A nonzero Format_Load_Now after the format dialog means the report should run
        ' immediately. The flag is reset to 0 first, so later openings of the dialog do not rerun
        ' the report.
        If Format_Load_Now = True Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Tag, 6)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Tutor_Location is filled before ToolBox_Help is called with selector 7.
        Tutor_Location(0) = 7
        Tutor_Location(1) = 0
        ToolBox_Help(Tag, 7)
    End Sub
    Private Sub Attendance_Filter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Attendance_Filter.TextChanged

    End Sub
End Class
