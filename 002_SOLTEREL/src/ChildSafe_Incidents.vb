''' <summary>
''' Form for adding or editing one child-safe incident for a person under a compliance id, driven by
''' shared pass values set before it opens. Load reads the mode (1 add, 2 edit), person and
''' compliance ids. It fills the status list from that compliance's incident types and, in edit
''' mode, fills the fields from the stored details row. Save_Incident then writes a records row and
''' a details row, or updates both. It adds an audit row when the status selection changed and
''' mirrors the data to the cloud when Cloud_Active is -1. Callers read pass5, pass2 and pass1 back
''' after the form closes.
''' </summary>
Public Class ChildSafe_Incidents
    Dim Current_person_id As Integer
    Dim current_compliance As Integer
    ''' <summary>
    ''' 1 means adding a new incident and 2 means editing the one identified by Edit_Date_id; any
    ''' other value makes Save_Incident write nothing locally.
    ''' </summary>
    Dim mode_operation As Integer
    Dim Edit_Date_id As Integer
    ''' <summary>
    ''' Received date as passed in PassA; on save it is compared with the picker to decide whether
    ''' the records row needs rewriting.
    ''' </summary>
    Dim Current_date As String
    ''' <summary>
    ''' Set to -1 by the status combo's change handler and reset to 0 at the end of load, so only
    ''' selection changes made after loading count.
    ''' </summary>
    Dim incident_change As Integer
    Dim user_name As String

    Private Sub CarePlus_Incident_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so an instance cannot be shown again after closing.
        Dispose()
    End Sub
    Private Sub CarePlus_Incident_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' Scaling mode is set before the controls are created and rescaled after, so these calls
        ' must stay on either side of InitializeComponent.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub CarePlus_Incident_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Cleared on every open; only Save_Incident sets it to -1, when an audited status
            ' change was saved.
            pass5 = 0
            Help_Setup.LoadHelp(Me)


            mode_operation = pass1
            Current_person_id = pass2
            current_compliance = pass3


            ' "No Selection" carries value 0, so a stored status of 0 maps back to this first
            ' item.
            ComboBuild(incident_status_combo, "No Selection", 0)

            OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & current_compliance & ";")
            ' When the query returns no rows the loop body does not run, leaving only "No
            ' Selection".
            For lp As Integer = 0 To MaxRowSV
                ComboBuild(incident_status_combo, ViewSV("Incident", lp), ViewSV("incident_id", lp))
            Next

            ' Kept for the audit row; in add mode it also pre-fills the recorded-by field.
            user_name = PassB
            If mode_operation = 1 Then
                incident_recorded_by.Text = PassB
            End If
            If mode_operation = 2 Then
                btn_Delete.Enabled = True
                ' In edit mode pass4 carries the incident id and PassA the received date string.
                Edit_Date_id = pass4
                Current_date = PassA
                OpenSV("SELECT * FROM [tbl_Careplus_incident_details] WHERE [incident_id_in]=" & Edit_Date_id & ";")
                ' With no details row the fields stay empty and the received date picker is not
                ' set.
                If MaxRowSV > -1 Then
                    incident_time.Text = ViewSV("incident_time", 0)
                    Dim string1 As String = ViewSV("Recorded_date", 0)
                    ' An empty stored date leaves the picker at its default rather than failing in
                    ' CDate.
                    If Len(string1) > 0 Then incident_recorded.Value = CDate(string1)
                    incident_recorded_time.Text = ViewSV("Recorded_time", 0)
                    incident_recorded_by.Text = ViewSV("recorded_by", 0)
                    incident_investagated.Text = ViewSV("Investigated_by", 0)
                    incident_reported.Text = ViewSV("incident_reported", 0)
                    incident_people.Text = ViewSV("People_involved", 0)
                    incident_conclusion.Text = ViewSV("Conclusion", 0)

                    ' The status is stored as the combo item's value, not its position. For
                    ' example, a stored 7 that is the fourth item selects index 3. A value with no
                    ' matching item leaves the selection unchanged.
                    Dim int1 As Integer = ViewSV("incident_status", 0)
                    If int1 > 0 Then
                        For lp As Integer = 0 To incident_status_combo.Items.Count - 1
                            If int1 = ComboItemD(incident_status_combo, lp) Then
                                incident_status_combo.SelectedIndex = lp
                                Exit For
                            End If
                        Next

                    Else
                        incident_status_combo.SelectedIndex = 0

                    End If


                    ' CDate fails on a PassA it cannot parse; the Catch below reports it and the
                    ' rest of load is skipped.
                    Incident_received.Value = CDate(Current_date)
                End If

            End If
            ' Setting SelectedIndex above fires the change handler, so the flag is cleared here to
            ' avoid auditing the load itself.
            incident_change = 0
        Catch ex As Exception
            Error_Control.err("Child Safe Incident", ex, "", 0)
        End Try
    End Sub

    Sub Save_Incident()
        Dim unique_id As Integer
        Try
            CursorBusy()
            Dim incident_id As Integer
            If mode_operation = 1 Then

                'ADD CURRENT PERSON TO ACTIVE LIST
                OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("person_id", Current_person_id)
                    RowDataSE("compliance_id", current_compliance)
                    UpdateRowSE()
                    SaveSE()
                End If

                OpenSE("tbl_Careplus_incident_records")

                ' A return of -1 means a new id was placed in unique_id; otherwise nothing more is
                ' written and the save stops.
                If get_unique_id(unique_id, 44) = -1 Then
                    incident_id = unique_id
                    AddRowSE()
                    RowDataSE("incident_id_in", unique_id)
                    RowDataSE("person_id", Current_person_id)
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("Incident_date", Date_Short_Time(Incident_received.Value))
                    UpdateRowSE()
                    SaveSE()
                Else
                    MsgBox("Unable to save record", vbInformation, Pc)
                    CursorFree()
                    Exit Sub
                End If

                ' pass2 hands the saved incident id back to the caller.
                pass2 = unique_id

                OpenSE("tbl_Careplus_incident_details")
                AddRowSE()
                RowDataSE("incident_id_in", unique_id)

                ' Blank fields are skipped in add mode, so those columns are left unset.
                If Len(Trim(incident_time.Text)) > 0 Then RowDataSE("incident_time", Trim(incident_time.Text))
                RowDataSE("Recorded_date", Date_Short_Time(incident_recorded.Value))
                If Len(Trim(incident_recorded_time.Text)) > 0 Then RowDataSE("Recorded_time", Trim(incident_recorded_time.Text))
                RowDataSE("incident_status", ComboItemD(incident_status_combo, -1))
                If Len(Trim(incident_recorded_by.Text)) > 0 Then RowDataSE("recorded_by", Trim(incident_recorded_by.Text))
                If Len(Trim(incident_investagated.Text)) > 0 Then RowDataSE("Investigated_by", Trim(incident_investagated.Text))
                If Len(Trim(incident_reported.Text)) > 0 Then RowDataSE("incident_reported", Trim(incident_reported.Text))
                If Len(Trim(incident_people.Text)) > 0 Then RowDataSE("People_involved", Trim(incident_people.Text))
                If Len(Trim(incident_conclusion.Text)) > 0 Then RowDataSE("Conclusion", Trim(incident_conclusion.Text))


                UpdateRowSE()
                SaveSE()


            End If
            If mode_operation = 2 Then

                incident_id = Edit_Date_id


                pass2 = incident_id

                OpenSE("SELECT * FROM [tbl_Careplus_incident_records] WHERE [incident_id_in]=" & incident_id & ";")
                If MaxRowSE > -1 Then
                    ' The picker date is formatted and compared with the date originally passed
                    ' in, so Incident_date is rewritten only when the user changed it.
                    If Date_Short_Time(Date_Short_Time(Incident_received.Value)) <> Current_date Then
                        EditSE("Incident_date", 0, Incident_received.Value)
                        SaveSE()
                    End If


                End If
                OpenSE("SELECT * FROM [tbl_Careplus_incident_details] WHERE [incident_id_in]=" & incident_id & ";")
                If MaxRowSE > -1 Then
                    ' Unlike add mode, every column is written here, including empty strings for
                    ' blank fields.
                    EditSE("incident_time", 0, Trim(incident_time.Text))
                    EditSE("Recorded_date", 0, Trim((incident_recorded.Value)))
                    EditSE("Recorded_time", 0, Trim(incident_recorded_time.Text))
                    EditSE("incident_status", 0, ComboItemD(incident_status_combo, -1))
                    EditSE("recorded_by", 0, Trim(incident_recorded_by.Text))
                    EditSE("Investigated_by", 0, Trim(incident_investagated.Text))
                    EditSE("incident_reported", 0, Trim(incident_reported.Text))
                    EditSE("People_involved", 0, Trim(Trim(incident_people.Text)))
                    EditSE("Conclusion", 0, Trim(incident_conclusion.Text))

                End If


                SaveSE()

                ' Lets the cloud update below use the existing incident id.
                unique_id = incident_id
            End If

            ' Auditing happens only when the status selection changed after load; pass5 = -1 tells
            ' the caller this happened.
            If incident_change = -1 Then
                pass5 = -1
                Dim audit_id As Integer
                If get_unique_id(audit_id, 48) = -1 Then
                    OpenSE("tbl_careplus_audit_incident")
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", Current_person_id)
                    ' This column receives the selected status value from the combo, not the
                    ' incident record id.
                    RowDataSE("incident_id", ComboItemD(incident_status_combo, -1))
                    RowDataSE("user_name", user_name)
                    RowDataSE("audit_id", audit_id)
                    RowDataSE("date1", Now)
                    RowDataSE("Incident_date", Incident_received.Value)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
            ' Runs after the local writes, passing the mode plus the same trimmed field values
            ' that were saved.
            If Cloud_Active = -1 Then Create_Cloud_CarePlus_Incident_Update(mode_operation, unique_id, Current_person_id, current_compliance, Incident_received.Value, incident_recorded.Value, Trim(incident_time.Text), Trim(incident_recorded_time.Text), CInt(ComboItemD(incident_status_combo, -1)), Trim(incident_recorded_by.Text), Trim(incident_investagated.Text), Trim(incident_reported.Text), Trim(incident_people.Text), Trim(incident_conclusion.Text), user_name)

            CursorFree()
        Catch ex As Exception
            Error_Control.err("Child Safe Incident Save", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' The form closes whether or not the save succeeded, because Save_Incident handles its own
        ' errors.
        Save_Incident()

        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' pass1 = -1 tells the caller the form was cancelled.
        pass1 = -1
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        ' Answering No leaves the form open and changes nothing.
        If MsgBox("Please Confirm that you wish to remove the Incident record date " & Current_date, vbQuestion + vbYesNo, Pc) = vbNo Then
            Exit Sub
        End If


        Try

            ' Only records rows matching the edited incident id are removed here.
            OpenSE("SELECT * FROM [tbl_Careplus_incident_records] WHERE [incident_id_in]=" & Edit_Date_id & ";")
            DeleteAllRowsSE()

            SaveSE()
            If Cloud_Active = -1 Then Create_Cloud_CarePlus_Incident_Delete(Edit_Date_id)
        Catch ex As Exception
            Error_Control.err("Child Safe Incident Delete", ex, "", 0)
        End Try

        ' Close runs after a successful delete and after a reported error alike.
        Close()
    End Sub

    Private Sub incident_status_combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles incident_status_combo.SelectedIndexChanged
        ' Any selection change, including one made by code, marks the status as changed.
        incident_change = -1
    End Sub
End Class
