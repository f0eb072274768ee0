' Saves the roll for the current date and drives the roll form's report area. Save_Roll writes
' each person's attendance from Personal_Info and the visitor counts from Visitors_grid into two
' tables for Current_Date_id, optionally sends both to the cloud, and then returns the form to its
' setup state. Tree selection sets Selected_report_To_run or Custom_Report_type, Load_Roll_Preview
' shows the matching preview image, and the process, double-click, sort and format handlers read
' those values to run a report. Values reach and return from modal dialogs through shared fields
' such as pass1, pass2 and PassA, which must be set before ShowDialog and read right after it.
Imports System.IO

Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& Save Roll Part A &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

    ''' <summary>
    ''' With update = -1 the data is saved and the form stays in entry mode. Any other value also
    ''' resets the form to the setup state, unless the attendance save failed. A non-zero exit_save
    ''' skips the confirmation prompt.
    ''' </summary>
    Public Sub Save_Roll(ByVal update As Integer, Optional ByVal exit_save As Integer = 0)

        Dim a As Integer
        Dim var_write As String
        Dim record As Integer
        Dim account As Integer

        ' The outer Try covers both the saves and the form reset, so an unexpected error in either
        ' is reported through err rather than escaping the sub.
        Try

            ' record counts every entry of Personal_Info that the attendance loop visits,
            ' including people with no attendance, and is passed to the cloud file.
            record = 0
            '&&&&&&&&&&&&&&&&&&&&&&&&& Security Check &&&&&&&&&&&&&&&&
            If security_mode = -1 AndAlso security_level(31) = -1 Then
                ' When security blocks the save, the If falls through to label 100 below, so the
                ' form is still reset to the setup state without writing anything.
                var_write = "Unable to save this record with your current security level on your password." & vbCr & vbCr
                var_write = var_write & "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                MsgBox(var_write, MsgBoxStyle.Information, Pc)
            Else
                '&&&&&&&&&&&&&&&&&&&&&&&&&& End of Security check &&&&&&&&&&&&&&&&&&&&

                Try
                    Dim i As Integer
                    ' The prompt appears only for an interactive save with pending attendance or
                    ' visitor changes. A caller passing a non-zero exit_save always saves without
                    ' asking.
                    If exit_save = 0 AndAlso (change = -1 Or visitors_change = -1) Then
                        ' OkCancel plus AbortRetryIgnore adds up to the YesNoCancel style, which
                        ' is why the reply is tested against vbNo and vbCancel.
                        a = MsgBox("Do you wish to save the Roll data entered?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, Pc)
                        ' No discards the entry and jumps straight to the reset at label 100.
                        ' Cancel leaves the form untouched in entry mode.
                        If a = vbNo Then GoTo 100
                        If a = vbCancel Then Exit Sub
                    End If

                    ' Attendance is written only when change is -1. Visitor counts are handled
                    ' separately below by visitors_change.
                    If change = -1 Then
                        CursorBusy()

                        '****************** Open Roll details in SE *********************
                        OpenSE("SELECT * FROM [tbl_roll_attendance] WHERE [roll_date_id]=" & Current_Date_id & ";")

                        '*********************** Loop through Roll array people *************************
                        For i = 0 To UBound(Personal_Info)

                            ' MaxRowSE of -1 means the date has no stored attendance rows yet, so
                            ' every person with a value is simply added.
                            If MaxRowSE > -1 Then

                                ' The filter on the loaded table tells whether this person already
                                ' has a row for the date, choosing between updating that row and
                                ' adding a new one.
                                If Dtset_S_E.Tables("QRY_1").Select("person_id=" & Personal_Info(i, 0)).length > 0 Then

                                    '*********************** Actual Update of the Roll record entries *************************
                                    For var_update = 0 To MaxRowSE

                                        ' Rows already marked Deleted are skipped before person_id
                                        ' is read, and the first live row for the person ends the
                                        ' scan.
                                        If RowStateSE(var_update) <> DataRowState.Deleted AndAlso ViewSE("person_id", var_update) = Personal_Info(i, 0) Then
                                            ' Column 2 holds the attendance value and column 0 the
                                            ' person id. A value of 0 means no attendance, so an
                                            ' existing row is removed instead of updated.
                                            If Personal_Info(i, 2) <> 0 Then
                                                EditSE("Attendance", var_update, Personal_Info(i, 2))
                                            Else
                                                DeleteRowSE(var_update)
                                            End If
                                            Exit For
                                        End If

                                    Next var_update
                                    '*********************** End of Actual Update of the Roll record entries *************************

                                Else
                                    ' A person without a stored row gets one only if they have an
                                    ' attendance value. People with 0 produce no row.
                                    If Personal_Info(i, 2) <> 0 Then
                                        AddRowSE()
                                        RowDataSE("roll_date_id", Current_Date_id)
                                        RowDataSE("Attendance", Personal_Info(i, 2))
                                        RowDataSE("person_id", Personal_Info(i, 0))
                                        UpdateRowSE()
                                    End If

                                End If
                            Else
                                If Personal_Info(i, 2) <> 0 Then
                                    AddRowSE()
                                    RowDataSE("roll_date_id", Current_Date_id)
                                    RowDataSE("Attendance", Personal_Info(i, 2))
                                    RowDataSE("person_id", Personal_Info(i, 0))
                                    UpdateRowSE()
                                End If
                            End If
                            ' Counted here for every person, whether a row was added, edited,
                            ' deleted or left alone.
                            record = record + 1
120:
                        Next i
                        '*********************** End of Loop through Roll array people *************************

                        SaveSE()  ' Save Roll detail
                        ' The stamp is taken after SaveSE so that it reflects the rows just
                        ' written for Current_Date_id.
                        Cloud_Stamp = Cloud_Roll_Date_TimeStamp(Current_Date_id)
                        Inform_Cloud_Aware_Has_changed()

                        ' The cloud copy is made only when Cloud_Active is -1, using the project
                        ' id of the selected item in Project.
                        If Cloud_Active = -1 Then
                            Create_Cloud_Roll_File(record, account, Cloud_Date, Personal_Info, ComboItemD(Project, Project.SelectedIndex), Cloud_Stamp)
                        End If

                        CursorFree()
                    End If

                    ' change is cleared only if the whole attendance block succeeded. On an
                    ' exception it stays -1, which later keeps the form in entry mode.
                    change = 0

                Catch ex As Exception
                    ' The busy cursor is released here because the normal CursorFree call above is
                    ' skipped when the save throws.
                    CursorFree()
                    err("Roll Saving Attendance Records", ex, "", 0)
                End Try


                '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& Visitors saving &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
                Try

                    ' Visitor rows for the date are rebuilt from the grid on every save: all
                    ' stored rows are deleted, then one row is added per grid line with a positive
                    ' count.
                    If visitors_change = -1 Then
                        '****************** Open Roll details in SE *********************
                        OpenSE("SELECT * FROM [tbl_roll_visitors] WHERE [roll_date_id]=" & Current_Date_id & ";")

                        DeleteAllRowsSE()

                        ' Cell 1 is the visitor count and cell 2 the service id. For example, grid
                        ' counts of 4, 0 and 2 write two rows, for the first and third services.
                        For a = 0 To Visitors_grid.Rows.Count - 1
                            If Val(Visitors_grid.Rows(a).Cells(1).Value) > 0 Then
                                AddRowSE()
                                RowDataSE("roll_date_id", Current_Date_id)
                                RowDataSE("service_id", Val(Visitors_grid.Rows(a).Cells(2).Value))
                                RowDataSE("visitors", Val(Visitors_grid.Rows(a).Cells(1).Value))
                                UpdateRowSE()
                            End If
                        Next a

                        ' visitors_change is cleared only after SaveSE succeeds, so a failure
                        ' keeps the pending flag set.
                        SaveSE()
                        visitors_change = 0

                        ' The cloud visitation file is built from the grid itself rather than from
                        ' the saved rows.
                        Inform_Cloud_Aware_Has_changed()
                        If Cloud_Active = -1 Then Create_Cloud_Roll_Visitation(Cloud_Date, Visitors_grid, ComboItemD(Project, Project.SelectedIndex))
                    End If

                Catch ex As Exception
                    CursorFree()
                    err("Roll Saving Visitation Records", ex, "", 0)
                End Try
                '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& End of Visitors saving &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

                If update = -1 Or change = -1 Then Exit Sub

            End If

100:
            ' Everything from label 100 on resets the form to the setup state. It runs after a
            ' full save with update not -1, after a No answer, and after a security refusal.
            Unlock_network()

            '&&&&&&&&&&&&& Remove members of this family from the photo frame of any dups etc &&&&&&&&&&&&&&&&&&
            family_portrait.Enabled = False
            '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& End of Remove members from portrait &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

            ToolStripButton_Load.Enabled = True
            ' Saving, updating and kiosk entry are switched off until another roll date is loaded.
            ' Load and Filters stay available.
            ToolStripButton1_save.Enabled = False
            ToolStripButton1_Update.Enabled = False
            ToolStripButton1_Kiosk_Main.Enabled = False
            ToolStripButton_Filters.Enabled = True

            ' The date caption, totals, search text and both people lists are cleared, and the
            ' notes button shows its empty image.
            current_Edit_date.Text = ""

            without_total.Text = ""
            with_total.Text = ""

            Speed_find.Text = ""
            Btn_Date_Notes.Image = My.Resources.notes_none
            with_none.Items.Clear()
            with_att.Items.Clear()

            ' The transfer button is enabled only when earlier roll records are listed. The
            ' quick-entry controls are disabled whenever that list is not empty.
            If Old_Record.Items.Count > 0 Then
                ToolStripButton_transfer.Enabled = True
                Label5.Enabled = False
                Speed_find.Enabled = False
                Btn_Attach_all.Enabled = False
            End If

            Turn_Visitor_Grid_off()

            ' resetting_attendance_items is -1 only while the attendance items are being
            ' unchecked, and is returned to 0 straight after.
            resetting_attendance_items = -1

            For a = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(a, False)
            Next a

            ' Clearing the selection leaves no attendance type highlighted for the next date.
            attendance.SelectedIndex = -1

            resetting_attendance_items = 0
            '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& End of Value Roll Saving &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

            Address_book_Blank_Photos(family_portrait, Portrait_background)

            ' entry_Panel and setup_panel are swapped so that only the date and project setup
            ' controls can be used.
            entry_Panel.Enabled = False
            setup_panel.Enabled = True

            ' In Add_Record mode the notes button is disabled as well, because no date is loaded.
            If Add_Record.Checked = True Then
                Btn_Date_Notes.Enabled = False
            End If

            ' Cleared again here so that the No path, which skipped the save, also leaves no
            ' pending attendance change.
            change = 0

        Catch ex As Exception
            var_write = ""
            err("Roll Save Record", ex, var_write, 0)
        End Try

    End Sub
    '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&& End of Save Roll Part A &&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&

    Public Sub Load_Roll_Preview(ByVal fnd As Integer)

        ' report_path stays empty for custom report types without a mapped extension, and
        ' File.Exists then fails, so the cover is shown.
        Dim report_path As String = ""

        ' fnd is 0 when the selected tree node is neither an X nor an R node. With no custom
        ' report active, this hides the preview, clears the selected report and disables Process.
        If fnd = 0 And Custom_Report_type = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
            Exit Sub
        End If

        ToolStripButton_Process.Enabled = True

        ' Only custom type 6 maps to a preview file here, using the .CFp extension under
        ' Preview_Path_User.
        If Custom_Report_type > 0 Then

            Select Case Custom_Report_type
                Case 6
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CFp"
            End Select

        Else
            ' The user preview folder is tried first, with Preview_Path as the fallback. For
            ' example, report 801 looks for Preview_Path_User & "801.Rjg" and then for
            ' Preview_Path & "801.Rjg".
            report_path = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(report_path) = False Then report_path = Preview_Path & Selected_report_To_run & ".Rjg"
        End If

        If File.Exists(report_path) Then
            ' The previous image is kept and disposed only after the new one is assigned, so the
            ' picture box never shows an image that has already been disposed.
            Dim Old_image As Drawing.Image = Preview_Report.Image
            Preview_Report.Image = Gdip_GetImageFromFile(report_path)
            If Old_image IsNot Nothing Then Old_image.Dispose()
            Preview_cover.Visible = False
            Preview_Report.Visible = True
            Preview_Background.Visible = True
        Else
            ' When no preview file is found, the cover replaces both the image and its background.
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Preview_Background.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Node names carry a one-letter prefix and then a number: R marks a standard report, X a
    ''' custom report group, F a folder.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect

        ' With On Error Resume Next, a node name whose suffix is not a number leaves found_1
        ' unchanged instead of raising an error.
        On Error Resume Next

        Dim found_1 As Integer
        ' Any new selection first drops a previously chosen custom report, so the preview falls
        ' back to standard reports.
        Custom_Report_type = 0

        If Left1(e.Node.Name, 1) = "X" Then
            ' For an X node found_1 takes the suffix, so X12 gives 12. Selected_report_To_run
            ' keeps its earlier value.
            found_1 = Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If

        ' For an R node the suffix becomes the report to run and found_1 is set to -1, so R801
        ' selects report 801 and still passes a non-zero fnd to the preview.
        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            found_1 = -1
        End If

        ' When Brivara_Active is 0, sorting is offered only for reports 801 and 802. Otherwise it
        ' is always offered.
        If Brivara_Active = 0 Then
            If Selected_report_To_run = 801 Or Selected_report_To_run = 802 Then
                ToolStripButton_Sort.Enabled = True
            Else
                ToolStripButton_Sort.Enabled = False
            End If
        Else
            ToolStripButton_Sort.Enabled = True
        End If

        ' Folder nodes leave found_1 at 0, so selecting one hides the preview unless a custom
        ' report is active.
        Load_Roll_Preview(found_1)

    End Sub

    ''' <summary>
    ''' Folder nodes switch to image 0 on collapse and to image 1 on expand, for both the normal and
    ''' the selected image.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse

        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If

    End Sub
    Private Sub Report_tree_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand

        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If

    End Sub

    Private Sub Report_tree_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Report_tree.DoubleClick

        Dim report_number As Integer

        ' Only X nodes open the custom report chooser. Any other node leaves report_number at 0.
        If Report_tree.SelectedNode IsNot Nothing AndAlso Left1(Report_tree.SelectedNode.Name, 1) = "X" Then
            report_number = Val(Right1(Report_tree.SelectedNode.Name, Len(Report_tree.SelectedNode.Name) - 1))
        End If

        If report_number > 0 Then
            ' The node number goes to Custom_Full_Display through pass1. After the dialog, pass1
            ' is -1 on cancel, or else the custom report type, with the report name in PassA.
            pass1 = report_number
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If
        ' Nothing runs unless either a standard report or a custom report type has been chosen.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then Exit Sub
        ToolStripButton_Process_Click(sender, Dummy)
    End Sub

    Private Sub ToolStripButton_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Process.Click
        Dim var_write As String

        Try
            ' Process stops early when no projects exist, when no standard report is selected, or
            ' when Pre_Flight_Roll_Test returns -1.
            If Project.Items.Count = 0 Then
                var_write = "Unable to run any reports as no Roll projects have been setup yet"
                MsgBox(var_write, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Selected_report_To_run = 0 Then
                Dim var_text As String = "Please select a report to run before continuing"
                MsgBox(var_text, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Format_Progress_Run = 1
            If Pre_Flight_Roll_Test() = -1 Then Exit Sub

            ' The form is repainted before the modal progress dialog so that it does not show
            ' stale content behind it.
            Me.Refresh()
            Application.DoEvents()

            ' Every report except 800 first needs Master_Table filled by the progress dialog. A
            ' cancel, or an empty table, stops the run.
            If Selected_report_To_run <> 800 Then
                Build_Master_Table_Progress.ShowDialog()
                If cancel_operation = -1 Then Exit Sub
                If Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Me.Refresh()
            End If

            CursorBusy()
            ' These shared settings select the basic run mode that Report_Viewer reads when it
            ' opens, so they must be set before ShowDialog.
            Basic_Report_Viewer = 0
            Report_Preview_button_show = -1
            Format_Family_Mode = 0
            Report_Pre_Setup()
            Report_Mode_Operation = 5    ' Run Report Function
            Dim Custom_Report_Viewer_Form As New Report_Viewer
            ' The viewer is disposed once its modal dialog closes, so every run uses a new
            ' Report_Viewer.
            Custom_Report_Viewer_Form.ShowDialog()
            Custom_Report_Viewer_Form.Dispose()

        Catch ex As Exception
            var_write = ""
            err("Roll Main Report Area Process", ex, var_write, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Enter on the tree behaves like a double-click and may run the selected report.
    ''' </summary>
    Private Sub Report_tree_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode = Keys.Enter Then
            Report_tree_DoubleClick(sender, Dummy)
        End If
    End Sub

    Private Sub Report_tree_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress

        ' KeyPress also handles Enter: an expanded node is collapsed, otherwise every other branch
        ' is closed and only the selected node is expanded.
        If Char.ToUpper(e.KeyChar) <> ChrW(Keys.Enter) Then Return
        If Report_tree.SelectedNode Is Nothing Then Exit Sub
        If Report_tree.SelectedNode.IsExpanded Then
            Report_tree.SelectedNode.Collapse()
            Exit Sub
        End If

        ' The selection is stored before CollapseAll and restored after it, so that Expand applies
        ' to the node the user had selected.
        Dim HoldNode As Object
        HoldNode = Report_tree.SelectedNode
        Report_tree.CollapseAll()
        Report_tree.SelectedNode = HoldNode
        Report_tree.SelectedNode.Expand()

        Return
    End Sub

    Private Sub Preview_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preview_Report.Click

        Dim report_path As String = ""

        ' Custom types 1 to 5 each map to their own file extension. Type 6 and any other type
        ' leave the path empty, so no full preview opens.
        If Custom_Report_type > 0 Then
            Select Case Custom_Report_type
                Case 1
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CDr"
                Case 2
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CDx"
                Case 3
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CRp"
                Case 4
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CRx"
                Case 5
                    report_path = Preview_Path_User & Custom_Report_to_run & ".CLt"
                Case Else

            End Select
        Else
            ' Standard reports use the same two-folder lookup as Load_Roll_Preview.
            report_path = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(report_path) = False Then report_path = Preview_Path & Selected_report_To_run & ".Rjg"
        End If

        ' Full_Preview is shown only when the preview file exists. A missing file makes the click
        ' do nothing.
        If File.Exists(report_path) Then Full_Preview.ShowDialog()

    End Sub

    ''' <summary>
    ''' The selected project id goes to Roll_Transfer in pass1 and the selected old record id in
    ''' pass2.
    ''' </summary>
    Private Sub ToolStripButton_transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_transfer.Click
        pass1 = ComboItemD(Project, Project.SelectedIndex)
        pass2 = ListItemD(Old_Record, Old_Record.SelectedIndex)
        Roll_Transfer.ShowDialog(Me)
    End Sub

    Private Sub Visitor_Filter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Visitor_Filter.TextChanged


    End Sub

    ''' <summary>
    ''' Holding Ctrl clears the attended-list selection and unchecks every attendance item, with
    ''' resetting_attendance at -1 during the loop. It also sets all_church_transfer to -1 until the
    ''' key is released, which supports the apply-to-everyone method described by Btn_Attach_all.
    ''' </summary>
    Private Sub attendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyDown

        If e.KeyCode = Keys.ControlKey Then
            resetting_attendance = -1
            with_att.SelectedIndex = -1

            For a = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(a, False)
            Next a

            resetting_attendance = 0

            all_church_transfer = -1
            family_attendance = 0
        End If

    End Sub

    ''' <summary>
    ''' Releasing any key clears all_church_transfer, which ends the Ctrl bulk mode.
    ''' </summary>
    Private Sub attendance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyUp

        all_church_transfer = 0

    End Sub

    ''' <summary>
    ''' The selection is cleared on every layout pass, so the list never shows a highlighted item
    ''' after it is resized or refilled.
    ''' </summary>
    Private Sub attendance_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles attendance.Layout

        attendance.SelectedIndex = -1

    End Sub

    Private Sub attendance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles attendance.SelectedIndexChanged

    End Sub

    Private Sub family_portrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family_portrait.Click

        Try
            ' Nothing happens while portrait display is disabled, and the message explains how to
            ' turn the portrait off when no portrait file is loaded.
            If Disable_portrait_display = -1 Then Exit Sub

            If Len(portrait_last_file_loaded) = 0 Or File.Exists(portrait_last_file_loaded) = False Then
                MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." & Carriage_R_D & "If portraits are not used within your church then this portrait displayed within the Roll program can be disabled by entering the Global Settings setup area, choosing General Options and then un ticking the Disable portraits at Main Menu option, Roll & Finance.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            PassA = ""

            ' The name is taken from the without-attendance list, then from the attended list, so
            ' the attended selection wins when both lists have one.
            If with_none.SelectedIndex > -1 Then
                PassA = ListDesc(with_none, with_none.SelectedIndex)
            End If

            If with_att.SelectedIndex > -1 Then
                PassA = ListDesc(with_att, with_att.SelectedIndex)
            End If

            ' The full-size portrait opens only for a selected person. The name goes in PassA and
            ' the file path in PassB.
            If Len(PassA) > 0 Then
                PassB = portrait_last_file_loaded
                Main_Menu_portrait.ShowDialog()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The sort icon shows whether Format_Sort_Active is set after the dialog closes.
    ''' </summary>
    Private Sub ToolStripButton_Sort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Sort.Click

        Format_Sort.ShowDialog()

        If Format_Sort_Active = 0 Then
            ToolStripButton_Sort.Image = My.Resources.Sort_None
        Else
            ToolStripButton_Sort.Image = My.Resources.Sort_Active
        End If

        ' Format_Load_Now is reset before the report is rerun, so the request is handled only
        ' once.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub

    Private Sub ToolStripButton_format_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_format.Click

        ' Reports 801 and 802 open Format_Page in window mode 0, and every other report in mode 1.
        If Selected_report_To_run = 801 Or Selected_report_To_run = 802 Then
            Format_Window_Mode = 0
        Else
            Format_Window_Mode = 1
        End If

        Format_Page.ShowDialog()
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Getting_Started_Menu.Click

        ToolBox_Help(Me.Tag, 6)

    End Sub

    ''' <summary>
    ''' The selected project id goes to Roll_Stat through pass2.
    ''' </summary>
    Private Sub Btn_Stats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Stats.Click
        pass2 = ComboItemD(Project, Project.SelectedIndex)
        Roll_Stat.ShowDialog(Me)

    End Sub

    Private Sub ToolStripButton1_Kiosk_1280_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Kiosk_1280.Click

        ' change goes in and comes back through pass1, so edits made in the kiosk mark the roll as
        ' changed. The manual entry controls are then disabled.
        pass1 = change
        Roll_Kiosk1.ShowDialog(Me)
        change = pass1
        Label5.Enabled = False
        all_church_transfer = 0
        Speed_find.Enabled = False
        Btn_Attach_all.Enabled = False
        Data_panel.Enabled = False
        Data_Panel2.Enabled = False

    End Sub

    Private Sub ToolStripButton1_Kiosk_1920_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Kiosk_1920.Click

        pass1 = change
        Roll_Kiosk2.ShowDialog(Me)
        change = pass1
        Label5.Enabled = False
        all_church_transfer = 0
        Speed_find.Enabled = False
        Btn_Attach_all.Enabled = False
        Data_panel.Enabled = False
        Data_Panel2.Enabled = False

    End Sub

    Private Sub Old_Record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The message explains the Ctrl-click method handled by attendance_KeyDown.
    ''' </summary>
    Private Sub Btn_Attach_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Attach_all.Click

        MsgBox("To attach an attendance or absence to all the people without an attendance..." & Carriage_R_D & "Firstly click on any persons name in the 'People Without Attendance' list and then..." & Carriage_R_D & "Hold down the Ctrl Key while clicking on the attendance or absence you wish to attach to everyone.", MsgBoxStyle.Information, Pc)

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Both Tutor_Location entries are set before ToolBox_Help is called with topic 7.
        Tutor_Location(0) = 5
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)

    End Sub

    Private Sub attendance_SelectedValueChanged(sender As Object, e As EventArgs) Handles attendance.SelectedValueChanged

    End Sub


    Private Sub Preview_cover_Paint(sender As Object, e As PaintEventArgs) Handles Preview_cover.Paint

    End Sub
End Class
