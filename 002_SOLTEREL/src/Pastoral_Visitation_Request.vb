''' <summary>
''' Creates pastoral visitation requests for one family and lets the user view or complete the
''' requests already open for it. The family's id and display name arrive through the shared
''' pass1/PassA values at load; load_startup_Values then fills the team list, the open-request list
''' and the yearly completed/target counts. Picking a team loads its members into the Team_member
''' grid, and btn_Request saves a request for the selected member, can email that member through two
''' dialog forms, and can add a cloud record. Picking an open request instead clears the team side,
''' so the form is in either creation or request-handling mode. The shared pass/Pass globals also
''' carry values to and from each dialog, so every dialog call overwrites them.
''' </summary>
Public Class Pastoral_Visitation_Request
    Dim surname_id As Integer
    Dim current_name As String
    Dim loaded As Integer
    Private Sub Pastoral_Visitation_Request_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every way the form closes, including Btn_Close, which only calls Me.Close.
        Network_Lock_Remove(2)
        Me.Dispose()

    End Sub
    Private Sub Pastoral_Visitation_Request_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)   'must be on the first line of code in the form
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)   'must be on the last line of the form
    End Sub
    Private Sub Visitation_Tag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Datagridview_Global.Rows.Clear()
            Datagridview_Global.Columns.Clear()
            LoadHelp(Me)
            ' The family id and name are copied into fields here because later dialog calls
            ' overwrite pass1 and PassA; everything after load relies on these copies.
            surname_id = pass1
            ' Ampersands are doubled only for the label, where a single & would be taken as a
            ' mnemonic prefix; current_name keeps the raw text for queries, messages and email
            ' subjects.
            Dim name_display As String = (Replace(PassA, "&", "&&"))
            Family_label.Text = name_display
            current_name = PassA

            Change_To_Arial_10_Font(Team_member)

            ' The requester name and the email checkbox start from values held across openings;
            ' the team selection and Send_email_CheckedChanged write the checkbox value back.
            Requested_by.Text = Security_Visitation_name
            Send_email.Checked = Visit_email_load_memory
            load_startup_Values()
        Catch ex As Exception
            err("visit request load event", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds everything that depends on the database: teams, open requests and the two yearly
    ''' labels. It runs at load, after a request is completed, and after the visit-history dialog
    ''' reports a change.
    ''' </summary>
    Sub load_startup_Values()
        visit_Team.Items.Clear()
        Current_Request.Items.Clear()
        OpenSV("Qry_Visitation_Team_Load")
        ' MaxRowSV is used as the last row index, so an empty result (-1) skips the loop.
        For row As Integer = 0 To MaxRowSV
            ListBuild(visit_Team, ViewSV("Team", row), ViewSV("Team_id", row))
        Next
        Try
            If visit_Team.Items.Count > 0 Then
                ' The remembered index is used only while it is still in range: a stored 3 with
                ' two teams falls back to 0. Because the list was just cleared, setting the index
                ' raises visit_Team_SelectedIndexChanged, which loads that team's members.
                If Visit_team_load_memory < visit_Team.Items.Count Then
                    visit_Team.SelectedIndex = Visit_team_load_memory
                Else
                    visit_Team.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception

        End Try

        load_requests()
        ' Now.Year goes into both date bounds, so only this calendar year's visit rows for this
        ' family are counted.
        Dim Search_critia As String = " ([date1] >=#01/01/" & Now.Year & "# AND [date1] <= #12/31/" & Now.Year & "#) AND surname_id=" & surname_id
        OpenSV("SELECT * FROM tbl_visitation WHERE " & Search_critia & ";")
        ' MaxRowSV + 1 turns the last index into a count: a last index of 4 shows 5 visits, and an
        ' empty result (-1) shows 0.
        label_completed.Text = "Completed visits " & Now.Year & " = " & MaxRowSV + 1

        OpenSV("SELECT * FROM tbl_visitation_target WHERE surname_id=" & surname_id & ";")
        Dim target As Integer
        ' Only the first target row is read; with no row the target shows 0.
        If MaxRowSV > -1 Then target = ViewSV("target", 0) Else target = 0
        Label_Target.Text = "Target 'Completed' visits for " & Now.Year & " = " & target


    End Sub
    ''' <summary>
    ''' Lists each open request by its long-date text with its Dummy_key stored as the item's data,
    ''' which btn_Complete later reads back. The label and list are disabled when the family has no
    ''' open requests.
    ''' </summary>
    Sub load_requests()
        Current_Request.Items.Clear()
        OpenSV("SELECT * FROM Qry_Visitation_Request_load WHERE surname_id=" & surname_id & ";")

        For row As Integer = 0 To MaxRowSV
            ListBuild(Current_Request, Convert_Long_Date(ViewSV("Request_Date", row)), ViewSV("Dummy_key", row))
        Next
        If Current_Request.Items.Count > 0 Then
            Label3.Enabled = True
            Current_Request.Enabled = True
        Else
            Label3.Enabled = False
            Current_Request.Enabled = False
        End If
    End Sub
    Private Sub Btn_help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub
    Private Sub visit_Team_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles visit_Team.SelectedIndexChanged
        Try
            ' Clearing the selection when a request is picked also raises this event; returning
            ' here stops that from reloading members.
            If visit_Team.SelectedIndex = -1 Then Exit Sub
            ' Choosing a team switches to creation mode: any picked request is deselected and
            ' View/Complete are disabled.
            Current_Request.SelectedIndex = -1
            Btn_View.Enabled = False
            btn_Complete.Enabled = False
            btn_Request.Enabled = True

            load_Team_Members()
            ' Remembers the team index and email choice for the next opening, then calls
            ' Visitation_Send_Email_Create_File as Send_email_CheckedChanged does.
            Visit_team_load_memory = visit_Team.SelectedIndex
            Visit_email_load_memory = Send_email.Checked
            Visitation_Send_Email_Create_File()

            ' The note panel is usable only when the chosen team has members to assign.
            If Team_member.Rows.Count > 0 Then
                Panel1.Enabled = True
                Label1.Enabled = True
                Pre_Visit_Note.Enabled = True
            Else
                Panel1.Enabled = False
                Label1.Enabled = False
                Pre_Visit_Note.Enabled = False
            End If
        Catch ex As Exception
            err("visit request team selection", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid from the selected team's members (team id read from the item data set by
    ''' ListBuild). Each row also shows how many request rows already name that person.
    ''' </summary>
    Sub load_Team_Members()
        Team_member.Rows.Clear()
        Dim team_id As Integer = ListItemD(visit_Team, -1)
        OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & team_id & ";")


        ' A second result set holds the whole request table, so it can be filtered per member
        ' while the member rows stay open in the first.
        OpenSV2("tbl_Visitation_request")

        For row As Integer = 0 To MaxRowSV
            Dim person_id As Integer = ViewSV("person_id", row)
            Dim person_id_Count As Integer
            person_id_Count = 0
            ' Matches are counted by enumerating the filtered rows: a member named in three
            ' requests shows 3 in the first column.
            For Each i As Object In LRow2("person_id =" & person_id)
                person_id_Count += 1
            Next
            Dim Surname_grid As String = ViewSV("Surname", row)
            Dim name_grid As String = ViewSV("name", row)
            ' Column order is count, full name, person_id, surname, given name; btn_Request and
            ' btn_View_Assigned read cells 1–4 by index, so reordering columns breaks them.
            Team_member.Rows.Add(person_id_Count, Surname_grid & " " & name_grid, person_id, Surname_grid, name_grid)
        Next
    End Sub
    Private Sub btn_Request_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Request.Click
        Dim Email_Success_value As Integer = 0
        Try
            If visit_Team.SelectedIndex = -1 Then
                MsgBox("Please Select a team then a person to assign the visitation to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Team_member.Rows.Count = 0 Then  'if there are not team members exit
                MsgBox("No team members exist for creating a visitation request", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Team_member.CurrentRow.Index = -1 Then
                MsgBox("Please Select a person to assign a visitation to first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The duplicate check compares long-date text, so it matches on calendar date only;
            ' answering Yes stops checking the remaining items.
            For row As Integer = 0 To Current_Request.Items.Count - 1
                If Current_Request.Items(row).ToString = Convert_Long_Date(Requested_Date.Value) Then
                    Select Case MsgBox("A visitation request already exists for the date " & Convert_Long_Date(Requested_Date.Value) & " with this family" & Carriage_R_D & "Do you wish to continue with this visitation request?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                        Case MsgBoxResult.No
                            Exit Sub
                        Case Else
                            Exit For
                    End Select
                End If
            Next
            ' A result of -1 aborts before anything is written.
            If confirm_file_has_not_been_deleted(surname_id) = -1 Then Exit Sub
            'preparing data required
            Dim person_name As String = Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value
            Dim person_surname As String = Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value
            Dim person_given As String = Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value
            Dim teammember_person_id As Integer = Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value


            ' The cloud id is made before saving so the same value goes into the new row and into
            ' Create_Cloud_Visitation_Request.
            Dim cloud_id As Integer = Visitation_Cloud_Random()

            'adding data field
            OpenSE("Tbl_visitation_request")
            AddRowSE()
            RowDataSE("Request_Date", Requested_Date.Value.Date)
            RowDataSE("person_id", teammember_person_id)
            RowDataSE("team_id", ListItemD(visit_Team, -1))
            RowDataSE("surname_id", surname_id)
            RowDataSE("pre_notes", Trim(Pre_Visit_Note.Text))
            RowDataSE("Requested_by", Trim(Requested_by.Text))
            RowDataSE("Cloud_Id", cloud_id)
            UpdateRowSE()
            SaveSE()

            'requiired data for refresh of data
            OpenSE("Tbl_visitation_request")
            ' After reopening the table, the Dummy_key of its last row is taken as the new
            ' request's key; it becomes the new list item's data and is passed to the email
            ' dialogs as pass2.
            Dim last_entry As Integer = ViewSE("Dummy_key", MaxRowSE)
            ListBuild(Current_Request, Convert_Long_Date(Requested_Date.Value), last_entry)
            visitation_refresh = -1
            ' Reloading the grid refreshes the per-member counts but drops the selection, so the
            ' earlier row index is restored when it is still in range.
            Dim old_row As Integer = Team_member.CurrentRow.Index
            load_Team_Members()
            If old_row > -1 And old_row < Team_member.Rows.Count Then
                set_Row(Team_member, old_row)
            End If
            ' The first request for the family enables the previously disabled list.
            If Current_Request.Enabled = False Then
                Current_Request.Enabled = True
                Label3.Enabled = True
            End If

            'Start of section deals with setting Email to be sent
            If Send_email.Checked = True Then
                OpenSV("SELECT * FROM qry_email_search WHERE person_id=" & teammember_person_id & ";")
                Dim email_address As String = ""
                Dim personal_email_first As String = ""
                Dim family_email_first As String = ""
                Dim business_email_first As String = ""

                If MaxRowSV > -1 Then

                    personal_email_first = ViewSV("personal_email", 0)
                    family_email_first = ViewSV("family_email", 0)
                    business_email_first = ViewSV("business_email", 0)


                    ' Personal, then family, then business address is tried; the first non-empty
                    ' one only decides whether an email is possible, and all three are still
                    ' passed on.
                    If Len(personal_email_first) > 0 Then
                        email_address = personal_email_first
                    ElseIf Len(family_email_first) > 0 Then
                        email_address = family_email_first
                    ElseIf Len(business_email_first) > 0 Then
                        email_address = business_email_first
                    End If
                End If

                If Len(email_address) = 0 Then
                    MsgBox("Unable to send '" & person_name & "' a email for doing the visitation as no email address exists for them in their family file", MsgBoxStyle.Information, Pc)
                Else
                    CursorBusy()
                    pass1 = 0   'this used to make sure that its the request email
                    Email_Mode = 6
                    pass2 = last_entry  'dummy key of current record in Tbl_visitation_request
                    PassA = "Visitation request for " & person_name & " to visit " & current_name
                    PassC = person_surname
                    PassD = person_given
                    pass4 = teammember_person_id
                    PassE = current_name
                    pass3 = surname_id
                    PassB = personal_email_first    'the personal email address of the team person
                    PassF = family_email_first    'the family email address of the team person
                    PassG = business_email_first    'the business email address of the team person

                    Dim email_cancelled As Boolean = False
                    ' The setup dialog is shown only when the family already has rows in
                    ' tbl_visitation; it signals cancellation by setting pass1 to -1.
                    OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & surname_id & ";")
                    If MaxRowSV > -1 Then
                        Visitation_Email_setup.ShowDialog()
                        If pass1 = -1 Then
                            MsgBox("The visitation request has been made. Sending an email to " & person_name & " about the visit has been canceled", MsgBoxStyle.Information, Pc)
                            ' Only the email is skipped; the cloud record, note clearing and
                            ' closing message still follow for the saved request.
                            email_cancelled = True
                        End If
                    End If
                    If Not email_cancelled Then
                        Visitation_Email_Sent = 0   'error marking 
                        B_Flexible_Email_Control.ShowDialog()

                        ' -1 means the email dialog reported success; the saved request's email
                        ' field is then set to 1 and Email_Success_value passes 1 to the cloud
                        ' record.
                        If Visitation_Email_Sent = -1 Then
                            Email_Success_value = 1
                            OpenSE("SELECT * FROM tbl_Visitation_request WHERE dummy_key=" & last_entry & ";")
                            EditSE("email", 0, 1)
                            SaveSE()
                        End If
                    End If

                    ' Disposing the default form instance, shown or not, makes the next use start
                    ' from a fresh instance.
                    Visitation_Email_setup.Dispose()

                End If
            End If
            ' The cloud record is created only when Cloud_Active is -1, and carries 1 or 0 for
            ' whether the email went out.
            If Cloud_Active = -1 Then
                Create_Cloud_Visitation_Request(cloud_id, surname_id, Requested_Date.Value.Date, teammember_person_id, ListItemD(visit_Team, -1), Trim(Requested_by.Text), Email_Success_value, Trim(Pre_Visit_Note.Text), current_name)
            End If

            ' Clearing the note also disables btn_clear through Pre_Visit_Note_TextChanged.
            Pre_Visit_Note.Text = ""
            Dim MSG As String = "A visitation request for '" & person_name & "' has been made to visit" & Carriage_R & current_name & Carriage_R_D & "Please note visitation requests will not show up in the family file until the visitation has been completed."
            MsgBox(MSG, MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("visit request assign request", ex)
        End Try
    End Sub

    Private Sub Current_Request_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Current_Request.DoubleClick
        If Btn_View.Enabled = True Then
            Btn_View.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Picking a request switches to handling mode: the team selection is cleared (its handler
    ''' exits on -1) and the grid emptied, so no new request can be made until a team is chosen
    ''' again.
    ''' </summary>
    Private Sub Current_Request_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Current_Request.SelectedIndexChanged
        If Current_Request.SelectedIndex > -1 Then
            visit_Team.SelectedIndex = -1
            Team_member.Rows.Clear()
            btn_View_Assigned.Enabled = False
            Btn_View.Enabled = True
            btn_Complete.Enabled = True
            btn_Request.Enabled = False
        Else
            Btn_View.Enabled = False
            btn_Complete.Enabled = False
        End If
    End Sub

    Private Sub btn_Complete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Complete.Click
        Try
            If Current_Request.SelectedIndex = -1 Then
                MsgBox("Please select which 'Current Request' that you wish to complete first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The request's key comes from the selected item's data; its person_id, or 0 if the
            ' row is gone, is passed as pass3, with pass1 holding the key and pass2 the family id.
            Dim dummy_key_Request As Integer = ListItemD(Current_Request, -1)
            OpenSV("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" & dummy_key_Request & ";")
            If MaxRowSV > -1 Then pass3 = ViewSV("person_id", 0) Else pass3 = 0
            pass1 = ListItemD(Current_Request, -1)
            pass2 = surname_id
            PassA = current_name

            Pastoral_Visitation_complete.ShowDialog()
            ' The completion dialog sets pass2 to 22 when it completes the request; the form then
            ' reloads so the open-request list and yearly counts reflect it.
            If pass2 = 22 Then
                Current_Request.Items.RemoveAt(Current_Request.SelectedIndex)
                load_startup_Values()
            End If

        Catch ex As Exception
            err("visit request complete request", ex)
        End Try
    End Sub

    Private Sub Team_members_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Team_member_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Team_member.CellContentClick

    End Sub

    Private Sub Team_member_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Team_member.CellDoubleClick
        ' Double-clicking a member opens their history only once a row has been selected and the
        ' button enabled.
        If btn_View_Assigned.Enabled Then btn_View_Assigned.PerformClick()

    End Sub

    Private Sub Team_member_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Team_member.SelectionChanged
        ' Rows.Clear also raises SelectionChanged with no rows, so this guard avoids reading a
        ' missing CurrentRow.
        If Team_member.Rows.Count = 0 Then Exit Sub
        If Team_member.CurrentRow.Index > -1 Then
            btn_View_Assigned.Enabled = True
        End If
    End Sub

    Private Sub btn_View_Assigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View_Assigned.Click
        Try
            If Team_member.Rows.Count = 0 Then Exit Sub
            ' The member's full name, id, surname and given name are handed to the history dialog,
            ' which returns -1 in pass1 when the form should reload.
            PassA = Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value
            pass1 = Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value
            PassB = Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value
            PassC = Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value
            Pastoral_Visitation_View_Visits.ShowDialog()
            If pass1 = -1 Then
                load_startup_Values()
            End If

        Catch ex As Exception
            err("visitation request view history", ex)
        End Try
    End Sub

    Private Sub Btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_View.Click
        Try
            If Current_Request.SelectedIndex = -1 Then
                MsgBox("Please select a visitation date before viewing the records attached to it", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            PassA = current_name
            pass1 = surname_id
            Pastoral_Visitation_Current.ShowDialog()
            ' After the dialog, pass1 is compared with the list's item count; when they differ the
            ' request list is reloaded from the database.
            If pass1 <> Current_Request.Items.Count Then
                load_requests()
            End If
            ' With no requests left the group box is disabled; if the reload cleared the
            ' selection, View and Complete are disabled to match.
            If Current_Request.Items.Count = 0 Then
                GroupBox1.Enabled = False
            Else
                If Current_Request.SelectedIndex = -1 Then
                    btn_Complete.Enabled = False
                    Btn_View.Enabled = False
                End If
            End If
        Catch ex As Exception
            err("visitation request view history", ex)
        End Try
    End Sub

    Private Sub Pre_Visit_Note_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pre_Visit_Note.TextChanged
        ' The clear button is enabled only while the note has text.
        If Len(Pre_Visit_Note.Text) > 0 Then
            If btn_clear.Enabled = False Then
                btn_clear.Enabled = True
            End If
        Else
            If btn_clear.Enabled = True Then
                btn_clear.Enabled = False
            End If
        End If

    End Sub

    Private Sub Send_email_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Send_email.CheckedChanged
        ' Keeps the remembered email choice in step with the checkbox as soon as it changes.
        Visit_email_load_memory = Send_email.Checked
        Visitation_Send_Email_Create_File()
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        Pre_Visit_Note.Text = ""
    End Sub

    Private Sub Pastoral_Visitation_Request_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        loaded = -1
        ' Shown runs after Load, so the team list is already filled; an empty list means no
        ' visitation team exists yet, and setup guidance is shown.
        If visit_Team.Items.Count = 0 Then

            Dim msg As String = "Visitation is yet to be setup" & Carriage_R_D & "The first step is to create a visitation team, this is done from the 'Main Menu' by choosing the 'Setup' area then choosing 'Visitation'" & Carriage_R_D & "The next step is to assign people to the visitation team, this is done by choosing the Church option at the Main Menu and then entering the 'Visitation Management' program"
            MsgBox(msg, MsgBoxStyle.Information, Pc)
        End If
    End Sub
End Class
