' Child Safe compliance screen logic for one person at a time: document access, clearing records,
' running reports, and the application, referee and incident tabs. Each add or edit button checks
' a security_level entry, loads the shared pass1..pass4, PassA and PassB globals, and opens a
' modal dialog. After the dialog closes, pass1 decides whether the tab's list is rebuilt from the
' database. Lists are filled from OpenSV queries keyed on current_compliance and
' Current_person_id, and MaxRowSV is -1 when a query returns no rows. Reset_Fields and
' Reset_Change together return the screen to a blank, unchanged state after records are removed.
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form

    Public Sub ToolStripButton_Documents_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Documents.Click
        ' Checks run in a fixed order and the first failing one exits. When Cloud_Active is -1,
        ' documents are refused before any login or security test runs.
        If Cloud_Active = -1 Then
            MsgBox("All Child Safe Documentations are stored and viewed at the church office." & Carriage_R_D & "This is a security consideration considering the sensitivity of Child Safe documents.", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        If Test_Validate() = -1 Then Exit Sub

        ' Slot 8 of security_level controls document access. A value of 0 blocks it, and any other
        ' value allows it.
        If security_level(8) = 0 Then
            MsgBox("The security level you have does not allow you to Access Child Safe Documents", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        If Project.SelectedIndex = -1 Then
            MsgBox("Please select a Compliance first", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        If People.SelectedIndex = -1 Then
            MsgBox("Please select which person that you wish to Add/View Documents with", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        If Current_person_id = 0 Then
            MsgBox("Please Select a person first for adding a document to", MsgBoxStyle.Information, pc)
            Exit Sub
        End If


        ' Risk being disabled is taken to mean that the people for the selection have not been
        ' loaded yet.
        If Risk.Enabled = False Then
            MsgBox("Please load in the people for selection first", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        ' The documents dialog reads these globals while it is open, so they must be set before
        ' ShowDialog. The person's text comes from memory_name at the same index as the People
        ' selection.
        pass1 = Current_person_id
        pass2 = current_compliance
        PassA = user_name
        PassB = memory_name.Items(People.SelectedIndex).ToString

        PassC = Project.Items(Project.SelectedIndex).ToString
        ChildSafe_Documents.ShowDialog()
        ' After the dialog closes, the store is queried again to choose the toolbar icon. No rows
        ' (MaxRowSV = -1) shows the empty icon, and one or more rows shows the active icon.
        OpenSV("SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
        If MaxRowSV = -1 Then
            ToolStripButton_Documents.Image = My.Resources.Documents_none
        Else
            ToolStripButton_Documents.Image = My.Resources.Documents_Active
        End If
    End Sub
    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click
        ' Reports 801 and 802 open the format window in mode 0, and every other report uses mode
        ' 1.
        If Selected_report_To_run = 801 Or Selected_report_To_run = 802 Then
            Format_Window_Mode = 0
        Else
            Format_Window_Mode = 1
        End If
        Format_Page.ShowDialog()
        ' Format_Load_Now is reset to 0 before the report is rerun, so the request is handled once
        ' and not carried into a later dialog.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripButton_Sort_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Sort.Click
        Format_Sort.ShowDialog()
        ' The icon shows whether any sort is active after the sort dialog closes. A rerun is then
        ' requested the same way as in the format handler.
        If Format_Sort_Active = 0 Then
            ToolStripButton_Sort.Image = My.Resources.Sort_None
        Else
            ToolStripButton_Sort.Image = My.Resources.Sort_Active
        End If
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripButton_Remove_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Remove.Click
        ' Deleting needs slot 7 of security_level. A person must be selected with an id of 1 or
        ' more, and current_compliance must not be negative.
        If security_level(7) = 0 Then
            MsgBox("The security level you have does not allow you to delete Child Safe records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        If People.SelectedIndex = -1 Or Current_person_id < 1 Or current_compliance < 0 Then
            MsgBox("Please select the person you wish to delete all the Child Safe Records from", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox("Are you sure that you want to delete all Child Safe records attached to " & People.Items(People.SelectedIndex).ToString & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, pc) = MsgBoxResult.No Then Exit Sub

        ' The person's id comes from the People selection via ListItemD. After the delete the
        ' fields are cleared and the tabs redrawn, and People keeps its selection for the closing
        ' message.
        delete_care_plus_records(ListItemD(People, -1), current_compliance)
        Reset_Fields()
        Compliance_tab.Refresh()
        MsgBox("All records have now been removed for " & People.Items(People.SelectedIndex).ToString, MsgBoxStyle.Information, pc)
    End Sub
    ''' <summary>
    ''' Blanks every tab for the current person and leaves the form with no pending changes.
    ''' loading_data is held at -1 while controls are reset, then set back to 0 before the tab
    ''' redraw.
    ''' </summary>
    Sub Reset_Fields()
        loading_data = -1
        ' Each combo is reset to its first entry, but only when it has entries, because setting
        ' SelectedIndex 0 on an empty list would throw.
        If incident_status_combo.Items.Count > 0 Then incident_status_combo.SelectedIndex = 0
        If Risk.Items.Count > 0 Then Risk.SelectedIndex = 0

        Audit_Active = 0
        If Status.Items.Count > 0 Then Status.SelectedIndex = 0
        If Review.Items.Count > 0 Then Review.SelectedIndex = 0

        ' Every procedure checkbox is unticked. For the event and comment grids, only column 1 of
        ' each row is blanked, and the other columns stay as they are.
        For i = 0 To Procedure.Items.Count - 1
            Procedure.SetItemChecked(i, 0)
        Next
        Dim i2 As Integer
        For i2 = 0 To CarePlus_event.Rows.Count - 1
            CarePlus_event.Rows(i2).Cells(1).Value = ""
        Next
        For i2 = 0 To CarePlus_comment.Rows.Count - 1
            CarePlus_comment.Rows(i2).Cells(1).Value = ""
        Next

        Application_records.Items.Clear()
        app_notes.Text = ""
        application_approved_by.Text = ""
        app_notes.Text = ""
        Approval.Text = ""

        referee_records.Items.Clear()
        referee_given.Text = ""
        referee_surname.Text = ""
        referee_phone.Text = ""
        referee_address.Text = ""
        referee_note.Text = ""

        incident_records.Items.Clear()
        incident_time.Text = ""
        incident_recorded.Text = ""
        incident_recorded_time.Text = ""
        incident_recorded_by.Text = ""
        incident_investagated.Text = ""
        incident_reported.Text = ""
        incident_people.Text = ""
        incident_conclusion.Text = ""
        incident_status.Text = ""
        flags.SelectedIndex = -1
        Notes.Text = ""

        ' Setting Notes.Text above raised Notes_TextChanged and set Notes_Change and change to -1.
        ' Reset_Change at the end clears those flags again.
        CarePlus_comment.ClearSelection()
        CarePlus_event.ClearSelection()
        If Procedure.Items.Count > 0 Then Procedure.SelectedIndex = 0

        loading_data = 0

        ' Disable_Selection is -1 only for the length of this redraw.
        Disable_Selection = -1
        Compliance_tab.Refresh()
        Disable_Selection = 0
        Reset_Change()
    End Sub
    ''' <summary>
    ''' Puts every change flag back to 0, which marks all tabs as having no unsaved edits.
    ''' </summary>
    Sub Reset_Change()
        Status_Change = 0
        Review_change = 0
        Risk_Change = 0
        procedure_change = 0
        event_change = 0
        comment_change = 0
        Notes_Change = 0
        change = 0
    End Sub
    ''' <summary>
    ''' Runs the chosen report as a pipeline. The pre-flight test comes first, then the master table
    ''' is built, then the Child Safe data is found, then the report is set up and shown. Each stage
    ''' can end the run early.
    ''' </summary>
    Private Sub ToolStripButton_process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_process.Click
        Try
            If Project.Items.Count = 0 Then
                MsgBox("Unable to run any reports as no Child Safe Compliances have been setup yet", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            If Selected_report_To_run = 0 Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            ' Format_Progress_Run is set to 1 before the pre-flight test and the progress dialogs
            ' run.
            Format_Progress_Run = 1
            If Pre_Flight_CarePlus_Test() = -1 Then Exit Sub
            ' Report 902 skips the individual format options, and every other report applies them
            ' before the master table is built.
            If Selected_report_To_run <> 902 Then Individual_format_Option()
            Me.Refresh()
            ' DoEvents lets the form finish repainting before the modal progress dialog takes
            ' over.
            System.Windows.Forms.Application.DoEvents()
            Build_Master_Table_Progress.ShowDialog()
            ' When the build is cancelled, cancel_operation is -1 and nothing further runs.
            If cancel_operation = -1 Then Exit Sub
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            Me.Refresh()

            PreFlight_Find_CarePlus_Data.ShowDialog()
            ' The row count is checked a second time because the data search that has just run can
            ' leave the master table with no rows.
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", MsgBoxStyle.Information, pc)
                Exit Sub
            End If

            Me.Refresh()
            CursorBusy()
            ' These report globals, and Report_Mode_Operation set to 6, must all be in place
            ' before the viewer opens. The viewer is disposed once its modal display ends.
            Basic_Report_Viewer = 0
            Report_Preview_button_show = -1

            Format_Family_Mode = 0
            Report_Pre_Setup()

            Report_Mode_Operation = 6
            Dim ReportViewer As New Report_Viewer
            ReportViewer.ShowDialog()
            ReportViewer.Dispose()

        Catch ex As Exception
            ' Any failure in the pipeline is passed to err with this area label, and the handler
            ' then returns normally.
            err("Roll Main Report Area Process", ex, "", 0)
        End Try

    End Sub
#Region "Process Buttons"

    ''' <summary>
    ''' Each keystroke marks the notes as changed. The tab is redrawn only when the notes move
    ''' between empty and non-empty against Notes_Tab_Status.
    ''' </summary>
    Private Sub Notes_TextChanged(sender As Object, e As EventArgs) Handles Notes.TextChanged
        Notes_Change = -1
        change = -1
        ' For example, the first character typed while Notes_Tab_Status is 0 triggers a redraw.
        ' Deleting the last character while it is -1 also triggers a redraw, and other edits do
        ' not.
        If Len(Notes.Text) > 0 And Notes_Tab_Status = 0 Then
            Compliance_tab.Refresh()
        End If
        If Len(Notes.Text) = 0 And Notes_Tab_Status = -1 Then
            Compliance_tab.Refresh()
        End If
    End Sub
#End Region
#Region "Application Tab"
    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Edit_Application.Click
        ' Editing needs slot 11 of security_level, which is the same slot used for every
        ' application, referee and incident add or edit.
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Application records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        If Application_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        ' pass1 = 2 opens the dialog in edit mode. pass4 carries the selected record's id and
        ' PassA its list text. Current_person_id is refreshed from People because the reload query
        ' filters on it.
        pass1 = 2
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = ListItemD(Application_records, -1)
        PassA = ListDesc(Application_records, -1)

        ChildSafe_Application.ShowDialog()

        ' When pass1 is -1 after the dialog closes, the list is not reloaded. Any other value
        ' rebuilds it and tries to reselect the entry whose id equals pass2.
        If pass1 <> -1 Then
            Reload_Application_Records(pass2)
        End If
    End Sub

    Private Sub Application_records_DoubleClick(sender As Object, e As EventArgs) Handles Application_records.DoubleClick
        btn_Edit_Application.PerformClick()

    End Sub
    Private Sub Application_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Application_records.SelectedIndexChanged
        Try
            If Application_records.SelectedIndex = -1 Then
                Exit Sub
            End If
            Dim id_test As Integer
            ' The id is the value stored with the selected list entry, and it is used to fetch
            ' that single application row.
            id_test = ListItemD(Application_records, -1)
            OpenSV("SELECT * FROM [tbl_Careplus_application_details] WHERE [Application_id]=" & id_test & ";")
            If MaxRowSV > -1 Then
                ' The approval code maps 0 to blank, 1 to Yes, 2 to No and 3 to Pending.
                Select Case CInt(ViewSV("approval", 0))
                    Case 0
                        Approval.Text = ""
                    Case 1
                        Approval.Text = "Yes"
                    Case 2
                        Approval.Text = "No"
                    Case 3
                        Approval.Text = "Pending"
                End Select
                application_approved_by.Text = ViewSV("approved_by", 0)
                app_notes.Text = ViewSV("Notes", 0)
            Else
                app_notes.Text = ""
                application_approved_by.Text = ""
                app_notes.Text = ""
                Approval.Text = ""
            End If
            ' The edit button is enabled only after a record has been selected.
            btn_Edit_Application.Enabled = True
        Catch ex As Exception
            err("Child Safe Application Selected Date Change", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_New_application_Click(sender As Object, e As EventArgs) Handles Btn_New_application.Click
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Application records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        ' pass1 = 1 opens the dialog in add mode. No record id or list text is passed.
        pass1 = 1
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance

        ChildSafe_Application.ShowDialog()

        If pass1 <> -1 Then
            Reload_Application_Records(pass2)
        End If
    End Sub
    ''' <summary>
    ''' Clears the detail fields and rebuilds the date list for the current compliance and person.
    ''' Each entry's text is the short date, and its stored id is application_id.
    ''' </summary>
    Sub Reload_Application_Records(id_to_reload As Integer)
        Try
            app_notes.Text = ""
            application_approved_by.Text = ""
            Approval.Text = ""
            OpenSV("SELECT * FROM [qry_Careplus_application_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
            Application_records.Items.Clear()
            ' MaxRowSV is the last row index. With no rows it is -1 and the loop does not run,
            ' which leaves the list empty.
            For i = 0 To MaxRowSV
                ListBuild(Application_records, Date_Short_Time(ViewSV("Application_date", i)), ViewSV("application_id", i))
            Next
            ' Reselecting the entry whose id matches id_to_reload raises SelectedIndexChanged, and
            ' that handler refills the detail fields. If no id matches, nothing is selected and
            ' the fields stay blank.
            For i = 0 To Application_records.Items.Count - 1
                If ListItemD(Application_records, i) = id_to_reload Then
                    Application_records.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            err("Child Safe Reload Application Records", ex, "", 0)
        End Try

        ' The tab is redrawn even when the rebuild failed and the error was reported.
        Compliance_tab.Refresh()
    End Sub
#End Region
#Region "Referee Tab"
    Private Sub btn_New_Referee_Click(sender As Object, e As EventArgs) Handles btn_New_Referee.Click
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Referee records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        ' This follows the same add pattern as applications: add mode, the person's id, and the
        ' compliance are passed to the referee dialog.
        pass1 = 1
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance

        ChildSafe_Referee.ShowDialog()

        If pass1 <> -1 Then
            Reload_Referee_Records(pass2)
        End If
    End Sub


    Private Sub btn_Edit_Referee_Click(sender As Object, e As EventArgs) Handles btn_Edit_Referee.Click
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Referee records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        If referee_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        ' Edit mode passes the selected referee's id in pass4 and its date text in PassA.
        pass1 = 2
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = ListItemD(referee_records, -1)
        PassA = ListDesc(referee_records, -1)

        ChildSafe_Referee.ShowDialog()

        If pass1 <> -1 Then
            Reload_Referee_Records(pass2)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the referee list the same way as the application list, using referee_date for the
    ''' text and referee_id for the stored id, then reselects id_to_reload.
    ''' </summary>
    Sub Reload_Referee_Records(id_to_reload As Integer)
        Try

            referee_given.Text = ""
            referee_surname.Text = ""
            referee_phone.Text = ""
            referee_address.Text = ""
            referee_note.Text = ""

            OpenSV("SELECT * FROM [qry_Careplus_referee_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
            referee_records.Items.Clear()
            For i = 0 To MaxRowSV
                ListBuild(referee_records, Date_Short_Time(ViewSV("referee_date", i)), ViewSV("referee_id", i))
            Next
            For i = 0 To referee_records.Items.Count - 1
                If ListItemD(referee_records, i) = id_to_reload Then
                    referee_records.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            err("Child Safe Reload Referee Records", ex, "", 0)
        End Try

        Compliance_tab.Refresh()
    End Sub

    Private Sub referee_records_DoubleClick(sender As Object, e As EventArgs) Handles referee_records.DoubleClick
        btn_Edit_Referee.PerformClick()
    End Sub
    ''' <summary>
    ''' Loads one referee row by the selected entry's id. If no row is found, the five referee
    ''' fields are blanked.
    ''' </summary>
    Private Sub referee_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles referee_records.SelectedIndexChanged
        Try
            If referee_records.SelectedIndex = -1 Then
                Exit Sub
            End If
            Dim id_test As Integer
            id_test = ListItemD(referee_records, -1)
            OpenSV("SELECT * FROM [tbl_Careplus_referee_details] WHERE [referee_id]=" & id_test & ";")
            If MaxRowSV > -1 Then
                referee_given.Text = ViewSV("given_name", 0)
                referee_surname.Text = ViewSV("surname", 0)
                referee_phone.Text = ViewSV("phone", 0)
                referee_address.Text = ViewSV("Address", 0)
                referee_note.Text = ViewSV("Notes", 0)

            Else
                referee_given.Text = ""
                referee_surname.Text = ""
                referee_phone.Text = ""
                referee_address.Text = ""
                referee_note.Text = ""
            End If
            btn_Edit_Referee.Enabled = True
        Catch ex As Exception
            err("Child Safe Referee Selected Date Change", ex, "", 0)
        End Try
    End Sub
#End Region
#Region "Incident Tab"
    Private Sub incident_records_DoubleClick(sender As Object, e As EventArgs) Handles incident_records.DoubleClick
        btn_Edit_Incident.PerformClick()
    End Sub
    ''' <summary>
    ''' Loads one incident row by the selected entry's id and fills the incident detail fields from
    ''' it.
    ''' </summary>
    Private Sub incident_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles incident_records.SelectedIndexChanged
        Try
            If incident_records.SelectedIndex = -1 Then
                Exit Sub
            End If
            Dim id_test As Integer
            id_test = ListItemD(incident_records, -1)
            OpenSV("SELECT * FROM [tbl_Careplus_incident_details] WHERE [incident_id_in]=" & id_test & ";")
            If MaxRowSV > -1 Then
                incident_time.Text = ViewSV("incident_time", 0)
                Dim date_string As String = ViewSV("Recorded_date", 0)
                ' Recorded_date is formatted only when it is non-empty.
                If Len(date_string) > 0 Then incident_recorded.Text = Date_Short_Time(date_string)

                incident_recorded_time.Text = ViewSV("Recorded_time", 0)
                incident_recorded_by.Text = ViewSV("recorded_by", 0)
                incident_investagated.Text = ViewSV("Investigated_by", 0)
                incident_reported.Text = ViewSV("incident_reported", 0)
                incident_people.Text = ViewSV("People_involved", 0)
                incident_conclusion.Text = ViewSV("Conclusion", 0)
                ' id_test is reused here to hold the status code. A positive code is looked up
                ' among the stored ids in the status combo, and the first match supplies the text.
                id_test = ViewSV("incident_status", 0)
                If id_test > 0 Then
                    For i = 0 To incident_status_combo.Items.Count - 1
                        If id_test = ComboItemD(incident_status_combo, i) Then
                            incident_status.Text = ComboDesc(incident_status_combo, i)
                            Exit For
                        End If
                    Next
                Else
                    ' A status of 0 or less shows the first combo entry, the same entry that
                    ' Reset_Fields selects.
                    incident_status.Text = ComboDesc(incident_status_combo, 0)
                End If
            Else
                incident_time.Text = ""
                incident_recorded.Text = ""
                incident_recorded_time.Text = ""
                incident_recorded_by.Text = ""
                incident_investagated.Text = ""
                incident_reported.Text = ""
                incident_people.Text = ""
                incident_conclusion.Text = ""
                incident_status.Text = ""
            End If
            btn_Edit_Incident.Enabled = True
        Catch ex As Exception
            err("Child Safe Incident Selected Date Change", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_New_Incident_Click(sender As Object, e As EventArgs) Handles btn_New_Incident.Click
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Incident records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        pass1 = 1
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance
        ' New incidents also receive the logged-in user name in PassB.
        PassB = user_name
        ChildSafe_Incidents.ShowDialog()
        If pass1 <> -1 Then
            Reload_Incident_Records(pass2)
        End If
    End Sub

    Private Sub btn_Edit_Incident_Click(sender As Object, e As EventArgs) Handles btn_Edit_Incident.Click
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Incident records", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        If incident_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", MsgBoxStyle.Information, pc)
            Exit Sub
        End If

        ' Edit mode passes the selected incident's id in pass4 and its date text in PassA. The
        ' incident list is then reloaded the same way as the other tabs.
        pass1 = 2
        Current_person_id = ListItemD(People, -1)
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = ListItemD(incident_records, -1)
        PassA = ListDesc(incident_records, -1)

        ChildSafe_Incidents.ShowDialog()

        If pass1 <> -1 Then
            Reload_Incident_Records(pass2)
        End If

    End Sub

#End Region
End Class
