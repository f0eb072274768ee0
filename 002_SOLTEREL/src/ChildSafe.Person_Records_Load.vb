' Loads and shows one person's compliance record for the selected project on this form, and
' releases the network lock row held on a project record. Choosing a project saves pending edits,
' drops the lock row for the previously current project, stores the new project id in
' current_compliance and reinitialises the form. Choosing a person saves pending edits for the old
' person and then calls load_records for the new one. load_records reads each store table filtered
' by current_compliance and the person id into the combos, checklist, grids and record lists, then
' Test_for_audit_Records sets Audit_Active. The flags loading_data, change, current_compliance and
' Current_person_id are shared with the rest of the class, so current_compliance must be set
' before any load.
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' t acts as a Boolean, and any non-zero value enables. Only tab pages 0 to 5 are toggled, so
    ''' Compliance_tab must hold at least six pages. Disabling also blanks the person label, turns
    ''' off the toolbar buttons and greys every header and row of both grids; enabling restores
    ''' black rows.
    ''' </summary>
    Private Sub Enable_Disable_tabs(ByVal t As Integer)
        Dim a As Integer
        For a = 0 To 5
            Compliance_tab.TabPages(a).Enabled = t
        Next a
        If t = False Then
            'blank tab fields
            Person_name_label.Text = ""
            ToolStripButton_Documents.Enabled = False
            ToolStripButton_Remove.Enabled = False
            CarePlus_event.ClearSelection()
            CarePlus_comment.ClearSelection()

            ' Header ForeColor is ignored while header visual styles are on, so they are switched
            ' off before the headers are greyed.
            CarePlus_event.EnableHeadersVisualStyles = False
            CarePlus_event.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            CarePlus_comment.EnableHeadersVisualStyles = False
            CarePlus_comment.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            For i As Integer = 0 To CarePlus_event.Rows.Count - 1
                CarePlus_event.Rows(i).DefaultCellStyle.ForeColor = Color.Gray
            Next
            For i As Integer = 0 To CarePlus_comment.Rows.Count - 1
                CarePlus_comment.Rows(i).DefaultCellStyle.ForeColor = Color.Gray
            Next
            ' Disable_Selection is -1 only while the tab control repaints, and is set back to 0
            ' straight after.
            Disable_Selection = -1
            Compliance_tab.Refresh()
            Disable_Selection = 0
        Else
            ToolStripButton_Documents.Enabled = True
            ToolStripButton_Remove.Enabled = True
            ' Turning visual styles back on gives the headers the system look again, which hides
            ' the grey header colour set when disabling.
            CarePlus_event.EnableHeadersVisualStyles = True
            CarePlus_comment.EnableHeadersVisualStyles = True

            For i As Integer = 0 To CarePlus_event.Rows.Count - 1
                CarePlus_event.Rows(i).DefaultCellStyle.ForeColor = Color.Black
            Next
            For i As Integer = 0 To CarePlus_comment.Rows.Count - 1
                CarePlus_comment.Rows(i).DefaultCellStyle.ForeColor = Color.Black
            Next
            Compliance_tab.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Runs only in network mode, and deletes the lock rows whose CarePlus_locked equals the id of
    ''' the project now selected in Project, not current_compliance. The delete is tried when the
    ''' form is unlocked (Risk_label enabled) or unlock_net is set. Any database error is swallowed,
    ''' and compliance_loaded is still set to True.
    ''' </summary>
    Private Sub Unlock_network()
        'unlock database for other users
        'updated 22-02-2022
        ' unlock_net to stop repeat attempts if first attempt fails
        If Startup_Shutdown.Network = True Then
            If Risk_label.Enabled = True Or unlock_net = True Then
                Try
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_locked] WHERE [CarePlus_locked]=" & Common_Combobox.ComboItemD(Project, Project.SelectedIndex) & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            compliance_loaded = True
        End If

    End Sub

    ''' <summary>
    ''' Ignored until loaded is non-zero, so events raised while the form is being set up do
    ''' nothing. Pending edits are saved before anything else, while current_compliance still names
    ''' the old project.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Project.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        If change = True Then
            Save_Record(Current_person_id)
        End If
        If Project.SelectedIndex > -1 Then
            ' Picking the project that is already current stops here, after the save has already
            ' run.
            If current_compliance = Common_Combobox.ComboItemD(Project, Project.SelectedIndex) Then
                Exit Sub
            End If
            'unlock database for other users
            'updated 22-02-2022
            If Startup_Shutdown.Network = True Then
                ' Only the lock of the project being left is removed. A current_compliance of -1
                ' means no project was open yet, so there is nothing to unlock.
                If current_compliance > -1 Then
                    If Risk_label.Enabled = True Then 'changed only occurs if form is unlocked...stop excess processing
                        Try
                            Dim remove_id = current_compliance
                            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_CarePlus_locked] WHERE [CarePlus_locked]=" & remove_id & ";")
                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try

                    End If
                End If
            End If
            'updated 22-02-2022
            new_compliance = True
            ' current_compliance must change before setup_compliance, because the loads that
            ' follow filter every query on it.
            current_compliance = Common_Combobox.ComboItemD(Project, Project.SelectedIndex)
            Project_Listbox_Postion.Save_Project_Position(3, Project)
        End If
        ' setup_compliance and Reset_To_Start also run when the selection is cleared to -1.
        setup_compliance()
        Reset_To_Start()
    End Sub


    ''' <summary>
    ''' Re-selecting the same person returns early, so unsaved edits are not overwritten by a
    ''' reload. Save_Record is given the old id before Current_person_id moves on.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles People.SelectedIndexChanged
        Try
            If People.SelectedIndex = -1 Then Exit Sub
            If Current_person_id = CommonClass.ListItemD(People, -1) Then Exit Sub
            If change = True Then
                Save_Record(Current_person_id)
            End If
            Current_person_id = CommonClass.ListItemD(People, -1)

            load_records(Current_person_id)
            ' memory_name is read at People's selected index, so the two lists must hold the same
            ' people in the same order.
            Person_name_label.Text = "Child Safe Details for " & memory_name.Items(People.SelectedIndex).ToString
            Compliance_tab.Refresh()
            ' Reset_Change runs after the load, so filling the controls is not counted as a user
            ' edit.
            Reset_Change()
        Catch ex As Exception

            Dim error_message As String
            error_message = ""
            Error_Control.err("Child Safe People Selection Change", ex, error_message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Each OpenSV replaces the previous result set, so every ViewSV read has to finish before the
    ''' next query opens. loading_data stays True for the whole load.
    ''' </summary>
    Public Sub load_records(ByVal id As Integer)
        Dim d1, d2, d3 As Integer
        loading_data = True
        'youthsafe_records
        'risk
        'status
        'review
        'procedure
        'event
        'comment
        'application 
        'referee
        'incident
        'document/audit trigger

        'qry_Careplus_incident_records
        'qry_Careplus_referee_records
        'qry_Careplus_application_records
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        ' MaxRowSV is the index of the last row returned, or -1 when there are none; three rows
        ' give 2. Only row 0 is used. If its risk_id matches no combo item, the selection left by
        ' the previous person remains.
        If Startup_Shutdown.MaxRowSV > -1 Then
            d1 = DB_Family_View_Single.ViewSV("risk_id", 0)
            For a = 0 To Risk.Items.Count - 1
                If Common_Combobox.ComboItemD(Risk, a) = d1 Then
                    Risk.SelectedIndex = a
                    Exit For
                End If
            Next
        Else
            Risk.SelectedIndex = 0
        End If
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If Startup_Shutdown.MaxRowSV > -1 Then
            d1 = DB_Family_View_Single.ViewSV("status_id", 0)
            For a = 0 To Status.Items.Count - 1
                If Common_Combobox.ComboItemD(Status, a) = d1 Then
                    Status.SelectedIndex = a
                    Exit For
                End If
            Next
        Else
            Status.SelectedIndex = 0
        End If

        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If Startup_Shutdown.MaxRowSV > -1 Then
            d1 = DB_Family_View_Single.ViewSV("reviews_id", 0)
            For a = 0 To Review.Items.Count - 1
                If Common_Combobox.ComboItemD(Review, a) = d1 Then
                    Review.SelectedIndex = a
                    Exit For
                End If
            Next
        Else
            Review.SelectedIndex = 0
        End If
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        ' All ticks are cleared first so the previous person's procedures do not carry over. Each
        ' stored procedure_id then ticks its matching item, and ids missing from the list are
        ' skipped. With no rows, the loop runs 0 To -1 and does nothing.
        For a = 0 To Procedure.Items.Count - 1
            Procedure.SetItemChecked(a, False)
        Next
        For a = 0 To Startup_Shutdown.MaxRowSV
            d1 = DB_Family_View_Single.ViewSV("procedure_id", a)
            For b = 0 To Procedure.Items.Count - 1
                If CommonClass.ListItemD(Procedure, b) = d1 Then
                    Procedure.SetItemChecked(b, True)
                    Exit For
                End If
            Next
        Next

        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        ' Column 1 holds the shown value and column 2 holds the event id. Every value is blanked,
        ' then filled for each stored event_id. Val turns an empty id cell into 0.
        For i As Integer = 0 To CarePlus_event.Rows.Count - 1
            CarePlus_event.Rows(i).Cells(1).Value = ""
        Next
        For a = 0 To Startup_Shutdown.MaxRowSV
            d2 = DB_Family_View_Single.ViewSV("event_id", a)
            For b = 0 To CarePlus_event.Rows.Count - 1
                If d2 = Val(CarePlus_event.Rows(b).Cells(2).Value) Then
                    CarePlus_event.Rows(b).Cells(1).Value = Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("event_date", a)))
                    Exit For
                End If
            Next
        Next


        ' Uses the same id-to-row matching as the event grid, but writes the stored description
        ' instead of a date.
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        For i As Integer = 0 To CarePlus_comment.Rows.Count - 1
            CarePlus_comment.Rows(i).Cells(1).Value = ""
        Next
        For a = 0 To Startup_Shutdown.MaxRowSV
            d3 = DB_Family_View_Single.ViewSV("comment_id", a)
            For b = 0 To CarePlus_comment.Rows.Count - 1
                If d3 = Val(CarePlus_comment.Rows(b).Cells(2).Value) Then
                    CarePlus_comment.Rows(b).Cells(1).Value = DB_Family_View_Single.ViewSV("description", a)
                    Exit For
                End If
            Next
        Next

        ' Only the first notes row is shown, and no row leaves the box empty.
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If Startup_Shutdown.MaxRowSV > -1 Then
            Notes.Text = DB_Family_View_Single.ViewSV("Notes", 0)
        Else
            Notes.Text = ""
        End If


        ' The detail boxes are cleared because no application is selected after the list is
        ' rebuilt. Each row is added with its formatted date as text and application_id as item
        ' data, and d1 is reused as the row index.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Careplus_application_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        Application_records.Items.Clear()
        app_notes.Text = ""
        application_approved_by.Text = ""
        app_notes.Text = ""
        Approval.Text = ""
        For d1 = 0 To Startup_Shutdown.MaxRowSV
            CommonClass.ListBuild(Application_records, Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("Application_date", d1))), DB_Family_View_Single.ViewSV("application_id", d1))

        Next

        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Careplus_referee_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        referee_records.Items.Clear()
        referee_given.Text = ""
        referee_surname.Text = ""
        referee_phone.Text = ""
        referee_address.Text = ""
        referee_note.Text = ""
        For d1 = 0 To Startup_Shutdown.MaxRowSV
            CommonClass.ListBuild(referee_records, Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("referee_date", d1))), DB_Family_View_Single.ViewSV("referee_id", d1))

        Next


        ' Incident list items carry incident_id_in as their item data.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Careplus_incident_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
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
        For d1 = 0 To Startup_Shutdown.MaxRowSV
            CommonClass.ListBuild(incident_records, Common_Dates.Date_Short_Time(CStr(DB_Family_View_Single.ViewSV("Incident_date", d1))), DB_Family_View_Single.ViewSV("incident_id_in", d1))

        Next

        ' This opens its own queries on DB_Family_View_Single, so it must come after the incident
        ' rows have been read.
        Test_for_audit_Records(id)

        flags.SelectedIndex = 0
        ' The document query only decides which toolbar icon is shown, depending on whether any
        ' row exists.
        DB_Family_View_Single.OpenSV("SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If Startup_Shutdown.MaxRowSV = -1 Then
            ToolStripButton_Documents.Image = My.Resources.Documents_none
        Else
            ToolStripButton_Documents.Image = My.Resources.Documents_Active
        End If
        'disable edit button
        btn_Edit_Incident.Enabled = False
        ' The rebuilt record lists start with nothing selected, which is why their edit buttons
        ' are turned off here.
        btn_Edit_Referee.Enabled = False
        btn_Edit_Application.Enabled = False

        Procedure.SelectedIndex = -1
        CarePlus_event.ClearSelection()
        CarePlus_comment.ClearSelection()
        ' Cleared only at the end, after every control has been filled.
        loading_data = False
    End Sub

    ''' <summary>
    ''' Checks the risk, status, review and incident audit queries in that order and stops querying
    ''' after the first one that returns a row. Audit_Active = 0 is true while it is still False.
    ''' For example, if risk returns nothing and status returns a row, the review and incident
    ''' queries are never opened.
    ''' </summary>
    Public Sub Test_for_audit_Records(ByVal id As Integer)
        'reset audit active for new person
        Audit_Active = False

        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If Startup_Shutdown.MaxRowSV > -1 Then
            Audit_Active = True
        End If
        If Audit_Active = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            If Startup_Shutdown.MaxRowSV > -1 Then
                Audit_Active = True
            End If
        End If
        If Audit_Active = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_review] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            If Startup_Shutdown.MaxRowSV > -1 Then
                Audit_Active = True
            End If
        End If
        If Audit_Active = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_careplus_audit_incident] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            If Startup_Shutdown.MaxRowSV > -1 Then
                Audit_Active = True
            End If
        End If
    End Sub


End Class
