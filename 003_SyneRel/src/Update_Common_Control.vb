''' <summary>
''' Applies unpacked update files to the local family database and sends area numbers to their
''' record routines. Update_Family_Surname and Update_people first test the update against local
''' data through Retrieve_Family_Data and the conflict helpers. They then rewrite the tbl_surname
''' row, or the family's tbl_people and tbl_people_Mirror rows, through the shared SE and SE3 edit
''' buffers. After that they save, stamp the family with Family_Groups_TimeStamp, call
''' Cloud_Main_Db_Update and delete the update file. Roster links are cleared through the SE2
''' buffer, and most work targets the family in Startup_Shutdown.Surname_Id.
''' </summary>
Module Update_Common_Control

    ''' <summary>
    ''' Emptied at the start of each Update_people run, then grows by one entry, the resolved person
    ''' id, for each "U" line.
    ''' </summary>
    Dim Id_Used() As Integer = {}

    Public Sub Update_Common_Family_Areas(ByVal pos As Integer, ByVal Current_Main_File As String)
        Try
            ' Each area number is passed on unchanged to its recorder. Areas 25 and 26 do nothing
            ' here because the individual dispatcher handles them, and numbers not listed are
            ' ignored.
            Select Case pos
                Case 3
                    Record_Address(Current_Main_File, 3)
                Case 4
                    Record_Family_Group(Current_Main_File, 4)
                Case 5
                    Record_Family_Date(Current_Main_File, 5)
                Case 6
                    Record_Family_Event(Current_Main_File, 6)
                Case 7
                    Record_Family_other_contact(Current_Main_File, 7)
                Case 8
                    Record_Family_Visitation(Current_Main_File, 8)
                Case 9
                    Record_Family_Visitation_Target(Current_Main_File, 9)
                Case 10
                    Record_Family_Memo(Current_Main_File, 10)

                Case 24
                    Record_Family_Portrait_A(Current_Main_File, 24)
                Case 27
                    Record_Family_General_Notes(Current_Main_File, 27)
                Case 28
                    Record_Family_Visitation_Notes(Current_Main_File, 28)
                Case 29
                    Record_Family_Delete_File(Current_Main_File, 29)
                Case 30
                    Record_Family_Portrait_B(Current_Main_File, 30)
                Case 31
                    Record_Family_Portrait_C(Current_Main_File, 31)
                Case 25, 26
            End Select
        Catch ex As Exception
            ' Errors are always logged under code 35, but they are shown only when allow_Errors is
            ' -1.
            Error_Record(35, ex)
            If allow_Errors = -1 Then err("Common Family Areas", ex, "", 0)
        End Try
    End Sub

    Public Sub Update_Common_Individual_Areas(ByVal pos As Integer, ByVal Current_Main_File As String)
        Try
            ' Area 13 has no case and is silently ignored; errors are logged under code 36.
            Select Case pos
                Case 11
                    Record_Personal_Details(Current_Main_File, 11)
                Case 12
                    Record_Personal_Occupation(Current_Main_File, 12)
                Case 14
                    Record_Personal_Status(Current_Main_File, 14)
                Case 15
                    Record_Personal_Group(Current_Main_File, 15)
                Case 16
                    Record_Personal_Active(Current_Main_File, 16)
                Case 17
                    Record_Personal_Potential(Current_Main_File, 17)
                Case 18
                    Record_Personal_Medical(Current_Main_File, 18)

                Case 19
                    Record_Personal_Relationship(Current_Main_File, 19)
                Case 20
                    Record_Personal_SMS(Current_Main_File, 20)
                Case 21
                    Record_Personal_Email(Current_Main_File, 21)
                Case 22
                    Record_In_Date(Current_Main_File, 22)
                Case 23
                    Record_Flexi_Field(Current_Main_File, 23)
                Case 25
                    Record_Individual_Portrait(Current_Main_File, 25)
                Case 26
                    Record_individual_Notes(Current_Main_File, 26)
            End Select
        Catch ex As Exception
            Error_Record(36, ex)
            If allow_Errors = -1 Then err("Common Individual Areas", ex, "", 0)
        End Try
    End Sub

    Public Sub Clean_Roster_Records()
        On Error Resume Next
        Dim person_id As Integer
        OpenSE3("SELECT * FROM [tbl_people] WHERE [surname_id]= " & Startup_Shutdown.Surname_Id & ";")
        ' For each person of the current family, the same three roster tables as in
        ' Reset_indiviudal_rosters are cleared. Each table is opened, emptied and saved before the
        ' next, because the SE2 buffer is reloaded by every OpenSE2. With On Error Resume Next, a
        ' failing step moves on to the next statement.
        For C5 = 0 To Startup_Shutdown.MaxRowSE3
            person_id = ViewSE3("Person_id", C5)
            OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & person_id & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & person_id & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & person_id & ";")
            DeleteAllRowsSE2()
            SaveSE2()
        Next C5
    End Sub

    Public Sub Update_Last_Edit()
        ' A Surname_Id of 0 means no family is selected, so nothing is stamped.
        If Startup_Shutdown.Surname_Id = 0 Then Exit Sub
        OpenSE("SELECT * FROM [tbl_surname] WHERE [Surname_ID]=" & Startup_Shutdown.Surname_Id & ";")
        If MaxRowSE > -1 Then
            ' Now.Date keeps only the day, with the time set to midnight.
            EditSE("Last_Edit", 0, Now.Date)
            SaveSE()
        End If
    End Sub

    Public Sub Update_Family_Surname(ByVal fl As String, ByVal Area As Integer)
        'not conflict - process Data
        'if in conflict move to db home in different format to existing data. To review individually

        Dim Family_Details_in_conflict As Integer
        Dim Value2i As Integer
        Family_Details_in_conflict = Retrieve_Family_Data(fl, Area)
        ' A -1 result leads to the conflict checks. When the stamp in New_Data(3) differs from
        ' Time_Stamp and both Confirm_User_Not_In_Conflict and Handle_DB_Conflicts return -1, the
        ' Sub exits before delete_update_file, so the update file is kept. Equal stamps only call
        ' Record_Memory.
        If Family_Details_in_conflict = -1 Then
            If Startup_Shutdown.New_Data(3) <> Startup_Shutdown.Time_Stamp Then
                If Confirm_User_Not_In_Conflict(Area) = -1 Then
                    If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                End If
            Else
                Record_Memory(Area)
            End If
        End If
        If Test_Surname_Exists(Startup_Shutdown.Surname_Id) = -1 Then
            OpenSE("SELECT * FROM [tbl_surname] WHERE [Surname_ID]=" & Trim(Str(Startup_Shutdown.Surname_Id)) & ";")
            EditSE("Surname", 0, Fix_Cloud_Comma(Trim(Startup_Shutdown.New_Data(4))))
            ' Val gives 0 for a non-numeric condition field. Condition 3 clears the rosters of
            ' every family member before SaveSE, which works because Clean_Roster_Records uses the
            ' SE2 and SE3 buffers and not SE.
            Value2i = Val(Startup_Shutdown.New_Data(5))
            EditSE("Condition", 0, Value2i)
            If Value2i = 3 Then Clean_Roster_Records()
            EditSE("Primary_Name", 0, Fix_Cloud_Comma(Startup_Shutdown.New_Data(6)))
            ' An empty Last_Edit field falls back to today's date.
            If Len(Startup_Shutdown.New_Data(7)) > 0 Then
                EditSE("Last_Edit", 0, Startup_Shutdown.New_Data(7))
            Else
                EditSE("Last_Edit", 0, Now.Date)
            End If
            EditSE("created", 0, Startup_Shutdown.New_Data(8))
            SaveSE()
            Family_Groups_TimeStamp(Startup_Shutdown.Surname_Id, 1)
            Cloud_Main_Db_Update()
        End If
        ' The file is deleted even when the surname row no longer exists and nothing was written.
        delete_update_file(fl)
    End Sub

    Public Sub Get_Family_Names(ByRef out As String)
        On Error Resume Next
        ' The exit comes before out is cleared, so with no family selected the caller's value is
        ' left as it was.
        If Startup_Shutdown.Surname_Id = 0 Then Exit Sub
        Dim tname As String = ""
        Dim Combine_Names2 As Integer
        Dim finished2 As Integer
        Dim id_ct As Integer
        out = ""
        OpenSE("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id =" & Startup_Shutdown.Surname_Id & ";")

        Combine_Names2 = 0
        ' Relies on row order. A position-1 row sets tname to "Surname Name". The row right after
        ' it adds " & Name" unless it is another position-1 row or has a different surname_id.
        ' Example: (Smith, John, 1) then (Smith, Mary, 2) gives "Smith John & Mary". Rows met
        ' while tname is still empty give "Surname & Name", and the last such row wins.
        For CS = 0 To MaxRowSE
            If Combine_Names2 = 1 Then
                finished2 = -1
                If ViewSE("position1", CS) = 1 Or id_ct <> ViewSE("surname_id", CS) Then
                    out = tname
                    finished2 = 0
                    Combine_Names2 = 0
                Else
                    out = tname & " & " & ViewSE("Name", CS)
                    Combine_Names2 = 0
                End If
            End If
            If ViewSE("position1", CS) = 1 Then
                tname = ViewSE("Surname", CS) & " " & ViewSE("Name", CS)
                Dim surname As String = ViewSE("Surname", CS)
                Dim Given_name As String = ViewSE("Name", CS)
                id_ct = ViewSE("Surname_id", CS)
                Combine_Names2 = 1
            Else
                If finished2 = 0 AndAlso Len(tname) = 0 Then out = ViewSE("Surname", CS) + " & " & ViewSE("Name", CS)
            End If
            finished2 = 0
        Next CS
        ' A position-1 row in last place has no next row to pair with, so it stands alone.
        If Combine_Names2 = 1 Then out = tname
    End Sub

    Public Sub Update_people(ByVal fl As String, ByVal Area As Integer)
        Dim pos As Integer
        Dim counter As Integer
        Dim Family_Details_in_conflict As Integer
        Dim l As Integer
        Dim rId As Integer
        Dim fc As Integer
        Dim Positions() As Integer
        Dim ct2 As Integer
        Dim positions_found As Integer
        Dim N1 As Integer

        fc = 0
        Startup_Shutdown.Family_Primary_Setup_conflict = 0
        Dim reader As New System.IO.StreamReader(Startup_Shutdown.Update_Unpack_Folder & fl)

        ' Nothing is applied when the family's surname row is missing, but the file is still
        ' closed and deleted below.
        If Test_Surname_Exists(Startup_Shutdown.Surname_Id) = -1 Then
            ReDim Id_Used(-1)

            l = 0
            Dim result As String

            Do While reader.Peek() <> -1
                result = reader.ReadLine()
                ' The first line's own text is not used; it only triggers the conflict check.
                ' Handle_DB_Conflicts runs only when Confirm_User_Not_In_Conflict returns -1. When
                ' both return -1, the flag is set and jump9 skips saving and deleting the file.
                If l = 0 Then
                    l = -1
                    Family_Details_in_conflict = Retrieve_Family_Data(fl, Area)

                    If Family_Details_in_conflict = -1 Then
                        If Startup_Shutdown.New_Data(3) <> Startup_Shutdown.Time_Stamp Then
                            If Confirm_User_Not_In_Conflict(Area) <> -1 OrElse Handle_DB_Conflicts(fl, Area) <> -1 Then
                                Continue Do
                            Else
                                Startup_Shutdown.Family_Primary_Setup_conflict = -1
                                Try
                                    reader.Close()
                                    reader.Dispose()
                                Catch ex As Exception

                                End Try
                                GoTo jump9
                            End If
                        Else
                            Record_Memory(Area)
                        End If
                    End If
                Else
                    ' Fields used: 1 kind ("U" updates), 2 incoming id, 3 name, 4 position, 5
                    ' active, 6 privacy, 7 prospect, 8 archive, 9 contact, 10 decease, 11 marital,
                    ' 12 preferred name, 13 hidden, 14 marital fixed. A line with fewer than 15
                    ' fields raises IndexOutOfRangeException out of this Sub.
                    Startup_Shutdown.New_Data = result.Split(","c)
                    clean_data()

                    ReDim Positions(100)
                    ' Both buffers are opened only once, on the first data line, so all lines edit
                    ' the same rows and are saved together after the loop.
                    If pos = 0 Then
                        OpenSE("SELECT * FROM [tbl_people] WHERE [Surname_ID]=" & Startup_Shutdown.Surname_Id & ";")
                        OpenSE3("SELECT * FROM [tbl_people_Mirror] WHERE [Surname_ID]=" & Startup_Shutdown.Surname_Id & ";")

                        pos = -1
                    End If
                    ' Only two lines per file with a position below 3 are applied; from the third
                    ' such line on, lines are skipped. Example: positions 1, 2, 1 make the third
                    ' line be ignored.
                    If Val(Startup_Shutdown.New_Data(4)) < 3 Then
                        fc = fc + 1
                        If fc > 2 Then GoTo 100
                    End If

                    If Startup_Shutdown.New_Data(1) = "U" Then  'person id  but may be name id before reboot
                        rId = Get_Correct_Person_id(Val(Startup_Shutdown.New_Data(2)))

                        ReDim Preserve Id_Used(UBound(Id_Used) + 1)
                        Id_Used(UBound(Id_Used)) = rId
                        For C5 = 0 To Startup_Shutdown.MaxRowSE
                            ' A line with an empty name changes nothing, even when its person id
                            ' matches.
                            If Len(Startup_Shutdown.New_Data(3)) > 0 Then
                                If ViewSE("person_id", C5) = rId Then
                                    EditSE("Name", C5, Fix_Cloud_Comma(Startup_Shutdown.New_Data(3)))
                                    EditSE("Position1", C5, Val(Startup_Shutdown.New_Data(4)))
                                    EditSE("Active", C5, Val(Startup_Shutdown.New_Data(5)))
                                    EditSE("Privacy", C5, Val(Startup_Shutdown.New_Data(6)))
                                    EditSE("Prospect", C5, Val(Startup_Shutdown.New_Data(7)))
                                    EditSE("Archive", C5, Val(Startup_Shutdown.New_Data(8)))
                                    EditSE("Contact", C5, Val(Startup_Shutdown.New_Data(9)))
                                    EditSE("Decease", C5, Val(Startup_Shutdown.New_Data(10)))
                                    ' A person marked deceased or archived loses all roster links.
                                    ' Reset_indiviudal_rosters uses only the SE2 buffer, so the
                                    ' pending SE edits stay in place.
                                    If Val(Startup_Shutdown.New_Data(10)) = 1 Or Val(Startup_Shutdown.New_Data(8)) = 1 Then
                                        Reset_indiviudal_rosters(rId)
                                    End If
                                    EditSE("Marital_Fixed", C5, Val(Startup_Shutdown.New_Data(14)))
                                    EditSE("Marital", C5, Val(Startup_Shutdown.New_Data(11)))
                                    If Len(Startup_Shutdown.New_Data(12)) > 0 Then
                                        EditSE("preferred_name", C5, Fix_Cloud_Comma(Startup_Shutdown.New_Data(12)))
                                    Else
                                        EditSE("preferred_name", C5, Nothing)
                                    End If
                                    EditSE("Preferred_Name_hidden", C5, Val(Startup_Shutdown.New_Data(13)))
                                    Exit For
                                End If
                            End If
                        Next C5
                    Else
                        If Len(Startup_Shutdown.New_Data(3)) > 0 Then
                            ' A zero result makes the Sub exit before SaveSE and
                            ' delete_update_file, so no edits from this run are written and the
                            ' file stays.
                            If get_unique_id(rId, 2) = 0 Then
                                MsgBox("Unable to create unique person_id. Please reboot this computer and try again", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                                reader.Close()
                                reader.Dispose()
                                Exit Sub
                            End If
                            Update_People_two_id(rId, Val(Startup_Shutdown.New_Data(2)))
                            AddRowSE()
                            RowDataSE("Surname_id", Startup_Shutdown.Surname_Id)
                            RowDataSE("person_id", rId)
                            RowDataSE("Name", Fix_Cloud_Comma(Startup_Shutdown.New_Data(3)))
                            N1 = Val(Startup_Shutdown.New_Data(4))
                            counter = 0
                            positions_found = 0

                            ' N1 is raised until SE_LRow finds no row for Position1=N1. Example: a
                            ' requested position 2, with loaded rows at 2 and 3, is stored as 4.
                            Do While counter <> -1
                                If SE_LRow("Position1=" & N1).length > 0 Then
                                    N1 = N1 + 1
                                Else
                                    For ct2 = 0 To positions_found
                                        If Positions(ct2) = N1 Then
                                            N1 = N1 + 1
                                            GoTo 60
                                        End If
                                    Next ct2

                                    Positions(positions_found) = N1
                                    positions_found = positions_found + 1
                                    RowDataSE("Position1", N1)
                                    counter = -1
                                    Exit Do
                                End If
60:
                            Loop

                            RowDataSE("Active", Val(Startup_Shutdown.New_Data(5)))
                            RowDataSE("Privacy", Val(Startup_Shutdown.New_Data(6)))
                            RowDataSE("Prospect", Val(Startup_Shutdown.New_Data(7)))
                            RowDataSE("Archive", Val(Startup_Shutdown.New_Data(8)))

                            RowDataSE("Contact", Val(Startup_Shutdown.New_Data(9)))
                            RowDataSE("Decease", Val(Startup_Shutdown.New_Data(10)))

                            RowDataSE("Marital_Fixed", Val(Startup_Shutdown.New_Data(14)))
                            RowDataSE("Marital", Val(Startup_Shutdown.New_Data(11)))
                            ' When the preferred name is empty on a new row, the column keeps its
                            ' default instead of being set to Nothing as it is for updates.
                            If Len(Startup_Shutdown.New_Data(12)) > 0 Then RowDataSE("preferred_name", Fix_Cloud_Comma(Startup_Shutdown.New_Data(12)))
                            RowDataSE("Preferred_Name_hidden", Val(Startup_Shutdown.New_Data(13)))

                            UpdateRowSE()
                            ' Every new person also gets a tbl_people_Mirror row with the same
                            ' surname id and person id.
                            AddRowSE3()
                            RowDataSE3("Surname_id", Startup_Shutdown.Surname_Id)
                            RowDataSE3("person_id", rId)
                            UpdateRowSE3()

                        End If
                    End If
100:
                End If
            Loop
            reader.Close()
            reader.Dispose()
            ' SE is saved before SE3, and the family is stamped with type 2 only after both saves.
            SaveSE()
            SaveSE3()
            Family_Groups_TimeStamp(Startup_Shutdown.Surname_Id, 2)
            Cloud_Main_Db_Update()
        End If
        Try
            ' A second close covers the branch where the surname row was missing and the reader is
            ' still open; the Try absorbs any failure from closing again.
            reader.Close()
            reader.Dispose()
        Catch ex As Exception

        End Try
        delete_update_file(fl)
' Reached only through the conflict path, which skips deleting the file.
jump9:
    End Sub

    Public Sub Reset_indiviudal_rosters(ByVal id As Integer)
        ' Each of the three tables is opened, emptied and saved in turn through SE2; with On Error
        ' Resume Next, a failing step moves on to the next statement.
        On Error Resume Next
        OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & id & ";")
        DeleteAllRowsSE2()
        SaveSE2()
        OpenSE2("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & id & ";")
        DeleteAllRowsSE2()
        SaveSE2()
        OpenSE2("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & id & ";")
        DeleteAllRowsSE2()
        SaveSE2()
    End Sub

End Module
