''' <summary>
''' Copies a person's or a whole team's roster entries from one duty to a target duty.
''' Check_Update_Roster_Copy_Duties_Update reads the request from New_Data into the module-level
''' fields, then runs Copy_People for function 43 or Copy_Teams for function 44. Copy_Teams creates
''' a new team row and, for each member of the source team, calls attach_people_to_team.
''' attach_people_to_team repeats Copy_People's steps and then calls update_team to link the entry
''' to the new team. The module fields are the only channel between these routines, so they must be
''' filled, and New_Team_id set, before the copy routines read them.
''' </summary>
Module Roster_Copy_Duties
    ''' <summary>
    ''' Only function 43 sets this person id, after mapping it through Get_Correct_Person_id; the
    ''' team path uses its own local of the same name.
    ''' </summary>
    Dim person_id As Integer
    Dim Duty_Id As Integer
    ''' <summary>
    ''' Duty that receives the copied entries in both functions.
    ''' </summary>
    Dim Target_Duty As Integer
    ''' <summary>
    ''' Holds the result of True_False and is compared with True; when set, absences and per-person
    ''' settings are copied as well as the bare roster entry.
    ''' </summary>
    Dim info_checked As Integer
    ''' <summary>
    ''' Passed with the newly issued id to Update_Roster_People_two_id or Update_Roster_Team_two_id,
    ''' pairing the new record with the old one.
    ''' </summary>
    Dim id_found_old As Integer
    Dim Team_id As Integer
    Dim Teams_Description As String
    ''' <summary>
    ''' Written by Copy_Teams before its member loop and read by update_team for every member.
    ''' </summary>
    Dim New_Team_id As Integer
    ''' <summary>
    ''' Source duty whose per-person settings are copied during a team copy.
    ''' </summary>
    Dim selected_Duty As Integer
    ''' <summary>
    ''' Hands the current member's person id from the Copy_Teams loop to attach_people_to_team.
    ''' </summary>
    Dim new_team_person As Integer
    ''' <summary>
    ''' Source team id, mapped through Get_Correct_Roster_Team_id before the member query.
    ''' </summary>
    Dim Team_id_in As Integer


    ''' <summary>
    ''' Takes its inputs from New_Data by position rather than from its parameters; User_Name and
    ''' File_Name are not read here.
    ''' </summary>
    Public Sub Check_Update_Roster_Copy_Duties_Update(User_Name As String, File_Name As String, Roster_Function As Integer)

        Try


            ' For 43 the slots are person, source duty, target duty, flag and old id; for 44 they
            ' are old id, target duty, team name, source team, flag and source duty. Any other
            ' function value matches neither Select, so nothing happens.
            Select Case Roster_Function
                'copy person
                Case 43
                    person_id = Get_Correct_Person_id(Val(New_Data(1)))
                    Duty_Id = Val(New_Data(2))
                    Target_Duty = Val(New_Data(3))
                    info_checked = True_False(New_Data(4))
                    id_found_old = Val(New_Data(5))

                Case 44
                    id_found_old = Val(New_Data(1))
                    Target_Duty = Val(New_Data(2))
                    Teams_Description = New_Data(3)
                    Team_id_in = Val(New_Data(4))
                    info_checked = True_False(New_Data(5))
                    selected_Duty = Val(New_Data(6))


            End Select

            ' Parsing finishes before either copy starts, so the copy routines see a complete set
            ' of fields.
            Select Case Roster_Function


                Case 43
                    Copy_People()

                Case 44
                    Copy_Teams()


            End Select




        Catch ex As Exception
            ' Exceptions from parsing and from either copy routine end here as error 283, except
            ' those that attach_people_to_team catches itself.
            Error_Record(283, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Ensures the person has an entry on Target_Duty, creating one if needed. When info_checked is
    ''' set, it then replaces that entry's absences and settings with those from Duty_Id.
    ''' </summary>
    Public Sub Copy_People()


        Dim id_found As Integer
        Dim id_found_new As Integer
        Dim line_found As Integer
        Dim Roster_people_id As Integer
        Dim roster_people_id_old As Integer
        Dim absent_1st As Integer
        Dim absent_2nd As Integer
        Dim absent_3rd As Integer
        Dim absent_4th As Integer
        Dim absent_5th As Integer
        Dim absent_day As Integer
        Dim people_priority_frequency As Integer
        Dim Display As String
        Dim people_max As Integer
        Dim every_week As Integer
        Dim every_day As Integer
        Dim every_monday As Integer
        Dim every_tuesday As Integer
        Dim every_wednesday As Integer
        Dim every_thursday As Integer
        Dim every_Friday As Integer
        Dim every_Saturday As Integer
        Dim every_Sunday As Integer
        Dim every_start As String
        Dim add_family As Integer

        absent_1st = 0
        absent_2nd = 0
        absent_3rd = 0
        absent_4th = 0
        absent_5th = 0
        absent_day = 0
        people_priority_frequency = 0
        Display = ""
        people_max = 0
        every_week = 0
        every_day = 0
        every_monday = 0
        every_tuesday = 0
        every_wednesday = 0
        every_thursday = 0
        every_Friday = 0
        every_Saturday = 0
        every_Sunday = 0
        every_start = ""
        add_family = 0

        If info_checked = True Then

            ' Only row 0 is read, so if the person appears twice on the source duty, the first row
            ' returned is used.
            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_Id & " AND [person_id]= " & person_id & ";")
            If MaxRowSV > NegativeOne Then
                roster_people_id_old = ViewSV("roster_people_id", 0)
                absent_1st = ViewSV("absent_1st", 0)
                absent_2nd = ViewSV("absent_2nd", 0)
                absent_3rd = ViewSV("absent_3rd", 0)
                absent_4th = ViewSV("absent_4th", 0)
                absent_5th = ViewSV("absent_5th", 0)
                absent_day = ViewSV("absent_day", 0)
                people_priority_frequency = ViewSV("people_priority_frequency", 0)
                Display = ViewSV("Display", 0)
                people_max = ViewSV("people_max", 0)
                every_week = ViewSV("every_week", 0)
                every_day = ViewSV("every_day", 0)
                every_monday = ViewSV("every_monday", 0)
                every_tuesday = ViewSV("every_tuesday", 0)
                every_wednesday = ViewSV("every_wednesday", 0)
                every_thursday = ViewSV("every_thursday", 0)
                every_Friday = ViewSV("every_Friday", 0)
                every_Saturday = ViewSV("every_Saturday", 0)
                every_Sunday = ViewSV("every_Sunday", 0)
                every_start = ViewSV("every_start", 0)
                add_family = ViewSV("add_family", 0)
            Else
                absent_1st = 0
                absent_2nd = 0
                absent_3rd = 0
                absent_4th = 0
                absent_5th = 0
                absent_day = 0
                people_priority_frequency = 0
                Display = ""
                people_max = 0
                every_week = 0
                every_day = 0
                every_monday = 0
                every_tuesday = 0
                every_wednesday = 0
                every_thursday = 0
                every_Friday = 0
                every_Saturday = 0
                every_Sunday = 0
                every_start = ""
                add_family = 0
            End If
        End If

        ' Looks for an existing entry for the same person on the target duty, so a repeated copy
        ' reuses it instead of adding a second one.
        OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Target_Duty & " AND [person_id]= " & person_id & ";")

        ' line_found marks that a row was added and still needs SaveSE.
        line_found = 0
        id_found_new = -1
        ' MaxRowSE is the last row index, so NegativeOne means the query returned no rows.
        If MaxRowSE = NegativeOne Then
            ' get_unique_id fills id_found_new by reference; the code treats a NegativeOne return
            ' as having obtained an id.
            id_found = get_unique_id(id_found_new, 26)
            If id_found = NegativeOne Then
                line_found = NegativeOne
                AddRowSE()
                RowDataSE("roster_people_id", id_found_new)
                RowDataSE("person_id", person_id)
                RowDataSE("position1", 999)
                RowDataSE("duty_id", Target_Duty)
                Roster_people_id = id_found_new
                UpdateRowSE()
                ' Records the link between the new entry id and id_found_old.
                Update_Roster_People_two_id(id_found_new, id_found_old)
            Else
                ' Without a new id nothing is written and the absence and settings copy is skipped
                ' too.
                Exit Sub
            End If
        Else
            ' An existing target entry is kept, and its absences and settings are overwritten
            ' below.
            Roster_people_id = ViewSE("roster_people_id", 0)
        End If

        If line_found = NegativeOne Then
            SaveSE()
        End If


        'Check for additional info to be stored


        If info_checked = True Then
            ' SV is reopened here, so MaxRowSV in the loop below counts source absences, not the
            ' person row read earlier.
            OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & roster_people_id_old & ";")
            OpenSE("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & Roster_people_id & ";")
            ' Target absences are deleted first, so the result mirrors the source instead of
            ' merging with it.
            DeleteAllRowsSE()
            line_found = 0

            ' surname is only a row index into the source absences; with no source rows, MaxRowSV
            ' is NegativeOne and the loop body never runs.
            For surname = 0 To MaxRowSV
                line_found = NegativeOne
                AddRowSE()
                RowDataSE("roster_people_id", Roster_people_id)
                RowDataSE("absent_from", ViewSV("absent_from", surname))
                RowDataSE("absent_to", ViewSV("absent_to", surname))

                UpdateRowSE()
            Next
            If line_found = NegativeOne Then
                SaveSE()
            End If
            ' The target entry is reopened by its own id so the settings read from the source can
            ' be written onto row 0.
            OpenSE("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] = " & Roster_people_id & ";")
            If MaxRowSE > NegativeOne Then
                EditSE("absent_1st", 0, absent_1st)
                EditSE("absent_2nd", 0, absent_2nd)
                EditSE("absent_3rd", 0, absent_3rd)
                EditSE("absent_4th", 0, absent_4th)
                EditSE("absent_5th", 0, absent_5th)
                EditSE("absent_day", 0, absent_day)
                EditSE("people_priority_frequency", 0, people_priority_frequency)
                If Len(Display) > 0 Then
                    EditSE("Display", 0, Display)
                Else
                    EditSE("Display", 0, "")
                End If

                EditSE("people_max", 0, people_max)
                EditSE("every_week", 0, every_week)
                EditSE("every_day", 0, every_day)
                EditSE("every_monday", 0, every_monday)
                EditSE("every_tuesday", 0, every_tuesday)
                EditSE("every_wednesday", 0, every_wednesday)
                EditSE("every_thursday", 0, every_thursday)
                EditSE("every_Friday", 0, every_Friday)
                EditSE("every_Saturday", 0, every_Saturday)
                EditSE("every_Sunday", 0, every_Sunday)
                If Len(every_start) > 0 Then
                    EditSE("every_start", 0, every_start)
                Else
                    EditSE("every_start", 0, "")
                End If
                EditSE("add_family", 0, add_family)
                SaveSE()

            End If

        End If


    End Sub
    ''' <summary>
    ''' Adds a new team on Target_Duty named Teams_Description, then copies every member of the
    ''' source team into it through attach_people_to_team.
    ''' </summary>
    Public Sub Copy_Teams()
        ' Opens the team table itself, not a filtered query, so the new row can be appended.
        OpenSE("tbl_roster_team")

        Dim id_found As Integer
        Dim id_found_new As Integer
        id_found = get_unique_id(id_found_new, 27)
        ' If no id is issued, neither the team nor any member is copied.
        If id_found = NegativeOne Then

            AddRowSE()
            RowDataSE("team_id", id_found_new)
            RowDataSE("duty_id", Target_Duty)
            RowDataSE("team", Teams_Description)
            UpdateRowSE()

            SaveSE()
            Update_Roster_Team_two_id(id_found_new, id_found_old)
            ' update_team reads New_Team_id, so it must be set before the member loop starts.
            New_Team_id = id_found_new

            Team_id = id_found_new
            ' Members are taken from the source team Team_id_in, not from the team just created.
            OpenSV("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & Get_Correct_Roster_Team_id(Team_id_in) & ";")
            ' Members are read from SV while attach_people_to_team works through SE, SE2 and SE4,
            ' so SV keeps its rows for the whole loop.
            For person_loading = 0 To MaxRowSV

                new_team_person = ViewSV("person_id", person_loading)

                ' Each call catches its own exceptions, so a failure on one member does not stop
                ' the loop.
                attach_people_to_team()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as Copy_People for new_team_person, taking settings from
    ''' selected_Duty and absences through SE4. It then links the target entry to the new team.
    ''' </summary>
    Public Sub attach_people_to_team()

        Try


            ' This local shadows the module-level person_id, so a team copy leaves that field
            ' unchanged.
            Dim person_id As Integer
            Dim absent_1st As Integer
            Dim absent_2nd As Integer
            Dim absent_3rd As Integer
            Dim absent_4th As Integer
            Dim absent_5th As Integer
            Dim absent_day As Integer
            Dim people_priority_frequency As Integer
            Dim Display As String
            Dim people_max As Integer
            Dim every_week As Integer
            Dim every_day As Integer
            Dim every_monday As Integer
            Dim every_tuesday As Integer
            Dim every_wednesday As Integer
            Dim every_thursday As Integer
            Dim every_Friday As Integer
            Dim every_Saturday As Integer
            Dim every_Sunday As Integer
            Dim every_start As String
            Dim add_family As Integer
            Dim roster_people_id As Integer


            Dim id_found_new As Integer
            Dim id_found As Integer
            Dim roster_people_id_old As Integer
            Dim Roster_people_id_Check As Integer
            Dim line_found As Integer

            ' Only the strings are set here; the numeric locals start at zero by default in Visual
            ' Basic.
            every_start = ""
            Display = ""
            person_id = new_team_person

            If info_checked = True Then

                ' Settings come from selected_Duty, not from the duty the team was copied to.
                OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & selected_Duty & " AND [person_id]= " & person_id & ";")
                If MaxRowSE2 > NegativeOne Then
                    roster_people_id_old = ViewSE2("roster_people_id", 0)
                    absent_1st = ViewSE2("absent_1st", 0)
                    absent_2nd = ViewSE2("absent_2nd", 0)
                    absent_3rd = ViewSE2("absent_3rd", 0)
                    absent_4th = ViewSE2("absent_4th", 0)
                    absent_5th = ViewSE2("absent_5th", 0)
                    absent_day = ViewSE2("absent_day", 0)
                    people_priority_frequency = ViewSE2("people_priority_frequency", 0)
                    Display = ViewSE2("Display", 0)
                    people_max = ViewSE2("people_max", 0)
                    every_week = ViewSE2("every_week", 0)
                    every_day = ViewSE2("every_day", 0)
                    every_monday = ViewSE2("every_monday", 0)
                    every_tuesday = ViewSE2("every_tuesday", 0)
                    every_wednesday = ViewSE2("every_wednesday", 0)
                    every_thursday = ViewSE2("every_thursday", 0)
                    every_Friday = ViewSE2("every_Friday", 0)
                    every_Saturday = ViewSE2("every_Saturday", 0)
                    every_Sunday = ViewSE2("every_Sunday", 0)
                    every_start = ViewSE2("every_start", 0)
                    add_family = ViewSE2("add_family", 0)
                Else
                    absent_1st = 0
                    absent_2nd = 0
                    absent_3rd = 0
                    absent_4th = 0
                    absent_5th = 0
                    absent_day = 0
                    people_priority_frequency = 0
                    Display = ""
                    people_max = 0
                    every_week = 0
                    every_day = 0
                    every_monday = 0
                    every_tuesday = 0
                    every_wednesday = 0
                    every_thursday = 0
                    every_Friday = 0
                    every_Saturday = 0
                    every_Sunday = 0
                    every_start = ""
                    add_family = 0
                End If
            End If
            'Check for two people id in the same roster

            OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Target_Duty & " AND [person_id]= " & person_id & ";")
            ' Plays the same role as line_found in Copy_People: NegativeOne means an added row
            ' still needs saving.
            Roster_people_id_Check = 0
            If MaxRowSE = NegativeOne Then
                id_found = get_unique_id(id_found_new, 26)
                If id_found = NegativeOne Then
                    Roster_people_id_Check = -1
                    AddRowSE()
                    RowDataSE("roster_people_id", id_found_new)
                    RowDataSE("person_id", person_id)
                    RowDataSE("position1", 999)
                    RowDataSE("duty_id", Target_Duty)
                    roster_people_id = id_found_new
                    UpdateRowSE()
                Else
                    ' Leaving here also skips update_team, so this member is not linked to the new
                    ' team.
                    Exit Sub
                End If
            Else
                ' A person already on the target duty keeps that entry and is linked to the new
                ' team through it.
                roster_people_id = ViewSE("roster_people_id", 0)
            End If

            If Roster_people_id_Check = NegativeOne Then
                SaveSE()
            End If

            'Check for additional info to be stored


            If info_checked = True Then
                ' Source absences are read through SE4, keeping SE2 and SV free for the callers'
                ' data.
                OpenSE4("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & roster_people_id_old & ";")
                OpenSE("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & roster_people_id & ";")
                DeleteAllRowsSE()
                line_found = 0

                ' With no source absences, MaxRowSE4 is NegativeOne and no rows are added.
                For surname = 0 To MaxRowSE4
                    line_found = NegativeOne
                    AddRowSE()
                    RowDataSE("roster_people_id", roster_people_id)
                    RowDataSE("absent_from", ViewSE4("absent_from", surname))
                    RowDataSE("absent_to", ViewSE4("absent_to", surname))

                    UpdateRowSE()
                Next
                If line_found = NegativeOne Then
                    SaveSE()
                End If
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] = " & roster_people_id & ";")
                If MaxRowSE > NegativeOne Then
                    EditSE("absent_1st", 0, absent_1st)
                    EditSE("absent_2nd", 0, absent_2nd)
                    EditSE("absent_3rd", 0, absent_3rd)
                    EditSE("absent_4th", 0, absent_4th)
                    EditSE("absent_5th", 0, absent_5th)
                    EditSE("absent_day", 0, absent_day)
                    EditSE("people_priority_frequency", 0, people_priority_frequency)
                    If Len(Display) > 0 Then
                        EditSE("Display", 0, Display)
                    Else
                        EditSE("Display", 0, "")
                    End If
                    EditSE("people_max", 0, people_max)
                    EditSE("every_week", 0, every_week)
                    EditSE("every_day", 0, every_day)
                    EditSE("every_monday", 0, every_monday)
                    EditSE("every_tuesday", 0, every_tuesday)
                    EditSE("every_wednesday", 0, every_wednesday)
                    EditSE("every_thursday", 0, every_thursday)
                    EditSE("every_Friday", 0, every_Friday)
                    EditSE("every_Saturday", 0, every_Saturday)
                    EditSE("every_Sunday", 0, every_Sunday)
                    If Len(every_start) > 0 Then
                        EditSE("every_start", 0, every_start)
                    Else
                        EditSE("every_start", 0, "")
                    End If
                    EditSE("add_family", 0, add_family)
                    SaveSE()

                End If

            End If

            ' Passes the roster entry id, not the person id, because the team link table keys on
            ' roster_people_id.
            update_team(roster_people_id)
        Catch ex As Exception
            ' Records error 284 for this member only; control returns to the Copy_Teams loop.
            Error_Record(284, ex)
        End Try
    End Sub
    ''' <summary>
    ''' new_person_id is a roster entry id. The link row is added only when none exists for this
    ''' team and entry, so repeated calls add no duplicates.
    ''' </summary>
    Public Sub update_team(new_person_id As Integer)
        OpenSE2("SELECT * FROM [tbl_roster_team_setup] WHERE [team_id] = " & New_Team_id & " AND [roster_people_id]= " & new_person_id & ";")
        If MaxRowSE2 = NegativeOne Then
            AddRowSE2()
            RowDataSE2("roster_people_id", new_person_id)
            RowDataSE2("team_id", New_Team_id)
            UpdateRowSE2()
            SaveSE2()
        End If
    End Sub
End Module
