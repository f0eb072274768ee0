''' <summary>
''' Routes roster template requests, numbered 53 to 64, to saves and deletes on two sets of tables:
''' the group tables keyed by id_found and the PreFlight tables keyed by Short_id_found.
''' Check_Update_Roster_PreFlight_Update first copies request fields out of New_Data into
''' module-level state, then calls the one worker for that function number. Opening by title (53 or
''' 60) finds or creates the template's header row, sets the module id and clears that template's
''' child rows. The save calls that follow add new child rows under that id, so the open call must
''' come first. Deleting by title (59 or 64) removes the first matching header row and leaves its
''' child rows as they are.
''' </summary>
Module Roster_PreFlight

    Sub Check_Update_Roster_PreFlight_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)

        Try

            ' Each request starts with empty lists (UBound -1), so the lists hold only what this
            ' request's split puts in them.
            ReDim Project_ID(-1)
            ReDim Duty_ID(-1)
            ReDim Duty_Check(-1)


            ' This first pass only moves request fields into module state. Functions 56, 58 and 63
            ' need nothing here because their workers read New_Data directly at fixed indexes.
            Select Case Roster_Function

                Case 53
                    ' New_Data(1) is the template title for the open and delete functions, and a
                    ' roster id for the save functions.
                    Saving_Title = New_Data(1)

                Case 54
                    Dim Roster_id As Integer = Val(New_Data(1))
                    ' Ids arrive as one "#"-joined field. "3#7#9" gives three entries, while an
                    ' empty field gives one entry "", which Val turns into 0, so one row is still
                    ' written.
                    Project_ID = New_Data(2).Split("#")


                Case 55
                    Dim Roster_id As Integer = Val(New_Data(1))
                    Duty_ID = New_Data(2).Split("#")
                    ' Duty_Check lines up with Duty_ID by position, so the second flag belongs to
                    ' the second duty.
                    Duty_Check = New_Data(3).Split("#")


                Case 56
                    Dim Roster_id As Integer = Val(New_Data(1))


                Case 57
                    ' Cases 54 to 58 all write under whatever id the last 53 call left, and the
                    ' roster id sent in the request is not used for the save.
                    Dim Roster_id As Integer = Val(New_Data(1))
                    ' The team id from the request is mapped through Get_Correct_Roster_Team_id
                    ' here, during parsing, rather than in Save_Roster_Team.
                    Team_id = Get_Correct_Roster_Team_id(Val(New_Data(2)))
                    Team_Check = Val(New_Data(3))


                Case 58
                    Dim Roster_id As Integer = Val(New_Data(1))

                Case 59

                    Delete_Title = New_Data(1)

                Case 60

                    Saving_Title = New_Data(1)


                Case 61
                    Dim Roster_id As Integer = Val(New_Data(1))
                    Project_ID = New_Data(2).Split("#")


                Case 62
                    Dim Roster_id As Integer = Val(New_Data(1))
                    Duty_ID = New_Data(2).Split("#")
                    Duty_Check = New_Data(3).Split("#")


                Case 63
                    Dim Roster_id As Integer = Val(New_Data(1))


                Case 64

                    Delete_Title = New_Data(1)

            End Select

            ' Both passes sit in one Try, so a parsing error such as a missing New_Data index
            ' skips the worker and is logged as 306.
            Select Case Roster_Function



                Case 53
                    Open_PreFlight_Roster()

                Case 54
                    Save_Project_ID()

                Case 55
                    Save_Duty_ID()

                Case 56
                    Save_Flat_Data()

                Case 57
                    Save_Roster_Team()

                Case 58
                    Save_Roster_Group_Setup()

                Case 59
                    Delete_Roster_Template()

                Case 60
                    Open_PreFlight_Roster_Shortform()

                Case 61
                    Save_Project_ID_ShortForm()


                Case 62
                    Save_Duty_ID_ShortForm()

                Case 63
                    Save_Flat_Data_Shortform()

                Case 64
                    Delete_Roster_Template_Shortform()

            End Select

        Catch ex As Exception
            ' Each handler in this module logs its own code, 306 to 324, so the logged number
            ' points to the failing step.
            Error_Record(306, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Finds the first PreFlight header row whose Roster_Group equals Delete_Title, ignoring case,
    ''' then deletes it and stops. Later duplicates stay, and the Event, Duty and Flat rows under
    ''' its id are not touched.
    ''' </summary>
    Sub Delete_Roster_Template_Shortform()

        Try

            OpenSE("Tbl_Roster_PreFlight")

            For Viewing = 0 To MaxRowSE

                UCase(ViewSE("Roster_Group", Viewing))

                If UCase(Delete_Title) = UCase(ViewSE("Roster_Group", Viewing)) Then
                    DeleteRowSE(Viewing)
                    Try
                        ' A failed save is logged as 307, apart from scan errors (308), so the two
                        ' can be told apart in the log.
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(307, ex)
                    End Try
                    Exit For
                End If

            Next Viewing

        Catch ex As Exception
            Error_Record(308, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one Flat row under Short_id_found from New_Data slots 2 to 5. It depends on an earlier
    ''' function 60 call, since nothing here looks the id up.
    ''' </summary>
    Sub Save_Flat_Data_Shortform()

        Try

            OpenSE("Tbl_Roster_PreFlight_Flat")

            AddRowSE()

            RowDataSE("Roster_Id", Short_id_found)
            RowDataSE("Start_Date", New_Data(2))
            RowDataSE("Finish_Date", New_Data(3))
            ' Val makes the hidden flags numeric, so "1" stores 1 and an empty or non-numeric
            ' value stores 0.
            RowDataSE("Hidden_Email", Val(New_Data(4)))
            RowDataSE("Hidden_Phone", Val(New_Data(5)))

            UpdateRowSE()

            SaveSE()

        Catch ex As Exception
            Error_Record(309, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one Duty row per entry in Duty_ID, mapping each sent id through
    ''' Get_Correct_Roster_Duty_id before storing it.
    ''' </summary>
    Sub Save_Duty_ID_ShortForm()

        Try
            OpenSE("Tbl_Roster_PreFlight_Duty")

            Dim real_id As Integer

            ' If Duty_Check has fewer entries than Duty_ID, the first missing index throws. The
            ' outer handler then logs 311, and the duties already saved remain.
            For counter = 0 To UBound(Duty_ID)

                real_id = Get_Correct_Roster_Duty_id(Val(Duty_ID(counter)))

                AddRowSE()

                RowDataSE("Roster_Id", Short_id_found)
                RowDataSE("Duty_id", real_id)

                ' Only the text "True", after trimming, marks a duty active; "1" or an empty flag
                ' stores False.
                If Trim(Duty_Check(counter)) = "True" Then
                    RowDataSE("Active", True)
                Else
                    RowDataSE("Active", False)
                End If

                UpdateRowSE()

                ' Each row is saved on its own with its own handler, so a failed save logs 310 and
                ' the loop moves on to the next duty.
                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(310, ex)
                End Try

            Next counter

        Catch ex As Exception
            Error_Record(311, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same per-row pattern as the duty save, writing one Event row per project id. A
    ''' failed save logs 312 and the loop continues.
    ''' </summary>
    Sub Save_Project_ID_ShortForm()

        Try

            OpenSE("Tbl_Roster_PreFlight_Event")

            Dim real_id As Integer

            For counter = 0 To UBound(Project_ID)

                real_id = Get_Correct_Roster_Project_id(Val(Project_ID(counter)))

                AddRowSE()

                RowDataSE("Roster_Id", Short_id_found)
                RowDataSE("Project_Id", real_id)

                UpdateRowSE()

                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(312, ex)
                End Try

            Next counter

        Catch ex As Exception
            Error_Record(313, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Titles are copied from New_Data(1) by functions 53/60 and 59/64. They are held at module
    ''' level because the workers take no parameters.
    ''' </summary>
    Dim Saving_Title As String
    Dim Delete_Title As String
    ''' <summary>
    ''' Roster_id of the PreFlight template chosen by the last function 60 call; functions 61 to 63
    ''' write their rows under it.
    ''' </summary>
    Dim Short_id_found As Integer

    ''' <summary>
    ''' Looks up Saving_Title in Tbl_Roster_PreFlight, ignoring case. The first match sets
    ''' Short_id_found and jumps to clearing; otherwise a new id is issued and a header row is
    ''' added.
    ''' </summary>
    Sub Open_PreFlight_Roster_Shortform()

        Try

            OpenSE("Tbl_Roster_PreFlight")
NextRecord:

            For Viewing = 0 To MaxRowSE
                UCase(ViewSE("Roster_Group", Viewing))

                If UCase(Saving_Title) = UCase(ViewSE("Roster_Group", Viewing)) Then

                    Short_id_found = ViewSE("Roster_id", Viewing)

                    GoTo Existing_Template
                End If

            Next Viewing

            OpenSE("Tbl_Roster_PreFlight")
            ' A 0 return ends the sub with no header row added, and later 61 to 63 calls still
            ' write under Short_id_found as it then stands.
            If get_unique_id(Short_id_found, 66) = 0 Then Exit Sub
            AddRowSE()

            RowDataSE("Roster_id", Short_id_found)
            RowDataSE("Roster_Group", Saving_Title)
            UpdateRowSE()

            ' Unlike the full form, the new header row is not saved here; the SaveSE under
            ' Check_Roster_ID_completed commits it.
            GoTo Check_Roster_ID_completed

Existing_Template:

            ' Clearing the template's Event, Duty and Flat rows makes the next 61 to 63 calls
            ' replace its contents, since those workers only add rows.
            OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Event] WHERE [Roster_id] =" & Short_id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Duty] WHERE [Roster_id] =" & Short_id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Flat] WHERE [Roster_id] =" & Short_id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

Check_Roster_ID_completed:

            SaveSE()

        Catch ex As Exception
            Error_Record(314, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Full-form counterpart of the short-form delete: it removes the first Tbl_Roster_group row
    ''' matching Delete_Title, ignoring case, and logs a failed save as 315.
    ''' </summary>
    Sub Delete_Roster_Template()

        Try

            OpenSE("Tbl_Roster_group")

            For Viewing = 0 To MaxRowSE

                UCase(ViewSE("Roster_Group", Viewing))

                If UCase(Delete_Title) = UCase(ViewSE("Roster_Group", Viewing)) Then
                    DeleteRowSE(Viewing)
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(315, ex)
                    End Try
                    Exit For
                End If

            Next Viewing

        Catch ex As Exception
            Error_Record(316, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one Setup row under id_found from New_Data slots 2 to 41. A shorter New_Data throws
    ''' before UpdateRowSE, and the error is logged as 317.
    ''' </summary>
    Sub Save_Roster_Group_Setup()

        Try
            OpenSE("Tbl_Roster_Group_Setup")

            AddRowSE()

            RowDataSE("Roster_Id", id_found)
            RowDataSE("Column_Font", New_Data(2))
            RowDataSE("Column_Colour", New_Data(3))
            RowDataSE("Column_bold", Val(New_Data(4)))
            RowDataSE("Column_Italic", Val(New_Data(5)))
            RowDataSE("Column_Underline", Val(New_Data(6)))
            ' Three flags select Column_Position 0, 1 or 2. Each passing flag sets the column in
            ' turn, so the last passing flag's call is made last; with none passing, this code
            ' leaves the column unset.
            If Val(New_Data(7)) = True Then RowDataSE("Column_Position", 0)
            If Val(New_Data(8)) = True Then RowDataSE("Column_Position", 1)
            If Val(New_Data(9)) = True Then RowDataSE("Column_Position", 2)

            RowDataSE("Grid_Font", New_Data(10))
            RowDataSE("Grid_Colour", New_Data(11))
            RowDataSE("Grid_Bold", Val(New_Data(12)))
            RowDataSE("Grid_Italic", Val(New_Data(13)))
            RowDataSE("Grid_Underline", Val(New_Data(14)))
            ' Grid_Position uses the same three-flag scheme as Column_Position.
            If Val(New_Data(15)) = True Then RowDataSE("Grid_Position", 0)
            If Val(New_Data(16)) = True Then RowDataSE("Grid_Position", 1)
            If Val(New_Data(17)) = True Then RowDataSE("Grid_Position", 2)

            RowDataSE("Date_Format", Val(New_Data(18)))
            RowDataSE("Name_Format", Val(New_Data(19)))
            RowDataSE("Cell_Sizing", Val(New_Data(20)))

            RowDataSE("Vertical_Centering", Val(New_Data(21)))
            RowDataSE("Substitute", Val(New_Data(22)))
            RowDataSE("Darken", Val(New_Data(23)))

            RowDataSE("lines_per_cell", Val(New_Data(24)))

            RowDataSE("Enable_Highlighting", Val(New_Data(25)))
            RowDataSE("Highlight_colour", New_Data(26))

            RowDataSE("Page_Layout", Val(New_Data(27)))
            RowDataSE("Left_Margin", Val(New_Data(28)))
            RowDataSE("Enable_Alternate", Val(New_Data(29)))
            RowDataSE("Alternate_Back_colour", New_Data(30))

            RowDataSE("Enable_Grid", Val(New_Data(31)))
            RowDataSE("Grid_Back_colour", New_Data(32))
            RowDataSE("Enable_Duty", Val(New_Data(33)))
            RowDataSE("Duty_Back_Colour", New_Data(34))
            RowDataSE("Enable_Event", Val(New_Data(35)))
            RowDataSE("Event_Back_colour", New_Data(36))
            RowDataSE("Include_Message", Val(New_Data(37)))
            ' The message arrives with "!%#" in place of line breaks, and these are restored to
            ' CRLF before storing, so "Hi!%#All" is saved as two lines.
            Dim Updated_Data As String = New_Data(38).Replace("!%#", vbCrLf)
            RowDataSE("message", Updated_Data)

            ' message_position uses the same three-flag scheme as the column and grid positions.
            If Val(New_Data(39)) = True Then RowDataSE("message_position", 0)
            If Val(New_Data(40)) = True Then RowDataSE("message_position", 1)
            If Val(New_Data(41)) = True Then RowDataSE("message_position", 2)

            UpdateRowSE()
            SaveSE()

        Catch ex As Exception
            Error_Record(317, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set while parsing function 57 and read by Save_Roster_Team in the same request.
    ''' </summary>
    Dim Team_id As Integer
    Dim Team_Check As Integer

    Sub Save_Roster_Team()

        Try
            OpenSE("Tbl_Roster_Group_Team")

            AddRowSE()

            RowDataSE("Roster_Id", id_found)
            RowDataSE("team_id", Team_id)
            ' Team_Check is stored as the number Val produced, not as the True/False value the
            ' duty flags use.
            RowDataSE("Active", Team_Check)

            UpdateRowSE()
            SaveSE()

        Catch ex As Exception
            Error_Record(318, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one Flat row under id_found from New_Data slots 2 to 24. Most fields go through Val,
    ''' while Contact_Order and Contact_Order_Active are stored as the raw text.
    ''' </summary>
    Sub Save_Flat_Data()

        Try
            OpenSE("Tbl_Roster_Group_Flat")

            AddRowSE()

            RowDataSE("Roster_Id", id_found)
            RowDataSE("Start_Date", New_Data(2))
            RowDataSE("Finish_Date", New_Data(3))
            RowDataSE("Format", Val(New_Data(4)))
            RowDataSE("Event_display", Val(New_Data(5)))
            RowDataSE("Duty_display", Val(New_Data(6)))
            RowDataSE("People_Include", Val(New_Data(7)))
            RowDataSE("Hidden_Emails", Val(New_Data(8)))
            RowDataSE("Include_church_Email_Roster", Val(New_Data(9)))
            RowDataSE("Team_Replace", Val(New_Data(10)))
            RowDataSE("Team_Display", Val(New_Data(11)))
            RowDataSE("Team_Event_Name", Val(New_Data(12)))
            RowDataSE("Grid_layout", Val(New_Data(13)))
            ' Team_Text_Position uses the same three-flag scheme, one flag each for 0, 1 and 2.
            If Val(New_Data(14)) = True Then RowDataSE("Team_Text_Position", 0)
            If Val(New_Data(15)) = True Then RowDataSE("Team_Text_Position", 1)
            If Val(New_Data(16)) = True Then RowDataSE("Team_Text_Position", 2)
            RowDataSE("Contact_Active", Val(New_Data(17)))
            RowDataSE("Contact_Order", New_Data(18))
            RowDataSE("Contact_Order_Active", New_Data(19))
            RowDataSE("Contact_Hidden", Val(New_Data(20)))
            RowDataSE("Contact_Position", Val(New_Data(21)))
            RowDataSE("Contact_NoPhone", Val(New_Data(22)))
            RowDataSE("Disable_Event", Val(New_Data(23)))
            RowDataSE("Duty_Split_lines", Val(New_Data(24)))

            UpdateRowSE()
            SaveSE()

        Catch ex As Exception
            Error_Record(319, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Parallel lists split from New_Data(2) and New_Data(3) by functions 55 and 62, read together
    ''' by position.
    ''' </summary>
    Dim Duty_ID(-1) As String
    Dim Duty_Check(-1) As String

    ''' <summary>
    ''' Writes one group Duty row per entry. Unlike the short form, the duty value is stored as
    ''' sent, with no Get_Correct_Roster_Duty_id mapping.
    ''' </summary>
    Sub Save_Duty_ID()

        Try
            OpenSE("Tbl_Roster_Group_Duty")

            For counter = 0 To UBound(Duty_ID)

                AddRowSE()

                RowDataSE("Roster_Id", id_found)
                RowDataSE("Duty", Duty_ID(counter))

                If Trim(Duty_Check(counter)) = "True" Then
                    RowDataSE("Active", True)
                Else
                    RowDataSE("Active", False)
                End If

                UpdateRowSE()

                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(320, ex)
                End Try

            Next counter
        Catch ex As Exception
            Error_Record(321, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Project ids split from New_Data(2) by functions 54 and 61.
    ''' </summary>
    Dim Project_ID(-1) As String

    ''' <summary>
    ''' Writes one group Project row per id after mapping it through Get_Correct_Roster_Project_id.
    ''' Each save has its own handler, so a failure logs 322 and the next id is still tried.
    ''' </summary>
    Sub Save_Project_ID()

        Try

            OpenSE("Tbl_Roster_Group_Project")

            Dim real_id As Integer

            For counter = 0 To UBound(Project_ID)

                real_id = Get_Correct_Roster_Project_id(Val(Project_ID(counter)))

                AddRowSE()

                RowDataSE("Roster_Id", id_found)
                RowDataSE("Project_Id", real_id)

                UpdateRowSE()

                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(322, ex)
                End Try

            Next counter

        Catch ex As Exception
            Error_Record(323, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Set by Open_PreFlight_Roster, either from the matching row or through get_unique_id, and
    ''' read by each of the five group-table saves.
    ''' </summary>
    Dim id_found As Integer

    ''' <summary>
    ''' Finds the group header whose Roster_Group matches Saving_Title, ignoring case. A match
    ''' clears the template's five child tables; no match issues an id through get_unique_id and
    ''' saves a new header at once.
    ''' </summary>
    Sub Open_PreFlight_Roster()

        Try

            OpenSE("Tbl_Roster_group")
NextRecord:

            For Viewing = 0 To MaxRowSE
                UCase(ViewSE("Roster_Group", Viewing))

                If UCase(Saving_Title) = UCase(ViewSE("Roster_Group", Viewing)) Then

                    id_found = ViewSE("Roster_id", Viewing)

                    GoTo Existing_Template
                End If

            Next Viewing

            OpenSE("Tbl_Roster_group")

            ' A 0 return ends the sub with no header row added, so later saves use id_found as it
            ' then stands.
            If get_unique_id(id_found, 65) = 0 Then Exit Sub

            AddRowSE()

            RowDataSE("Roster_id", id_found)
            RowDataSE("Roster_Group", Saving_Title)
            UpdateRowSE()

            SaveSE()

            GoTo Check_Roster_ID_completed

Existing_Template:

            ' Deleting the Project, Duty, Flat, Team and Setup rows for id_found means re-saving a
            ' title replaces its settings instead of adding a second set, since functions 54 to 58
            ' only add rows.
            OpenSE("SELECT * FROM [Tbl_Roster_Group_Project] WHERE [Roster_id] =" & id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_Group_Duty] WHERE [Roster_id] =" & id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_Group_Flat] WHERE [Roster_id] =" & id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_Group_Team] WHERE [Roster_id] =" & id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [Tbl_Roster_Group_Setup] WHERE [Roster_id] =" & id_found & ";")

            DeleteAllRowsSE()
            SaveSE()

Check_Roster_ID_completed:

        Catch ex As Exception
            Error_Record(324, ex)
        End Try

    End Sub

End Module
