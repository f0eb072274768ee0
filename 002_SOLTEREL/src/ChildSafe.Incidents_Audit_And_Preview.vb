' Handles the incident, audit and report-preview parts of the ChildSafe form, each tied to the
' current compliance record and person. Reload_Incident_Records fills the incident list and
' reselects one entry. The flags list chooses which audit history fills the Audit1 or Audit2 grid.
' btn_Audit_Remove_Click reads the audit id from those grids by fixed column position, deletes the
' record and rebuilds the grid through the same flags handler. Report tree selection sets
' Selected_report_To_run and Custom_Report_type, which Load_CarePlus_Preview and
' Preview_Report_Click use to find the preview image file.
Imports System.IO

Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the incidents for current_compliance and Current_person_id into incident_records, then
    ''' selects the entry whose item data equals id_to_reload. If no entry matches, nothing is
    ''' selected. Any exception goes to err under "Child Safe Incident Load", and the lines after
    ''' the Try block still run.
    ''' </summary>
    Public Sub Reload_Incident_Records(ByVal id_to_reload As Integer)
        Dim a As Integer
        Try
            ' The detail boxes are blanked before the query, so a failed or empty load never
            ' leaves values from a previously shown incident.
            incident_time.Text = ""
            incident_recorded.Text = ""
            incident_recorded_time.Text = ""
            incident_recorded_by.Text = ""
            incident_investagated.Text = ""
            incident_reported.Text = ""
            incident_people.Text = ""
            incident_conclusion.Text = ""
            incident_status.Text = ""
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Careplus_incident_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
            incident_records.Items.Clear()
            ' The bound is inclusive of MaxRowSV. Each item shows the short date/time of
            ' Incident_date and carries incident_id_in as its data, which the matching loop below
            ' compares against.
            For a = 0 To MaxRowSV
                ListBuild(incident_records, Date_Short_Time(DB_Family_View_Single.ViewSV("Incident_date", a)), (DB_Family_View_Single.ViewSV("incident_id_in", a)))
            Next
            ' Exit For stops at the first match, so if two items carry the same id, the earlier
            ' one is selected.
            For a = 0 To incident_records.Items.Count - 1
                If ListItemD(incident_records, a) = id_to_reload Then
                    incident_records.SelectedIndex = a
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim display As String
            display = ""
            err("Child Safe Incident Load", ex, display, 0)
        End Try
        ' This runs even when the load failed. pass5 = -1 (True in this code's flag convention)
        ' switches Audit_Active on, and any other value leaves it as it was.
        If pass5 = -1 Then Audit_Active = -1
        Compliance_tab.Refresh()
    End Sub

    ''' <summary>
    ''' The flags index picks the audit history: 0 shows nothing, 1 risk, 2 status, 3 review, 4
    ''' incident. Indices 1 to 3 fill Audit1 with date, user, title and audit_id, so the id is in
    ''' cell 3. Index 4 fills Audit2 with an extra incident-date column, so the id is in cell 4.
    ''' btn_Audit_Remove_Click depends on these column positions. The remove button is enabled only
    ''' when the grid being shown has rows.
    ''' </summary>
    Private Sub flags_SelectedIndexChanged(sender As Object, e As EventArgs) Handles flags.SelectedIndexChanged
        Dim display As String
        Dim id_no As Integer
        Dim found As Integer
        Dim Date1 As String
        Dim user As String
        Dim audit_id As Integer
        Dim Audit_Date As String
        Try
            display = ""
            ' Both grids are cleared before any branch, so rows from different flag types never
            ' mix. Any index other than 1 to 4 leaves them empty.
            Audit1.Rows.Clear()
            Audit2.Rows.Clear()
            If flags.SelectedIndex = 0 Then
                Audit1.Visible = True
                Audit2.Visible = False
                btn_Audit_Remove.Enabled = False
                Exit Sub
            End If


            If flags.SelectedIndex = 1 Then
                Audit1.Visible = True
                Audit2.Visible = False
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                For a = 0 To MaxRowSV
                    ' The title is found like this: id 0 shows "No Selection". Otherwise the Risk
                    ' combo is scanned for an item whose data equals the id, and its text is used.
                    ' If none matches, "*Title Removed*" is shown. For example, risk_id 7 with no
                    ' combo item carrying 7 gives "*Title Removed*". The scan does not exit early,
                    ' so the last matching combo item wins.
                    found = 0
                    id_no = DB_Family_View_Single.ViewSV("risk_id", a)
                    If id_no = 0 Then
                        display = "No Selection"
                        found = -1
                    Else
                        For b = 0 To Risk.Items.Count - 1
                            If id_no = ComboItemD(Risk, b) Then
                                display = ComboDesc(Risk, b)
                                found = -1
                            End If
                        Next
                    End If
                    If found = 0 Then display = "*Title Removed*"
                    Date1 = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", a))
                    user = (DB_Family_View_Single.ViewSV("user_name", a))
                    audit_id = (DB_Family_View_Single.ViewSV("audit_id", a))

                    Audit1.Rows.Add(Date1, user, display, audit_id)
                Next
                If Audit1.Rows.Count = 0 Then btn_Audit_Remove.Enabled = False Else btn_Audit_Remove.Enabled = True

            End If


            If flags.SelectedIndex = 2 Then
                Audit1.Visible = True
                Audit2.Visible = False
                ' This uses the same title lookup as the risk branch, with status_id matched
                ' against the Status combo.
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                For a = 0 To MaxRowSV
                    found = 0
                    id_no = DB_Family_View_Single.ViewSV("status_id", a)
                    If id_no = 0 Then
                        display = "No Selection"
                        found = -1
                    Else
                        For b = 0 To Status.Items.Count - 1
                            If id_no = ComboItemD(Status, b) Then
                                display = ComboDesc(Status, b)
                                found = -1
                            End If
                        Next
                    End If
                    If found = 0 Then display = "*Title Removed*"
                    Date1 = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", a))
                    user = (DB_Family_View_Single.ViewSV("user_name", a))
                    audit_id = (DB_Family_View_Single.ViewSV("audit_id", a))
                    Audit1.Rows.Add(Date1, user, display, audit_id)
                Next
                If Audit1.Rows.Count = 0 Then btn_Audit_Remove.Enabled = False Else btn_Audit_Remove.Enabled = True
            End If

            If flags.SelectedIndex = 3 Then
                Audit1.Visible = True
                Audit2.Visible = False
                ' This uses the same lookup again, with review_id matched against the Review
                ' combo.
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_review] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                For a = 0 To MaxRowSV
                    found = 0
                    id_no = DB_Family_View_Single.ViewSV("review_id", a)
                    If id_no = 0 Then
                        display = "No Selection"
                        found = -1
                    Else
                        For b = 0 To Review.Items.Count - 1
                            If id_no = ComboItemD(Review, b) Then
                                display = ComboDesc(Review, b)
                                found = -1
                            End If
                        Next
                    End If
                    If found = 0 Then display = "*Title Removed*"
                    Date1 = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", a))
                    user = (DB_Family_View_Single.ViewSV("user_name", a))
                    audit_id = (DB_Family_View_Single.ViewSV("audit_id", a))
                    Audit1.Rows.Add(Date1, user, display, audit_id)
                Next
                If Audit1.Rows.Count = 0 Then btn_Audit_Remove.Enabled = False Else btn_Audit_Remove.Enabled = True
            End If

            If flags.SelectedIndex = 4 Then
                Audit1.Visible = False
                Audit2.Visible = True
                ' Audit2 replaces Audit1 here. The incident_id is resolved through
                ' incident_status_combo, and the incident's own date is inserted as the third
                ' column, which shifts audit_id to the fifth cell.
                DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_incident] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                For a = 0 To MaxRowSV
                    found = 0
                    id_no = DB_Family_View_Single.ViewSV("incident_id", a)
                    If id_no = 0 Then
                        display = "No Selection"
                        found = -1
                    Else
                        For b = 0 To incident_status_combo.Items.Count - 1
                            If id_no = ComboItemD(incident_status_combo, b) Then
                                display = ComboDesc(incident_status_combo, b)
                                found = -1
                            End If
                        Next
                    End If
                    If found = 0 Then display = "*Title Removed*"
                    Date1 = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", a))
                    user = (DB_Family_View_Single.ViewSV("user_name", a))
                    audit_id = (DB_Family_View_Single.ViewSV("audit_id", a))
                    Audit_Date = Date_Short_Time(DB_Family_View_Single.ViewSV("Incident_date", a))
                    Audit2.Rows.Add(Date1, user, Audit_Date, display, audit_id)
                Next
                If Audit2.Rows.Count = 0 Then btn_Audit_Remove.Enabled = False Else btn_Audit_Remove.Enabled = True
            End If

        Catch ex As Exception
            ' The name differs from display because Visual Basic forbids a block-level local from
            ' reusing the name of a local in the enclosing procedure.
            Dim display1 As String
            display1 = ""
            err("Child Safe Audit Load", ex, display1, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The user needs a non-zero security_level(10) and a Yes answer to continue. The audit_id is
    ''' then read from the current row of the grid that matches the flags index. That id selects
    ''' rows from the matching tbl_careplus_audit_* table, and all of them are deleted and saved.
    ''' Afterwards the grid is rebuilt, Test_for_audit_Records runs for the person, and the tab is
    ''' redrawn.
    ''' </summary>
    Private Sub btn_Audit_Remove_Click(sender As Object, e As EventArgs) Handles btn_Audit_Remove.Click
        Dim id_to_remove As Integer
        Try
            If security_level(10) = 0 Then
                MsgBox("The security level you have does not allow you to remove any Audit records", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If MsgBox("Please confirm that you wish to remove the current highlighted audit record", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub

            'flagged by Risk
            If flags.SelectedIndex = 1 Then
                ' Cell 3 must stay in step with the column order used by Audit1.Rows.Add. If there
                ' is no current row, CurrentRow is Nothing and the resulting exception is reported
                ' through err. An id of 0 or less only produces the message below.
                id_to_remove = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                If id_to_remove > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_audit_risk] WHERE [audit_id]=" & id_to_remove & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            'flagged by Status
            If flags.SelectedIndex = 2 Then
                id_to_remove = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                If id_to_remove > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_audit_status] WHERE [audit_id]=" & id_to_remove & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            'flagged by _Review
            If flags.SelectedIndex = 3 Then
                id_to_remove = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                If id_to_remove > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_audit_review] WHERE [audit_id]=" & id_to_remove & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            'flagged by _Incident
            If flags.SelectedIndex = 4 Then
                ' Audit2 has the extra incident-date column, so the id sits one cell further right
                ' than in Audit1.
                id_to_remove = Audit2.Rows(Audit2.CurrentRow.Index).Cells(4).Value
                If id_to_remove > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_audit_incident] WHERE [audit_id]=" & id_to_remove & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If
            ' The flags handler is called directly with Dummy as its event args, to rebuild the
            ' grid from the database. This also happens when index 0 is selected or the removal
            ' was refused with a message.
            flags_SelectedIndexChanged(sender, Dummy)
            Test_for_audit_Records(Current_person_id)
            Compliance_tab.Refresh()
        Catch ex As Exception
            Dim display As String
            display = ""
            err("Child Safe Audit Remove", ex, display, 0)
        End Try
    End Sub

    ''' <summary>
    ''' When fnd is 0 and no custom report type is set, the cover is shown, Selected_report_To_run
    ''' is reset to 0 and processing is disabled. Any other fnd value, including a positive id from
    ''' an "X" node, goes on to the file lookup. Custom type 6 uses Preview_Path_User &amp;
    ''' Custom_Report_to_run &amp; ".CFp". Other custom types leave report_file empty, so the cover
    ''' is shown. A standard report tries the user folder first, then Preview_Path. For example,
    ''' report 12 tries Preview_Path_User &amp; "12.Rjg", then Preview_Path &amp; "12.Rjg".
    ''' </summary>
    Public Sub Load_CarePlus_Preview(ByVal fnd As Integer)
        'if fnd = 0 Then no file on record
        'fnd = -1 then file is on Record try and load it
        Dim report_file As String
        report_file = ""
        If fnd = 0 And Custom_Report_type = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_process.Enabled = False
            Exit Sub
        End If
        ToolStripButton_process.Enabled = True
        If Custom_Report_type > 0 Then
            Select Case Custom_Report_type
                Case 6
                    report_file = Preview_Path_User & Custom_Report_to_run & ".CFp"
            End Select
        Else
            report_file = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(report_file) Then
            Else
                report_file = Preview_Path & Selected_report_To_run & ".Rjg"
            End If
        End If
        Dim FILE_NAME As String = report_file
        If File.Exists(FILE_NAME) = True Then
            ' The old image is taken before it is replaced and disposed only afterwards, so the
            ' PictureBox never holds an already-disposed image.
            Dim Old_image As Image = Preview_Report.Image
            Preview_Report.Image = Gdip_GetImageFromFile(FILE_NAME)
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
    ''' The first letter of the node name decides the action. "R15" sets Selected_report_To_run to
    ''' 15 and passes -1, which loads its preview. "X" passes the rest of the name as report_id and
    ''' keeps the previous Selected_report_To_run. Any other prefix, such as "F" folders, passes 0.
    ''' Because Custom_Report_type was just reset, that shows the cover and clears the selection.
    ''' Under On Error Resume Next, a non-numeric remainder after "X" skips the assignment, so
    ''' report_id stays 0.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect       ' Sub Report tree select
        On Error Resume Next
        Dim Selected_report_in As String
        Custom_Report_type = 0
        Dim report_id As Integer = 0
        If Left1(e.Node.Name, 1) = "X" Then
            report_id = Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If
        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            report_id = -1
        End If
        Selected_report_in = Selected_report_To_run
        Load_CarePlus_Preview(report_id)
    End Sub

    ''' <summary>
    ''' Folder nodes ("F") switch to image 0 when collapsing and image 1 when expanding.
    ''' SelectedImageIndex is set too, so the icon matches while the node is selected.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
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
        Dim custom_selected As Integer = 0 'Custom report
        If custom_selected > 0 Then
            pass1 = custom_selected
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If
        ' The report is processed only when a standard or custom report is chosen, with Dummy
        ' standing in for the click's event args.
        If Selected_report_To_run <> 0 Or Custom_Report_type <> 0 Then
            ToolStripButton_process_Click(sender, Dummy)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub CarePlus_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub


    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Tag, 6)
    End Sub

    ''' <summary>
    ''' This repeats the user-then-shared .Rjg lookup from Load_CarePlus_Preview and opens
    ''' Full_Preview modally only when the file exists. Custom .CFp previews are not checked here.
    ''' </summary>
    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click
        Dim report_file As String
        report_file = ""
        report_file = Preview_Path_User & Selected_report_To_run & ".Rjg"
        If File.Exists(report_file) Then
        Else
            report_file = Preview_Path & Selected_report_To_run & ".Rjg"
        End If
        If File.Exists(report_file) Then
            Full_Preview.ShowDialog()
        End If
    End Sub

    Private Sub Procedure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Procedure.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When one grid gets focus, the Procedure selection is cleared and the other grid's current
    ''' row is deselected, so at most one of CarePlus_event and CarePlus_comment shows a highlighted
    ''' row. On Error Resume Next covers a grid whose CurrentRow is Nothing.
    ''' </summary>
    Private Sub CarePlus_event_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_event.GotFocus
        On Error Resume Next
        With Procedure
            .SelectedIndex = -1
        End With
        If Me.CarePlus_comment.Rows.Count > 0 Then
            If Me.CarePlus_comment.CurrentRow.Index > -1 Then
                Me.CarePlus_comment.Rows(Me.CarePlus_comment.CurrentRow.Index).Selected = False
            End If
        End If

    End Sub

    Private Sub CarePlus_comment_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_comment.CellContentClick
    End Sub

    Private Sub CarePlus_comment_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_comment.GotFocus
        On Error Resume Next

        With Procedure
            .SelectedIndex = -1
        End With
        If Me.CarePlus_event.Rows.Count > 0 Then
            If Me.CarePlus_event.CurrentRow.Index > -1 Then
                Me.CarePlus_event.Rows(Me.CarePlus_event.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    Private Sub individual_surnames_CheckedChanged(sender As Object, e As EventArgs) Handles individual_surnames.CheckedChanged
        Individual_format_Option()
    End Sub
    ''' <summary>
    ''' Copies the checkbox state onto the Format_Sort form and sets Format_Sort_Active to -1 when
    ''' checked or 0 when unchecked. Once loaded is non-zero, the state is kept as a marker file.
    ''' ChildSafe_Enable_Individual.dat is written with the current time when the box is unchecked
    ''' and deleted when it is checked, so the file existing means unchecked. Any file error is
    ''' silently ignored. Before loaded is set, the file is left untouched.
    ''' </summary>
    Public Sub Individual_format_Option()
        If individual_surnames.Checked Then
            Format_Sort.Individual_Format.Checked = True
            Format_Sort.In_Use_In_surname.Checked = True
            Format_Sort_Active = -1
        Else
            Format_Sort.Individual_Format.Checked = True
            Format_Sort.In_Use_Family_surname.Checked = False
            Format_Sort_Active = 0
        End If
        If loaded = 0 Then Exit Sub
        Try
            If individual_surnames.Checked = False Then
                Dim writer As New StreamWriter(Local_Path & "local_settings\ChildSafe_Enable_Individual.dat")
                writer.Write(Now)

                writer.Close()
                writer.Dispose()
            Else
                If File.Exists(Local_Path & "local_settings\ChildSafe_Enable_Individual.dat") Then
                    File.Delete(Local_Path & "local_settings\ChildSafe_Enable_Individual.dat")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripDropDownButton_Toolbox_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Toolbox.Click

    End Sub

    Private Sub TabPage4_Click(sender As Object, e As EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 9
        Tutor_Location(1) = 0
        ToolBox_Help(Tag, 7)
    End Sub

End Class
