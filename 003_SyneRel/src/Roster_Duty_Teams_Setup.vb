''' <summary>
''' Roster changes sent by a Pastoral Care computer (dispatched by A_Roster_Control): the duty build
''' (13 to 19; no computer sends 20), the teams (28 to 34) and the roster setup lists (45 to 52). Fields arrive in New_Data
''' split by ChrW(9786); lists inside a field are split by "#", names by Chr(179). Ids made on that
''' computer are mapped to the ids made here through the *_two_id tables (B_Control_Centre_New_Id).
''' </summary>
Module Roster_Duty_Teams_Setup

    ''' <summary>Index in QRY_1 of the first live row whose column holds id, or -1.</summary>
    Private Function Row_Of(column As String, id As Integer, Optional column2 As String = "", Optional id2 As Integer = 0) As Integer
        For r As Integer = 0 To MaxRowSE
            If Dtset_S_E.Tables("QRY_1").Rows(r).RowState = DataRowState.Deleted Then Continue For
            If Val(MNS(ViewSE(column, r))) = id AndAlso (column2 = "" OrElse Val(MNS(ViewSE(column2, r))) = id2) Then Return r
        Next
        Return -1
    End Function

    Private Function Ids(field As String) As Integer()
        Return Array.ConvertAll(field.Split(New Char() {"#"c}, StringSplitOptions.RemoveEmptyEntries), Function(s) CInt(Val(s)))
    End Function

    ''' <summary>Clears a team from every build row: the row goes when that team was its only one.</summary>
    Private Sub Remove_Team_From_Build(team_id As Integer, Optional date_id As Integer = 0)
        OpenSE("tbl_roster_build")
        For r As Integer = MaxRowSE To 0 Step -1
            If date_id <> 0 AndAlso Val(MNS(ViewSE("date_id", r))) <> date_id Then Continue For
            Dim slots As Integer = 0, found As Integer = 0
            For s As Integer = 1 To 5
                Dim t As Integer = CInt(Val(MNS(ViewSE("team_memory" & s, r))))
                If t > 0 Then slots += 1
                If t = team_id Then found = s
            Next
            If found = 0 Then Continue For
            If slots = 1 AndAlso date_id <> 0 Then DeleteRowSE(r) Else EditSE("team_memory" & found, r, 0)
        Next
        SaveSE()
    End Sub

    ''' <summary>Puts a person on a date's build, with the team (when not 0) in a free slot of their row.</summary>
    Private Sub Add_To_Build(person As Integer, team As Integer, date_id As Integer)
        Dim r As Integer = Row_Of("roster_people_id", person, "date_id", date_id)
        If r = -1 Then
            AddRowSE()
            RowDataSE("roster_people_id", person)
            RowDataSE("date_id", date_id)
            If team > 0 Then RowDataSE("team_memory1", team)
            UpdateRowSE()
        ElseIf team > 0 Then
            Dim free As Integer = 0
            For s As Integer = 5 To 1 Step -1
                Dim t As Integer = CInt(Val(MNS(ViewSE("team_memory" & s, r))))
                If t = team Then free = -1 : Exit For
                If t = 0 Then free = s
            Next
            If free > 0 Then EditSE("team_memory" & free, r, team)
        End If
    End Sub

    ''' <summary>A date of a sent " AND ([date1] >=#05/01/2016# ..." clause (month, day, year as the sender's DB_Date_Format gives them).</summary>
    Private Function Sent_Date(clause As String, n As Integer) As Date
        Dim parts() As String = clause.Split("#"c)(2 * n + 1).Split(New Char() {"/"c, "."c, "-"c})
        Return New Date(CInt(parts(2)), CInt(parts(0)), CInt(parts(1)))
    End Function

    Public Sub Check_Update_Roster_Duty_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)
        Try
            Select Case Roster_Function
                Case 13
                    ' typ (0 person, 1 team), roster person id, team id, project id, date id
                    Dim typ As Integer = CInt(Val(New_Data(1)))
                    Dim person As Integer = Get_Correct_Roster_Person_id(CInt(Val(New_Data(2))))
                    Dim team As Integer = Get_Correct_Roster_Team_id(CInt(Val(New_Data(3))))
                    Dim date_id As Integer = Get_Correct_Roster_Date_id(CInt(Val(New_Data(5))))
                    OpenSE("tbl_roster_build")
                    Add_To_Build(person, If(typ = 1, team, 0), date_id)
                    SaveSE()
                Case 14
                    ' 0, duty id, "", comment, project id, date id: the first such comment of that date and duty goes
                    OpenSE("tbl_roster_comment")
                    Dim date_id As Integer = Get_Correct_Roster_Date_id(CInt(Val(New_Data(6))))
                    Dim duty As Integer = Get_Correct_Roster_Duty_id(CInt(Val(New_Data(2))))
                    For r As Integer = 0 To MaxRowSE
                        If Dtset_S_E.Tables("QRY_1").Rows(r).RowState = DataRowState.Deleted Then Continue For
                        If Val(MNS(ViewSE("date_id", r))) = date_id AndAlso Val(MNS(ViewSE("duty_id", r))) = duty AndAlso MNS(ViewSE("comment", r)) = New_Data(4) Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
                Case 15
                    ' roster person id, duty id, the "#" ids of the others on that date, "", project id, date id: the person
                    ' leaves the date's build, and their teams leave the others' rows
                    Dim date_id As Integer = Get_Correct_Roster_Date_id(CInt(Val(New_Data(6))))
                    OpenSE("tbl_roster_build")
                    Dim r As Integer = Row_Of("roster_people_id", Get_Correct_Roster_Person_id(CInt(Val(New_Data(1)))), "date_id", date_id)
                    If r = -1 Then Exit Select
                    Dim teams As New List(Of Integer)
                    For s As Integer = 1 To 5
                        If Val(MNS(ViewSE("team_memory" & s, r))) > 0 Then teams.Add(CInt(Val(MNS(ViewSE("team_memory" & s, r)))))
                    Next
                    DeleteRowSE(r)
                    For Each other As Integer In Ids(New_Data(3))
                        r = Row_Of("roster_people_id", Get_Correct_Roster_Person_id(other), "date_id", date_id)
                        If r = -1 Then Continue For
                        For s As Integer = 1 To 5
                            If teams.Contains(CInt(Val(MNS(ViewSE("team_memory" & s, r))))) Then EditSE("team_memory" & s, r, 0)
                        Next
                    Next
                    SaveSE()
                Case 16
                    ' mode, duty id, comment, project id, date id
                    OpenSE("tbl_roster_comment")
                    AddRowSE()
                    RowDataSE("date_id", Get_Correct_Roster_Date_id(CInt(Val(New_Data(5)))))
                    RowDataSE("duty_id", Get_Correct_Roster_Duty_id(CInt(Val(New_Data(2)))))
                    RowDataSE("comment", New_Data(3))
                    UpdateRowSE()
                    SaveSE()
                Case 17
                    ' people ids, team id, project id, date id: the team leaves that date's build
                    Remove_Team_From_Build(Get_Correct_Roster_Team_id(CInt(Val(New_Data(2)))), Get_Correct_Roster_Date_id(CInt(Val(New_Data(4)))))
                Case 18
                    ' duty id, the dates clause of the clearance: the build rows the sender's qry_roster_build_clear found go
                    Dim duty As Integer = Get_Correct_Roster_Duty_id(CInt(Val(New_Data(1))))
                    Dim first As Date = Sent_Date(New_Data(2), 0), last As Date = Sent_Date(New_Data(2), 1)
                    OpenSV("qry_roster_build_clear")
                    OpenSE("tbl_roster_build")
                    For v As Integer = 0 To MaxRowSV
                        If Val(MNS(ViewSV("Duty_Id", v))) <> duty OrElse IsDBNull(ViewSV("Date1", v)) Then Continue For
                        If CDate(ViewSV("Date1", v)).Date < first OrElse CDate(ViewSV("Date1", v)).Date > last Then Continue For
                        Dim r As Integer = Row_Of("roster_people_id", CInt(Val(MNS(ViewSV("Roster_people_id", v)))), "date_id", CInt(Val(MNS(ViewSV("Date_id", v)))))
                        If r > -1 Then DeleteRowSE(r)
                    Next
                    SaveSE()
                Case 19
                    ' team id, project id, date id: the auto build put everyone qry_roster_load_people_team finds for the team on that date
                    Dim team As Integer = Get_Correct_Roster_Team_id(CInt(Val(New_Data(1))))
                    Dim date_id As Integer = Get_Correct_Roster_Date_id(CInt(Val(New_Data(3))))
                    OpenSV("qry_roster_load_people_team")
                    OpenSE("tbl_roster_build")
                    For v As Integer = 0 To MaxRowSV
                        If Val(MNS(ViewSV("team_id", v))) = team Then Add_To_Build(CInt(Val(MNS(ViewSV("roster_people_id", v)))), team, date_id)
                    Next
                    SaveSE()
            End Select
        Catch ex As Exception
            Error_Record(1167, ex)
        End Try
    End Sub

    Public Sub Check_Update_Roster_Teams_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)
        Try
            Dim team As Integer = Get_Correct_Roster_Team_id(CInt(Val(New_Data(1))))
            Select Case Roster_Function
                Case 28
                    ' new team: its id there, duty id, name; a team already here was renamed there
                    Dim New_id As Integer
                    OpenSE("tbl_roster_team")
                    Dim r As Integer = Row_Of("team_id", team)
                    If r > -1 Then
                        EditSE("team", r, New_Data(3))
                        SaveSE()
                    ElseIf get_unique_id(New_id, 27) = -1 Then
                        AddRowSE()
                        RowDataSE("team_id", New_id)
                        RowDataSE("duty_id", Get_Correct_Roster_Duty_id(CInt(Val(New_Data(2)))))
                        RowDataSE("team", New_Data(3))
                        UpdateRowSE()
                        SaveSE()
                        Update_Roster_Team_two_id(New_id, CInt(Val(New_Data(1))))
                    End If
                Case 29
                    ' team ids in their new order
                    OpenSE("tbl_roster_team")
                    Dim order() As Integer = Ids(New_Data(1))
                    For p As Integer = 0 To order.Length - 1
                        Dim r As Integer = Row_Of("team_id", Get_Correct_Roster_Team_id(order(p)))
                        If r > -1 Then EditSE("position1", r, p + 1)
                    Next
                    SaveSE()
                Case 30, 31
                    OpenSE("tbl_roster_team")
                    Dim r As Integer = Row_Of("team_id", team)
                    If r > -1 Then
                        EditSE(If(Roster_Function = 30, "team_priority_frequency", "team_max"), r, CInt(Val(New_Data(2))))
                        SaveSE()
                    End If
                Case 32
                    OpenSE("tbl_roster_team")
                    Dim r As Integer = Row_Of("team_id", team)
                    If r > -1 Then
                        DeleteRowSE(r)
                        SaveSE()
                    End If
                    Remove_Team_From_Build(team)
                Case 33, 34
                    ' roster person id, team id
                    Dim person As Integer = team
                    team = Get_Correct_Roster_Team_id(CInt(Val(New_Data(2))))
                    OpenSE("tbl_roster_team_setup")
                    Dim r As Integer = Row_Of("roster_people_id", person, "team_id", team)
                    If Roster_Function = 33 AndAlso r = -1 Then
                        AddRowSE()
                        RowDataSE("roster_people_id", person)
                        RowDataSE("team_id", team)
                        UpdateRowSE()
                    ElseIf Roster_Function = 34 AndAlso r > -1 Then
                        DeleteRowSE(r)
                    End If
                    SaveSE()
            End Select
        Catch ex As Exception
            Error_Record(1168, ex)
        End Try
    End Sub

    Public Sub Check_Update_Roster_Setup_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)
        Try
            Select Case Roster_Function
                Case 45, 47, 48, 50
                    ' ids, names and positions of the roster events (45, 47) or master duties (48, 50)
                    Dim events As Boolean = Roster_Function < 48
                    Dim table As String = If(events, "tbl_roster_project", "tbl_roster_master_duty")
                    Dim id_column As String = If(events, "roster_project_id", "master_duty_id")
                    Dim name_column As String = If(events, "roster_project", "master_duty")
                    Dim list_ids() As Integer = Ids(New_Data(1))
                    Dim names() As String = New_Data(2).Split(Chr(179))
                    Dim positions() As Integer = Ids(New_Data(3))
                    OpenSE(table)
                    For i As Integer = 0 To list_ids.Length - 1
                        Dim id As Integer = If(events, Get_Correct_Roster_Project_id(list_ids(i)), Get_Correct_Roster_Master_Duty_id(list_ids(i)))
                        Dim r As Integer = Row_Of(id_column, id)
                        If r > -1 Then
                            EditSE(name_column, r, names(i))
                            EditSE("position1", r, positions(i))
                        Else
                            Dim New_id As Integer
                            If get_unique_id(New_id, If(events, 23, 28)) = -1 Then
                                AddRowSE()
                                RowDataSE(name_column, names(i))
                                RowDataSE("position1", positions(i))
                                RowDataSE(id_column, New_id)
                                UpdateRowSE()
                                If events Then Update_Roster_Project_two_id(New_id, list_ids(i)) Else Update_Roster_Master_Duty_two_id(New_id, list_ids(i))
                            End If
                        End If
                    Next
                    SaveSE()
                Case 46, 49
                    ' ids of removed roster events (46) or master duties (49)
                    Dim events As Boolean = Roster_Function = 46
                    OpenSE(If(events, "tbl_roster_project", "tbl_roster_master_duty"))
                    For Each old_id As Integer In Ids(New_Data(1))
                        Dim r As Integer = Row_Of(If(events, "roster_project_id", "master_duty_id"),
                                                  If(events, Get_Correct_Roster_Project_id(old_id), Get_Correct_Roster_Master_Duty_id(old_id)))
                        If r > -1 Then DeleteRowSE(r)
                    Next
                    SaveSE()
                Case 51, 52
                    ' event id, master duty id, (52: duty id there,) duty, position, the 14 setup cells
                    Dim project As Integer = Get_Correct_Roster_Project_id(CInt(Val(New_Data(1))))
                    Dim master As Integer = Get_Correct_Roster_Master_Duty_id(CInt(Val(New_Data(2))))
                    Dim f As Integer = If(Roster_Function = 52, 4, 3)
                    Dim cells() As String = New_Data(f + 2).Split(Chr(179))
                    OpenSE("tbl_roster_duty")
                    Dim r As Integer = Row_Of("roster_project_id", project, "master_duty_id", master)
                    If r = -1 Then
                        Dim New_id As Integer
                        If get_unique_id(New_id, 24) <> -1 Then Exit Sub
                        AddRowSE()
                        RowDataSE("duty_id", New_id)
                        RowDataSE("master_duty_id", master)
                        RowDataSE("roster_project_id", project)
                        UpdateRowSE()
                        r = Dtset_S_E.Tables("QRY_1").Rows.Count - 1
                        If Roster_Function = 52 Then Update_Roster_Duty_two_id(New_id, CInt(Val(New_Data(3))))
                    End If
                    EditSE("duty", r, New_Data(f))
                    EditSE("position1", r, CInt(Val(New_Data(f + 1))))
                    EditSE("max_people", r, Val(cells(2)) + 1)
                    EditSE("max_team", r, Val(cells(3)) + 1)
                    EditSE("Frequency", r, Val(cells(5)) + 1)
                    EditSE("frequency_start", r, cells(13))
                    EditSE("pattern_pos", r, Val(cells(6)))
                    EditSE("one", r, Val(cells(7)))
                    EditSE("two", r, Val(cells(8)))
                    EditSE("three", r, Val(cells(9)))
                    EditSE("four", r, Val(cells(10)))
                    EditSE("five", r, Val(cells(11)))
                    EditSE("p_day", r, Val(cells(12)) + 1)
                    SaveSE()
            End Select
        Catch ex As Exception
            Error_Record(1169, ex)
        End Try
    End Sub

End Module
