''' <summary>
''' Edits one saved visitation request for a family, working through shared pass variables and the
''' OpenSV/ViewSV and OpenSE/EditSE/SaveSE record helpers. Load takes the family id, family name and
''' request key from pass2, PassA and pass1, then calls load_startup_Values to fill the team list
''' and the yearly counts. It then selects the stored team and member. Choosing a team rebuilds the
''' member grid through load_Team_Members. btn_Request_Click writes the current grid row and the
''' form fields back to the request, can then open the email dialogs, and updates the cloud copy.
''' The change field is -1 while edits are unsaved and 0 after load or save, and closing with -1
''' offers to save.
''' </summary>
Public Class Pastoral_Visitation_Edit

  ''' <summary>
  ''' Family id taken from pass2; it filters the completed-visit count and the target lookup.
  ''' </summary>
  Dim surname_id As Integer
  ''' <summary>
  ''' Family name kept without the doubled ampersands, for messages and email text.
  ''' </summary>
  Dim current_name As String

  ''' <summary>
  ''' Key of the Tbl_visitation_request record being edited, read from pass1 at load.
  ''' </summary>
  Dim dummy_key As Integer
  ''' <summary>
  ''' Set to -1 by any edit or team selection and to 0 after load or a save; FormClosing reads it.
  ''' </summary>
  Dim change As Integer

  Public Sub New()
    Common_Scaling.Scale_Mode_Auto_Set(Me)
    InitializeComponent()
    Common_Scaling.Scale_Mode_Rescale_Set(Me)
  End Sub

  Private Sub Pastoral_Visitation_Request_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    If change = -1 Then
      If MsgBox("An alteration has been made to this 'Visitation Request'" & Carriage_R_D & "Do you wish to Update these changes before leaving this area?", vbYesNo + vbQuestion, Pc) = vbYes Then
        ' PerformClick runs the full update, checks included; if a check exits early, nothing is
        ' saved and the form is still disposed below.
        btn_Request.PerformClick()
      End If
    End If

    Me.Dispose()
  End Sub
  Private Sub Pastoral_Visitation_Request_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    Help_Setup.LoadHelpKey(e, Tag)
  End Sub

  Private Sub Visitation_Tag_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try
      Datagridview_Global.Rows.Clear()
      Datagridview_Global.Columns.Clear()
      Help_Setup.LoadHelp(Me)
      ' pass3 becomes -1 only after a successful update, so after this form closes it tells
      ' whether anything was saved.
      pass3 = 0


      surname_id = pass2
      ' A label shows a single & as a mnemonic prefix, so "Smith & Jones" must become "Smith &&
      ' Jones" to display as typed.
      Dim temporary_string As String = Replace(PassA, "&", "&&")
      Family_label.Text = temporary_string
      current_name = PassA
      Common_Scaling.Change_To_Arial_10_Font(Team_member)


      ' Default only; the stored Requested_by value replaces it a few lines down.
      Requested_by.Text = Security_Visitation_name
      Send_email.Checked = Visit_email_load_memory

      ' Selecting the remembered team here fires visit_Team_SelectedIndexChanged, which loads that
      ' team's members before the stored team is looked for.
      load_startup_Values()

      dummy_key = pass1

      OpenSV("SELECT * FROM qry_Visitation_Request_load WHERE Dummy_Key=" & dummy_key & ";")
      ' Row 0 is read directly, so the request key must exist in the query.
      Requested_Date.Value = ViewSV("Request_Date", 0)
      Dim team_id As Integer = ViewSV("Team_id", 0)
      Dim person_id As Integer = ViewSV("Person_id", 0)
      Requested_by.Text = ViewSV("Requested_by", 0)
      Pre_Visit_Note.Text = ViewSV("Pre_Notes", 0)

      ' If no item carries the stored team_id, the remembered or first team stays selected.
      For extra As Integer = 0 To visit_Team.Items.Count - 1
        If ListItemD(visit_Team, extra) = team_id Then
          visit_Team.SelectedIndex = extra
          Exit For
        End If
      Next

      For extra As Integer = 0 To Team_member.Rows.Count - 1
        ' Cells(2) is the hidden ID column holding person_id. The saved member becomes the current row,
        ' which Update reads.
        If person_id = Team_member.Rows(extra).Cells(2).Value Then
          ' The current cell is set to the visible name column, because a hidden cell cannot
          ' become current.
          Team_member.CurrentCell = Team_member.Rows(extra).Cells(1)
          Team_member.Rows(extra).Selected = True
        End If
      Next
      ' The selection and text changes made during load set change to -1, so it is cleared here to
      ' avoid a false save prompt.
      change = 0
    Catch ex As Exception
      Dim dummy_string As String = ""
      err("visit request load event", ex, dummy_string, 0)
    End Try
  End Sub

  ''' <summary>
  ''' Fills the team list, restores the remembered team, and shows this year's completed visits
  ''' against the family's target.
  ''' </summary>
  Sub load_startup_Values()
    Dim month_start As String
    Dim Maxtemp As Integer
    visit_Team.Items.Clear()
    OpenSV("Qry_Visitation_Team_Load")
    ' MaxRowSV is the last row index, -1 when empty, so an empty query adds no teams.
    For extra As Integer = 0 To MaxRowSV
      ListBuild(visit_Team, ViewSV("Team", extra), ViewSV("Team_id", extra))
    Next
    Try
      If visit_Team.Items.Count > 0 Then
        ' The remembered index is used only when it is still in range; otherwise the first team is
        ' taken.
        If Visit_team_load_memory < visit_Team.Items.Count Then
          visit_Team.SelectedIndex = Visit_team_load_memory
        Else
          visit_Team.SelectedIndex = 0
        End If
      End If
    Catch ex As Exception
    End Try

    ' For the year 2024 this builds #01/01/2024# to #12/31/2024#, a month/day/year date range
    ' covering the whole year.
    month_start = " ([date1] >=#01/01/" & Now.Year & "# AND [date1] <= #12/31/" & Now.Year & "#) AND surname_id=" & surname_id
    OpenSV("SELECT * FROM tbl_visitation WHERE " & month_start & ";")

    ' Row count is MaxRowSV + 1, so no matching visits shows 0.
    label_completed.Text = "Completed' visits for " & Now.Year & " = " & MaxRowSV + 1

    OpenSV("SELECT * FROM tbl_visitation_target WHERE surname_id=" & surname_id & ";")
    ' A family with no target row shows a target of 0.
    If MaxRowSV > -1 Then
      Maxtemp = ViewSV("target", 0)
    Else
      Maxtemp = 0
    End If
    Label_Target.Text = "Target 'Completed' visits for " & Now.Year & " = " & Maxtemp
  End Sub

  Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
    Help_Setup.LoadHelpButton(Tag)
  End Sub
  Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
    Me.Close()
  End Sub
  Private Sub visit_Team_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visit_Team.SelectedIndexChanged
    Try
      ' A cleared list reports -1; nothing is loaded or remembered then.
      If visit_Team.SelectedIndex = -1 Then Exit Sub
      change = -1
      btn_Request.Enabled = True
      load_Team_Members()

      ' The team choice and email setting are remembered and saved to file for the next opening.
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
      Dim dummy_string As String = ""
      err("visit request team selection", ex, dummy_string, 0)
    End Try
  End Sub

  ''' <summary>
  ''' Rebuilds the member grid for the selected team; each row shows how many requests that person
  ''' already holds.
  ''' </summary>
  Sub load_Team_Members()

    Team_member.Rows.Clear()

    Dim team_id As Integer

    ' Index -1 reads the selected team's id, as btn_Request_Click also does when saving team_id.
    team_id = ListItemD(visit_Team, -1)

    OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & team_id & ";")

    ' The whole request table is opened once; LRow2 then filters it per person inside the loop.
    OpenSV2("tbl_Visitation_request")

    For extra As Integer = 0 To MaxRowSV
      Dim person_id As Integer = ViewSV("person_id", extra)
      Dim checker_count As Integer = 0
      ' Counts that person's requests; a member on three requests gets 3 in the first column.
      For Each _caller In LRow2("person_id =" & person_id)
        checker_count += 1
      Next
      Dim name As String = ViewSV("Surname", extra)
      Dim given_Name As String = ViewSV("name", extra)
      ' Column order is count, "surname given-name" display text, person id, surname, given name;
      ' other methods read these cells by index.
      Team_member.Rows.Add(New Object() {checker_count, name & " " & given_Name, person_id, name, given_Name})

    Next

  End Sub

  Private Sub btn_Request_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Request.Click

    Try
      Dim update_count As Integer
      Dim visited_surname As String
      Dim visited_name As String
      Dim visited_telephone As String
      Dim visited_person_id As Integer
      Dim cloud_id_visitation_request As Integer

      ' Stays -1 unless an email is sent; it is then passed to the cloud update as the email
      ' count.
      update_count = -1
      If visit_Team.SelectedIndex = -1 Then
        MsgBox("Please Select a team then a person to assign the visitation to", vbInformation, Pc)
        Exit Sub
      End If

      If Team_member.Rows.Count = 0 Then
        MsgBox("No team members exist for creating a visitation request", vbInformation, Pc)
        Exit Sub
      End If

      If (Team_member.CurrentRow.Index = -1) Then
        MsgBox("Please Select a person to assign a visitation to first", MsgBoxStyle.Information, Pc)
        Exit Sub
      End If

      ' A -1 result stops the save before anything is written.
      If confirm_file_has_not_been_deleted(surname_id) = -1 Then Exit Sub

      visited_surname = Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value
      visited_name = Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value
      visited_telephone = Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value
      visited_person_id = Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value


      OpenSE("SELECT * FROM Tbl_visitation_request WHERE Dummy_Key=" & dummy_key & ";")
      ' Cloud_Id is read before the edits so the cloud update can target the same request.
      cloud_id_visitation_request = ViewSE("Cloud_Id", 0)

      EditSE("Request_Date", 0, Requested_Date.Value)
      EditSE("person_id", 0, visited_person_id)
      EditSE("team_id", 0, ListItemD(visit_Team, -1))
      EditSE("pre_notes", 0, Trim(Pre_Visit_Note.Text))

      EditSE("Requested_by", 0, Trim(Requested_by.Text))
      SaveSE()
      Dim dummy_surname_id As Integer
      ' Holds the request key; the email dialog and the email-count update both use it.
      dummy_surname_id = dummy_key

      visitation_refresh = -1

      Dim dummy_position As Integer
      ' Rows.Clear in load_Team_Members loses the selection, so the row index is kept and restored
      ' after the counts refresh.
      dummy_position = Team_member.CurrentRow.Index

      load_Team_Members()
      If dummy_position > -1 And dummy_position < Team_member.Rows.Count Then
        set_Row(Team_member, dummy_position)
      End If

      If Send_email.Checked Then

        OpenSV("SELECT * FROM qry_email_search WHERE person_id=" & visited_person_id & ";")

        Dim to_person_email As String = ""
        Dim person_email As String = ""
        Dim family_Email As String = ""
        Dim business_person_email As String = ""


        ' Addresses are tried in order personal, family, business; with only a family address set,
        ' the family address is used.
        If MaxRowSV > -1 Then
          person_email = ViewSV("personal_email", 0)
          family_Email = ViewSV("family_email", 0)
          business_person_email = ViewSV("business_email", 0)
          If Len(person_email) > 0 Then
            to_person_email = person_email
          ElseIf Len(family_Email) > 0 Then
            to_person_email = family_Email
          ElseIf Len(business_person_email) > 0 Then
            to_person_email = business_person_email
          End If
        End If

        If Len(to_person_email) = 0 Then
          MsgBox("Unable to send '" & visited_surname & "' a email for doing the visitation as no email address exists for them in their family file", vbInformation, Pc)
        Else

          CursorBusy()
          ' pass1 starts at 0; the setup dialog sets it to -1 when the user cancels the email.
          pass1 = 0
          Email_Mode = 6

          pass2 = dummy_surname_id
          PassA = "Visitation request for " & visited_surname & " to visit " & current_name
          PassB = to_person_email
          PassC = visited_name
          PassD = visited_telephone
          pass4 = visited_person_id
          PassE = current_name
          pass3 = surname_id
          PassB = person_email
          PassF = family_Email
          PassG = business_person_email

          ' The setup dialog is shown only when the family has visitation rows; otherwise pass1
          ' stays 0 and the email dialog opens directly.
          OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & surname_id & ";")
          If MaxRowSV > -1 Then
            Visitation_Email_setup.ShowDialog()
            If pass1 = -1 Then
              MsgBox("The visitation request has been made. Sending an email to " & visited_surname & " about the visit has been canceled", vbInformation, Pc)
            End If
          End If

          ' B_Flexible_Email_Control sets this to -1 when the email was sent. Only then is the
          ' request's email count raised by one. A cancelled setup skips the email alone.
          Visitation_Email_Sent = 0
          If pass1 <> -1 Then B_Flexible_Email_Control.ShowDialog()
          If Visitation_Email_Sent = -1 Then
            OpenSE("SELECT * FROM tbl_Visitation_request WHERE dummy_key=" & dummy_surname_id & ";")


            ' The stored count goes up by one per sent email, for example 2 becomes 3.
            update_count = ViewSE("email", 0)
            update_count += 1
            EditSE("email", 0, update_count)
            SaveSE()

          End If
          Visitation_Email_setup.Dispose()
        End If

      End If
      ' The cloud copy gets the same fields, plus update_count, which is -1 when no email was
      ' sent.
      If Cloud_Active = -1 Then
        Create_Cloud_Visitation_Request_Update(cloud_id_visitation_request, Requested_Date.Value.Date, visited_person_id, ListItemD(visit_Team, -1), Trim(Requested_by.Text), update_count, Trim(Pre_Visit_Note.Text), current_name)
      End If
      ' Cleared after saving so that closing the form does not prompt again.
      change = 0
      pass3 = -1
      MsgBox("A visitation request for '" & visited_surname & "' has been updated to visit" & Carriage_R & current_name, MsgBoxStyle.Information, Pc)

    Catch ex As Exception
      Dim dummy_string As String = ""
      err("visit request assign request", ex, dummy_string, 0)
    End Try


  End Sub

  Private Sub Team_members_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


  End Sub


  Private Sub Team_member_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Team_member.CellContentClick
  End Sub

  Private Sub Team_member_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Team_member.CellDoubleClick
    ' Opens the member's visit history only once a member row has been selected.
    If btn_View_Assigned.Enabled Then btn_View_Assigned.PerformClick()
  End Sub

  Private Sub Team_member_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Team_member.SelectionChanged

    If Team_member.Rows.Count = 0 Then Exit Sub
    ' Guards the empty grid and a missing current row before the history button is enabled.
    If Team_member.CurrentRow.Index < 0 Then Exit Sub
    btn_View_Assigned.Enabled = True
  End Sub

  Private Sub btn_View_Assigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_View_Assigned.Click
    Try
      If Team_member.Rows.Count = 0 Then Exit Sub
      ' The history dialog takes the display name, id, surname and given name from the current row
      ' through the pass variables.
      PassA = Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value
      pass1 = Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value
      PassB = Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value
      PassC = Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value
      Pastoral_Visitation_View_Visits.ShowDialog()

      ' The history dialog sets pass1 to -1 when visits changed, so the yearly counts are
      ' recalculated.
      If pass1 = -1 Then load_startup_Values()


    Catch ex As Exception
      Dim dummy_string As String = ""
      err("visitation request view history", ex, dummy_string, 0)
    End Try

  End Sub


  Private Sub Pre_Visit_Note_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pre_Visit_Note.TextChanged
    ' The clear button is enabled only while there is note text to clear.
    If Len(Pre_Visit_Note.Text) > 0 Then
      If btn_clear.Enabled = False Then
        btn_clear.Enabled = True
      End If
    Else
      If btn_clear.Enabled Then btn_clear.Enabled = False
    End If
    change = -1
  End Sub

  Private Sub Send_email_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Send_email.CheckedChanged
    ' The email choice is remembered and written to file at once, even before the request is
    ' saved.
    Visit_email_load_memory = Send_email.Checked
    Visitation_Send_Email_Create_File()
  End Sub

  Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
    Pre_Visit_Note.Text = ""
  End Sub

  Private Sub Pastoral_Visitation_Request_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    ' With no teams, only guidance is shown; the form stays open with nothing to select.
    If visit_Team.Items.Count = 0 Then
      MsgBox("Visitation is yet to be setup" & Carriage_R_D & "The first step is to create a visitation team, this is done from the 'Main Menu' by choosing the 'Setup' area then choosing 'Visitation'" & Carriage_R_D & "The next step is to assign people to the visitation team, this is done by choosing the Church option at the Main Menu and then entering the 'Visitation Management' program", MsgBoxStyle.Information, Pc)
      Exit Sub
    End If
  End Sub

  Private Sub Requested_by_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Requested_by.TextChanged
    ' Any edit to the requester name marks the request as unsaved.
    change = -1
  End Sub

  Private Sub Requested_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Requested_Date.ValueChanged
    ' Any change to the request date marks the request as unsaved.
    change = -1
  End Sub
End Class
