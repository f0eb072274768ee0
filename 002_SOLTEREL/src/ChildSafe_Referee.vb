''' <summary>
''' Lets the user add a new referee entry for a person and compliance item, or edit or delete an
''' existing one. On load it reads the mode, person id and compliance id from the shared pass
''' variables. In mode 2 it also reads a referee id and date, fills the fields from the details
''' table and enables Delete. Save_Referee writes to the active-people, records and details tables,
''' stores the referee id back into pass2 and sends the same values to the cloud when Cloud_Active
''' is set. Cancel sets pass1 to -1, and Delete removes the records rows for the referee id being
''' edited.
''' </summary>
Public Class ChildSafe_Referee
    Dim Current_person_id As Integer
    Dim current_compliance As Integer
    ''' <summary>
    ''' Copied from pass1 on load: 1 adds a record and 2 edits one; any other value makes Load and
    ''' Save_Referee do nothing beyond help setup.
    ''' </summary>
    Dim mode_operation As Integer
    ''' <summary>
    ''' The referee_id being edited; it is only assigned in mode 2.
    ''' </summary>
    Dim Edit_Date_id As Integer
    ''' <summary>
    ''' Date text passed in for mode 2, compared against the picker on save and shown in the delete
    ''' prompt.
    ''' </summary>
    Dim Current_date As String

    Private Sub CarePlus_Referee_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub CarePlus_Referee_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' Auto scaling is set before InitializeComponent creates the controls and rescaling after,
        ' so the two calls must stay on either side of it.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub CarePlus_Referee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            ' pass1 to pass3 are read only here, so the caller must set them before showing the
            ' form.
            mode_operation = pass1
            Current_person_id = pass2
            current_compliance = pass3
            ' In add mode nothing is loaded and the fields start empty.
            If mode_operation = 1 Then
            End If
            If mode_operation = 2 Then
                btn_Delete.Enabled = True
                Edit_Date_id = pass4
                Current_date = PassA
                DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Careplus_referee_details] WHERE [referee_id]=" & Edit_Date_id & ";")
                ' Only row 0 is read; a MaxRowSV of -1 means no matching row, so the fields stay
                ' blank.
                If MaxRowSV > -1 Then
                    referee_given.Text = DB_Family_View_Single.ViewSV("given_name", 0)
                    referee_surname.Text = DB_Family_View_Single.ViewSV("surname", 0)
                    referee_phone.Text = DB_Family_View_Single.ViewSV("phone", 0)
                    referee_address.Text = DB_Family_View_Single.ViewSV("Address", 0)
                    referee_note.Text = DB_Family_View_Single.ViewSV("Notes", 0)
                    ' The string is assigned to the picker's Value, so it has to convert to a
                    ' date.
                    Referee_received.Value = Current_date
                End If
            End If
        Catch ex As Exception
            err("Child Safe Referee Load", ex, "", 0)
        End Try
    End Sub

    Public Sub Save_Referee()
        Dim pass_number As Integer
        Dim new_id As Integer
        Try
            Call CursorBusy()

            If mode_operation = 1 Then
                ' The link row is added only when none exists yet for this compliance and person
                ' pair, so repeated saves do not duplicate it.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Current_person_id & ";")
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("person_id", Current_person_id)
                    DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    DB_Family_Edit_Single.UpdateRowSE()
                    DB_Family_Edit_Single.SaveSE()
                End If

                DB_Family_Edit_Single.OpenSE("tbl_Careplus_referee_records")
                pass_number = get_unique_id(new_id, 43)
                ' A return of -1 is treated as success; any other value shows a message and leaves
                ' before the details row is written, so no details row is created without a
                ' records row.
                If pass_number = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("referee_id", new_id)
                    DB_Family_Edit_Single.RowDataSE("person_id", Current_person_id)
                    DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    DB_Family_Edit_Single.RowDataSE("referee_date", Date_Short_Time(Referee_received.Value))
                    DB_Family_Edit_Single.UpdateRowSE()
                    DB_Family_Edit_Single.SaveSE()
                Else
                    MsgBox("Unable to save record", MsgBoxStyle.Information, Pc)
                    Call CursorFree()
                    Exit Sub
                End If

                ' The new id is left in pass2 so it can still be read after the form closes.
                pass2 = new_id
                Dim new_number As Integer = new_id
                DB_Family_Edit_Single.OpenSE("tbl_Careplus_referee_details")
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("referee_id", new_number)
                ' Fields that are empty after trimming are skipped, so "  " leaves the surname
                ' column unset on the new row.
                If Len(Trim(referee_given.Text)) > 0 Then
                    DB_Family_Edit_Single.RowDataSE("given_name", Trim(referee_given.Text))
                End If

                If Len(Trim(referee_surname.Text)) > 0 Then
                    DB_Family_Edit_Single.RowDataSE("surname", Trim(referee_surname.Text))
                End If

                If Len(Trim(referee_phone.Text)) > 0 Then
                    DB_Family_Edit_Single.RowDataSE("phone", Trim(referee_phone.Text))
                End If

                If Len(Trim(referee_address.Text)) > 0 Then
                    DB_Family_Edit_Single.RowDataSE("Address", Trim(referee_address.Text))
                End If

                If Len(Trim(referee_note.Text)) > 0 Then
                    DB_Family_Edit_Single.RowDataSE("Notes", Trim(referee_note.Text))
                End If

                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = True Then
                    ' The cloud call always gets the trimmed text, which is an empty string where
                    ' the local column was left unset.
                    Call Cloud_CarePlus.Create_Cloud_CarePlus_Referee_Update(mode_operation, new_id, Current_person_id, current_compliance, Referee_received.Value, Trim(referee_given.Text), Trim(referee_surname.Text), Trim(referee_phone.Text), Trim(referee_address.Text), Trim(referee_note.Text))
                End If
            End If

            If mode_operation = 2 Then
                Dim new_number As Integer = Edit_Date_id
                pass2 = new_number
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_referee_records] WHERE [referee_id]=" & new_number & ";")
                If MaxRowSE > -1 Then
                    ' The date is rewritten only when its formatted text differs from
                    ' Current_date. The comparison is between strings, so both sides must use the
                    ' Date_Short_Time format to match.
                    If Date_Short_Time(Referee_received.Value) <> Current_date Then
                        DB_Family_Edit_Single.EditSE("referee_date", 0, Date_Short_Time(Referee_received.Value))
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_referee_details] WHERE [referee_id]=" & new_number & ";")
                If MaxRowSE > -1 Then
                    ' Unlike add mode, edit mode overwrites all five columns, so clearing a field
                    ' stores an empty string.
                    DB_Family_Edit_Single.EditSE("given_name", 0, Trim(referee_given.Text))
                    DB_Family_Edit_Single.EditSE("surname", 0, Trim(referee_surname.Text))
                    DB_Family_Edit_Single.EditSE("phone", 0, Trim(referee_phone.Text))
                    DB_Family_Edit_Single.EditSE("Address", 0, Trim(referee_address.Text))
                    DB_Family_Edit_Single.EditSE("Notes", 0, Trim(referee_note.Text))
                End If
                ' SaveSE is called even when no details row matched.
                DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = True Then
                    Call Cloud_CarePlus.Create_Cloud_CarePlus_Referee_Update(mode_operation, new_number, Current_person_id, current_compliance, Referee_received.Value, Trim(referee_given.Text), Trim(referee_surname.Text), Trim(referee_phone.Text), Trim(referee_address.Text), Trim(referee_note.Text))
                End If
            End If

            Call CursorFree()
        Catch ex As Exception
            err("Child Safe Referee Save", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' Save_Referee reports its own errors, so the form closes whether or not the save
        ' succeeded.
        Call Save_Referee()
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' -1 lies outside both modes and marks the form as cancelled in pass1.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        ' Answering No returns before any change is made.
        Dim pickup As MsgBoxResult = MsgBox("Please Confirm that you wish to remove the Referee record date " & Current_date, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If pickup = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Careplus_referee_records] WHERE [referee_id]=" & Edit_Date_id & ";")
            ' Every records row with this referee_id is removed; this handler does not touch the
            ' details table.
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            If Cloud_Active = True Then
                Call Cloud_CarePlus.Create_Cloud_CarePlus_Referee_Delete(Edit_Date_id)
            End If
        Catch ex As Exception
            err("Child Safe Referee Delete", ex, "", 0)

        End Try
        ' The form closes even when the delete raised an error.
        Me.Close()
    End Sub
End Class
