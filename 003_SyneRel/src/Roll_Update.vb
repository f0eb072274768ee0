' Applies roll update files from Update_Unpack_Folder to the database. Each Check_ method reads
' one file and maps its incoming project id through Get_Correct_Roll_Setup_id, then edits, adds or
' deletes rows through the OpenSE helpers, which work on one open row set at a time. Date-based
' files depend on Find_Date to set DB_SQL_Date and DB_Save_Date, and on Get_Roll_Date_ID to find
' or create the tbl_roll_date row, so any helper that reopens a table must run before the caller
' opens the table it edits. Each method that completes appends a line to Process_Records at
' Process_postion and advances it, while failures go to Error_Record with a per-step code.
' Attendance files are applied only when their guest timestamp is newer than the one stored on the
' date row, which is then updated.
Option Explicit On

Module Roll_Update
    ''' <summary>
    ''' Each line of the file is a ChrW(9786)-separated record whose first field picks the action: 1
    ''' renames and repositions a project, 2 deletes it, 3 adds it and 4 replaces its setup row. Any
    ''' other value, including a non-numeric one that Val turns into 0, is ignored.
    ''' </summary>
    Public Sub Check_Roll_Setup(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Roll Setup Information     
        Dim [Type] As Integer, Family_Id As Integer
        Dim Loop_count As Integer, Project_id As Integer

        Try
            ' tbl_Roll_project is the working set for actions 1 to 3; action 4 swaps it for
            ' tbl_roll_setup, which is why a reopen flag is needed.
            OpenSE("tbl_Roll_project")

            Dim Print_File_name As String = Update_Unpack_Folder & File_Name
            Using objReader As New System.IO.StreamReader(Print_File_name)
            Do While objReader.Peek() <> -1
                Dim line As String = objReader.ReadLine()
                ' Delete, add and setup actions set [Type] to -1, so the project table is reopened
                ' here before the line is handled, giving later actions a fresh row list and
                ' moving off tbl_roll_setup after action 4.
                If [Type] = -1 Then
                    [Type] = 0
                    OpenSE("tbl_roll_project")
                End If
                New_Data = Split(line, ChrW(9786))
                Select Case Val(New_Data(0))
                    Case 1
                        For Loop_count = 0 To MaxRowSE
                            Try
                                ' The incoming id in field 1 is mapped again for every row
                                ' compared, and only the first matching row is changed. Action 1
                                ' edits are not saved here; they reach the database through the
                                ' next SaveSE, at the latest the one after the loop.
                                If ViewSE("Roll_project_id", Loop_count) = Get_Correct_Roll_Setup_id(Val(New_Data(1))) Then
                                    'Update
                                    EditSE("Roll_project", Loop_count, New_Data(2))
                                    EditSE("Position1", Loop_count, Val(New_Data(3)))
                                    Exit For
                                End If
                            Catch ex As Exception
                                ' A failing row comparison is logged as 562 and the scan goes on
                                ' with the next row.
                                Error_Record(562, ex)
                            End Try
                        Next
                    Case 2
                        'Delete
                        For Loop_count = 0 To MaxRowSE
                            Try
                                If ViewSE("roll_project_id", Loop_count) = Get_Correct_Roll_Setup_id(Val(New_Data(1))) Then
                                    ' After a delete the flag forces a reopen, so later lines scan
                                    ' the table's current rows.
                                    [Type] = -1
                                    DeleteRowSE(Loop_count)
                                    SaveSE()
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(563, ex)
                            End Try
                        Next
                    Case 3
                        'Add
                        Try

                            ' The row is added only when get_unique_id returns -1, with Family_Id
                            ' used as the new local id; field 1's incoming id is then passed with
                            ' it to Update_Roll_Setup_two_id. Any other return skips the add
                            ' without logging.
                            If get_unique_id(Family_Id, 15) = -1 Then
                                AddRowSE()
                                RowDataSE("Roll_project", New_Data(2))
                                RowDataSE("Roll_project_id", Family_Id)
                                RowDataSE("Position1", Val(New_Data(3)))
                                UpdateRowSE()
                                Update_Roll_Setup_two_id(Family_Id, Val(New_Data(1)))
                                [Type] = -1
                                SaveSE()
                            End If
                        Catch ex As Exception
                            Error_Record(564, ex)
                        End Try
                    Case 4
                        ' All tbl_roll_setup rows for the mapped project are deleted and one new
                        ' row is written, so the project keeps a single setup row. The line must
                        ' carry at least 54 fields (indexes 0 to 53); a shorter one throws outside
                        ' any inner Try, and error 565 ends processing of the rest of the file.
                        [Type] = -1
                        Project_id = Get_Correct_Roll_Setup_id(Val(New_Data(1)))
                        OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Project_id & ";")
                        DeleteAllRowsSE()
                        AddRowSE()
                        RowDataSE("roll_project_id", Project_id)
                        ' Fields 2 to 12 (services 1 to 7, absences 1 to 4) are stored as received
                        ' text; from field 13 on, Val converts each field to a number.
                        RowDataSE("service1", New_Data(2))
                        RowDataSE("service2", New_Data(3))
                        RowDataSE("service3", New_Data(4))
                        RowDataSE("service4", New_Data(5))
                        RowDataSE("service5", New_Data(6))
                        RowDataSE("service6", New_Data(7))
                        RowDataSE("service7", New_Data(8))
                        RowDataSE("absent1", New_Data(9))
                        RowDataSE("absent2", New_Data(10))
                        RowDataSE("absent3", New_Data(11))
                        RowDataSE("absent4", New_Data(12))
                        RowDataSE("include1", Val(New_Data(13)))
                        RowDataSE("include2", Val(New_Data(14)))
                        RowDataSE("include3", Val(New_Data(15)))
                        RowDataSE("include4", Val(New_Data(16)))
                        ' Fields 17 to 27 fill Location1 to Location11: loop_count 1 reads index
                        ' 17 into Location1, and 11 reads index 27 into Location11. Trim strips
                        ' the leading space Str gives positive numbers. A value of 0 or less
                        ' stores an empty string.
                        For loop_count = 1 To 11
                            If Val(New_Data(loop_count + 16)) > 0 Then
                                RowDataSE("Location" & Trim(Str(loop_count)), Val(New_Data(loop_count + 16)))
                            Else
                                RowDataSE("Location" & Trim(Str(loop_count)), "")
                            End If
                        Next
                        ' The remaining fields follow in fixed order: mouse services 28 to 34,
                        ' mouse absences 35 to 38, individual 39, bar mouse services 40 to 46, bar
                        ' mouse absences 47 to 50, bar_individual 51, memory_check 52 and
                        ' append_mode 53.
                        RowDataSE("mouse_service1", Val(New_Data(28)))
                        RowDataSE("mouse_service2", Val(New_Data(29)))
                        RowDataSE("mouse_service3", Val(New_Data(30)))
                        RowDataSE("mouse_service4", Val(New_Data(31)))
                        RowDataSE("mouse_service5", Val(New_Data(32)))
                        RowDataSE("mouse_service6", Val(New_Data(33)))
                        RowDataSE("mouse_service7", Val(New_Data(34)))

                        RowDataSE("mouse_absent1", Val(New_Data(35)))
                        RowDataSE("mouse_absent2", Val(New_Data(36)))
                        RowDataSE("mouse_absent3", Val(New_Data(37)))
                        RowDataSE("mouse_absent4", Val(New_Data(38)))
                        RowDataSE("individual", Val(New_Data(39)))

                        RowDataSE("bar_mouse_service1", Val(New_Data(40)))
                        RowDataSE("bar_mouse_service2", Val(New_Data(41)))
                        RowDataSE("bar_mouse_service3", Val(New_Data(42)))
                        RowDataSE("bar_mouse_service4", Val(New_Data(43)))
                        RowDataSE("bar_mouse_service5", Val(New_Data(44)))
                        RowDataSE("bar_mouse_service6", Val(New_Data(45)))
                        RowDataSE("bar_mouse_service7", Val(New_Data(46)))

                        RowDataSE("bar_mouse_absent1", Val(New_Data(47)))
                        RowDataSE("bar_mouse_absent2", Val(New_Data(48)))
                        RowDataSE("bar_mouse_absent3", Val(New_Data(49)))
                        RowDataSE("bar_mouse_absent4", Val(New_Data(50)))
                        RowDataSE("bar_individual", Val(New_Data(51)))
                        RowDataSE("memory_check", Val(New_Data(52)))
                        RowDataSE("append_mode", Val(New_Data(53)))
                        UpdateRowSE()
                        SaveSE()
                End Select
            Loop
            ' Saves whichever table is open at the end, which picks up action 1 edits not yet
            ' saved.
            SaveSE()
            objReader.Close()
            objReader.Dispose()
            End Using
            ' The log entry is written only when no exception reached the outer handler.
            Process_Records(Process_postion) = "Roll Setup - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception
            Error_Record(565, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The file starts with three header lines: record count, incoming project id, and a note
    ''' carrying the guest timestamp. One line per person follows, holding person id and attendance
    ''' value separated by ChrW(9786).
    ''' </summary>
    Public Sub Check_Roll_Record_Update(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Attendance Roll Records 
        Dim Loop_count As Integer, Project_id As Integer, Item_Count As Integer = 0, Record_Count As Integer = 0
        Dim Note_String As String = ""
        ' Column 0 holds the person id and column 2 the attendance value; column 1 is not used.
        Dim Attendance_Details(0, 0) As Integer, Roll_Date_Id As Integer
        Dim Loop_count_Inner As Integer, My_Loop_Count As Integer

        Try

            Note_String = ""
            ' Called before reading so that DB_SQL_Date and DB_Save_Date refer to this file's date
            ' when the date row is resolved below.
            Find_Date(File_Name)

            Dim print_file_name As String = Update_Unpack_Folder & File_Name
            Using objreader As New System.IO.StreamReader(print_file_name)

            Item_Count = 0
            Record_Count = 0
            Do While objreader.Peek() <> -1
                If Item_Count = 0 Then
                    'This is the 1st record detailing how many records there are
                    Item_Count = -1
                    ' ReDim (Number_Of_Records, 2) makes Number_Of_Records + 1 rows. A count of 3
                    ' gives rows 0 to 3: three records fill rows 0 to 2, and row 3 stays 0, 0 and
                    ' is processed as person 0 with attendance 0. More lines than count + 1
                    ' overflow the array, and error 569 abandons the file before any row is
                    ' written.
                    Dim Number_Of_Records As Integer = Val(objreader.ReadLine)
                    Project_id = Get_Correct_Roll_Setup_id(Val(objreader.ReadLine))
                    Note_String = objreader.ReadLine
                    ReDim Attendance_Details(Number_Of_Records, 2)
                Else
                    'process the Records
                    New_Data = Split(objreader.ReadLine, ChrW(9786))
                    Attendance_Details(Record_Count, 0) = Val(New_Data(0))
                    Attendance_Details(Record_Count, 2) = Val(New_Data(1))
                    Record_Count = Record_Count + 1
                End If
            Loop
            objreader.Close()
            objreader.Dispose()
            End Using

            ' This call may create the date row, and it leaves tbl_roll_date open, so the
            ' attendance query is opened only after it and after the stamp lookup.
            Roll_Date_Id = Get_Roll_Date_ID(Project_id, DB_SQL_Date, DB_Save_Date)

            Guest_Time_Stamp = Get_Guest_Time_Stamp(Note_String)
            'Check timestamp if guest is later than the Database record then the database is an old version
            DB_Time_Stamp = Get_Roll_DB_Time_Stamp(Roll_Date_Id)
            ' Get_Roll_DB_Time_Stamp falls back to 1/1/1900 00:00:01, so a date with no readable
            ' stamp accepts any later guest stamp. An equal or older guest stamp skips the whole
            ' file, including its log entry.
            If Guest_Time_Stamp > DB_Time_Stamp Then
                OpenSE("SELECT * FROM [tbl_roll_attendance] WHERE [roll_date_id]=" & Roll_Date_Id & ";")
                For Loop_count = 0 To UBound(Attendance_Details, 1)
                    Try
                        ' A person id is replaced by New_ID_Person_File when it equals a positive
                        ' Old_ID_Person_File entry whose New_ID_Person_File_Mac matches
                        ' Mac_address. The first such entry wins.
                        For Loop_count_Inner = 0 To UBound(Old_ID_Person_File, 1)
                            If Old_ID_Person_File(Loop_count_Inner) > 0 Then
                                If Mac_address = New_ID_Person_File_Mac(Loop_count_Inner) Then
                                    If Attendance_Details(Loop_count, 0) = Old_ID_Person_File(Loop_count_Inner) Then
                                        Attendance_Details(Loop_count, 0) = New_ID_Person_File(Loop_count_Inner)
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    Catch ex As Exception
                        Error_Record(566, ex)
                    End Try

                    Try
                        ' If rows are open and the person is already in QRY_1, that person's row
                        ' is updated, or deleted for attendance 0. Otherwise a row is added only
                        ' for a nonzero attendance, so attendance 0 leaves the person with no row.
                        If MaxRowSE > -1 Then
                            ' DataTable.Select with its default row state ignores deleted rows, so
                            ' a person whose row was deleted earlier in this run goes to the add
                            ' branch.
                            If Dtset_S_E.Tables("QRY_1").Select("person_id=" & Attendance_Details(Loop_count, 0)).length > 0 Then

                                For My_Loop_Count = 0 To MaxRowSE
                                    ' Rows in the Deleted state are skipped, so their values are
                                    ' never compared.
                                    If RowStateSE(My_Loop_Count) <> DataRowState.Deleted Then
                                        If ViewSE("person_id", My_Loop_Count) = Attendance_Details(Loop_count, 0) Then
                                            If Attendance_Details(Loop_count, 2) <> 0 Then
                                                EditSE("Attendance", My_Loop_Count, Attendance_Details(Loop_count, 2))
                                            Else
                                                DeleteRowSE(My_Loop_Count)
                                            End If
                                            Try
                                                ' Each change is saved at once, with DoEvents
                                                ' letting the window process pending messages
                                                ' between saves. A failed save is logged as 568, and
                                                ' the next record continues.
                                                Application.DoEvents()
                                                SaveSE()
                                            Catch ex As Exception
                                                Error_Record(568, ex)
                                            End Try
                                            Exit For
                                        End If
                                    End If
                                Next
                            Else
                                If Attendance_Details(Loop_count, 2) <> 0 Then
                                    AddRowSE()
                                    RowDataSE("roll_date_id", Roll_Date_Id)
                                    RowDataSE("Attendance", Attendance_Details(Loop_count, 2))
                                    RowDataSE("person_id", Attendance_Details(Loop_count, 0))
                                    UpdateRowSE()
                                    Try
                                        Application.DoEvents()
                                        SaveSE()
                                    Catch ex As Exception
                                        Error_Record(568, ex)
                                    End Try
                                End If
                            End If
                        Else
                            If Attendance_Details(Loop_count, 2) <> 0 Then
                                AddRowSE()
                                RowDataSE("roll_date_id", Roll_Date_Id)
                                RowDataSE("Attendance", Attendance_Details(Loop_count, 2))
                                RowDataSE("person_id", Attendance_Details(Loop_count, 0))
                                UpdateRowSE()
                                Try
                                    Application.DoEvents()
                                    SaveSE()
                                Catch ex As Exception
                                    Error_Record(568, ex)
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        Error_Record(567, ex)
                    End Try
                Next
                ' Storing the guest stamp on the date row makes a replay of this same file fail
                ' the newer-than test above.
                Cloud_Roll_Save_New_TimeStamp(Roll_Date_Id)
                Process_Records(Process_postion) = "Roll Records for " & DB_Save_Date & " - Updated by " & User_Name
                Process_postion = Process_postion + 1
            End If
        Catch ex As Exception
            Error_Record(569, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The file holds a record count, the incoming project id, then comma-separated lines of
    ''' visitor count and service id. The file's contents replace all visitor rows for the date,
    ''' with no timestamp check.
    ''' </summary>
    Public Sub Check_Roll_Visitors_Update(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Roll Visitor Records
        Dim Loop_count As Integer, Item_Count As Integer = 0, Record_Count As Integer = 0
        Dim Visitor_Details(0, 0) As Integer, Roll_Date_Id As Integer, Project_id As Integer

        Try
            Find_Date(File_Name)

            Dim print_file_name As String = Update_Unpack_Folder & File_Name
            Using objreader As New System.IO.StreamReader(print_file_name)

            Item_Count = 0
            Record_Count = 0
            Do While objreader.Peek() <> -1
                If Item_Count = 0 Then
                    'This is the 1st record detailing how many records there are
                    Item_Count = -1
                    Dim Number_Of_Records As Integer = Val(objreader.ReadLine)
                    Project_id = Get_Correct_Roll_Setup_id(Val(objreader.ReadLine))
                    ' Column 1 holds the visitor count and column 2 the service id. The extra row
                    ' from ReDim stays 0 and is dropped by the count test below.
                    ReDim Visitor_Details(Number_Of_Records, 2)
                Else
                    'process the Records
                    New_Data = Split(objreader.ReadLine, ",")
                    Visitor_Details(Record_Count, 1) = Val(New_Data(0))
                    Visitor_Details(Record_Count, 2) = Val(New_Data(1))
                    Record_Count = Record_Count + 1
                End If
            Loop
            objreader.Close()
            objreader.Dispose()
            End Using

            Roll_Date_Id = Get_Roll_Date_ID(Project_id, DB_SQL_Date, DB_Save_Date)

            OpenSE("SELECT * FROM [tbl_roll_visitors] WHERE [roll_date_id]=" & Roll_Date_Id & ";")
            ' Existing rows are cleared first, so the file fully replaces the date's visitor data.
            ' Nothing is saved until the single SaveSE after the loop.
            DeleteAllRowsSE()
            For Loop_count = 0 To UBound(Visitor_Details, 1)
                ' Services with a visitor count of 0 or less get no row for this date.
                If Visitor_Details(Loop_count, 1) > 0 Then
                    'Add records
                    AddRowSE()
                    RowDataSE("roll_date_id", Roll_Date_Id)
                    RowDataSE("service_id", Visitor_Details(Loop_count, 2))
                    RowDataSE("visitors", Visitor_Details(Loop_count, 1))
                    UpdateRowSE()
                End If
            Next
            SaveSE()
            Process_Records(Process_postion) = "Roll Visitation Records for " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(570, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first line, the incoming project id, is read. When Get_Roll_Date_ID adds a missing
    ''' date row, that same row is the one deleted here.
    ''' </summary>
    Public Sub Check_Roll_Delete_Update(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Roll Date Deletions
        Dim Roll_Date_Id As Integer, Project_id As Integer

        Try
            Find_Date(File_Name)
            Dim print_file_name As String = Update_Unpack_Folder & File_Name
            Dim objreader As New System.IO.StreamReader(print_file_name)

            Project_id = Get_Correct_Roll_Setup_id(Val(objreader.ReadLine))
            objreader.Close()
            objreader.Dispose()

            Roll_Date_Id = Get_Roll_Date_ID(Project_id, DB_SQL_Date, DB_Save_Date)

            ' Both the date id and the project must match, and only the first returned row is
            ' deleted.
            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id]=" & Roll_Date_Id & " AND [roll_project_id]=" & Project_id & ";")
            If MaxRowSE > -1 Then
                DeleteRowSE(0)
            End If
            SaveSE()
            Process_Records(Process_postion) = "Roll Date " & DB_Save_Date & " Deleted - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(571, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The lines are the incoming project id, an unread line and the new date. The old date comes
    ''' from the file name through Find_Date.
    ''' </summary>
    Public Sub Check_Roll_Change_Date_Update(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Roll Date Changes      
        Dim Roll_Date_Id As Integer, Project_id As Integer, new_date As String, Old_Date As String

        Try
            Find_Date(File_Name)
            Dim print_file_name As String = Update_Unpack_Folder & File_Name
            Dim objreader As New System.IO.StreamReader(print_file_name)

            Project_id = Get_Correct_Roll_Setup_id(Val(objreader.ReadLine))
            objreader.ReadLine()
            new_date = objreader.ReadLine
            ' Copied before Find_Date(new_date) below replaces DB_Save_Date, so the log line can
            ' show both dates.
            Old_Date = DB_Save_Date
            objreader.Close()
            objreader.Dispose()

            ' Runs while the globals still hold the old date, so the row is found, or created if
            ' missing, by the old date.
            Roll_Date_Id = Get_Roll_Date_ID(Project_id, DB_SQL_Date, DB_Save_Date)

            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_project_id]=" & Project_id & " AND [Roll_date_id] = " & Roll_Date_Id & " ;")
            ' From here DB_Save_Date holds the new date that is written into roll_date and into
            ' the log.
            Find_Date(new_date)
            If MaxRowSE > -1 Then
                EditSE("roll_date", 0, DB_Save_Date)
                SaveSE()
            End If
            Process_Records(Process_postion) = "Roll Date Changed " & Old_Date & " to " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(572, ex)
        End Try
    End Sub
    ''' <summary>
    ''' After the first line, the incoming project id, every remaining line becomes part of the memo
    ''' text.
    ''' </summary>
    Public Sub Check_Roll_Change_Note_Update(ByVal User_Name As String, ByVal File_Name As String)
        ' Processes the Roll Date Memo Updates     
        Dim [type] As Integer, first_line_space As Integer, Note_String As String, Project_id As Integer = 0, Roll_Date_Id As Integer

        Try
            Find_Date(File_Name)

            Dim print_file_name As String = Update_Unpack_Folder & File_Name
            Dim objreader As New System.IO.StreamReader(print_file_name)

            [type] = 0
            first_line_space = 0
            Note_String = ""
            Do While objreader.Peek() <> -1
                If [type] = 0 Then
                    [type] = -1
                    Project_id = Get_Correct_Roll_Setup_id(Val(objreader.ReadLine))
                Else
                    ' Carriage_R goes between lines but not after the last one; lines a and b give
                    ' a & Carriage_R & b.
                    If first_line_space = 1 Then Note_String = Note_String & Carriage_R
                    Note_String = Note_String & objreader.ReadLine
                    first_line_space = 1
                End If
            Loop
            objreader.Close()
            objreader.Dispose()

            Roll_Date_Id = Get_Roll_Date_ID(Project_id, DB_SQL_Date, DB_Save_Date)

            OpenSE("SELECT * FROM [tbl_roll_memo] WHERE [Roll_date_id] = " & Roll_Date_Id & " ;")
            AddRowSE()
            ' Existing memo rows for this date are cleared when any exist, and the note is written
            ' as the row built from AddRowSE through UpdateRowSE, so the file's text becomes the
            ' date's memo.
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
            End If
            RowDataSE("roll_date_id", Roll_Date_Id)
            RowDataSE("Notes", Note_String)
            UpdateRowSE()
            SaveSE()
            Process_Records(Process_postion) = "Roll Notes Updated for " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(573, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the date row by the #-delimited DB_SQL_Date and the project, returning its id when
    ''' found. Otherwise a new row is added with an id from get_unique_id and DB_Save_Date. If
    ''' get_unique_id does not return -1, nothing is added and Temp_id is returned as the call left
    ''' it. Either way, tbl_roll_date stays open afterwards and replaces the caller's open set. The
    ''' parameters hide the globals of the same names.
    ''' </summary>
    Public Function Get_Roll_Date_ID(ByVal prj As Integer, ByVal DB_SQL_Date As String, ByVal DB_Save_Date As String) As Integer
        'Discription: returns the id of the roll date.

        OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date] = #" & DB_SQL_Date & "# AND [roll_project_id]=" & prj & ";")
        If MaxRowSE > -1 Then
            Return ViewSE("roll_date_id", 0)
        Else
            'Add a new unique ID to the sql table
            Dim Temp_id As Integer = 0
            If get_unique_id(Temp_id, 14) = -1 Then
                AddRowSE()
                RowDataSE("roll_date_id", Temp_id)
                RowDataSE("roll_date", DB_Save_Date)
                RowDataSE("roll_project_id", prj)
                UpdateRowSE()
                SaveSE()
            End If
            Return Temp_id
        End If

    End Function

    ''' <summary>
    ''' Writes the global Guest_Time_Stamp, so it must follow Get_Guest_Time_Stamp in
    ''' Check_Roll_Record_Update. A missing date row leaves nothing changed, and errors are logged
    ''' as 574.
    ''' </summary>
    Public Sub Cloud_Roll_Save_New_TimeStamp(ByVal Date_id As Integer)
        'Saving the guest timestamp to the Roll date table

        Try

            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(574, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the date row's stored Time_Stamp, or 1/1/1900 00:00:01 when the row is missing or
    ''' reading it throws, so callers always get a date to compare.
    ''' </summary>
    Public Function Get_Roll_DB_Time_Stamp(ByVal Date_id As Integer) As DateTime
        'Getting the timestamp form the Roll date table

        Try
            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                Return ViewSE("Time_Stamp", 0)
            End If
        Catch ex As Exception
            Return #1/1/1900 12:00:01 AM#
        End Try
        Return #1/1/1900 12:00:01 AM#
    End Function

End Module
