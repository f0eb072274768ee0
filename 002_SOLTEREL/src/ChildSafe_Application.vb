''' <summary>
''' Windows form for adding or editing one child-safe application for a person under a compliance
''' item, taking its inputs from the shared StartUp_Shutdown pass values. Load reads the mode (1
''' add, 2 edit), person and compliance ids, and in edit mode the application id and date, then
''' fills the controls from the details table. Save_Application writes to an active-people table, an
''' application records table and an application details table, and mirrors the result to the cloud
''' when Cloud_Active is -1. Delete removes the matching record rows after confirmation, and every
''' button path ends by closing the form.
''' </summary>
Public Class ChildSafe_Application

    Dim Current_person_id As Integer
    Dim current_compliance As Integer
    Dim mode_operation As Integer
    ''' <summary>
    ''' Application id of the record being edited; it is set only when mode_operation is 2.
    ''' </summary>
    Dim Edit_Date_id As Integer
    ''' <summary>
    ''' Received date as passed in. Edit-mode save compares against it to decide whether the date
    ''' row must be rewritten.
    ''' </summary>
    Dim Current_date As String

    Private Sub CarePlus_Application_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call Me.Dispose()
    End Sub

    Private Sub CarePlus_Application_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' Scaling is set before the controls are built and reapplied after InitializeComponent, so
        ' both calls must keep this order around it.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub CarePlus_Application_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call LoadHelp(Me)
            ' The approval combo's SelectedIndex is what gets stored, so this order fixes the
            ' codes: 0 blank, 1 Yes, 2 No, 3 Pending. Reordering these calls would change the
            ' meaning of saved rows.
            Call ComboBuild(application_approval, "", -1)
            Call ComboBuild(application_approval, "Yes", -1)
            Call ComboBuild(application_approval, "No", -1)
            Call ComboBuild(application_approval, "Pending", -1)

            mode_operation = StartUp_Shutdown.pass1
            Current_person_id = StartUp_Shutdown.pass2
            current_compliance = StartUp_Shutdown.pass3
            If mode_operation = 2 Then
                btn_Delete.Enabled = True
                Edit_Date_id = StartUp_Shutdown.pass4
                Current_date = StartUp_Shutdown.PassA
                Call DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Careplus_application_details] WHERE [Application_id]=" & Edit_Date_id & ";")
                ' Only the first row is read. With no matching row the controls keep their
                ' defaults, and the received date is not set either.
                If MaxRowSV > -1 Then
                    application_approval.SelectedIndex = DB_Family_View_Single.ViewSV("approval", 0)
                    application_approved_by.Text = DB_Family_View_Single.ViewSV("approved_by", 0)
                    app_notes.Text = DB_Family_View_Single.ViewSV("Notes", 0)
                    Application_received.Value = Current_date
                End If
            End If

        Catch ex As Exception
            Call err("Child Safe Application Load", ex, "", 0)
        End Try
    End Sub

    Sub Save_Application()

        Dim Temp_id As Integer
        Dim Local_ID As Integer
        Try
            Call CursorBusy()
            If mode_operation = 1 Then
                '* Need to find out if record exists in active list
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                If MaxRowSE = -1 Then
                    Call DB_Family_Edit_Single.AddRowSE()
                    Call DB_Family_Edit_Single.RowDataSE("person_id", Current_person_id)
                    Call DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    Call DB_Family_Edit_Single.UpdateRowSE()
                    Call DB_Family_Edit_Single.SaveSE()
                End If
                Call DB_Family_Edit_Single.OpenSE("tbl_Careplus_application_records")
                ' A return of -1 is taken as success, and Temp_id is then used as the new
                ' application id. Any other result shows a message and leaves with nothing written
                ' to the records or details tables.
                If get_unique_id(Temp_id, 42) = -1 Then
                    Call DB_Family_Edit_Single.AddRowSE()
                    Call DB_Family_Edit_Single.RowDataSE("application_id", Temp_id)
                    Call DB_Family_Edit_Single.RowDataSE("person_id", Current_person_id)
                    Call DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    Call DB_Family_Edit_Single.RowDataSE("Application_date", Date_Short_Time(Application_received.Value))
                    Call DB_Family_Edit_Single.UpdateRowSE()
                    Call DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to save record", vbOKOnly + vbInformation, Pc)
                    Call CursorFree()
                    Exit Sub
                End If
                Local_ID = Temp_id
                ' pass2 held the person id on entry; from here it carries the application id back
                ' through the shared value.
                StartUp_Shutdown.pass2 = Local_ID
                Call DB_Family_Edit_Single.OpenSE("tbl_Careplus_application_details")
                Call DB_Family_Edit_Single.AddRowSE()
                Call DB_Family_Edit_Single.RowDataSE("application_id", Local_ID)
                Call DB_Family_Edit_Single.RowDataSE("approval", application_approval.SelectedIndex)
                ' Blank approver and notes are left unset on a new row, unlike edit mode, which
                ' always writes them.
                If Len(Trim(application_approved_by.Text)) > 0 Then
                    Call DB_Family_Edit_Single.RowDataSE("approved_by", Trim(application_approved_by.Text))
                End If
                If Len(Trim(app_notes.Text)) > 0 Then
                    Call DB_Family_Edit_Single.RowDataSE("Notes", Trim(app_notes.Text))
                End If
                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = -1 Then
                    Call Create_Cloud_CarePlus_Application_Update(mode_operation, Local_ID, Current_person_id, current_compliance, Application_received.Value, Trim(application_approved_by.Text), application_approval.SelectedIndex, Trim(app_notes.Text))
                End If
            End If

            If mode_operation = 2 Then
                Local_ID = Edit_Date_id
                StartUp_Shutdown.pass2 = Local_ID
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_application_records] WHERE [Application_id]=" & Local_ID & ";")
                If MaxRowSE > -1 Then

                    ' The date row is rewritten only when the chosen date, reformatted, differs
                    ' from the string passed in, so an unchanged date causes no write.
                    If Date_Short_Time(Date_Short_Time(Application_received.Value)) <> Current_date Then
                        Call DB_Family_Edit_Single.EditSE("Application_date", 0, Application_received.Value)
                        Call DB_Family_Edit_Single.SaveSE()
                    End If
                End If

                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_application_details] WHERE [Application_id]=" & Local_ID & ";")
                If MaxRowSE > -1 Then
                    Call DB_Family_Edit_Single.EditSE("approval", 0, application_approval.SelectedIndex)
                    ' Edit mode writes all three fields even when blank, so clearing a box clears
                    ' the stored value.
                    Call DB_Family_Edit_Single.EditSE("approved_by", 0, Trim(application_approved_by.Text))
                    Call DB_Family_Edit_Single.EditSE("Notes", 0, Trim(app_notes.Text))
                End If
                ' This save runs whether or not a details row was found. With no row, the three
                ' edits above are skipped.
                Call DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = -1 Then
                    Call Create_Cloud_CarePlus_Application_Update(mode_operation, Local_ID, Current_person_id, current_compliance, Application_received.Value, Trim(application_approved_by.Text), application_approval.SelectedIndex, Trim(app_notes.Text))
                End If
            End If
            Call CursorFree()

        Catch ex As Exception
            Call err("Child Safe Application Save", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Call Save_Application()
        ' The form closes after the save attempt whatever its outcome. Errors are reported inside
        ' Save_Application.
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Sets the shared mode value to -1 on cancel, so it holds neither 1 nor 2 after the form
        ' closes.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        ' Any answer other than No goes ahead with the delete.
        If MsgBox("Please Confirm that you wish to remove the Application record date " & Current_date, vbYesNo + vbQuestion, Pc) <> vbNo Then
            Try
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_application_records] WHERE [Application_id]=" & Edit_Date_id & ";")
                ' Every row in the records table with this application id is removed.
                Call DB_Family_Edit_Single.DeleteAllRowsSE()
                Call DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = -1 Then
                    Call Create_Cloud_CarePlus_Application_Delete(Edit_Date_id)
                End If
            Catch ex As Exception
                Call err("Child Safe Application Delete", ex, "", 0)
                ' On failure the form stays open, because the Close below is skipped.
                Exit Sub
            End Try
            Me.Close()
        End If
    End Sub

End Class
