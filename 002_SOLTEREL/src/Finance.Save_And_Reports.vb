' Saves the Finance grid for the current date and drives the report tree, preview and run steps.
' save_finance reads each grid row's person id and amount. It updates, deletes or adds the
' matching data rows through the SE helpers, saves them and notifies the cloud. Unless told to
' stay open, it then resets the form to its load state. Selecting a node in the report tree sets
' the shared Selected_report_To_run, Custom_Report_type and Full_view values. The preview,
' double-click and Process handlers read these values, and Process builds Master_Table before it
' opens Report_Viewer. Dialogs exchange values through pass1, pass2, pass3 and PassA.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Finance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only update = True (-1 once converted) returns with the grid still loaded. A nonzero
    ''' exit_save skips the confirmation prompt.
    ''' </summary>
    Public Sub save_finance(update As Integer, Optional exit_save As Integer = 0)
        Dim i As Integer, Y As Integer
        Dim X As String
        Dim AA As Integer, LL As Integer
        Dim Row As String
        Dim first_character As Integer
        Dim total As Single
        Try
            ' Read-only users jump straight to the reset at label 100, so any pending edits are
            ' dropped without being saved.
            If security_mode = True Then
                If security_level(31) = True Then
                    X = "Unable to save this record with your current security level on your password." + vbCr + vbCr
                    X += "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                    MsgBox(X, MsgBoxStyle.Information, PC)
                    GoTo 100
                End If
            End If

            Try
                If change = True Then
                    If exit_save = 0 Then
                        ' Answering No still resets the form through label 100. Cancel returns and
                        ' leaves the grid and the change flag untouched.
                        AA = MsgBox("Do you wish to save the Finance data entered?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, PC)
                        If AA = MsgBoxResult.No Then GoTo 100
                        If AA = MsgBoxResult.Cancel Then Exit Sub
                    End If
                    CursorBusy()
                    ' The existing finance rows for this date are loaded first, so each grid line
                    ' can be matched to a stored row by person_id.
                    OpenSE("SELECT * FROM [tbl_finance_data] WHERE [finance_date_id]=" + CStr(Current_Date_id) + ";")

                    For LL = 0 To Records.Rows.Count - 1
                        ' Cell 3 holds the person id and cell 2 holds the amount text as the user
                        ' typed it.
                        AA = Val(Records.Rows.Item(LL).Cells(3).Value)
                        Row = Records.Rows.Item(LL).Cells(2).Value
                        Try
                            ' At most one leading character is removed. Codes 36 ('$'), 163 and
                            ' 128 are always stripped, as is any character outside 43..58 ('+' to
                            ' ':'). For example, "$12.50" becomes "12.50", while "-5" is left
                            ' unchanged. Errors here are swallowed and the raw text is used.
                            If Len(Row) > 0 Then
                                first_character = Asc(Left1(Row, 1))
                                If first_character = 128 Or first_character = 36 Or first_character = 163 Then
                                    Row = Right1(Row, Len(Row) - 1)
                                Else
                                    If first_character < 43 Or first_character > 58 Then
                                        Row = Right1(Row, Len(Row) - 1)
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                        End Try

                        ' Val reads the leading number, so "12.50" gives 12.5 and text with no
                        ' number gives 0. A total of zero or less means no amount should be
                        ' stored.
                        total = Val(Row)
                        ' The person already has a row for this date. Rows in state 8
                        ' (DataRowState.Deleted) are skipped. A positive total overwrites Data,
                        ' and anything else deletes the row. In either case the add step is
                        ' skipped.
                        If Dtset_S_E.Tables("QRY_1").Select("person_id=" + CStr(AA)).Length > 0 Then
                            For Y = 0 To MaxRowSE
                                If (RowStateSE(Y)) = 8 Then GoTo End_edit_number
                                If ViewSE("person_id", Y) = AA Then
                                    If total > 0 Then
                                        EditSE("Data", Y, total)
                                        Exit For
                                    Else
                                        DeleteRowSE(Y)
                                    End If
                                    Exit For
                                End If
End_edit_number:
                            Next
                            GoTo skip3
                        End If
                        ' A person who has no stored row gets a new one only when the amount is
                        ' positive, so blank or zero lines never create records.
                        If total > 0 Then
                            AddRowSE()
                            RowDataSE("finance_date_id", Current_Date_id)
                            RowDataSE("Data", total)
                            RowDataSE("person_id", AA)
                            UpdateRowSE()
                        End If
skip3:
                        ' i counts every grid row processed and is passed to the cloud file as the
                        ' row count.
                        i = i + 1
                    Next
                    ' The cloud timestamp and notification follow every save. The cloud finance
                    ' file is written only when Cloud_Active is set.
                    SaveSE()
                    Cloud_Stamp = Cloud_Finance_Date_TimeStamp(Current_Date_id)
                    Inform_Cloud_Aware_Has_changed()
                    If Cloud_Active = True Then
                        Create_Cloud_Finance_File(i, Cloud_Date, Records, ComboItemD(Project, Project.SelectedIndex), Cloud_Stamp)
                    End If
                    CursorFree()
                End If
                ' This is reached only when the inner block succeeds. After an error the flag
                ' stays set until the reset below clears it.
                change = 0
            Catch ex As Exception
                CursorFree()
                err("Finance Saving Records", ex, "", 0)
            End Try
            ' Saving with update keeps the date's entries on screen for further editing. Every
            ' other path falls through to the reset.
            If update = True Then Exit Sub
100:

            ' The reset returns the form to its pre-load state. It unlocks the network, blanks the
            ' portrait and restores the toolbar to Load. It clears the grid and entry fields,
            ' disables entry and re-enables setup.
            Unlock_network()
            Address_book_Blank_Photos(family_portrait, Portrait_background)
            family_portrait.Enabled = False

            ToolStripButton_Load.Enabled = True
            ToolStripButton1_save.Enabled = False
            ToolStripButton1_Update.Enabled = False
            ToolStripButton_Filters.Enabled = True
            ToolStripButton_Load.Enabled = True
            Total_Label.Text = ""
            Records.EnableHeadersVisualStyles = False
            Records.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Btn_Date_Notes.Image = My.Resources.notes_none
            Records.Rows.Clear()
            Enter_PIN.Text = ""
            Enter_amount.Text = ""
            Entry_Panel.Enabled = False
            setup_panel.Enabled = True
            If Add_Record.Checked = True Then
                Btn_Date_Notes.Enabled = False
            End If

            change = 0
        Catch ex As Exception
            err("Finance Save Record", ex, "", 0)
        End Try
    End Sub

    Private Sub Records_DoubleClick(sender As Object, e As EventArgs) Handles Records.DoubleClick
        ' A double-click goes through the analysis button, so the same security and row checks
        ' apply.
        btn_Analysis.PerformClick()
    End Sub

    Private Sub btn_analysis_Click(sender As Object, e As EventArgs) Handles btn_Analysis.Click
        Try
            ' Security level 5 is the Full Financial access flag that this check requires.
            If security_mode = True Then
                If security_level(5) = False Then
                    MsgBox("To do an analysis on a person your security level needs to be set to Full Financial access", MsgBoxStyle.Information, PC)
                    Exit Sub
                End If
            End If
            If Records.RowCount = 0 OrElse Records.CurrentRow Is Nothing OrElse Records.CurrentRow.Index = -1 Then Exit Sub
            ' The dialog receives the project id in pass2 and the selected person id in pass3. It
            ' returns pass1 = True when cancelled.
            pass2 = ComboItemD(Project, Project.SelectedIndex)
            pass3 = Val(Records.Rows.Item(Records.CurrentRow.Index).Cells(3).Value)
            Finance_PIN_Analysis.ShowDialog()
            If pass1 = True Then Exit Sub
            ' The master table is built for this single person, and report 600 is run in the basic
            ' viewer.
            Make_Master_Table_From_ID(pass3, 1)
            Format_Family_Mode = 0
            Custom_Report_type = 0
            Selected_report_To_run = 600
            CursorBusy()
            Basic_Report_Viewer = True
            Report_Preview_button_show = 0
            Report_Pre_Setup()
            Report_Mode_Operation = 3
            Dim viewer As New Report_Viewer
            viewer.ShowDialog()
            viewer.Dispose()
        Catch ex As Exception
            err("Finance Analysis", ex, "", 0)
        End Try

    End Sub

    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        ' Node names encode their role by their first letter. "A" is a custom report named by the
        ' node text (type 6). "X" plus a number sets Full_view. "R" plus a number selects a
        ' built-in report, so "R603" selects 603. Errors from odd names are ignored.
        On Error Resume Next
        Custom_Report_type = 0
        Dim U As Integer, part As String
        part = Left1(e.Node.Name, 1)
        Select Case part
            Case "A"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 6
            Case Else
        End Select
        Full_view = 0
        If Left1(e.Node.Name, 1) = "X" Then
            Full_view = Right1(e.Node.Name, Len(e.Node.Name) - 1)     ' Full Background
        End If
        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            ' U stays 0 for any node other than "R", so Load_Finance_Preview shows the cover
            ' unless a custom report was picked.
            U = True
        End If
        Load_Finance_Preview(U)
    End Sub

    Public Sub Load_Finance_Preview(fnd As Integer)
        Dim Preview_path As String = ""

        ' When nothing runnable is selected, the report number is cleared and Process is disabled.
        ' This keeps a stale number from a previous node from being used.
        If fnd = 0 And Custom_Report_type = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
            Exit Sub
        End If
        ToolStripButton_Process.Enabled = True
        If Custom_Report_type > 0 Then
            Select Case Custom_Report_type
                Case 6 ' Custom Reports
                    If security_mode = True Then
                        ' Users with level 4 but without level 5 get no custom preview.
                        If security_level(4) = True And security_level(5) = False Then
                            Preview_path = ""
                            GoTo avoid_99
                        End If
                    End If
                    Preview_path = Preview_Path_User + Custom_Report_to_run + ".CFp"
avoid_99:
            End Select
        Else
            If security_mode = True And (Selected_report_To_run = 603 Or Selected_report_To_run = 606 Or Selected_report_To_run = 607) Then
                ' For reports 603, 606 and 607 these restricted users skip the user-folder image.
                ' The general Preview_Path image is still tried below.
                If security_level(4) = True And security_level(5) = False Then
                    Preview_path = ""
                    GoTo avoid_4
                End If
            End If
            Preview_path = Preview_Path_User + CStr(Selected_report_To_run) + ".Rjg"
avoid_4:
            ' The user's own preview folder wins, and the general folder is the fallback. For
            ' example, report 605 looks for "605.Rjg" in Preview_Path_User, then in Preview_Path.
            If Not File.Exists(Preview_path) Then
                Preview_path = Preview_Path + CStr(Selected_report_To_run) + ".Rjg"
            End If
        End If
        If File.Exists(Preview_path) Then
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never holds a disposed image.
            Dim Old_image As System.Drawing.Image = Preview_Report.Image
            Preview_Report.Image = Gdip_GetImageFromFile(Preview_path)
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

    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Folder nodes ("F") switch between image 0 when closed and image 1 when open.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        ' An "X" node first opens the full display with its number in pass1. On return, pass1 =
        ' True means cancelled. Otherwise PassA and pass1 become the custom report name and type.
        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            If pass1 = True Then GoTo end5
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If

        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then GoTo end5
        ' Dummy stands in for the event args because Process ignores them.
        ToolStripButton_Process_Click(sender, Dummy)
end5:
    End Sub

    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        ' Enter acts the same as a double-click.
        If e.KeyCode = Keys.Return Then
            Report_tree_DoubleClick(sender, Dummy)
        End If
    End Sub

    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress
        If (Char.ToUpper(e.KeyChar)) = Chr(13) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim tmp As Object
                tmp = Report_tree.SelectedNode
                ' Other branches are collapsed first so only the chosen branch stays open. The
                ' node is held in tmp and reselected because CollapseAll can move the selection.
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = tmp
                Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub

    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click
        Dim Preview_path As String = ""
        ' This resolves the path the same way as Load_Finance_Preview but without the security
        ' checks, and it opens the full preview only if the file exists.
        If Custom_Report_type > 0 Then
            Select Case Custom_Report_type
                Case 6 ' Custom Reports
                    Preview_path = Preview_Path_User + Custom_Report_to_run + ".CFp"
            End Select
        Else
            Preview_path = Preview_Path_User + CStr(Selected_report_To_run) + ".Rjg"
            If Not File.Exists(Preview_path) Then
                Preview_path = Preview_Path + CStr(Selected_report_To_run) + ".Rjg"
            End If
        End If
        If File.Exists(Preview_path) Then
            Full_Preview.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton_Process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Process.Click
        Try
            If Project.Items.Count = 0 Then
                MsgBox("Unable to run any reports as no Finance projects have been setup yet", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
            If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
            Format_Progress_Run = 1

            pass2 = ComboItemD(Project, Project.SelectedIndex)

            ' A custom report builds its master table only while Receipt_Filter_memory is 0.
            ' Setting the flag afterwards lets later runs reuse the table without rebuilding it.
            If Custom_Report_type = 6 And Receipt_Filter_memory = 0 Then
                If security_mode = True Then
                    If security_level(5) = False Then
                        MsgBox("Your security level needs to be set to Full Financial access to run this report", MsgBoxStyle.Information, PC)
                        Exit Sub
                    End If
                End If
                Receipt_Filter_memory = True
                Build_Master_Table_Progress.ShowDialog()
                If Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found for placing on the report", MsgBoxStyle.Information, PC)
                    Exit Sub
                End If
            End If

            ' The pre-flight check can abort the run when it returns True.
            If Pre_Flight_Finance_Test = True Then Exit Sub

            ' Report 608 skips the master table check. Custom reports skip the rebuild because
            ' their table was built above. Refresh and DoEvents repaint the form before the
            ' progress dialog appears.
            If Selected_report_To_run <> 608 Then
                Refresh()
                Application.DoEvents()
                If Custom_Report_type = 0 Then
                    Build_Master_Table_Progress.ShowDialog()
                End If
                If Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found for placing on the report", MsgBoxStyle.Information, PC)
                    Exit Sub
                End If
            End If
            Refresh()
            CursorBusy()
            Basic_Report_Viewer = False
            Report_Preview_button_show = True
            Format_Family_Mode = 0
            Report_Pre_Setup()
            Report_Mode_Operation = 3
            Dim viewer As New Report_Viewer
            viewer.ShowDialog()
            viewer.Dispose()
        Catch ex As Exception
            err("Finance Receipt Main Report Area Process", ex, "", 0)
        End Try
    End Sub

    Private Sub family_portrait_Click(sender As Object, e As EventArgs) Handles family_portrait.Click
        Dim ex As Exception
        Try
            If Disable_portrait_display = True Then Exit Sub
            ' A portrait must already be loaded and exist on disk before the full-size view is
            ' offered.
            If Len(portrait_last_file_loaded) = 0 Or Not File.Exists(portrait_last_file_loaded) Then
                MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." + Carriage_R_D + "If portraits are not used within your church then this portrait displayed within the Finance program can be disabled by entering the Global Settings setup area, choosing General Options and then un ticking the Disable portraits at Main Menu, Roll & Finance option.", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
            PassA = ""
            ' The name comes from column 0 of the current row. If no row is current, the exception
            ' is swallowed by the empty Catch.
            PassA = Records.Rows.Item(Records.CurrentRow.Index).Cells(0).Value
            If Len(PassA) > 0 Then
                ' The portrait dialog takes the name in PassA and the image path in PassB.
                PassB = portrait_last_file_loaded
                Main_Menu_portrait.ShowDialog()
            End If

        Catch ex

        End Try
    End Sub

    Private Sub Records_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Records.CellContentClick

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Tag, 6)
    End Sub

    Private Sub Enter_amount_TextChanged(sender As Object, e As EventArgs) Handles Enter_amount.TextChanged

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' The tutor location is set before help topic 7 is opened.
        Tutor_Location(0) = 6
        Tutor_Location(1) = 0
        ToolBox_Help(Tag, 7)
    End Sub

    Private Sub Enter_PIN_TextChanged(sender As Object, e As EventArgs) Handles Enter_PIN.TextChanged

    End Sub

    Private Sub Date_Filter_TextChanged(sender As Object, e As EventArgs) Handles Date_Filter.TextChanged

    End Sub
End Class
