' Drives the application, referee and incident lists and the audit-flag grids on the child safe
' compliance screen, for the current person and compliance record. Each Reload routine queries the
' records for current_compliance and Current_person_id, fills its list with dated entries keyed by
' record ID, then reselects an ID, which fires the matching SelectedIndexChanged handler to load
' the detail boxes. The New and Edit buttons share state with their dialogs through the pass1 to
' pass4 and PassA/PassB fields: pass1 is 1 for a new record or 2 for an edit, and any value other
' than -1 after the dialog closes triggers a reload. The flags handler rebuilds the audit grids
' from one of four audit queries, chosen by the list index.
Partial Public Class Teacher_Child_Safe
    Inherits Form

    Private Sub Application_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Application_records.SelectedIndexChanged

        Try

            ' Clearing the list during a reload sets SelectedIndex to -1 and raises this event, so
            ' this early exit keeps a reload from querying a missing selection.
            If Application_records.SelectedIndex = -1 Then
                Exit Sub
            End If

            ' The -1 argument is used in the same way by the other handlers, after the check above
            ' has confirmed that an item is selected; the value is the application ID stored with
            ' the list entry.
            Dim list_id As Integer = CInt(ListItemD(Application_records, -1))

            OpenSV("SELECT * FROM [tbl_Careplus_application_details] WHERE [Application_id]=" & CStr(list_id) & ";")

            ' The code treats MaxRowSV as the last row index, so -1 means no detail row exists for
            ' this application and the boxes are blanked instead.
            If MaxRowSV > -1 Then

                ' The stored approval code maps 0 to blank, 1 to Yes, 2 to No and 3 to Pending;
                ' with no Case Else, any other code leaves the previous text in the box.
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


            ' The Edit button is enabled whenever an item is selected, even when no detail row was
            ' found.
            btn_Edit_Application.Enabled = True


        Catch ex As Exception

            err("Child Safe Application Selected Date Change", ex, "", 0)

        End Try

    End Sub


    Private Sub btn_Edit_Application_Click(sender As Object, e As EventArgs) Handles btn_Edit_Application.Click

        ' Slot 11 of security_level gates Add and Edit for applications, referees and incidents
        ' alike; a zero blocks the action before any shared pass field is touched.
        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Application records", vbInformation, Pc)
            Exit Sub
        End If

        If Application_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", vbInformation, Pc)
            Exit Sub
        End If

        ' These shared fields hand the dialog its mode (2 = edit), the person, the compliance
        ' record, the selected application ID and the list text; they must be set before
        ' ShowDialog because the dialog is modal and reads them while open.
        pass1 = 2
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = CInt(ListItemD(Application_records, -1))
        PassA = ListDesc(Application_records, -1)

        ChildSafe_Application.ShowDialog()

        ' The dialog can set pass1 to -1 to skip the reload; otherwise pass2, as the dialog leaves
        ' it, becomes the ID to reselect.
        If pass1 <> -1 Then
            Reload_Application_Records(pass2)
        End If

    End Sub

    Private Sub Btn_New_application_Click(sender As Object, e As EventArgs) Handles Btn_New_application.Click


        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Application records", vbInformation, Pc)
            Exit Sub
        End If


        ' Mode 1 means a new record, so unlike the edit path no record ID or description is
        ' passed.
        pass1 = 1
        pass2 = Current_person_id
        pass3 = current_compliance

        ChildSafe_Application.ShowDialog()

        If pass1 <> -1 Then
            Reload_Application_Records(pass2)
        End If

    End Sub

    ''' <summary>
    ''' The list is rebuilt from the query, and id_to_reload only chooses which entry to reselect;
    ''' the rows always come from the current compliance and person fields, not from this argument.
    ''' </summary>
    Public Sub Reload_Application_Records(id_to_reload As Integer)

        Try
            ' The detail boxes are blanked first so they stay empty if nothing is reselected,
            ' because only a selection change reloads them.
            app_notes.Text = ""
            application_approved_by.Text = ""
            Approval.Text = ""

            OpenSV("SELECT * FROM [qry_Careplus_application_records] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

            Application_records.Items.Clear()

            For xt = 0 To MaxRowSV

                ' Each entry shows the short form of the application date and carries
                ' application_id as its hidden key, which the selection handler and the reselect
                ' loop read back.
                ListBuild(Application_records, Date_Short_Time(CStr(ViewSV("Application_date", xt))), ViewSV("application_id", xt))

            Next

            For xt = 0 To Application_records.Items.Count - 1

                ' The first entry whose key equals id_to_reload is selected, which raises
                ' SelectedIndexChanged and loads its details; if no key matches, nothing is
                ' selected and the boxes stay blank.
                If ListItemD(Application_records, xt) = id_to_reload Then
                    Application_records.SelectedIndex = xt
                    Exit For
                End If

            Next

        Catch ex As Exception
            err("Child Safe Reload Application Records", ex, "", 0)

        End Try


        ' This sits outside the Try, so the tab is redrawn even when loading fails.
        Compliance_tab.Refresh()

    End Sub

    Public Sub Reload_Security()

        ' The array has 12 slots (0 to 11), all zero, so a user with no matching row ends up with
        ' no rights.
        global_pass1 = New Integer(11) {}

        ' Only a table name is passed, so every security row is read and filtered in the loop
        ' below.
        OpenSV("tbl_careplus_security")

        For xt = 0 To MaxRowSV

            ' The loop does not stop at a match, so if several rows share the user name, the last
            ' one wins.
            If ViewSV("user_name", xt) = Class_Room_Child_Safe_UserName Then

                PassA = ViewSV("user_name", xt)

                ' The slot order does not follow the column names: available6 goes to slot 6,
                ' authority to slot 5, remove to 7, document to 8, schedule to 9, audit_remove to
                ' 10 and Application to 11.
                global_pass1(0) = ViewSV("available1", xt)
                global_pass1(1) = ViewSV("available2", xt)
                global_pass1(2) = ViewSV("available3", xt)
                global_pass1(3) = ViewSV("available4", xt)
                global_pass1(4) = ViewSV("available5", xt)
                global_pass1(6) = ViewSV("available6", xt)
                global_pass1(8) = ViewSV("document", xt)
                global_pass1(9) = ViewSV("schedule", xt)
                global_pass1(7) = ViewSV("remove", xt)
                global_pass1(11) = ViewSV("Application", xt)
                global_pass1(10) = ViewSV("audit_remove", xt)
                global_pass1(5) = ViewSV("authority", xt)


            End If

        Next

    End Sub

    Private Sub referee_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles referee_records.SelectedIndexChanged

        Try
            If referee_records.SelectedIndex = -1 Then
                Exit Sub
            End If

            ' The same selection pattern as the applications list, keyed here by referee_id.
            Dim list_id As Integer = CInt(ListItemD(referee_records, -1))

            OpenSV("SELECT * FROM [tbl_Careplus_referee_details] WHERE [referee_id]=" & CStr(list_id) & ";")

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

    Private Sub btn_Edit_Referee_Click(sender As Object, e As EventArgs) Handles btn_Edit_Referee.Click

        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Referee records", vbInformation, Pc)
            Exit Sub
        End If

        ' Editing needs a selected referee entry, whose ID is passed to the dialog in pass4 below.
        If referee_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", vbInformation, Pc)
            Exit Sub
        End If

        pass1 = 2
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = CInt(ListItemD(referee_records, -1))
        PassA = ListDesc(referee_records, -1)

        ChildSafe_Referee.ShowDialog()

        ' pass1 is -1 when the dialog asks for no reload; otherwise pass2 is the ID that
        ' Reload_Referee_Records tries to reselect.
        If pass1 <> -1 Then
            Reload_Referee_Records(pass2)
        End If

    End Sub

    Public Sub Reload_Referee_Records(id_to_reload As Integer)

        Try
            referee_given.Text = ""
            referee_surname.Text = ""
            referee_phone.Text = ""
            referee_address.Text = ""
            referee_note.Text = ""

            OpenSV("SELECT * FROM [qry_Careplus_referee_records] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

            referee_records.Items.Clear()

            For xt = 0 To MaxRowSV

                ' Entries show the referee date and keep referee_id as the key used by the
                ' reselect loop below.
                ListBuild(referee_records, Date_Short_Time(CStr(ViewSV("referee_date", xt))), ViewSV("referee_id", xt))

            Next

            For xt = 0 To referee_records.Items.Count - 1

                ' Selecting the match raises referee_records_SelectedIndexChanged, which fills the
                ' referee boxes blanked above.
                If ListItemD(referee_records, xt) = id_to_reload Then
                    referee_records.SelectedIndex = xt
                    Exit For
                End If

            Next

        Catch ex As Exception
            err("Child Safe Reload Referee Records", ex, "", 0)

        End Try

        Compliance_tab.Refresh()

    End Sub

    Private Sub btn_New_Referee_Click(sender As Object, e As EventArgs) Handles btn_New_Referee.Click

        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Referee records", vbInformation, Pc)
            Exit Sub
        End If

        pass1 = 1
        pass2 = Current_person_id
        pass3 = current_compliance

        ChildSafe_Referee.ShowDialog()

        If pass1 <> -1 Then
            Reload_Referee_Records(pass2)
        End If

    End Sub

    Private Sub incident_records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles incident_records.SelectedIndexChanged

        Try

            If incident_records.SelectedIndex = -1 Then
                Exit Sub
            End If

            Dim list_id As Integer = CInt(ListItemD(incident_records, -1))

            ' Incident details are keyed by incident_id_in, the same key stored on each list
            ' entry.
            OpenSV("SELECT * FROM [tbl_Careplus_incident_details] WHERE [incident_id_in]=" & CStr(list_id) & ";")

            If MaxRowSV > -1 Then

                incident_time.Text = ViewSV("incident_time", 0)

                ' This local String hides the shared pass4 field, so reading the recorded date
                ' here does not change the value handed to the incident dialog.
                Dim pass4 As String = ViewSV("Recorded_date", 0)

                ' An empty recorded date is not formatted; the box then keeps whatever it showed
                ' before, because this branch does not blank it.
                If Len(pass4) > 0 Then
                    incident_recorded.Text = Date_Short_Time(pass4)
                End If

                incident_recorded_time.Text = ViewSV("Recorded_time", 0)
                incident_recorded_by.Text = ViewSV("recorded_by", 0)
                incident_investagated.Text = ViewSV("Investigated_by", 0)
                incident_reported.Text = ViewSV("incident_reported", 0)
                incident_people.Text = ViewSV("People_involved", 0)
                incident_conclusion.Text = ViewSV("Conclusion", 0)

                ' list_id is reused to hold the status code once the detail row has been read.
                list_id = ViewSV("incident_status", 0)

                ' A positive code is matched against the IDs in incident_status_combo; for
                ' example, code 3 shows the description of the combo item whose ID is 3, and if no
                ' item matches, the previous text stays.
                If list_id > 0 Then

                    For xt = 0 To incident_status_combo.Items.Count - 1
                        If list_id = ComboItemD(incident_status_combo, xt) Then
                            incident_status.Text = ComboDesc(incident_status_combo, xt)
                            Exit For
                        End If
                    Next

                Else

                    ' A zero or negative code shows the first combo item's description.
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

    Private Sub btn_Edit_Incident_Click(sender As Object, e As EventArgs) Handles btn_Edit_Incident.Click

        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Incident records", vbInformation, Pc)
            Exit Sub
        End If

        If incident_records.SelectedIndex = -1 Then
            MsgBox("Please choose which date that you wish to edit first", vbInformation, Pc)
            Exit Sub
        End If

        ' Edit mode passes the selected incident ID in pass4 and the list text (the formatted
        ' incident date) in PassA.
        pass1 = 2
        pass2 = Current_person_id
        pass3 = current_compliance
        pass4 = CInt(ListItemD(incident_records, -1))
        PassA = ListDesc(incident_records, -1)

        ChildSafe_Incidents.ShowDialog()

        If pass1 <> -1 Then
            Reload_Incident_Records(pass2)
        End If

    End Sub

    Public Sub Reload_Incident_Records(id_to_reload As Integer)

        Try
            incident_time.Text = ""
            incident_recorded.Text = ""
            incident_recorded_time.Text = ""
            incident_recorded_by.Text = ""
            incident_investagated.Text = ""
            incident_reported.Text = ""
            incident_people.Text = ""
            incident_conclusion.Text = ""
            incident_status.Text = ""

            ' Rows come from the incident records query for the current compliance and person,
            ' whatever ID is being reselected.
            OpenSV("SELECT * FROM [qry_Careplus_incident_records] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

            incident_records.Items.Clear()

            For xt = 0 To MaxRowSV

                ' The key stored on each entry is incident_id_in, the same column the selection
                ' handler queries by.
                ListBuild(incident_records, Date_Short_Time(CStr(ViewSV("Incident_date", xt))), ViewSV("incident_id_in", xt))

            Next

            For xt = 0 To incident_records.Items.Count - 1

                If ListItemD(incident_records, xt) = id_to_reload Then
                    incident_records.SelectedIndex = xt
                    Exit For
                End If

            Next

        Catch ex As Exception
            err("Child Safe Incident Load", ex, "", 0)

        End Try

        ' When pass5 is -1, Audit_Active is also set to -1 before the tab is redrawn; either way,
        ' the refresh runs after the Try block.
        If pass5 = -1 Then
            Audit_Active = -1
            Compliance_tab.Refresh()
            Exit Sub
        End If

        Compliance_tab.Refresh()

    End Sub

    Private Sub btn_New_Incident_Click(sender As Object, e As EventArgs) Handles btn_New_Incident.Click

        If security_level(11) = 0 Then
            MsgBox("The security level you have does not allow you to Add or Edit any Incident records", vbInformation, Pc)
            Exit Sub
        End If

        pass1 = 1
        pass2 = Current_person_id
        pass3 = current_compliance
        ' Only a new incident passes the current user_name in PassB, alongside mode 1 and the
        ' person and compliance IDs.
        PassB = user_name

        ChildSafe_Incidents.ShowDialog()

        If pass1 <> -1 Then
            Reload_Incident_Records(pass2)
        End If

    End Sub

    Private Sub flags_SelectedIndexChanged(sender As Object, e As EventArgs) Handles flags.SelectedIndexChanged

        Try
            ' These locals hide the shared pass1 to pass3 fields of the same names, so building
            ' grid rows does not disturb the values used by the dialogs.
            Dim pass As String = ""
            ' Both grids are emptied before any branch runs, so an index outside 0 to 4 leaves
            ' them empty with their visibility unchanged.
            Audit1.Rows.Clear()
            Audit2.Rows.Clear()
            Dim type_record As Integer
            Dim passZ As Integer
            Dim pass1 As String
            Dim pass2 As String
            Dim pass3 As Integer

            ' Index 0 shows the empty Audit1 grid and disables removal without running a query.
            If flags.SelectedIndex = 0 Then

                Audit1.Visible = True
                Audit2.Visible = False

                btn_Audit_Remove.Enabled = False

                Exit Sub

            End If

            If flags.SelectedIndex = 1 Then

                Audit1.Visible = True
                Audit2.Visible = False

                OpenSV("SELECT * FROM [qry_careplus_audit_risk] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

                For xt = 0 To MaxRowSV

                    ' The risk ID is turned into a label in three ways: 0 gives "No Selection", an
                    ' ID found in the Risk combo gives its description, and an ID not found gives
                    ' "*Title Removed*".
                    type_record = ViewSV("risk_id", xt)
                    passZ = 0

                    If type_record = 0 Then
                        pass = "No Selection"
                        passZ = -1
                    Else
                        ' The loop does not stop at a match, so if two combo items share an ID,
                        ' the later description wins.
                        For xz = 0 To Risk.Items.Count - 1
                            If CInt(type_record) = ComboItemD(Risk, xz) Then
                                pass = ComboDesc(Risk, xz)
                                passZ = -1
                            End If
                        Next
                    End If

                    If passZ = 0 Then
                        pass = "*Title Removed*"
                    End If

                    pass1 = Date_Short_Time(CStr(ViewSV("date1", xt)))
                    pass2 = (ViewSV("user_name", xt))
                    pass3 = ViewSV("audit_id", xt)

                    ' Audit1 rows hold the formatted audit date, the user, the resolved label and
                    ' the audit_id.
                    Audit1.Rows.Add(pass1, pass2, pass, pass3)

                Next

                ' Removal is allowed only when at least one audit row was loaded.
                If Audit1.Rows.Count = 0 Then
                    btn_Audit_Remove.Enabled = False
                Else
                    btn_Audit_Remove.Enabled = True
                End If

            End If

            If flags.SelectedIndex = 2 Then

                Audit1.Visible = True
                Audit2.Visible = False

                OpenSV("SELECT * FROM [qry_careplus_audit_status] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

                For xt = 0 To MaxRowSV

                    ' The same three-way labelling as the risk branch, looked up in the Status
                    ' combo.
                    type_record = ViewSV("status_id", xt)
                    passZ = 0

                    If type_record = 0 Then
                        pass = "No Selection"
                        passZ = -1
                    Else
                        For xz = 0 To Status.Items.Count - 1
                            If CInt(type_record) = ComboItemD(Status, xz) Then
                                pass = ComboDesc(Status, xz)
                                passZ = -1
                            End If
                        Next
                    End If

                    If passZ = 0 Then
                        pass = "*Title Removed*"
                    End If

                    pass1 = Date_Short_Time(CStr(ViewSV("date1", xt)))
                    pass2 = (ViewSV("user_name", xt))
                    pass3 = ViewSV("audit_id", xt)

                    Audit1.Rows.Add(pass1, pass2, pass, pass3)

                Next

                If Audit1.Rows.Count = 0 Then
                    btn_Audit_Remove.Enabled = False
                Else
                    btn_Audit_Remove.Enabled = True
                End If

            End If

            If flags.SelectedIndex = 3 Then

                Audit1.Visible = True
                Audit2.Visible = False

                OpenSV("SELECT * FROM [qry_careplus_audit_review] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

                For xt = 0 To MaxRowSV

                    ' The same three-way labelling as the risk branch, looked up in the Review
                    ' combo.
                    type_record = ViewSV("review_id", xt)
                    passZ = 0

                    If type_record = 0 Then
                        pass = "No Selection"
                        passZ = -1
                    Else
                        For xz = 0 To Review.Items.Count - 1
                            If CInt(type_record) = ComboItemD(Review, xz) Then
                                pass = ComboDesc(Review, xz)
                                passZ = -1
                            End If
                        Next
                    End If

                    If passZ = 0 Then
                        pass = "*Title Removed*"
                    End If

                    pass1 = Date_Short_Time(CStr(ViewSV("date1", xt)))
                    pass2 = (ViewSV("user_name", xt))
                    pass3 = ViewSV("audit_id", xt)

                    Audit1.Rows.Add(pass1, pass2, pass, pass3)

                Next

                If Audit1.Rows.Count = 0 Then
                    btn_Audit_Remove.Enabled = False
                Else
                    btn_Audit_Remove.Enabled = True
                End If

            End If

            ' Only the incident audit uses Audit2, which has an extra column for the incident
            ' date.
            If flags.SelectedIndex = 4 Then

                Audit1.Visible = False
                Audit2.Visible = True

                OpenSV("SELECT * FROM [qry_careplus_audit_incident] WHERE [compliance_id]=" & CStr(current_compliance) & " AND [person_id] =" & CStr(Current_person_id) & ";")

                For xt = 0 To MaxRowSV

                    ' Incident audit IDs are labelled from incident_status_combo, the same list
                    ' the incident detail view uses for status text.
                    type_record = ViewSV("incident_id", xt)
                    passZ = 0

                    If type_record = 0 Then
                        pass = "No Selection"
                        passZ = -1
                    Else
                        For xz = 0 To incident_status_combo.Items.Count - 1
                            If CInt(type_record) = ComboItemD(incident_status_combo, xz) Then
                                pass = ComboDesc(incident_status_combo, xz)
                                passZ = -1
                            End If
                        Next
                    End If

                    If passZ = 0 Then
                        pass = "*Title Removed*"
                    End If

                    pass1 = Date_Short_Time(CStr(ViewSV("date1", xt)))
                    pass2 = (ViewSV("user_name", xt))
                    pass3 = ViewSV("audit_id", xt)
                    Dim pass4 = Date_Short_Time(CStr(ViewSV("Incident_date", xt)))

                    ' Audit2 rows hold the audit date, the user, the incident date, the resolved
                    ' label and the audit_id, in that column order.
                    Audit2.Rows.Add(pass1, pass2, pass4, pass, pass3)

                Next

                If Audit2.Rows.Count = 0 Then
                    btn_Audit_Remove.Enabled = False
                Else
                    btn_Audit_Remove.Enabled = True
                End If

            End If


        Catch ex As Exception

            Dim pass As String = ""

            ' An empty string is passed as the extra detail, so the error is reported only by its
            ' title and the exception.
            err("Child Safe Audit Load", ex, pass, 0)

        End Try

    End Sub
End Class
