''' <summary>
''' Supports the roster screens. It saves a duty comment and swaps its new text into a list box in
''' place, builds '#'-joined strings of ids and dates, and cleans duty text. It also re-checks teams
''' after a reload, locks and unlocks roster events on a network, checks that people still exist,
''' and title-cases names. State is shared through module-level globals: PassA and pass1 carry
''' values to and from dialogs, and MaxRowSE and MaxRowSV hold the last row index of the query last
''' opened by OpenSE or OpenSV, so each read must follow its own open. Throughout, -1 means true and
''' 0 means false.
''' </summary>
Module Roster_Module
    ''' <summary>
    ''' The selected item's text goes to Comments_Edit through PassA. Afterwards pass1 decides the
    ''' path: -1 skips everything, 2 hands over to the remove button, and any other value saves a
    ''' non-empty PassA as the comment.
    ''' </summary>
    Public Sub Update_Comments(ByVal Date_Id As Integer, ByRef adding_comment As Integer, ByVal Duty_Id As Integer, ByRef delete_Comment As Integer, ByVal btn_remove_people As Button, ByVal selected_people As ListBox, ByRef change As Integer)

        Dim tw As String = "", save_row As Integer, make_save As Integer

        ' Reset first so the caller sees 0 on every path that does not save.
        change = 0
        If selected_people.SelectedIndex > -1 Then
            PassA = CommonClass.ListDesc(selected_people, -1)
            Comments_Edit.ShowDialog()
            If pass1 <> -1 Then
                If pass1 = 2 Then
                    delete_Comment = -1
                    ' delete_Comment is set before the click so it is already -1 while the
                    ' button's handler runs.
                    btn_remove_people.PerformClick()
                    Exit Sub
                End If
                If Len(PassA) > 0 Then
                    change = -1
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_comment] Where [date_id]=" & Date_Id & " AND [Duty_Id]=" & Duty_Id & ";")
                    ' No row for this date and duty, so a new comment row is inserted.
                    If MaxRowSE = -1 Then
                        DB_Family_Edit_Single.AddRowSE()
                        DB_Family_Edit_Single.RowDataSE("date_id", Date_Id)
                        DB_Family_Edit_Single.RowDataSE("duty_id", Duty_Id)
                        DB_Family_Edit_Single.RowDataSE("comment", PassA)
                        DB_Family_Edit_Single.UpdateRowSE()
                    Else
                        ' The old text is read again before the list changes. Only the first row
                        ' whose comment equals it is edited. If none matches, make_save stays 0
                        ' and nothing is edited, though SaveSE still runs.
                        tw = CommonClass.ListDesc(selected_people, -1)
                        For I = 0 To MaxRowSE
                            If DB_Family_Edit_Single.ViewSE("comment", I) = tw Then
                                save_row = I
                                make_save = -1
                                Exit For
                            End If
                        Next
                        If make_save = -1 Then
                            DB_Family_Edit_Single.EditSE("comment", save_row, PassA)
                        End If
                    End If
                    DB_Family_Edit_Single.SaveSE()
                    ' The caller's variable is -1 while the list is being changed, so anything
                    ' reading it during those changes sees -1.
                    adding_comment = -1
                    If selected_people.Items.Count = 0 Then
                        CommonClass.ListBuild(selected_people, PassA, 0)
                    Else
                        ' Replaces the selected item without moving it. With A,B,C and B at pos 1:
                        ' remove gives A,C; add N gives A,C,N; insert the selected N at 1 gives
                        ' A,N,C,N; removing the last gives A,N,C; then N is reselected. The new
                        ' item's data value is 0.
                        Dim pos As Integer = selected_people.SelectedIndex
                        selected_people.Items.RemoveAt(selected_people.SelectedIndex)
                        selected_people.Items.Add(New Common_ListItem.ItemData(Trim(PassA), 0))
                        selected_people.SelectedIndex = selected_people.Items.Count - 1
                        selected_people.Items.Insert(pos, selected_people.SelectedItem)
                        selected_people.Items.RemoveAt(selected_people.Items.Count - 1)
                        selected_people.SelectedIndex = pos
                    End If
                    adding_comment = 0
                End If
                ' This is sent whenever the dialog was not cancelled or deleted, even if PassA is
                ' empty. tw holds the old text only when existing rows were searched; otherwise it
                ' is empty.
                If Cloud_Active = -1 Then
                    Cloud_Roster.Create_Cloud_Roster_Record_Update("65☺" & Duty_Id & "☺" & PassA & "☺" & Date_Id & "☺" & tw)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Joins the data values of the checked items with '#'. Checked items holding 4 and 9 give
    ''' "4#9"; no checked items give "".
    ''' </summary>
    Public Function Get_Cloud_Event_id(ByVal project As CheckedListBox) As String
        Dim tw As String = ""

        For I = 0 To project.Items.Count - 1
            If project.GetItemChecked(I) = True Then
                If Len(tw) = 0 Then
                    tw = CommonClass.ListItemD(project, I)
                Else
                    tw = tw & "#" & CommonClass.ListItemD(project, I)
                End If
            End If
        Next
        Return tw

    End Function

    Public Function Get_Roster_Date(ByVal dt As Date) As String
        ' No zero padding: month 3 and day 5 end in "#3#5", not "#03#05".
        Return dt.Year & "#" & dt.Month & "#" & dt.Day
    End Function

    Public Sub Roster_Load_Filters_Teams()

        If Rosters_Filters_Teams_Loaded = 0 Then
            ' Both forms' Load and Shown handlers run once here, without showing them, so their
            ' controls are loaded; the flag stops this from repeating.
            Pre_Flight_Roster_Setup.PreFlight_Roster_Setup_Load(Nothing, Dummy)
            Pre_Flight_Roster_Setup.PreFlight_Roster_Setup_Shown(Nothing, Dummy)
            Pre_Flight_Roster_Team_Setup.Pre_Flight_Roster_Team_Setup_Load(Nothing, Dummy)
            Pre_Flight_Roster_Team_Setup.Pre_Flight_Roster_Team_Setup_Shown(Nothing, Dummy)
            Rosters_Filters_Teams_Loaded = -1
        End If

    End Sub

    ''' <summary>
    ''' Each % becomes a space, so "Morning%Tea" gives "Morning Tea". A Nothing input makes Replace
    ''' throw, and the catch returns the input unchanged. The return type is undeclared, so the
    ''' result is an Object.
    ''' </summary>
    Public Function Duty_Fix(ByVal Duty_in As String)

        Try
            Duty_Fix = Duty_in.Replace("%", " ")
        Catch ex As Exception
            Duty_Fix = Duty_in
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as Duty_Fix, replacing each Carriage_R with a space.
    ''' </summary>
    Public Function Duty_Fix2(ByVal Duty_in As String)

        Try
            Duty_Fix2 = Duty_in.Replace(Carriage_R, " ")
        Catch ex As Exception
            Duty_Fix2 = Duty_in
        End Try

    End Function


    Public Sub Sort_Out_Teams(ByRef Btn_Team_Setup As Button)
        'Teams need to be checked if they are active for this project if not uncheck

        Dim V As Integer = 0, I As Integer, Dup As Integer
        Dim p_id As String, Display As String

        ' With no project filter, teams are marked inactive and the lists are left as they were.
        If Len(Roster_Output_Project) = 0 Then
            Roster_Team_Active = 0
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
            Exit Sub
        End If

        ' Sized to the checked count. With none checked this is an empty array, UBound is -1 and
        ' the restore loop below never runs.
        Dim Data(Pre_Flight_Roster_Team_Setup.team_output.CheckedItems.Count - 1) As Integer

        'First put all the events already selected into a memory dimension and then remove them from the team listing
        For I = 0 To Pre_Flight_Roster_Team_Setup.team_output.Items.Count - 1
            If Pre_Flight_Roster_Team_Setup.team_output.GetItemChecked(I) = True Then
                Data(V) = CommonClass.ListItemD(Pre_Flight_Roster_Team_Setup.team_output, I)
                V = V + 1
            End If
        Next

        ' Clearing the lists discards their check state, which is why the checked team ids were
        ' copied out first.
        Pre_Flight_Roster_Team_Setup.team_output.Items.Clear()
        Pre_Flight_Roster_Team_Setup.event_team_list.Items.Clear()

        ' Roster_Output_Project is used as the whole WHERE clause text.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_roster_load_output_team] WHERE " & Roster_Output_Project & ";")

        For I = 0 To MaxRowSV
            p_id = DB_Family_View_Single.ViewSV("roster_project", I)
            Display = p_id & " \ " & Duty_Fix(DB_Family_View_Single.ViewSV("duty", I)) & " \ " & DB_Family_View_Single.ViewSV("team", I)
            CommonClass.ListBuild(Pre_Flight_Roster_Team_Setup.team_output, Display, DB_Family_View_Single.ViewSV("team_id", I))
            Pre_Flight_Roster_Team_Setup.event_team_list.Items.Add(p_id)
        Next

        ' Dup becomes -1 if any previously checked team id comes back. Ids that are no longer
        ' returned are simply lost.
        Dup = 0
        For I = 0 To UBound(Data)
            For J = 0 To Pre_Flight_Roster_Team_Setup.team_output.Items.Count - 1
                If CommonClass.ListItemD(Pre_Flight_Roster_Team_Setup.team_output, J) = Data(I) Then
                    Pre_Flight_Roster_Team_Setup.team_output.SetItemChecked(J, True)
                    Dup = -1
                    Exit For
                End If
            Next
        Next

        ' An unchecked Display_team_members forces inactive. A checked teams box then forces
        ' active, and it wins because it is applied last.
        If Pre_Flight_Roster_Team_Setup.Display_team_members.Checked = False Then Dup = 0
        If Pre_Flight_Roster_Team_Setup.teams.Checked = True Then Dup = -1
        If Dup = -1 Then
            Roster_Team_Active = -1
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        Else
            Roster_Team_Active = 0
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        End If

    End Sub

    Public Sub check_network_locked(ByRef locked_out As Integer, ByVal id As Integer)

        Dim I As Integer

        locked_out = 0

        If Network = -1 Then
            ' Any failing step in the lock insert jumps to the handler below.
            On Error GoTo Line4540

            DB_Family_Edit_Single.OpenSE("tbl_roster_locked")
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("roster_locked", id)
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            ' On success the sub leaves here, so the warning block is only reached through the
            ' error handler.
            Exit Sub

Line4540:
            ' Resume leaves the error-handling state so that On Error GoTo 0 and the warning run
            ' as normal code.
            Resume Line4510

Line4510:
            On Error GoTo 0

            ' pass1 is 234 only while the message box is shown and is then set back to 0. PassA
            ' and PassB are overwritten.
            pass1 = 234
            PassA = "Unable to enter the roster event in which " & Pc & " is attempting to load because another user is on the system using it."
            PassB = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the roster event. If no user is on the system then you will need to enter the 'Network Setup' area to unlock this roster event, please choose another roster event to work on."
            MsgBox(PassA & Carriage_R_D & PassB, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            pass1 = 0
            locked_out = -1

Line4550:

        End If
    End Sub

    Public Function cap_first(ByVal text_in As String) As String

        Dim result As String, mac As Integer, hyphen As Integer

        ' Empty input gives "" and a single character is upper-cased. Prefix checks apply only to
        ' text longer than three characters.
        If Len(text_in) = 0 Then
            cap_first = ""
            Exit Function
        End If

        If Len(text_in) = 1 Then
            cap_first = UCase(text_in)
            Exit Function
        End If


        If Len(text_in) > 3 Then
            ' The prefix checks use only the start of the whole string. In "ann mcdonald" mac
            ' stays 0, so the second word becomes "Mcdonald".
            If UCase(Left(text_in, 2)) = "O'" Then mac = 1
            If UCase(Left(text_in, 2)) = "MC" Then mac = 1
            If UCase(Left(text_in, 3)) = "MAC" Then mac = 2
            If Len(text_in) > 4 Then
                ' "Macey" is excluded from the Mac rule and gets normal casing.
                If UCase(Trim(text_in)) = "MACEY" Then mac = 0
            End If
        End If

        ' Starting at -1 upper-cases the first character. After that, each character following a
        ' space or hyphen is upper-cased too.
        hyphen = -1
        result = ""
        For I = 1 To Len(text_in)
            If hyphen = -1 Then
                result = result + UCase(Mid(text_in, I, 1))
                hyphen = 0
                If Mid(text_in, I, 1) = " " Then hyphen = -1
            Else
                ' The third character after O' or Mc, or the fourth after Mac, keeps its typed
                ' case. So "mcDONALD" gives "McDonald", while "o'brien" gives "O'brien".
                If mac = 1 And I = 3 Then
                    result = result + Mid(text_in, I, 1)
                ElseIf mac = 2 And I = 4 Then
                    result = result + Mid(text_in, I, 1)
                Else
                    result = result + LCase(Mid(text_in, I, 1))
                End If
                If Mid(text_in, I, 1) = " " Then hyphen = -1
                If Mid(text_in, I, 1) = "-" Then hyphen = -1

            End If

        Next I

        cap_first = result

    End Function

    ''' <summary>
    ''' Tries the same lock insert as check_network_locked but shows no message. Any exception just
    ''' sets locked_out to -1 for the caller to act on.
    ''' </summary>
    Public Sub check_network_locked2(ByRef locked_out As Integer, ByVal id As Integer)

        locked_out = 0

        If Network = -1 Then
            Try
                DB_Family_Edit_Single.OpenSE("tbl_roster_locked")
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("roster_locked", id)
                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                locked_out = -1
            End Try
        End If
    End Sub

    Public Sub unlock_roster(ByVal memory_position As Integer)
        If Network = -1 Then
            ' Only ids above zero are looked up. Every lock row for the id is deleted, not just
            ' one.
            If memory_position > 0 Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_locked] WHERE [roster_locked]=" & memory_position & ";")
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    DB_Family_Edit_Single.SaveSE()
                End If
            End If
        End If
    End Sub

    Public Function test_if_person_exists(ByVal id As Integer) As Integer

        ' Outside network mode nothing is queried and 0 is returned. In network mode, -1 is
        ' returned only when the person row is gone.
        If Network = -1 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_people] WHERE [person_id]=" & id & ";")
            If MaxRowSV > -1 Then
                Return 0
            Else
                MsgBox("A person has been removed from Pastoral Care by another user on the system, unable to update the details of the removed person", MsgBoxStyle.Information, Pc)
                Return -1
            End If
        End If

        Return 0

    End Function

    Public Function test_if_person_is_available(ByVal id As Integer) As Integer

        ' This check runs in every mode, not only on a network.
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id]=" & id & ";")
        If MaxRowSV = -1 Then
            MsgBox("This person has been removed from the Pastoral Care Roster by another user on the system", MsgBoxStyle.Information, Pc)
            Return -1
        End If

        Return 0
    End Function

    Public Function see_if_allowed_to_connect3(ByVal id As Integer, ByVal teams_attached As ListBox, ByVal prg As String, ByVal nm As String) As Integer

        Dim I As Integer, J As Integer, F As Integer

        ' For each id this person must not be connected to, any team entry with that data value
        ' prompts the user. No returns -1 at once; Yes carries on, so several prompts can follow.
        ' The result is 0 when there are no such ids or every prompt is accepted.
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & id & ";")
        For J = 0 To MaxRowSV
            F = DB_Family_View_Single.ViewSV("not_to_be_connected", J)
            For I = 0 To teams_attached.Items.Count - 1
                If CommonClass.ListItemD(teams_attached, I) = F Then
                    If MsgBox(prg & " association is set for " & nm & " that they are not to be on the same duty with " & CommonClass.ListDesc(teams_attached, I) & "." & Carriage_R_D & "Do you wish to continue to add this person?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                        Return -1
                    End If
                End If
            Next
        Next
        Return 0

    End Function

    Public Function roster_surname_reports(ByVal in_surname As Integer, ByVal pos As Integer) As String
        ' Reads row pos of the last OpenSV result, so the caller must have opened a view with
        ' these columns. sort_surname is used only when in_surname is -1 and surname_hidden is 0;
        ' otherwise surname is used.
        If in_surname = -1 And DB_Family_View_Single.ViewSV("surname_hidden", pos) = 0 Then
            roster_surname_reports = DB_Family_View_Single.ViewSV("sort_surname", pos)
        Else
            roster_surname_reports = DB_Family_View_Single.ViewSV("surname", pos)
        End If

    End Function

End Module
