' Runs the request side of the pastoral visitation screen: it creates visitation requests, marks
' them complete, views and sets visit targets, and keeps the family grid's counts current. Each
' handler reads the selected rows of Team_member and Visit_people, passes values to a modal form
' through the shared PassA–PassG and pass1–pass4 variables, and reads the results back from those
' same variables after ShowDialog returns. A value of -1 in pass1 or pass2 after a dialog means
' that something changed. The handlers then rewrite grid columns 1 (target), 2 (request total) and
' 3 (visits this year), using column 4 (family key) to find the rows. When family_mode is not -1,
' a family can fill several rows, and the loops assume those rows sit next to each other.
Partial Public Class Pastoral_Visitation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the selected team member's name, lead key and the values of columns 3 and 4 to the
    ''' view-visits dialog. Afterwards, pass1 = -1 reloads the team list, and pass2 = -1 offers to
    ''' reload the families so the request totals are correct again.
    ''' </summary>
    Private Sub btn_View_Assigned_Click(sender As Object, e As EventArgs) Handles btn_View_Assigned.Click

        Try
            ' With no rows, CurrentRow would be Nothing and the reads below would throw, so the
            ' handler leaves early.
            If Team_member.Rows.Count = 0 Then Exit Sub
            PassA = CStr(Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value)
            ' pass1 carries the lead key into the dialog and is read back afterwards as a flag, so
            ' the dialog's value replaces this one.
            pass1 = CInt(Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value)
            PassB = CStr(Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value)
            PassC = CStr(Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value)
            My.Forms.Pastoral_Visitation_View_Visits.ShowDialog()
            ' The team list is rebuilt only while a team is still selected, because
            ' load_Team_Members works from that selection.
            If pass1 = -1 Then
                If visit_team2.SelectedIndex > -1 Then
                    load_Team_Members()
                End If
            End If
            ' Answering No leaves the request totals in the grid unchanged even though requests
            ' were deleted.
            If pass2 = -1 Then
                If MsgBox("Some visitation requests have just been deleted. Do you wish to reload the families so that any changes made to the request totals will be accurate?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo Then Exit Sub
                ' Runs the toolbar Load handler directly, with Dummy as its event args, to rebuild
                ' the family grid.
                ToolStripButton_Load_Click(sender, Dummy)
            End If
        Catch ex1 As Exception
            err("visit manager history", ex1, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Creates one visitation request for the selected family, assigned to the selected team
    ''' member. The steps are: validate the selections, warn about a request on the same date,
    ''' insert the row, find its new key, refresh the team grid, add one to the family's total,
    ''' optionally email the member, copy the request to the cloud, then reset the note.
    ''' </summary>
    Private Sub btn_Request_Click(sender As Object, e As EventArgs) Handles btn_Request.Click

        Dim X As Integer
        Dim First_Date As String
        Dim pastoral_team_text As String
        Dim Visitation_Team_Member_Text As String
        Dim Visitation_Team_Member_Family As String
        Dim Visitation_Team_Member_Key As String
        Dim Visitation_Lead_Key As Integer
        Dim Family_Key As Integer
        Dim New_Request_Key As Integer
        Dim email As String
        Dim email1 As String
        Dim email2 As String
        Dim email3 As String
        Dim sending As Integer
        Dim new_total As Integer
        Dim cloud_id As Integer

        Try

            ' A team must be selected before anything else, because the team id saved below comes
            ' from visit_team2.
            If visit_team2.SelectedIndex = -1 Then
                MsgBox("Please Select a team then a person to assign the visitation to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Team_member.Rows.Count = 0 Then

                MsgBox("No team members exist for creating a visitation request", MsgBoxStyle.Information, Pc)
                Exit Sub

            ElseIf Team_member.CurrentRow.Index = -1 Then

                MsgBox("Please Select a person to assign a visitation to first", MsgBoxStyle.Information, Pc)
                Exit Sub

            ElseIf Visit_people.SelectedRows.Count = 0 Then

                MsgBox("Please select which person that you wish to create a 'Visitation Request' with first", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If

            ' Column 4 of the family grid holds the surname_id used as the family key by every
            ' query in this file.
            Family_Key = CInt(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value)
            OpenSV("SELECT * FROM tbl_Visitation_Request WHERE surname_id=" & Family_Key & ";")
            ' Both the picked date and each stored request_date go through
            ' Convert_Short_Date_Time, so a match is an exact string comparison. If the family has
            ' no requests, MaxRowSV is -1 and the loop body never runs.
            First_Date = Convert_Short_Date_Time(CStr(Requested_Date.Value))
            For X = 0 To MaxRowSV
                If First_Date = Convert_Short_Date_Time(CStr(ViewSV("request_date", X))) Then
                    If MsgBox("A visitation request already exists for the date " & Convert_Long_Date(CStr(Requested_Date.Value)) & " with this family" & Carriage_R_D & _
                              "Do you wish to continue with this visitation request?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo Then Exit Sub
                    ' Only the first matching date triggers the question; answering Yes continues
                    ' with the request.
                    Exit For
                End If
            Next X
            ' The family file is checked after the duplicate-date question and before any write; a
            ' return of -1 abandons the request.
            If confirm_file_has_not_been_deleted(Family_Key) = -1 Then Exit Sub
            pastoral_team_text = Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(0).Value
            Visitation_Team_Member_Text = Team_member.Rows(Team_member.CurrentRow.Index).Cells(1).Value
            Visitation_Team_Member_Family = CStr(Team_member.Rows(Team_member.CurrentRow.Index).Cells(3).Value)
            Visitation_Team_Member_Key = CStr(Team_member.Rows(Team_member.CurrentRow.Index).Cells(4).Value)
            Visitation_Lead_Key = CInt(Team_member.Rows(Team_member.CurrentRow.Index).Cells(2).Value)
            ' The cloud id is drawn once and written to both the local row and the cloud copy, so
            ' the two records share it.
            cloud_id = Visitation_Cloud_Random()

            OpenSE("Tbl_visitation_request")
            AddRowSE()
            ' .Date drops the time part, so only the calendar day is stored.
            RowDataSE("Request_Date", Requested_Date.Value.Date)
            RowDataSE("person_id", Visitation_Lead_Key)
            RowDataSE("team_id", (CommonClass.ListItemD(visit_team2, -1)))
            RowDataSE("surname_id", Family_Key)
            RowDataSE("pre_notes", Trim$(Pre_Visit_Note.Text))
            RowDataSE("Requested_by", Trim$(Requested_by.Text))
            RowDataSE("Cloud_Id", cloud_id)
            UpdateRowSE()
            SaveSE()
            ' The table is reopened after saving, and Dummy_key is read from its last row
            ' (MaxRowSE). This treats the row just added as the last one, and that key is later
            ' used for the email flag.
            OpenSE("Tbl_visitation_request")
            New_Request_Key = CInt(ViewSE("Dummy_key", MaxRowSE))
            visitation_refresh = -1
            ' load_Team_Members rebuilds the grid, so the current row index is saved and restored
            ' only if it is still within the new row count.
            X = Team_member.CurrentRow.Index
            load_Team_Members()
            If X > -1 And X < Team_member.Rows.Count Then set_Row(Team_member, X)


            ' Val turns a blank total into 0, so a blank cell becomes "1" and "3" becomes "4". The
            ' grid is updated in place rather than reloaded.
            new_total = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value) + 1)
            Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = Trim$(Str$(new_total))

            If Send_email.Checked = True Then

                OpenSV("SELECT * FROM qry_email_search WHERE person_id=" & Visitation_Lead_Key & ";")
                email = ""
                email1 = ""
                email2 = ""
                email3 = ""
                ' MaxRowSV of -1 means the member has no email record, so all three addresses stay
                ' empty.
                If MaxRowSV > -1 Then
                    email1 = CStr(ViewSV("personal_email", 0))
                    email2 = CStr(ViewSV("family_email", 0))
                    email3 = CStr(ViewSV("business_email", 0))
                    ' The first non-empty address wins, in the order personal, family, business.
                    ' For example, an empty personal address with a filled family address sends to
                    ' the family address.
                    If Len(email1) > 0 Then
                        email = email1
                    ElseIf Len(email2) > 0 Then
                        email = email2
                    ElseIf Len(email3) > 0 Then
                        email = email3
                    End If
                End If
                ' Without an address the request is still kept; only the email step is skipped.
                If Len(email) = 0 Then

                    MsgBox("Unable to send '" & Visitation_Team_Member_Text & "' a email for doing the visitation as no email address exists for them in their family file", MsgBoxStyle.Information, Pc)

                Else

                    CursorBusy()
                    ' pass1 is reset to 0 so that only a -1 set by Visitation_Email_setup counts
                    ' as a cancel.
                    pass1 = 0
                    ' The lines from here to pass4 load the request details into the shared
                    ' variables that the email forms read.
                    Email_Mode = 6
                    pass2 = New_Request_Key
                    PassA = "Visitation request for " & Visitation_Team_Member_Text & " to visit " & pastoral_team_text
                    PassC = Visitation_Team_Member_Family
                    PassD = Visitation_Team_Member_Key
                    PassE = pastoral_team_text
                    PassB = email1
                    PassF = email2
                    PassG = email3
                    pass3 = Family_Key
                    pass4 = Visitation_Lead_Key
                    ' The setup dialog is shown only when the family already has rows in
                    ' tbl_visitation. Otherwise pass1 stays 0 and the email control opens
                    ' directly.
                    OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & Family_Key & ";")
                    If MaxRowSV > -1 Then
                        My.Forms.Visitation_Email_setup.ShowDialog()
                        If pass1 = -1 Then
                            MsgBox("The visitation request has been made. Sending an email to " & Visitation_Team_Member_Text & " about the visit has been canceled", MsgBoxStyle.Information, Pc)
                        End If
                    End If
                    If pass1 <> -1 Then
                        ' Reset to 0 so that only a -1 set by the email control marks the request
                        ' as emailed.
                        Visitation_Email_Sent = 0
                        My.Forms.B_Flexible_Email_Control.ShowDialog()
                        If Visitation_Email_Sent = -1 Then
                            ' sending stays 0 unless the email went out; the value is passed to
                            ' the cloud copy below.
                            sending = 1
                            ' The new request is reopened by its key, and field email in its row 0
                            ' is set to 1.
                            OpenSE("SELECT * FROM tbl_Visitation_request WHERE dummy_key=" & New_Request_Key & ";")
                            EditSE("email", 0, 1)
                            SaveSE()
                        End If
                    End If
                    ' Disposing the default instance means the next My.Forms access builds a fresh
                    ' setup form. This runs whether or not the form was shown.
                    My.Forms.Visitation_Email_setup.Dispose()
                End If

            End If

            ' The cloud copy uses the same cloud_id, date, lead, team, requester, note and email
            ' flag as the local row.
            If Cloud_Active = -1 Then Create_Cloud_Visitation_Request(cloud_id, Family_Key, Requested_Date.Value.Date, Visitation_Lead_Key, CInt(CommonClass.ListItemD(visit_team2, -1)), Trim$(Requested_by.Text), sending, Trim$(Pre_Visit_Note.Text), pastoral_team_text)

            ' The family now has at least one request, so the view and complete buttons apply.
            btn_Complete.Enabled = True
            Btn_View.Enabled = True
            ' Clearing the note also triggers Pre_Visit_Note_TextChanged, which disables
            ' btn_clear.
            Pre_Visit_Note.Text = ""
            MsgBox("A visitation request for '" & Visitation_Team_Member_Text & "' has been made to visit" & Carriage_R & pastoral_team_text & Carriage_R_D & "Please note visitation requests will not show up in the family file until the visitation has been completed.", _
                   MsgBoxStyle.Information, Pc)

        Catch ex1 As Exception
            err("visit manager visit request", ex1, "", 0)
        End Try

    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click

        Pre_Visit_Note.Text = ""

    End Sub

    ''' <summary>
    ''' Keeps btn_clear enabled only while the note has text. The Enabled checks avoid setting a
    ''' property to the value it already has.
    ''' </summary>
    Private Sub Pre_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Pre_Visit_Note.TextChanged

        If Len(Pre_Visit_Note.Text) > 0 Then
            If btn_clear.Enabled = False Then
                btn_clear.Enabled = True
            End If
        ElseIf btn_clear.Enabled = True Then
            btn_clear.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the completion dialog for the selected family's requests. pass1 carries the family key
    ''' in and brings back the number of remaining requests; pass2 = -1 means a visit was recorded,
    ''' so this year's visit count is recalculated.
    ''' </summary>
    Private Sub btn_Complete_Click(sender As Object, e As EventArgs) Handles btn_Complete.Click

        Dim Int1 As Integer
        Dim Int2 As Integer
        Dim X As Integer
        Dim Temp As Integer

        Try

            If Visit_people.SelectedRows.Count = 0 Then

                MsgBox("Please select which person that you wish to complete a visitation with first", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            ' Val accepts a blank or non-numeric cell and yields 0 instead of throwing.
            Int1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
            OpenSV("SELECT * FROM Qry_Visitation_Request_load WHERE surname_id=" & Int1 & ";")
            ' Before the dialog opens, the check confirms there is at least one request to
            ' complete.
            If MaxRowSV = -1 Then

                MsgBox("Currently there are no 'Visitation Requests' for this family to 'Complete'", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If

            PassA = CStr(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(0).Value)
            pass1 = Int1
            My.Forms.Pastoral_Visitation_complete2.ShowDialog()

            If pass2 = -1 Then

                ' Counts the family's visits dated within Target_Year, from 1 January to 31
                ' December. MaxRowSV + 1 is the count, so a MaxRowSV of 2 is written as "3", and
                ' no rows gives a blank cell.
                OpenSV("SELECT * FROM tbl_visitation WHERE surname_id=" & Int1 & " AND ([date1] >=#01/01/" & Target_Year & "# AND [date1] <= #12/31/" & Target_Year & "#) ;")

                ' When family_mode is -1 each family has one row, so only the current row is
                ' written; otherwise every row carrying the same key is updated.
                If family_mode = -1 Then

                    If MaxRowSV = -1 Then
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(3).Value = ""
                    Else
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(3).Value = Trim$(Str$(MaxRowSV + 1))
                    End If

                Else

                    Int2 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                    For X = 0 To Visit_people.Rows.Count - 1
                        If Int2 = Val(Visit_people.Rows(X).Cells(4).Value) Then

                            If MaxRowSV = -1 Then
                                Visit_people.Rows(X).Cells(3).Value = ""
                            Else
                                Visit_people.Rows(X).Cells(3).Value = Trim$(Str$(MaxRowSV + 1))
                            End If
                            ' Temp marks that the family's block has been found, so the first
                            ' non-matching row after it ends the loop early.
                            Temp = -1

                        ElseIf Temp = -1 Then
                            Exit For
                        End If
                    Next X

                End If

            End If

            ' After the dialog, pass1 holds the family's remaining request count; zero or less is
            ' shown as a blank cell.
            If family_mode = -1 Then

                If pass1 > 0 Then
                    Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = Trim$(Str$(pass1))
                Else
                    Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = ""
                End If

            Else

                Int2 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                ' Temp is reset here because the loop above may have left it at -1. Without the
                ' reset, this loop would stop at row 0 whenever that row belongs to another
                ' family.
                Temp = 0
                For X = 0 To Visit_people.Rows.Count - 1
                    If Int2 = Val(Visit_people.Rows(X).Cells(4).Value) Then
                        If pass1 > 0 Then
                            Visit_people.Rows(X).Cells(2).Value = Trim$(Str$(pass1))
                        Else
                            Visit_people.Rows(X).Cells(2).Value = ""
                        End If
                        Temp = -1
                    ElseIf Temp = -1 Then
                        Exit For
                    End If
                Next X

            End If

            ' Val of a blank cell is 0, so once no requests remain the view and complete buttons
            ' are disabled.
            If Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value) = 0 Then
                Btn_View.Enabled = False
                btn_Complete.Enabled = False
            Else
                Btn_View.Enabled = True
                btn_Complete.Enabled = True
            End If

        Catch ex1 As Exception
            err("visit manager visit complete", ex1, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the current-requests dialog for the selected family, with the family key in pass1. It
    ''' then writes the request count that comes back in pass1 to column 2 of the family's rows,
    ''' leaving blank when the count is zero or less.
    ''' </summary>
    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click

        Dim Int1 As Integer
        Dim Int2 As Integer
        Dim X As Integer
        Dim T1 As Integer


        Try

            If Visit_people.SelectedRows.Count = 0 Then

                MsgBox("Please select which person that you wish to view the visitation requests for", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            Int1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
            OpenSV("SELECT * FROM Qry_Visitation_Request_load WHERE surname_id=" & Int1 & ";")
            If MaxRowSV = -1 Then

                MsgBox("Currently there are no 'Visitation Requests' for this family to 'complete'", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            PassA = CStr(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(0).Value)
            pass1 = Int1
            My.Forms.Pastoral_Visitation_Current.ShowDialog()

            If family_mode = -1 Then

                If pass1 > 0 Then
                    Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = Trim$(Str$(pass1))
                Else
                    Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = ""
                End If

            Else

                Int2 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                For X = 0 To Visit_people.Rows.Count - 1
                    If Int2 = Val(Visit_people.Rows(X).Cells(4).Value) Then
                        If pass1 > 0 Then
                            Visit_people.Rows(X).Cells(2).Value = Trim$(Str$(pass1))
                        Else
                            Visit_people.Rows(X).Cells(2).Value = ""
                        End If
                        T1 = -1
                    ElseIf T1 = -1 Then
                        Exit For
                    End If
                Next X

            End If

            If pass1 > 0 Then
                Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = Trim$(Str$(pass1))
            Else
                Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value = ""
            End If

        Catch ex1 As Exception
            err("visit manager visit request", ex1, "", 0)
        End Try

    End Sub

    Private Sub Visit_people_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' After a security check, opens the visit list for the selected family with its key in pass1.
    ''' A -1 in pass1 afterwards means the visits changed, so this year's visit count in column 3 is
    ''' recalculated.
    ''' </summary>
    Private Sub btn_View_visits_Click(sender As Object, e As EventArgs) Handles btn_View_visits.Click

        Dim Int1 As Integer
        Dim Int2 As Integer
        Dim Temp As Integer
        Dim T1 As Integer

        Try

            ' A result above 0 from Secure_Test stops the handler before anything is shown.
            If Secure_Test(40) > 0 Then Exit Sub
            If Visit_people.SelectedRows.Count = 0 Then

                MsgBox("Please select which person that you wish to view the visitation target for", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            PassA = CStr(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(0).Value)
            pass1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
            My.Forms.Visitation_View_Visits.ShowDialog()

            If pass1 = -1 Then

                Int1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                OpenSV("SELECT * FROM tbl_visitation WHERE surname_id=" & Int1 & " AND ([date1] >=#01/01/" & Target_Year & "# AND [date1] <= #12/31/" & Target_Year & "#) ;")
                If family_mode = -1 Then

                    If MaxRowSV = -1 Then
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(3).Value = ""
                    Else
                        ' The count is stored as a number here, whereas btn_Complete_Click stores
                        ' its trimmed string form.
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(3).Value = MaxRowSV + 1
                    End If

                Else

                    Int2 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                    For T1 = 0 To Visit_people.Rows.Count - 1
                        If Int2 = Val(Visit_people.Rows(T1).Cells(4).Value) Then
                            If MaxRowSV = -1 Then
                                Visit_people.Rows(T1).Cells(3).Value = ""
                            Else
                                Visit_people.Rows(T1).Cells(3).Value = MaxRowSV + 1
                            End If
                            Temp = -1
                        ElseIf Temp = -1 Then
                            Exit For
                        End If
                    Next T1

                End If

            End If

        Catch ex1 As Exception
            err("visit manager visit view", ex1, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the current target (column 1), the family key and the name to the target dialog. If
    ''' pass1 comes back different from the cell's value, the new target is written to the family's
    ''' rows.
    ''' </summary>
    Private Sub btn_Target_Click(sender As Object, e As EventArgs) Handles btn_Target.Click

        Dim Int1 As Integer
        Dim Temp As Integer
        Dim T1 As Integer


        Try

            If Visit_people.SelectedRows.Count = 0 Then

                MsgBox("Please select which person that you wish to view the visitation target for", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If
            pass1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(1).Value))
            pass2 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
            PassA = CStr(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(0).Value)
            My.Forms.Visitation_Target.ShowDialog()

            ' Both sides are compared numerically, so a blank cell and a returned 0 count as
            ' unchanged and nothing is written.
            If pass1 <> Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(1).Value) Then
                If family_mode = -1 Then

                    If pass1 > 0 Then
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(1).Value = Trim$(Str$(pass1))
                    Else
                        Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(1).Value = ""
                    End If

                Else

                    Int1 = CInt(Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(4).Value))
                    For T1 = 0 To Visit_people.Rows.Count - 1
                        If Int1 = Val(Visit_people.Rows(T1).Cells(4).Value) Then
                            If pass1 > 0 Then
                                Visit_people.Rows(T1).Cells(1).Value = Trim$(Str$(pass1))
                            Else
                                Visit_people.Rows(T1).Cells(1).Value = ""
                            End If
                            Temp = -1
                        ElseIf Temp = -1 Then
                            Exit For
                        End If
                    Next T1

                End If

            End If

        Catch ex1 As Exception
            err("visit manager visit target", ex1, "", 0)
        End Try

    End Sub

    Private Sub Visit_people_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' CInt(True) is -1 and CInt(False) is 0, so the remembered setting follows the -1/0 convention
    ''' used throughout this file.
    ''' </summary>
    Private Sub Send_email_CheckedChanged(sender As Object, e As EventArgs) Handles Send_email.CheckedChanged

        Visit_email_load_memory = CInt(Send_email.Checked)
        Visitation_Send_Email_Create_File()

    End Sub

    ''' <summary>
    ''' If no visitation teams exist, explains the setup steps and disables the Load and Filters
    ''' buttons, so the family grid cannot be filled without a team.
    ''' </summary>
    Private Sub Pastoral_Visitation_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If Visit_Team.Items.Count = 0 Then
            MsgBox("Visitation is yet to be setup." & Carriage_R_D & "The first step is to create a visitation team, this is done from the 'Main Menu' by choosing the 'Setup' area then choosing 'Visitation'" & Carriage_R_D & _
                  "The next step is to come back into this area and choose the option 'Team Management' then assign people to that team", MsgBoxStyle.Information, Pc)

            ToolStripButton_Load.Enabled = False
            ToolStripButton_Filters.Enabled = False

        End If

    End Sub

End Class
