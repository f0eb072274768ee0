' The Finance form's record-loading side: toolbar and list handlers switch between an entry tab
' and a report tab and enable toolbar buttons for each. Loading a record checks the security
' flags, needs a selected project, takes a project lock row when networked, and in add mode saves
' a new date row with a fresh id. It then builds a sorted master table of people and fills the
' Records grid with name, PIN, formatted amount and ids, summing a total. Current_Date_id, c_date
' and change carry the loaded record's state into notes, saving and closing. The validation exits
' after the lock call Unlock_network, and so does closing while Entry_Panel is enabled.
Partial Public Class Finance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Format_Window_Mode and Financial_Receipt_report are set only while the modal Format_Page
    ''' dialog is open; if the dialog leaves Format_Load_Now at -1, the flag is reset first so the
    ''' report runs once through the Process handler.
    ''' </summary>
    Private Sub ToolStripButton_format_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton_format.Click

        Format_Window_Mode = 1
        Financial_Receipt_report = -1
        Format_Page.ShowDialog()
        Financial_Receipt_report = 0

        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        Dim selected_item As Integer
        ' Value1 of the chosen list item is used directly as the tab index, so item values must
        ' match tab order: 0 is the filter/entry tab, 1 the report tab, and any other value leaves
        ' the buttons as they were.
        selected_item = CType(CType(Item_list.SelectedItem, Common_ListItem.ItemData).Value1, Integer)
        TabControl.SelectedIndex = selected_item
        '
        'Filter
        If selected_item = 0 Then
            ToolStripButton_format.Enabled = False
            ToolStripButton_Process.Enabled = False
            ' An enabled Entry_Panel means a record is loaded, so saving and updating are allowed
            ' and loading or filtering is blocked until that record is finished.
            If Entry_Panel.Enabled = False Then
                ToolStripButton1_Update.Enabled = False
                ToolStripButton1_save.Enabled = False
                ToolStripButton_Load.Enabled = True
                ToolStripButton_Filters.Enabled = True
            Else
                ToolStripButton1_Update.Enabled = True
                ToolStripButton1_save.Enabled = True
                ToolStripButton_Load.Enabled = False
                ToolStripButton_Filters.Enabled = False
            End If
            '
            'Report 
        ElseIf selected_item = 1 Then
            ToolStripButton_format.Enabled = True
            ToolStripButton_Filters.Enabled = True
            ToolStripButton_Process.Enabled = True
            ToolStripButton1_Update.Enabled = False
            ToolStripButton1_save.Enabled = False
            ToolStripButton_Load.Enabled = False
        End If
    End Sub

    Private Sub ToolStripDropDownButton_Toolbox_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Toolbox.Click

        ' Opening the toolbox clears the remembered receipt filter choice, so the next filter
        ' starts from state 0.
        Receipt_Filter_memory = 0

    End Sub

    ''' <summary>
    ''' Validation runs first, then the network lock, then the date row in add mode, then the grid
    ''' fill; the order matters because later exits must release the lock taken here.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click

        Dim max As Integer
        Dim x As Integer
        Dim z As Integer
        Dim Error_Message As String
        Dim message_one As String
        Dim ID_Dummy As Integer
        Dim people_loaded As Boolean = False

        Try

            ' Security Control
            If security_mode = -1 Then
                ' Flags hold -1 for set and 0 for clear; only when index 4 is set and index 5 is
                ' clear does the grid hide names and show PINs alone.
                If security_level(4) = -1 And security_level(5) = 0 Then ' Level 4 & 5 and not level 6
                    ' Personal PIN only
                    P_I_N_Access_Only = -1
                Else
                    P_I_N_Access_Only = 0  ' we have name access
                End If
            Else
                P_I_N_Access_Only = 0 ' we have name access
            End If

            ' Name_Access starts at 0 and becomes -1 after the first row is added in PIN-only
            ' mode, so only that first row carries the notice text and every later row gets a
            ' blank name.
            Dim Name_Access As Integer

            '####################
            ' Read only access
            '####################

            If security_mode = -1 Then
                ' The read-only check comes before any lock or write, so nothing needs undoing
                ' when it exits.
                If security_level(31) = -1 Then
                    message_one = "Unable to create a new record or perform a save operation with your password." & Chr(13) & Chr(13)
                    Error_Message = "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                    MsgBox(message_one & Error_Message, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' With no project selected nothing has been locked yet, so a plain Exit Sub is enough
            ' here.
            If Project.SelectedIndex = -1 Then
                x = MsgBox("Unable to enter a financial project as no financial projects have been setup. Please go to the financial setup area that is accessed from the main menu setup tab to enter a new financial project.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim c_date_query As String

            If View_Record.Checked = True Then

                If Old_Record.SelectedIndex = -1 Then
                    MsgBox("Please choose which date you wish to load first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                Else
                    ' Cloud_Date is the database-formatted date with each slash turned into an
                    ' underscore, so a value shaped like a/b/c becomes a_b_c.
                    c_date_query = Date_Short_Time(ListDesc(Old_Record, -1))
                    Cloud_Date = DB_Date_Format(c_date_query).Replace("/", "_")
                End If
            End If

            If Network = -1 Then


                OpenSV("tbl_locked_area")

                ' When tbl_locked_area is empty MaxRowSV is -1 and the loop never runs; any row
                ' with locked_area 5 blocks entry before the project lock is taken.
                For x = 0 To MaxRowSV
                    If ViewSV("locked_area", x) = 5 Then  'data is being edited within the finance setup area
                        Error_Message = "Unable to enter this Finance as another user in the Finance Setup area" & Carriage_R_D
                        message_one = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                        MsgBox(Error_Message & message_one, MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next x

                ' lock finance project data
                Try
                    ' Any exception while adding and saving the lock row is treated as the project
                    ' already being held by another user.
                    OpenSE("tbl_finance_locked")

                    AddRowSE()
                    RowDataSE("finance_locked", ComboItemD(Project, Project.SelectedIndex))
                    UpdateRowSE()
                    SaveSE()
                Catch ex As Exception
                    Error_Message = "Unable to enter this Financial Project as another user is either editing this Financial Project or is in the Financial Setup area." & Carriage_R_D
                    message_one = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Financial Project. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Financial project found in the Setup area at the Main Menu."
                    MsgBox(Error_Message & message_one, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try

            End If


            ' In add mode the date must not already exist for this project; the new date row is
            ' saved here, before any people are loaded.
            If Add_Record.Checked = True Then  ' quick check to prevent using a date already retrieved.

                Close_Preflight_Windows()

                c_date_query = Date_Short_Time(add_date.Value)

                Cloud_Date = DB_Date_Format(c_date_query).Replace("/", "_")

                OpenSE("SELECT * FROM [tbl_finance_date] WHERE [finance_date] = #" & DB_Date_Format(c_date_query) & "# AND [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                If MaxRowSE > -1 Then
                    max = MsgBox("This date has already been used. Please enter another date or choose the View / Alter option to edit an existing date.", MsgBoxStyle.Information, Pc)
                    Unlock_network()
                    Exit Sub
                Else
                    ' get_unique_id returns -1 on success, and ID_Dummy is then used as the new
                    ' row's finance_date_id and later as Current_Date_id.
                    If get_unique_id(ID_Dummy, 20) = -1 Then
                        AddRowSE()
                        RowDataSE("finance_date_id", ID_Dummy)
                        RowDataSE("finance_date", c_date_query)
                        RowDataSE("finance_project_id", ComboItemD(Project, Project.SelectedIndex))
                        UpdateRowSE()
                        SaveSE()
                    Else             ' to protect from potential progran corruption
                        MsgBox("Unable to create unique finance ID for a new record, please close Pastoral Care and restart it then try again", MsgBoxStyle.Information, Pc)
                        Unlock_network()
                        Exit Sub
                    End If
                End If

            End If

            ' Load and setup are disabled before the grid is rebuilt; the no-people path below
            ' turns them back on.
            ToolStripButton_Load.Enabled = False
            setup_panel.Enabled = False

            Records.Rows.Clear()

            Dim total As Single
            total = 0

            ' c_date stays empty unless the load reaches the end, where it is set from the chosen
            ' date.
            c_date = ""

            '******************************************
            ' MUST SORT NAMES IN ALPHABETICAL ORDER 
            ' OTHERWISE DATABASE MERGE WON'T WORK
            '******************************************

            ' Force Name Order
            Format_Progress_Run = 1
            ' The force-order flag is set only for the modal dialog that fills Master_Table, whose
            ' columns are read below as 0 and 1 for the name parts, 2 as a further id and 3 as
            ' person_id.
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0

            ' An empty Master_Table skips the grid fill, leaves people_loaded False and falls into
            ' the no-people path.
            If Master_Table.Rows.Count <> 0 Then
                Common_Progress_Load.Show()
                ' DoEvents lets the progress window paint before the long loop starts.
                System.Windows.Forms.Application.DoEvents()

                If Name_Order.Checked = True Then

                    ' tbl_pin is opened as the first set and the finance data as the second; in
                    ' the loop LRow reads personal_pin rows and LRow2 reads Data rows for the same
                    ' person_id.
                    OpenSV("tbl_pin")

                    If Add_Record.Checked = True Then
                        OpenSV2("SELECT * FROM [Qry_finance_data] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [finance_date_id]=" & ID_Dummy & ";")
                    Else
                        OpenSV2("SELECT * FROM [Qry_finance_data] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [finance_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & ";")
                    End If

                    ' Only the PIN set is tested for rows: with no PINs the panels are reset, the
                    ' lock is released and the load stops.
                    If MaxRowSV = -1 Then
                        Common_Progress_Load.Dispose()
                        ToolStripButton_Load.Enabled = True
                        setup_panel.Enabled = True
                        Entry_Panel.Enabled = False
                        max = MsgBox("Unable to Load any people. Personal P.I.N. numbers for individuals need to be set up in each family file for the people you wish to attach financial information to.", MsgBoxStyle.Information, Pc)

                        Unlock_network()
                        Exit Sub
                    Else
                        ' The maximum is Count - 1 because the loop index runs from 0 to Count - 1
                        ' and sets Value to each.
                        Common_Progress_Load.ProgressBar.Maximum = Master_Table.Rows.Count - 1

                        Dim Pin_Rows As Object
                        Dim Data_Rows As Object
                        Dim NR_PIN As Integer
                        Dim S_data As Single
                        Dim F_data As String

                        For x = 0 To Master_Table.Rows.Count - 1

                            Common_Progress_Load.ProgressBar.Value = x
                            Common_Progress_Load.Refresh()

                            ' People with no PIN row are skipped, so the grid holds only people
                            ' with a PIN, in Master_Table's alphabetical order, and only the first
                            ' matching row is used.
                            Pin_Rows = LRow("person_id=" & Val(Master_Table.Rows(x).Item(3)))
                            If Pin_Rows.length > 0 Then
                                NR_PIN = Vrow(Pin_Rows(0)("personal_pin"))
                                Data_Rows = LRow2("person_id=" & Val(Master_Table.Rows(x).Item(3)))
                                If Data_Rows.length > 0 Then
                                    S_data = Vrow(Data_Rows(0)("Data"))
                                    ' FormatCurrency with -1 digits uses the regional default,
                                    ' shows negatives in parentheses and does not group digits, so
                                    ' under a two-digit dollar locale 1234.5 shows as $1234.50 and
                                    ' -5 as ($5.00).
                                    F_data = FormatCurrency(S_data, -1, TriState.UseDefault, TriState.True, TriState.False)
                                    ' The total adds the raw Single values, and people without a
                                    ' Data row get a blank amount cell that adds nothing.
                                    total += S_data
                                Else
                                    F_data = ""
                                End If
                                If P_I_N_Access_Only = 0 Then
                                    ' Grid columns are full name, PIN, formatted amount, person_id
                                    ' (item 3) and item 2 of the master row.
                                    Records.Rows.Add(Master_Table.Rows(x).Item(0) & " " & Master_Table.Rows(x).Item(1), NR_PIN, F_data, Master_Table.Rows(x).Item(3), Master_Table.Rows(x).Item(2))
                                Else
                                    If Name_Access = 0 Then
                                        Name_Access = -1
                                        Records.Rows.Add("Security Does Not Allow Name Access", NR_PIN, F_data, Master_Table.Rows(x).Item(3), Master_Table.Rows(x).Item(2))
                                    Else
                                        Records.Rows.Add("", NR_PIN, F_data, Master_Table.Rows(x).Item(3), Master_Table.Rows(x).Item(2))
                                    End If
                                End If
                            End If
                        Next x
                    End If
                End If

                '**********************************
                ' Personal PIN order
                '**********************************
                If Pin_Order.Checked = True Then
                    '  SHOW ALL DATA FROM THAT OF THIS FILE 
                    OpenSV("Qry_finance_pin_order")

                    If Add_Record.Checked = True Then
                        OpenSV2("SELECT * FROM [Qry_finance_data] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [finance_date_id]=" & ID_Dummy & ";")
                    Else
                        OpenSV2("SELECT * FROM [Qry_finance_data] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [finance_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & ";")
                    End If

                    ' Here an empty PIN query unlocks without exiting; the grid stays empty, so
                    ' the no-people path below runs as well.
                    If MaxRowSV = -1 Then
                        setup_panel.Enabled = False
                        Entry_Panel.Enabled = False
                        max = MsgBox("Unable to Load any people. Personal P.I.N. numbers for individuals need to be set up in each family file for the people you wish to attach financial information to.", MsgBoxStyle.Information, Pc)
                        Unlock_network()
                    Else
                        ' MaxRowSV is used as the maximum because the loop below runs from 0 to
                        ' MaxRowSV.
                        Common_Progress_Load.ProgressBar.Maximum = MaxRowSV
                        Dim Data_Rows As Object
                        Dim NR_PIN As Integer
                        Dim NR_ID As Integer
                        Dim S_data As Single
                        Dim F_data As String

                        ' Rows follow the PIN query's order, and each is matched to Master_Table
                        ' by person_id with a linear search, so query rows with no matching person
                        ' are dropped.
                        For x = 0 To MaxRowSV
                            Common_Progress_Load.ProgressBar.Value = x
                            Common_Progress_Load.Refresh()

                            NR_PIN = ViewSV("personal_pin", x)
                            NR_ID = ViewSV("person_id", x)

                            For z = 0 To Master_Table.Rows.Count - 1
                                If NR_ID = Val(Master_Table.Rows(z).Item(3)) Then

                                    Data_Rows = LRow2("person_id=" & Val(Master_Table.Rows(z).Item(3)))
                                    If Data_Rows.length > 0 Then
                                        S_data = Vrow(Data_Rows(0)("Data"))
                                        F_data = FormatCurrency(S_data, -1, TriState.UseDefault, TriState.True, TriState.False)
                                        total += S_data
                                    Else
                                        F_data = ""
                                    End If
                                    If P_I_N_Access_Only = 0 Then
                                        Records.Rows.Add(Master_Table.Rows(z).Item(0) & " " & Master_Table.Rows(z).Item(1), NR_PIN, F_data, Master_Table.Rows(z).Item(3), Master_Table.Rows(z).Item(2))
                                    Else
                                        If Name_Access = 0 Then
                                            Name_Access = -1
                                            Records.Rows.Add("Security Does Not Allow Name Access", NR_PIN, F_data, Master_Table.Rows(z).Item(3), Master_Table.Rows(z).Item(2))
                                        Else
                                            Records.Rows.Add("", NR_PIN, F_data, Master_Table.Rows(z).Item(3), Master_Table.Rows(z).Item(2))
                                        End If
                                    End If
                                    ' Leaving the inner loop at the first match keeps one grid row
                                    ' per PIN row even when Master_Table holds duplicate ids.
                                    Exit For
                                End If
                            Next z
                        Next x
                    End If
                End If

90:             Common_Progress_Load.Dispose()

                ' Brings the form back above the progress window just disposed.
                Me.BringToFront()

                If Records.Rows.Count <> 0 Then
                    people_loaded = True
                End If

            End If

            'Exits here if no records have been retrieved.

            If people_loaded = False Then

100:            family_portrait.Enabled = False

                ' Resets the toolbar and panels to the pre-load state; Exit Try then jumps past
                ' the catch to End Sub.
                ToolStripButton_Load.Enabled = True
                ToolStripButton1_save.Enabled = False
                ToolStripButton1_Update.Enabled = False

                ToolStripButton_Filters.Enabled = True
                ToolStripButton_Load.Enabled = True

                Entry_Panel.Enabled = False
                setup_panel.Enabled = True

                Total_Label.Text = ""
                ' Turning off header visual styles lets the gray fore color take effect, so the
                ' empty grid looks inactive until a load succeeds.
                Records.EnableHeadersVisualStyles = False
                Records.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

                Btn_Date_Notes.Image = My.Resources.notes_none

                Unlock_network()

                MsgBox("No people found for loading in", MsgBoxStyle.Information, Pc)

                Exit Try

            End If

            ' continue loading data here

            If Disable_portrait_display = 0 Then
                family_portrait.Enabled = True
            End If

            ToolStripButton_Load.Enabled = False
            ToolStripButton1_save.Enabled = True
            ToolStripButton1_Update.Enabled = True

            ToolStripButton_Filters.Enabled = False
            Records.EnableHeadersVisualStyles = True
            setup_panel.Enabled = False
            Entry_Panel.Enabled = True

            ' c_date comes from the picker in add mode or from the selected list text in view
            ' mode, and it feeds the total label below.
            If Add_Record.Checked = True Then
                c_date = Date_Short_Time(add_date.Value)
            Else
                c_date = Old_Record.SelectedItem.ToString
            End If

            Total_Label.Text = "Total received for " & c_date & " = " & FormatCurrency(total, -1, TriState.UseDefault, TriState.True, TriState.False)

            If Add_Record.Checked = True Then
                ' Current_Date_id must be set before Test_Notes_Active runs, because that query
                ' filters memos by it.
                Current_Date_id = ID_Dummy
            Else
                Current_Date_id = ListItemD(Old_Record, Old_Record.SelectedIndex)
            End If

            ' A change value of 0 marks the freshly loaded grid as unsaved-free; FormClosing asks
            ' to save only when it is -1.
            change = 0

            Enter_amount.Focus()

            Test_Notes_Active()

            Btn_Date_Notes.Enabled = True
            Btn_Date_Notes.Enabled = True

        Catch ex As Exception
            Error_Message = ""
            ' Load errors go to the shared err handler with an empty message; the catch does not
            ' release the lock.
            err("Finance Load Record", ex, Error_Message, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the active notes image when any tbl_finance_memo row exists for Current_Date_id,
    ''' otherwise the empty one.
    ''' </summary>
    Public Sub Test_Notes_Active()
        OpenSV("SELECT * FROM [tbl_finance_memo] WHERE [finance_date_id]=" & Current_Date_id & ";")
        If MaxRowSV > -1 Then
            Btn_Date_Notes.Image = My.Resources.notes_active
        Else
            Btn_Date_Notes.Image = My.Resources.notes_none
        End If
    End Sub

    ''' <summary>
    ''' DoEvents lets the form paint before the portrait placeholders and the report tree are built.
    ''' </summary>
    Private Sub Finance_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Application.DoEvents()

        If Disable_portrait_display = 0 Then
            Address_book_Blank_Photos(Me.family_portrait, Me.Portrait_background)
        End If
        '#####################################
        ' Build Finance Report Tree Selections
        '#####################################

        Application.DoEvents()

        Build_Finance_Report_tree(Report_tree, ImageList1)

        ' loaded is set to -1 after the tree is built, so Project_SelectedIndexChanged ignores
        ' index changes made while the form was still starting; it is set even when no projects
        ' exist.
        loaded = -1

        If Project.Items.Count = 0 Then
            MsgBox("Currently the Finance Records area is yet to be setup with any financial projects" & Carriage_R_D & "To create a financial project return to the main menu then choose the 'Setup' option then choose 'Roll - Finance - Weekly Statistics'", MsgBoxStyle.Information, Pc)
            ' currently no finance project records setup
            setup_panel.Enabled = False
            Exit Sub
        End If

    End Sub

    Private Sub Finance_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Entry_Panel.Enabled = True Then


            ' Yes saves through save_finance(0, -1) and closes, No discards the edits and closes,
            ' and Cancel keeps the form open and skips the unlock and cleanup below.
            If change = -1 Then
                Dim ans As MsgBoxResult
                ans = MsgBox("Data exists that needs saving" & Carriage_R_D & "Save Data now?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Pc)
                If ans = vbYes Then
                    save_finance(0, -1)
                End If
                If ans = vbCancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            Unlock_network()
        End If

        ' After any unlock the helper forms are disposed and the receipt list and date range
        ' cleared before control returns to the main menu.
        Access_Form_Page.Dispose()

        Finance_Receipt_Listbox.Items.Clear()

        Receipt_From_Date = ""
        Receipt_To_Date = ""

        Close_Preflight_Windows()
        Return_To_Main_Menu(Me)

    End Sub

    ''' <summary>
    ''' Disposes the four auxiliary windows; it is called when adding a new date and when the form
    ''' closes.
    ''' </summary>
    Public Sub Close_Preflight_Windows()

        Pre_Flight_Custom_Receipt.Dispose()
        Finance_PIN_Analysis.Dispose()
        Pre_Flight_Setup.Dispose()
        Pre_Flight_Finance_Records_Notes.Dispose()

    End Sub

    Private Sub Financer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F-key handling is delegated with the form's Tag, which LoadHelpKey receives as its help
        ' context.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try
            ' Changes before the form has finished showing, or with no selection, are ignored.
            If loaded = 0 Then Exit Sub
            If Project.SelectedIndex = -1 Then Exit Sub
            ' Saves the chosen project under slot 4, then in view mode calls the view handler
            ' directly to reload that project's date list.
            Save_Project_Position(4, Project)
            If View_Record.Checked = True Then View_Record_CheckedChanged(sender, Dummy)
        Catch ex As Exception
            err("Changing Finance Project", ex, "", 0)
        End Try
    End Sub

    Private Sub View_Record_CheckedChanged(sender As Object, e As EventArgs) Handles View_Record.CheckedChanged
        Try

            CursorBusy()

            Old_Record.Items.Clear()
            ' Rebuilds the date list for the current project; each entry shows the short date and
            ' carries finance_date_id, which ListItemD later returns for the data and notes
            ' queries.
            OpenSV("SELECT * FROM [Qry_finance_load_dates] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
            For x As Integer = 0 To MaxRowSV
                ListBuild(Old_Record, Date_Short_Time(ViewSV("finance_date", x)), ViewSV("finance_date_id", x))
            Next

            CursorFree()

            ' Selecting index 0 picks the first date, and the notes, delete, edit and list
            ' controls are enabled only when at least one date exists.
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
            add_date.Enabled = False

        Catch ex As Exception
            err("Finance View Record Option", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Add mode uses the date picker alone, so the list of existing dates and its buttons are
    ''' cleared and disabled.
    ''' </summary>
    Private Sub Add_Record_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Record.CheckedChanged
        Btn_Date_Notes.Enabled = False
        btn_Delete.Enabled = False
        btn_edit_date.Enabled = False
        Old_Record.Enabled = False
        add_date.Enabled = True
        Old_Record.Items.Clear()
    End Sub

End Class
