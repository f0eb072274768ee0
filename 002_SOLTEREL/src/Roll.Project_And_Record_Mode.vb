' Drives the roll form's project switching and record-mode handling. Choosing a project reads that
' project's setup row and uses it to order the attendance list, the visitors grid and the family
' buttons. It also copies per-button settings and function-key presets into shared arrays, then
' greys out the visitors grid. The view and add modes fill or clear the list of stored roll dates
' and turn the date buttons on or off to match. Editing or deleting a date writes to the database,
' notifies cloud sync when it is active, disposes the pre-flight windows and updates the date
' list. Shared flags such as loaded, loading_append, MaxRowSV/MaxRowSE and PassA/pass1 are set in
' one routine and read in another, so the order of calls matters.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Math


Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds everything that depends on the chosen project: attendance items, visitor rows,
    ''' family buttons, button settings, append mode and function-key presets.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Dim a As Integer
        Dim c As Integer
        Dim d As Integer
        Dim e1 As Integer
        Dim Btns(10) As String
        Dim Number(10) As Integer

        Try
            ' An index of -1 means nothing is selected; every query below reads the project id
            ' through Project.SelectedIndex, so the routine stops here.
            If Project.SelectedIndex = -1 Then Exit Sub

            ' Only when loaded is -1 is the list position saved under slot 6 and, in view mode,
            ' the date list reloaded for the new project.
            If loaded = -1 Then
                Call Project_Listbox_Postion.Save_Project_Position(6, Project)
                If View_Record.Checked = True Then
                    Call View_Record_CheckedChanged(sender, Dummy)
                End If
            End If

            ' The lists, visitor rows and all eleven family buttons are cleared first so nothing
            ' from the previous project is left behind when the new setup has fewer entries.
            attendance.Items.Clear()

            Visitors_grid.Rows.Clear()
            Call Reset_Family_Buttons()

            ' Only row 0 of the setup is read. If the project has no setup row (MaxRowSV = -1),
            ' the lists stay empty and button_attendance, button_type and include_as_full keep
            ' their previous values.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
            If MaxRowSV > -1 Then
                ' Indexes 0–6 hold service labels and 7–10 hold absence labels; index + 1 (1–11)
                ' becomes the value stored with each list item and grid row.
                Btns(0) = DB_Family_View_Single.ViewSV("service1", 0)
                Btns(1) = DB_Family_View_Single.ViewSV("service2", 0)
                Btns(2) = DB_Family_View_Single.ViewSV("service3", 0)
                Btns(3) = DB_Family_View_Single.ViewSV("service4", 0)
                Btns(4) = DB_Family_View_Single.ViewSV("service5", 0)
                Btns(5) = DB_Family_View_Single.ViewSV("service6", 0)
                Btns(6) = DB_Family_View_Single.ViewSV("service7", 0)
                Btns(7) = DB_Family_View_Single.ViewSV("absent1", 0)
                Btns(8) = DB_Family_View_Single.ViewSV("absent2", 0)
                Btns(9) = DB_Family_View_Single.ViewSV("absent3", 0)
                Btns(10) = DB_Family_View_Single.ViewSV("absent4", 0)

                ' Number(d) is the display position for Btns(d); 0 means no position is set.
                Number(0) = DB_Family_View_Single.ViewSV("Location1", 0)
                Number(1) = DB_Family_View_Single.ViewSV("Location2", 0)
                Number(2) = DB_Family_View_Single.ViewSV("Location3", 0)
                Number(3) = DB_Family_View_Single.ViewSV("Location4", 0)
                Number(4) = DB_Family_View_Single.ViewSV("Location5", 0)
                Number(5) = DB_Family_View_Single.ViewSV("Location6", 0)
                Number(6) = DB_Family_View_Single.ViewSV("Location7", 0)
                Number(7) = DB_Family_View_Single.ViewSV("Location8", 0)
                Number(8) = DB_Family_View_Single.ViewSV("Location9", 0)
                Number(9) = DB_Family_View_Single.ViewSV("Location10", 0)
                Number(10) = DB_Family_View_Single.ViewSV("Location11", 0)

                ' Labels are placed by position 1 to 11 first, then every position-0 label in
                ' index order. With Number = {2,1,0,…}, the order is Btns(1), Btns(0), Btns(2).
                ' Two labels sharing a position both appear, lower index first. A label with a
                ' position outside 0–11 never appears.
                a = 0
                For c = 1 To 11
                    For d = 0 To 10
                        If Number(d) = c Then
                            ' Empty labels are skipped, so they never use up a family button; a is
                            ' passed ByRef and goes up once per label shown.
                            If Len(Btns(d)) > 0 Then
                                Call ListBuild(attendance, Btns(d), d + 1)
                                ' Only services (values 1–7) get a visitors row, made of label,
                                ' blank count and value. Absence entries appear only in the
                                ' attendance list.
                                If d + 1 < 8 Then Visitors_grid.Rows.Add(Btns(d), "", d + 1)
                                Call Set_family_buttons(a)
                            End If
                        End If
                    Next
                Next
                For d = 0 To 10
                    If Number(d) = 0 Then
                        If Len(Btns(d)) > 0 Then
                            Call ListBuild(attendance, Btns(d), d + 1)
                            If d + 1 < 8 Then Visitors_grid.Rows.Add(Btns(d), "", d + 1)
                            Call Set_family_buttons(a)
                        End If
                    End If
                Next

                ' Each mouse_* column is copied into button_attendance at the same index used for
                ' Btns; the If/Else gives the same result as a plain assignment.
                e1 = DB_Family_View_Single.ViewSV("mouse_service1", 0)
                If e1 <> 0 Then button_attendance(0) = e1 Else button_attendance(0) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service2", 0)
                If e1 <> 0 Then button_attendance(1) = e1 Else button_attendance(1) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service3", 0)
                If e1 <> 0 Then button_attendance(2) = e1 Else button_attendance(2) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service4", 0)
                If e1 <> 0 Then button_attendance(3) = e1 Else button_attendance(3) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service5", 0)
                If e1 <> 0 Then button_attendance(4) = e1 Else button_attendance(4) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service6", 0)
                If e1 <> 0 Then button_attendance(5) = e1 Else button_attendance(5) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_service7", 0)
                If e1 <> 0 Then button_attendance(6) = e1 Else button_attendance(6) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_absent1", 0)
                If e1 <> 0 Then button_attendance(7) = e1 Else button_attendance(7) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_absent2", 0)
                If e1 <> 0 Then button_attendance(8) = e1 Else button_attendance(8) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_absent3", 0)
                If e1 <> 0 Then button_attendance(9) = e1 Else button_attendance(9) = 0
                e1 = DB_Family_View_Single.ViewSV("mouse_absent4", 0)
                If e1 <> 0 Then button_attendance(10) = e1 Else button_attendance(10) = 0

                ' button_type comes from the individual column, and include_as_full(0–3) comes
                ' from include1–include4.
                c = DB_Family_View_Single.ViewSV("individual", 0)
                If c <> 0 Then button_type = c Else button_type = 0

                c = DB_Family_View_Single.ViewSV("include1", 0)
                If c <> 0 Then include_as_full(0) = c Else include_as_full(0) = 0
                c = DB_Family_View_Single.ViewSV("include2", 0)
                If c <> 0 Then include_as_full(1) = c Else include_as_full(1) = 0
                c = DB_Family_View_Single.ViewSV("include3", 0)
                If c <> 0 Then include_as_full(2) = c Else include_as_full(2) = 0
                c = DB_Family_View_Single.ViewSV("include4", 0)
                If c <> 0 Then include_as_full(3) = c Else include_as_full(3) = 0

                ' Setting loading_append to -1 makes Append_records_CheckedChanged return early,
                ' so loading the stored mode does not write it straight back to the database.
                loading_append = -1
                If CInt(DB_Family_View_Single.ViewSV("append_mode", 0)) <> 0 Then
                    Append_records.Checked = True
                Else
                    Append_records.Checked = False
                End If
                loading_append = 0

            End If

            'RESET FUNCTION KEYS
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_roll_pre_programmed_buttons] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
            ' Each preset row is stored under its f_key_no, and columns 1–11 match button values
            ' 1–11. Keys of 21 or higher are ignored, and keys with no row keep whatever f_setup
            ' already held.
            For c = 0 To MaxRowSV
                d = DB_Family_View_Single.ViewSV("f_key_no", c)
                If d < 21 Then
                    f_setup(d, 1) = DB_Family_View_Single.ViewSV("service_1", c)
                    f_setup(d, 2) = DB_Family_View_Single.ViewSV("service_2", c)
                    f_setup(d, 3) = DB_Family_View_Single.ViewSV("service_3", c)
                    f_setup(d, 4) = DB_Family_View_Single.ViewSV("service_4", c)
                    f_setup(d, 5) = DB_Family_View_Single.ViewSV("service_5", c)
                    f_setup(d, 6) = DB_Family_View_Single.ViewSV("service_6", c)
                    f_setup(d, 7) = DB_Family_View_Single.ViewSV("service_7", c)
                    f_setup(d, 8) = DB_Family_View_Single.ViewSV("absent_1", c)
                    f_setup(d, 9) = DB_Family_View_Single.ViewSV("absent_2", c)
                    f_setup(d, 10) = DB_Family_View_Single.ViewSV("absent_3", c)
                    f_setup(d, 11) = DB_Family_View_Single.ViewSV("absent_4", c)
                End If
            Next

            For c = 0 To (Visitors_grid.Rows.Count - 1)
                Visitors_grid.Rows(c).DefaultCellStyle.ForeColor = Color.Gray
            Next
            ' Turn_Visitor_Grid_off clears the count column and leaves every row light grey until
            ' Turn_Visitor_Grid_on is called.
            Call Turn_Visitor_Grid_off()

            Visitors_grid.EnableHeadersVisualStyles = False
            Visitors_grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Visitors_grid.ClearSelection()

            ' In view mode the stored dates are listed again for the project that is now selected.
            If View_Record.Checked = True Then
                Call View_Record_CheckedChanged(sender, Dummy)
            End If

        Catch ex As Exception
            Call err("Changing Roll Project", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks column 1 of every visitor row and greys the header and the rows.
    ''' EnableHeadersVisualStyles must be False, otherwise WinForms ignores the header ForeColor.
    ''' </summary>
    Sub Turn_Visitor_Grid_off()
        Dim y As Integer

        For y = 0 To (Visitors_grid.Rows.Count - 1)
            Visitors_grid.Rows(y).Cells(1).Value = ""
        Next
        Visitors_grid.EnableHeadersVisualStyles = False
        Visitors_grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
        Visitors_grid.ClearSelection()
        For y = 0 To (Visitors_grid.Rows.Count - 1)
            Visitors_grid.Rows(y).DefaultCellStyle.ForeColor = Color.LightGray
        Next
    End Sub

    ''' <summary>
    ''' Reverses Turn_Visitor_Grid_off by restoring themed headers and black rows; column 1 values
    ''' are not refilled.
    ''' </summary>
    Sub Turn_Visitor_Grid_on()

        Visitors_grid.EnableHeadersVisualStyles = True

        Dim x As Integer

        For x = 0 To (Visitors_grid.Rows.Count - 1)
            Visitors_grid.Rows.Item(x).DefaultCellStyle.ForeColor = Color.Black
        Next

    End Sub

    ''' <summary>
    ''' btn is ByRef, so the caller's counter moves on before the matching button is shown. A
    ''' counter of 0 becomes 1 and shows family1. Values above 11 show nothing.
    ''' </summary>
    Sub Set_family_buttons(ByRef btn As Integer)
        btn += 1

        Select Case btn
            Case 1
                family1.Visible = True
            Case 2
                family2.Visible = True
            Case 3
                family3.Visible = True
            Case 4
                family4.Visible = True
            Case 5
                family5.Visible = True
            Case 6
                family6.Visible = True
            Case 7
                family7.Visible = True
            Case 8
                family8.Visible = True
            Case 9
                family9.Visible = True
            Case 10
                family10.Visible = True
            Case 11
                Family11.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' Hides all eleven buttons so Set_family_buttons can show exactly one per configured label.
    ''' </summary>
    Sub Reset_Family_Buttons()
        family1.Visible = False
        family2.Visible = False
        family3.Visible = False
        family4.Visible = False
        family5.Visible = False
        family6.Visible = False
        family7.Visible = False
        family8.Visible = False
        family9.Visible = False
        family10.Visible = False
        Family11.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the checkbox as 1 or 0 in Append_Mode on setup row 0 of the current project. On Error
    ''' Resume Next means any failure, such as a missing setup row, is silently ignored.
    ''' </summary>
    Private Sub Append_records_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Append_records.CheckedChanged
        Dim a As Integer
        On Error Resume Next
        ' -1 is set only while the project handler is loading the stored value.
        If loading_append = -1 Then Exit Sub

        Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")

        If Append_records.Checked = True Then
            a = 1
        Else
            a = 0
        End If
        Call DB_Family_Edit_Single.EditSE("Append_Mode", 0, a)
        Call DB_Family_Edit_Single.SaveSE()

    End Sub

    ''' <summary>
    ''' Double-clicking a stored date does the same thing as the toolbar Load button.
    ''' </summary>
    Private Sub Old_Record_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.DoubleClick
        Call ToolStripButton_Load_Click(sender, Dummy)
    End Sub

    ''' <summary>
    ''' Runs on every change of Add_Record, whether it is being checked or cleared. It disables
    ''' every action on stored dates, empties their list and enables only add_date.
    ''' </summary>
    Private Sub Add_Record_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Record.CheckedChanged
        Btn_Date_Notes.Enabled = False
        btn_Delete.Enabled = False
        btn_edit_date.Enabled = False
        Old_Record.Enabled = False
        add_date.Enabled = True
        ToolStripButton_transfer.Enabled = False
        Old_Record.Items.Clear()
    End Sub

    ''' <summary>
    ''' Fills Old_Record from the date query, with text from Date_Short_Time and roll_date_id as the
    ''' item value. Other routines also call it directly to refresh the list. add_date is always
    ''' disabled afterwards.
    ''' </summary>
    Private Sub View_Record_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_Record.CheckedChanged
        Dim Loop1 As Integer
        Try
            Call CursorBusy()
            Old_Record.Items.Clear()
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")

            For Loop1 = 0 To MaxRowSV
                Call ListBuild(Old_Record, Date_Short_Time(DB_Family_View_Single.ViewSV("roll_date", Loop1)), DB_Family_View_Single.ViewSV("roll_date_id", Loop1))
            Next
            Call CursorFree()

            ' With at least one date, the first one is selected and the date actions are enabled;
            ' with none, they are all disabled.
            If Old_Record.Items.Count > 0 Then
                Old_Record.SelectedIndex = 0
                Btn_Date_Notes.Enabled = True
                btn_Delete.Enabled = True
                Old_Record.Enabled = True
                btn_edit_date.Enabled = True
                ToolStripButton_transfer.Enabled = True
            Else
                Btn_Date_Notes.Enabled = False
                btn_Delete.Enabled = False
                Old_Record.Enabled = False
                btn_edit_date.Enabled = False
                ToolStripButton_transfer.Enabled = False
            End If
            add_date.Enabled = False
        Catch ex As Exception
            Call err("Roll View Record Option", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Value1 of the chosen item is used directly as the tab index. Choices other than 0 and 1
    ''' change the tab but leave the toolbar as it is.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        Dim Choice As Integer

        Choice = CType(Item_list.SelectedItem, ItemData).Value1
        TabControl.SelectedIndex = Choice

        Select Case Choice
            Case 0

                ToolStripButton_Sort.Enabled = False
                ToolStripButton_format.Enabled = False
                ToolStripButton_Process.Enabled = False

                ' A disabled entry_Panel allows loading and filtering only; an enabled one allows
                ' update, kiosk and save but not loading.
                If entry_Panel.Enabled = False Then
                    ToolStripButton1_Update.Enabled = False
                    ToolStripButton1_Kiosk_Main.Enabled = False
                    ToolStripButton1_save.Enabled = False
                    ToolStripButton_Load.Enabled = True
                    ToolStripButton_Filters.Enabled = True
                Else
                    ToolStripButton1_Update.Enabled = True
                    ToolStripButton1_Kiosk_Main.Enabled = True
                    ToolStripButton1_save.Enabled = True
                    ToolStripButton_Load.Enabled = False
                    ToolStripButton_Filters.Enabled = False
                End If

            Case 1

                ToolStripButton_Sort.Enabled = True
                ToolStripButton_format.Enabled = True
                ToolStripButton_Filters.Enabled = True

                ' Sorting is offered only for reports 801 and 802.
                If Selected_report_To_run = 801 Or Selected_report_To_run = 802 Then
                    ToolStripButton_Sort.Enabled = True
                Else
                    ToolStripButton_Sort.Enabled = False
                End If

                ToolStripButton_Process.Enabled = True

                ToolStripButton1_Kiosk_Main.Enabled = False
                ToolStripButton1_Update.Enabled = False
                ToolStripButton1_save.Enabled = False
                ToolStripButton_Load.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' PassA carries the selected date text into Common_Edit_Date and the new date back out. The
    ''' update runs only when pass1 is not -1 after the dialog closes.
    ''' </summary>
    Private Sub btn_edit_date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit_date.Click
        Dim New_Date As String
        Dim old_cloud_date As String
        Dim CloudDate As String
        Dim circuit_breaker As Integer
        Dim Cloud_date1 As String

        If Old_Record.Items.Count = 0 Then
            MsgBox("Unable to load any dates as none exist", vbInformation, Pc)
            Exit Sub
        End If

        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please select which date that you wish to edit", vbInformation, Pc)
            Exit Sub
        End If

        old_cloud_date = ""
        CloudDate = ""

        PassA = Old_Record.SelectedItem.ToString()

        ' Cloud keys are the DB_Date_Format text with slashes turned into underscores, so x/y/z
        ' becomes x_y_z. The new key also gets an _A prefix.
        If Cloud_Active = -1 Then
            Cloud_date1 = DB_Date_Format(Date_Short_Time(ListDesc(Old_Record, -1)))
            old_cloud_date = Cloud_date1.Replace("/", "_")
        End If
        Common_Edit_Date.ShowDialog()
        If pass1 <> -1 Then

            New_Date = Date_Short_Time(PassA)
            If Cloud_Active = -1 Then
                Date_Short_Time(ListDesc(Old_Record, -1))
                Cloud_date1 = DB_Date_Format(New_Date)
                CloudDate = "_A" & Cloud_date1.Replace("/", "_")
            End If

            ' Every listed date is compared with the new one, including the date being edited, so
            ' saving an unchanged date is refused.
            For circuit_breaker = 0 To Old_Record.Items.Count - 1
                If ListDesc(Old_Record, circuit_breaker) = New_Date Then
                    circuit_breaker = MsgBox("Unable to change to this date as it already exists, please choose a date which has not been used yet.", vbInformation, Pc)
                    Exit Sub
                End If
            Next

            ' The row is found by project and roll_date_id, and only row 0 is changed.
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & " AND [Roll_date_id] = " & CInt(ListItemD(Old_Record, Old_Record.SelectedIndex)) & " ;")

            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.EditSE("roll_date", 0, New_Date)
                Call DB_Family_Edit_Single.SaveSE()
            End If

            ' The change is reported before the cloud edit is queued.
            Call Inform_Cloud_Aware_Has_changed()

            If Cloud_Active = -1 Then
                Call Cloud_Roll.Create_Cloud_Roll_Edit_Date(old_cloud_date, CloudDate, CInt(ComboItemD(Project, Project.SelectedIndex)))
            End If

            Call Close_Preflight_Windows()

            ' The list is reloaded so it shows the new date, and selection goes back to the first
            ' entry.
            Call View_Record_CheckedChanged(sender, Dummy)

        End If

    End Sub
    ''' <summary>
    ''' On a network install, a project lock is taken by inserting a tbl_roll_locked row. If the
    ''' insert fails, the code assumes another user holds the lock and gives up. Roll_Locked records
    ''' that this call owns the lock so the Catch block can release it.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click
        Dim Roll_Locked As Boolean = False
        Try
            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a record to delete", vbInformation, SOLTEREL.Pc)
                Exit Sub
            End If

            If MsgBox("Please confirm that you wish to remove this record", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub

            If SOLTEREL.Network = -1 Then
                Try

                    Call SOLTEREL.DB_Family_Edit_Single.OpenSE("tbl_roll_locked")
                    Call SOLTEREL.DB_Family_Edit_Single.AddRowSE()
                    Call SOLTEREL.DB_Family_Edit_Single.RowDataSE("roll_locked", ComboItemD(Project, -1))
                    Call SOLTEREL.DB_Family_Edit_Single.UpdateRowSE()
                    Call SOLTEREL.DB_Family_Edit_Single.SaveSE()
                    Roll_Locked = True
                Catch ex As Exception
                    Call MsgBox("Unable to delete this date as another user is editing this Finance Project.", vbInformation, Pc)
                    Exit Sub
                End Try
            End If

            Dim Cloud_date1 As String
            ' The cloud key comes from the listed date text and is worked out before the row is
            ' deleted.
            Cloud_date1 = DB_Date_Format(Date_Short_Time(ListDesc(Old_Record, -1)))
            Cloud_Date = Cloud_date1.Replace("/", "_")

            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id]=" & CInt(ListItemD(Old_Record, Old_Record.SelectedIndex)) & " AND [roll_project_id]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")

            ' SaveSE runs even when no row matched, in which case nothing changes.
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.DeleteRowSE(0)
            End If
            Call DB_Family_Edit_Single.SaveSE()

            Call Inform_Cloud_Aware_Has_changed()

            If Cloud_Active = -1 Then
                Call Cloud_Roll.Create_Cloud_Roll_Delete(Cloud_Date, CInt(ComboItemD(Project, Project.SelectedIndex)))
            End If

            If SOLTEREL.Network = -1 Then
                ' Releasing the lock deletes every lock row for this project, not only the one
                ' added above.
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
                If MaxRowSE > -1 Then
                    Call DB_Family_Edit_Single.DeleteAllRowsSE()
                    Call DB_Family_Edit_Single.SaveSE()
                End If
                Roll_Locked = False
            End If
            Call Close_Preflight_Windows()

            ' The entry is removed from the list directly instead of querying again.
            Call Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)

        Catch ex As Exception
            ' After reporting the error, a lock taken by this call is released. The nested Try
            ' reports a failed release on its own so it does not escape the handler.
            Call err("Delete Roll Date", ex, "", 0)
            If Roll_Locked Then
                Try
                    Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked]=" & CInt(ComboItemD(Project, Project.SelectedIndex)) & ";")
                    If MaxRowSE > -1 Then
                        Call DB_Family_Edit_Single.DeleteAllRowsSE()
                        Call DB_Family_Edit_Single.SaveSE()
                    End If
                Catch ex2 As Exception
                    Call err("Delete Roll Date", ex2, "", 0)
                End Try
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Unsaved entry data triggers a prompt. Choosing Cancel keeps the form open; any other answer
    ''' unlocks the network and closes.
    ''' </summary>
    Private Sub Roll_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Choice As MsgBoxResult

        If entry_Panel.Enabled = True Then
            If change = -1 Or visitors_change = -1 Then

                ' OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, the YesNoCancel style,
                ' which is why the code checks for Yes and Cancel. No closes without saving.
                Choice = MsgBox("Data exists that needs saving" & Carriage_R_D & "Save Data now?", (MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question), Pc)

                If Choice = MsgBoxResult.Yes Then Call Save_Roll(0, -1)

                If Choice = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            Call Unlock_network()
        End If

        ' The sort and page forms and every pre-flight window are disposed and Reset_Format_Setup
        ' is cleared before going back to the main menu.
        Access_Form_Page.Dispose()
        Access_Form_Sort.Dispose()

        Call Close_Preflight_Windows()
        Reset_Format_Setup = 0

        Call Return_To_Main_Menu(Me)
    End Sub


    ''' <summary>
    ''' On Error Resume Next lets each Dispose run even if an earlier one fails.
    ''' </summary>
    Sub Close_Preflight_Windows()

        On Error Resume Next

        Pre_Flight_Attendance_Percentage.Dispose()
        Pre_Flight_Roll_Records_Notes.Dispose()
        Pre_Flight_Individual_Family_Analysis.Dispose()
        Pre_Flight_Record_Last_Entry.Dispose()
        Pre_Flight_Attendance_Record.Dispose()
        Pre_Flight_Roll_Date_Anlaysis.Dispose()
        Pre_Flight_LookBack_Analysis.Dispose()
        Pre_Flight_Block_Analysis.Dispose()
        Pre_Flight_Total_Records.Dispose()
        Pre_Flight_Record_Last_Attendance.Dispose()

    End Sub

End Class
