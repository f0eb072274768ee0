''' <summary>
''' Completes pastoral visitation requests for one family. The family's surname id arrives in pass1.
''' Load lists that family's requests, and changing the selection fills the detail fields. Complete
''' deletes the selected request and adds a history row for the assigned person. When update_check
''' is ticked, Complete also writes a visitation record to the family file, and when Cloud_Active is
''' -1 it mirrors the change to the cloud. The form talks to its caller through the shared variables
''' pass1 to pass4 and visitation_refresh: it reads pass1, pass2 and pass3 at load, and sets pass1,
''' pass2, pass4 and visitation_refresh as requests are completed and when it closes.
''' </summary>
Public Class Pastoral_Visitation_complete2
    ''' <summary>
    ''' Family key taken from pass1 at load; every query and every new row in this form is filtered
    ''' or stamped with it.
    ''' </summary>
    Dim Surname_Id As Int32

    Dim complete
    ''' <summary>
    ''' Number of requests completed while the form is open; read when the form closes.
    ''' </summary>
    Dim count_remove As Int32

    ''' <summary>
    ''' Set to -1 by any edit of the detail fields and reset to 0 after load and after each
    ''' completion; Cancel uses it to decide whether to warn.
    ''' </summary>
    Dim change As Int32

    ''' <summary>
    ''' When pass4 is -1, completing two or more requests sets pass4 to 55; completing one or none
    ''' clears visitation_refresh, even though Complete set it to -1. In both cases pass1 returns
    ''' the count of requests still listed, so 3 loaded and 1 completed gives 2.
    ''' </summary>
    Private Sub Pastoral_Visitation_complete_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If pass4 = -1 Then
            If count_remove > 1 Then
                pass4 = 55
            Else
                visitation_refresh = 0
            End If
        End If
        pass1 = Current_Request.Items.Count

        Me.Dispose()

    End Sub

    Private Sub Pastoral_Visitation_complete_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Auto scale mode is set before the controls are built, and the rescale runs only after
    ''' InitializeComponent, so it applies to the created controls.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pastoral_Visitation_complete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)

            Surname_Id = pass1


            ' MaxRowSV is the last row index, so an empty result (-1) adds no items; each item
            ' shows the request date and carries the request's dummy key.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM Qry_Visitation_Request_load WHERE surname_id=" & Surname_Id & ";")
            Dim i As Integer
            For i = 0 To MaxRowSV
                CommonClass.ListBuild(Current_Request, Convert_Long_Date(DB_Family_View_Single.ViewSV("Request_Date", i)), DB_Family_View_Single.ViewSV("Dummy_key", i))
            Next
            ' When pass3 is 36, the request whose key equals pass2 is preselected, and the jump
            ' skips the default choice; otherwise the first item is selected, or every control is
            ' disabled when there are no requests.
            If pass3 = 36 Then
                Dim next_item As Integer
                For next_item = 0 To Current_Request.Items.Count - 1
                    If pass2 = CommonClass.ListItemD(Current_Request, next_item) Then
                        Current_Request.SelectedIndex = next_item
                        GoTo found_request
                    End If
                Next
            End If
            If Current_Request.Items.Count > 0 Then
                Current_Request.SelectedIndex = 0
            Else
                update_check.Enabled = False
                Label2.Enabled = False
                Current_Request.Enabled = False
                btn_Complete.Enabled = False
                Panel1.Enabled = False
            End If
found_request:

60:         pass2 = 0
            ' Setting SelectedIndex above refills the text boxes, whose TextChanged handlers set
            ' change to -1, so it is cleared here to mean no user edits yet.
            change = 0
        Catch ex As Exception
            Dim Procedure_variables As String = ""  ' for support call variable dump
            Call err("visit complete2 load", ex, Procedure_variables, 0)

        End Try

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' The warning is shown only when edits exist and Complete is still enabled, which is false
        ' once the list has been emptied.
        If change = -1 And btn_Complete.Enabled = True Then
            MsgBox("Please note changes to this area are only updated to the family file when the complete button is pressed", MsgBoxStyle.Information, Pc)
        End If
        Me.Close()

    End Sub

    Private Sub btn_Complete_Click(sender As Object, e As EventArgs) Handles btn_Complete.Click
        Dim Selected_Request As Int32
        Dim Selected_Request_Person_no As Int32
        Dim Selected_Request_Cloud_Id As Int32
        Dim New_Visitation_History_Cloud_Id As Int32

        Try


            ' The lock and deletion checks run only when the family file will be written.
            If update_check.Checked Then
                If common_networking.confirm_file_not_locked_visitation(Surname_Id) = -1 Then
                    Exit Sub
                End If
                If common_networking.confirm_file_has_not_been_deleted(Surname_Id) = -1 Then
                    Exit Sub
                End If
            End If

            If Current_Request.SelectedIndex = -1 Then
                MsgBox("Please select which 'Visitation Request' you would like to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Selected_Request = CommonClass.ListItemD(Current_Request, -1)

            Call DB_Family_View_Single.OpenSV("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" & Selected_Request & ";")

            ' The assigned person comes from the request row; with no row it is 0, and the history
            ' row further down is then skipped.
            If MaxRowSV > -1 Then
                Selected_Request_Person_no = DB_Family_View_Single.ViewSV("person_id", 0)
            Else
                Selected_Request_Person_no = 0
            End If

            ' The visitation record uses the values currently on screen, so any edits made to the
            ' loaded request are what get saved.
            If update_check.Checked Then
                Call DB_Family_Edit_Single.OpenSE("tbl_visitation")
                Call DB_Family_Edit_Single.AddRowSE()

                Call DB_Family_Edit_Single.RowDataSE("surname_id", Surname_Id)
                Call DB_Family_Edit_Single.RowDataSE("Date1", Requested_Date.Value)
                Call DB_Family_Edit_Single.RowDataSE("Requested_by", Trim(Requested_by.Text))
                Call DB_Family_Edit_Single.RowDataSE("visitor", Trim(assigned_to.Text))
                Call DB_Family_Edit_Single.RowDataSE("pre_comments", Trim(Pre_Visit_Note.Text))
                Call DB_Family_Edit_Single.RowDataSE("Comments", Trim(Post_Visit_Note.Text))

                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If
            ' Counted whether or not the family file was updated.
            count_remove = count_remove + 1

            visitation_refresh = -1

            ' Cloud_id is read before the row is deleted so the cloud call can still refer to the
            ' removed request; with no row it stays 0.
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" & Selected_Request & ";")
            If MaxRowSE > -1 Then
                Selected_Request_Cloud_Id = DB_Family_Edit_Single.ViewSE("Cloud_id", 0)
                Call DB_Family_Edit_Single.DeleteAllRowsSE()

                Call DB_Family_Edit_Single.SaveSE()
            End If

            ' With no person, New_Visitation_History_Cloud_Id stays 0 and is passed to the cloud
            ' call as 0.
            If Selected_Request_Person_no > 0 Then

                New_Visitation_History_Cloud_Id = Cloud_Visitation.Visitation_history_Cloud_Random

                Call DB_Family_Edit_Single.OpenSE("tbl_visitation_history")
                Call DB_Family_Edit_Single.AddRowSE()

                Call DB_Family_Edit_Single.RowDataSE("surname_id", Surname_Id)
                Call DB_Family_Edit_Single.RowDataSE("Date1", Requested_Date.Value)
                Call DB_Family_Edit_Single.RowDataSE("person_id", Selected_Request_Person_no)
                Call DB_Family_Edit_Single.RowDataSE("Cloud_id", New_Visitation_History_Cloud_Id)

                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If


            If Cloud_Active = -1 Then

                Call Cloud_Visitation.Create_Cloud_Visitation_Completed_Request(PassA, update_check.Checked, Selected_Request_Cloud_Id, New_Visitation_History_Cloud_Id, Surname_Id, Requested_Date.Value, Trim(Requested_by.Text), Trim(assigned_to.Text), Trim(Pre_Visit_Note.Text), Trim(Post_Visit_Note.Text), Selected_Request_Person_no)
            End If

            ' After removal the item before the removed one is selected; with 4 items, removing
            ' index 2 selects index 1, removing index 0 gives -1, which becomes 0 while items
            ' remain, and an emptied list disables and clears the form.
            Dim Current_item As Int32 = Current_Request.SelectedIndex - 1
            Current_Request.Items.RemoveAt(Current_Request.SelectedIndex)

            If Current_item < Current_Request.Items.Count And Current_Request.Items.Count > 0 Then
                If Current_item = -1 Then
                    Current_item = 0
                End If
                Current_Request.SelectedIndex = Current_item
            Else
                Label2.Enabled = False
                Current_Request.Enabled = False
                btn_Complete.Enabled = False
                Panel1.Enabled = False
                Requested_by.Text = ""
                assigned_to.Text = ""
                Pre_Visit_Note.Text = ""
                Post_Visit_Note.Text = ""

                update_check.Enabled = False
            End If
            ' pass2 is set to -1 after each completion, replacing the key it held at load.
            pass2 = -1
            If update_check.Checked Then
                MsgBox("The Visitation Request has now been completed" & Carriage_R_D & "Completion means the Visitation Request has been removed, the family file has been updated with a new visitation record and a history event of the visit is attached to the person doing the visitation", MsgBoxStyle.Information, Pc)
            Else
                MsgBox("The Visitation Request has now been completed" & Carriage_R_D & "Completion means the Visitation Request has been removed and a history event of the visit is attached to the person doing the visitation", MsgBoxStyle.Information, Pc)
            End If

            ' Cleared last, because reselecting an item above refills the fields and sets change
            ' to -1 again.
            change = 0

        Catch ex As Exception
            Dim Procedure_variables As String = ""  ' for support call variable dump
            Call err("visit complete2 complete button", ex, Procedure_variables, 0)

        End Try
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' Shows the chosen request; the assigned name is cut to its first 30 characters, so a
    ''' 34-character name loses its last 4. The post-visit note is not touched here.
    ''' </summary>
    Private Sub Current_Request_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Current_Request.SelectedIndexChanged
        If Current_Request.SelectedIndex <> -1 Then
            Dim chosen_request As Int32
            chosen_request = CommonClass.ListItemD(Current_Request, -1)
            Call DB_Family_View_Single.OpenSV("SELECT * FROM qry_Visitation_Request_load WHERE dummy_key=" & chosen_request & ";")

            If MaxRowSV > -1 Then
                Requested_by.Text = DB_Family_View_Single.ViewSV("requested_by", 0)
                Dim full_name As String = DB_Family_View_Single.ViewSV("name", 0) & " " & DB_Family_View_Single.ViewSV("surname", 0)
                If Len(full_name) > 30 Then
                    full_name = Left1(full_name, 30)
                End If
                assigned_to.Text = full_name
                Requested_Date.Value = DB_Family_View_Single.ViewSV("request_date", 0)
                Pre_Visit_Note.Text = DB_Family_View_Single.ViewSV("pre_notes", 0)
            Else
                Requested_by.Text = ""
                assigned_to.Text = ""
                Pre_Visit_Note.Text = ""
            End If


        End If
    End Sub



    ''' <summary>
    ''' The panel is editable only while the family file update is ticked.
    ''' </summary>
    Private Sub update_check_CheckedChanged(sender As Object, e As EventArgs) Handles update_check.CheckedChanged
        If update_check.Checked Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This and the next four handlers mark any edit to the detail fields so that Cancel can warn.
    ''' </summary>
    Private Sub Requested_by_TextChanged(sender As Object, e As EventArgs) Handles Requested_by.TextChanged
        change = -1
    End Sub

    Private Sub assigned_to_TextChanged(sender As Object, e As EventArgs) Handles assigned_to.TextChanged
        change = -1
    End Sub

    Private Sub Requested_Date_ValueChanged(sender As Object, e As EventArgs) Handles Requested_Date.ValueChanged
        change = -1
    End Sub

    Private Sub Pre_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Pre_Visit_Note.TextChanged
        change = -1
    End Sub

    Private Sub Post_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Post_Visit_Note.TextChanged
        change = -1
    End Sub
End Class
