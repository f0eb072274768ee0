''' <summary>
''' Records the completion of one pastoral visitation request. On load, the request chosen by
''' Startup_Shutdown.pass1 is read and its requester, visitor name, date and pre-visit note are
''' shown, while pass2 supplies the family's surname id. Completing the request may add a
''' tbl_visitation row when update_check is ticked, and then deletes the request rows. If pass3 is
''' above zero it adds a history row for that person, and if the cloud is active it sends a cloud
''' record. Shared Startup_Shutdown fields carry the inputs in and the outcome (pass2, pass4,
''' visitation_refresh) back out.
''' </summary>
Public Class Pastoral_Visitation_complete
    Dim Surname_Id As Integer

    Private Sub Pastoral_Visitation_complete_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Pastoral_Visitation_complete_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        MyBase.New()
        ' The auto scale mode is set before InitializeComponent builds the controls, and the
        ' rescale mode is set after it.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pastoral_Visitation_complete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            Dim Key_Id As Integer = Startup_Shutdown.pass1
            ' pass4 is cleared here and is set only at the end of a successful completion, so
            ' after Cancel or an error it is still 0.
            Startup_Shutdown.pass4 = 0
            Surname_Id = Startup_Shutdown.pass2
            '----------------------------------------------------------------------
            ' open visit info 
            '----------------------------------------------------------------------
            Call DB_Family_View_Single.OpenSV("SELECT * FROM qry_Visitation_Request_load WHERE dummy_key=" & Key_Id & ";")
            ' A MaxRowSV above -1 is taken to mean the query returned a row; otherwise every field
            ' stays blank and Complete still works on whatever is on the form.
            If Startup_Shutdown.MaxRowSV > -1 Then
                '----------------------------------------------------------------------
                ' Fill out names etc
                '----------------------------------------------------------------------
                Requested_by.Text = CStr(DB_Family_View_Single.ViewSV("requested_by", 0))
                Dim asname As String = CStr(DB_Family_View_Single.ViewSV("name", 0) & " " & DB_Family_View_Single.ViewSV("surname", 0))
                ' A combined name longer than 30 characters goes through CommonFunction.Left1 with
                ' a limit of 30 before it is shown. Shorter names pass through unchanged.
                If Len(asname) > 30 Then
                    asname = CommonFunction.Left1(asname, 30)
                End If
                assigned_to.Text = asname
                Requested_Date.Value = CDate(DB_Family_View_Single.ViewSV("request_date", 0))
                Pre_Visit_Note.Text = CStr(DB_Family_View_Single.ViewSV("pre_notes", 0))
            End If
        Catch ex As Exception
            Call Error_Control.err("visit complete1 load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_Complete_Click(sender As Object, e As EventArgs) Handles btn_Complete.Click
        Try
            '------------------------------------------------------------------------------
            ' check family file is not being edited by another user
            '------------------------------------------------------------------------------
            If Startup_Shutdown.family_editor_active = 0 Then
                If update_check.Checked = True Then
                    If Common_Networking.confirm_file_not_locked_visitation(Surname_Id) = -1 Then Exit Sub
                    If Common_Networking.confirm_file_has_not_been_deleted(Surname_Id) = -1 Then
                        Exit Sub
                    End If
                End If
            End If
            ' The row takes its values from the form fields, trimmed, so edits made on the form
            ' are what get stored, not the loaded values.
            If update_check.Checked = True Then
                '------------------------------------------------------------
                ' update visitation table
                '------------------------------------------------------------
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
            '------------------------------------------------------------
            ' remove all visitation requests
            '------------------------------------------------------------
            Dim Key_Id As Integer = Startup_Shutdown.pass1
            ' cloud_id stays 0 when no request row is found, and Cloud_id2 stays 0 when pass3 is
            ' not above zero. Both are still passed to the cloud call below.
            Dim cloud_id As Integer
            Dim Cloud_id2 As Integer
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" & Key_Id & ";")
            If Startup_Shutdown.MaxRowSE > -1 Then
                ' Only the first row's Cloud_id is kept, even though every row with this key is
                ' then deleted.
                cloud_id = CInt(DB_Family_Edit_Single.ViewSE("Cloud_id", 0))
                Call DB_Family_Edit_Single.DeleteAllRowsSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If
            ' The request is deleted whether or not update_check is ticked, so the refresh flag is
            ' always raised once this point is reached.
            Startup_Shutdown.visitation_refresh = -1
            ' pass3 holds the person id stored in the history row, and zero or less means no
            ' history event is written.
            If Startup_Shutdown.pass3 > 0 Then
                Cloud_id2 = Cloud_Visitation.Visitation_history_Cloud_Random()
                Call DB_Family_Edit_Single.OpenSE("tbl_visitation_history")
                Call DB_Family_Edit_Single.AddRowSE()
                Call DB_Family_Edit_Single.RowDataSE("surname_id", Surname_Id)
                Call DB_Family_Edit_Single.RowDataSE("Date1", Requested_Date.Value)
                Call DB_Family_Edit_Single.RowDataSE("person_id", Startup_Shutdown.pass3)
                Call DB_Family_Edit_Single.RowDataSE("Cloud_id", Cloud_id2)
                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If
            '----------------------------------------------------------------------
            ' CLOUD VISITATION REQUEST RECORD re-create
            '----------------------------------------------------------------------
            If Startup_Shutdown.Cloud_Active = True Then
                ' CInt of a Boolean gives -1 for True and 0 for False, so a ticked update_check is
                ' sent as -1 and an unticked one as 0.
                Call Cloud_Visitation.Create_Cloud_Visitation_Completed_Request(Startup_Shutdown.PassA, CInt(update_check.Checked), cloud_id, Cloud_id2, Surname_Id, Requested_Date.Value, Trim(Requested_by.Text), Trim(assigned_to.Text), Trim(Pre_Visit_Note.Text), Trim(Post_Visit_Note.Text), Startup_Shutdown.pass3)
            End If
            If update_check.Checked = True Then
                MsgBox("The Visitation Request has now been completed" & Startup_Shutdown.Carriage_R_D & "Completion means the Visitation Request has been removed, the family file has been updated with a new visitation record and a history event of the visit is attached to the person doing the visitation", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Else
                MsgBox("The Visitation Request has now been completed" & Startup_Shutdown.Carriage_R_D & "Completion means the Visitation Request has been removed and a history event of the visit is attached to the person doing the visitation", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            End If
            ' These results are set only after every save has succeeded. An exception jumps to the
            ' error handler and leaves pass4 at 0 and the form open.
            Startup_Shutdown.pass2 = 22
            Startup_Shutdown.pass4 = True
            Me.Close()
        Catch ex As Exception
            Call Error_Control.err("visit complete1 complete button", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub update_check_CheckedChanged(sender As Object, e As EventArgs) Handles update_check.CheckedChanged
        ' Panel1 is usable only while an update will be written, matching the update_check test
        ' used in the Complete handler.
        If update_check.Checked = True Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
    End Sub
End Class
