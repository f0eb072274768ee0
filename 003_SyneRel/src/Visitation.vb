''' <summary>
''' Applies update files from Update_Unpack_Folder to the visitation tables: team setup, team
''' membership and order, visitation requests, completed visits, history and per-surname targets.
''' Each Sub reads the one text file named by File_Name and maps incoming ids through the
''' Get_Correct_* helpers. It then works on rows through OpenSE, ViewSE, EditSE, AddRowSE,
''' RowDataSE, UpdateRowSE, DeleteRowSE and SaveSE, where each row call follows the OpenSE that
''' selected its rows. Each Sub ends by writing one message into Process_Records at Process_postion
''' and advancing that shared index, and most failures are passed to Error_Record with a distinct
''' code rather than thrown.
''' </summary>
Module Visitation
#Region "Visitation"

    ''' <summary>
    ''' Each line of the file is split on the ☺ character into an operation code, an incoming team
    ''' id, a team name and a position. Code 1 renames and repositions the matching team, code 2
    ''' deletes it and code 3 adds a new team. For example, "3☺12☺Youth☺4" adds a team called Youth
    ''' at position 4, tied to incoming id 12.
    ''' </summary>
    Public Sub Check_Visitation_Setup(User_Name As String, File_Name As String)
        Try
            Dim TMP_Setup_Id As Integer
            Dim FLAG As Integer, ID As Integer
            Dim Hold_Data As String
            ' Opened once before the loop; after any delete or add it is opened again lazily
            ' through FLAG at the top of the next iteration.
            OpenSE("Tbl_Visitation_Setup")
            Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            While Text_File.Peek <> -1
                Hold_Data = Text_File.ReadLine()
                ' FLAG is -1 only after a case 2 or case 3 line has saved, so the next line
                ' reloads the table rather than using row indexes from before the row count
                ' changed.
                If FLAG = -1 Then
                    FLAG = 0
                    OpenSE("Tbl_Visitation_Setup")
                End If
                ' New_Data is not declared in this Sub, so every Sub that splits into it
                ' overwrites it. An empty line splits into one empty field whose Val is 0,
                ' matching no case, so it is skipped.
                New_Data = Hold_Data.Split(CChar("☺"))
                Select Case Val(New_Data(0))
                    Case 1
                        ' Linear scan comparing each row's Team_Id with the mapped incoming id;
                        ' only the first match is edited. An exception on one row is logged as 601
                        ' and the scan moves on to the next row.
                        For TMP_Setup_Id = 0 To MaxRowSE
                            Try
                                If ViewSE("Team_Id", TMP_Setup_Id) = Get_Correct_Visitation_Setup_id(Val(New_Data(1))) Then
                                    ' Case 1 edits are not saved here; they are written by the
                                    ' SaveSE after the loop, or by an earlier save if a later line
                                    ' deletes or adds.
                                    EditSE("Team", TMP_Setup_Id, New_Data(2))
                                    EditSE("Team_position", TMP_Setup_Id, Val(New_Data(3)))
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(601, ex)
                            End Try
                        Next
                    Case 2
                        For TMP_Setup_Id = 0 To MaxRowSE
                            Try
                                If ViewSE("Team_Id", TMP_Setup_Id) = Get_Correct_Visitation_Setup_id(Val(New_Data(1))) Then
                                    ' Set before the delete so the table is reopened before the
                                    ' next line, since the deleted row shifts the positions the
                                    ' loop indexes by.
                                    FLAG = -1
                                    DeleteRowSE(TMP_Setup_Id)
                                    SaveSE()
                                    Exit For
                                End If
                            Catch ex As Exception
                                Error_Record(602, ex)
                            End Try
                        Next
                    Case 3
                        Try
                            ' The row is added only when get_unique_id returns -1; ID is then
                            ' written as the new row's Team_id.
                            If get_unique_id(ID, 64) = -1 Then
                                AddRowSE()
                                RowDataSE("Team", New_Data(2))
                                RowDataSE("Team_position", Val(New_Data(3)))
                                RowDataSE("Team_id", ID)
                                UpdateRowSE()
                                ' Pairs the new ID with the incoming id from field 1, the same raw
                                ' value other lines and Subs pass to
                                ' Get_Correct_Visitation_Setup_id.
                                Update_Visitation_Setup_two_id(ID, Val(New_Data(1)))
                                FLAG = -1
                                SaveSE()
                            End If
                        Catch ex As Exception
                            Error_Record(603, ex)
                        End Try
                End Select
            End While
            ' Persists any case 1 edits made since the last save.
            SaveSE()
            Text_File.Close()
            Text_File.Dispose()
            Process_Records(Process_postion) = "Visitation Team Setup - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(604, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The file holds three lines: the incoming team id, a comma-separated list of incoming person
    ''' ids in the wanted order, and the team name for the log. Members found in the list get
    ''' position1 values 1, 2, 3 and so on in list order. Listed people who are not on the team are
    ''' skipped without taking a number. For example, the list "7,3,9," where 3 is not a member
    ''' gives 7 position 1 and 9 position 2.
    ''' </summary>
    Public Sub Check_Visitation_Team_Order(User_Name As String, File_Name As String)
        Try
            Dim ID As Integer, New_Team_Setup As String, Team_Name As String
            Dim Persons(-1) As Integer, Flag As Integer, Correct_Person_Id As Integer
            Dim Dr1 As Object
            Dim Tmp_POS As Integer
            Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            ID = Get_Correct_Visitation_Setup_id(Val(Text_File.ReadLine()))
            New_Team_Setup = Text_File.ReadLine()
            Team_Name = Text_File.ReadLine()
            Text_File.Close()
            Text_File.Dispose()
            ' An empty second line leaves Flag at 0, so nothing is renumbered, though the log
            ' entry is still written.
            If Len(New_Team_Setup) > 0 Then
                ' A trailing comma is dropped so Split does not produce an empty last element that
                ' Val would turn into person 0.
                If Right(New_Team_Setup, 1) = "," Then
                    New_Team_Setup = Left(New_Team_Setup, Len(New_Team_Setup) - 1)
                End If
                New_Data = New_Team_Setup.Split(CChar(","))
                ReDim Persons(UBound(New_Data))
                For I As Integer = 0 To UBound(New_Data)
                    Persons(I) = Val(New_Data(I))
                Next
                Flag = -1
            End If
            If Flag = -1 Then
                ' When the team has no member rows nothing is renumbered and nothing is saved.
                OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & ID & ";")
                If MaxRowSE > -1 Then
                    For J As Integer = 0 To UBound(Persons)
                        Correct_Person_Id = Get_Correct_Person_id(Persons(J))
                        Try
                            ' DataTable.Select returns the matching DataRows, and assigning into
                            ' Dr1(0) edits that row in place, so the SaveSE below commits every
                            ' new position at once.
                            Dr1 = Dtset_S_E.Tables("QRY_1").Select("person_id = " & Correct_Person_Id)
                            If Dr1.Length > 0 Then
                                ' Tmp_POS advances only on a match, which keeps the numbering
                                ' contiguous across skipped ids.
                                Tmp_POS += 1
                                Dr1(0)("position1") = Tmp_POS
                            End If
                        Catch ex As Exception
                            Error_Record(605, ex)
                        End Try
                    Next
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(606, ex)
                    End Try
                End If
            End If
            Process_Records(Process_postion) = "Visitation Team Order changed for the " & Team_Name & " - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(607, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The file is a series of four-line records: a flag (1 adds a member, 2 removes one), the
    ''' incoming team id, the incoming person id and an action value. New members are appended after
    ''' the current last position. Removing with action 1 also clears every visitation request for
    ''' that person.
    ''' </summary>
    Public Sub Check_Visitation_Team(User_Name As String, File_Name As String)
        Dim Flag As Integer, Team_Ident As Integer, Person_Id As Integer, Action As Integer, P As Integer
        Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
        While Text_File.Peek <> -1
            Flag = CInt(Val(Text_File.ReadLine()))
            Team_Ident = Get_Correct_Visitation_Setup_id(Val(Text_File.ReadLine()))
            Person_Id = Get_Correct_Person_id(Val(Text_File.ReadLine()))
            Action = Val(Text_File.ReadLine())
            OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & Team_Ident)
            ' MaxRowSE is the last row index, so +2 gives one past the member count. With 3
            ' members MaxRowSE is 2 and the new member gets position 4. This must run before the
            ' next OpenSE, which replaces the rows MaxRowSE describes.
            P = MaxRowSE + 2
            OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & Team_Ident & " AND Person_id=" & Person_Id & ";")
            If Flag = 1 Then
                ' Adds only when this person is not already on the team, so a repeated add record
                ' creates no second membership row.
                If MaxRowSE = -1 Then
                    Try
                        AddRowSE()
                        RowDataSE("team_id", Team_Ident)
                        RowDataSE("person_id", Person_Id)
                        RowDataSE("position1", P)
                        UpdateRowSE()
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(608, ex)
                    End Try
                End If
            End If
            If Flag = 2 Then
                If MaxRowSE > -1 Then
                    Try
                        ' The query matched team and person together, so row 0 is this person's
                        ' membership row for this team.
                        DeleteRowSE(0)
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(609, ex)
                    End Try
                    Try
                        If Action = 1 Then
                            ' This query filters only on Person_id, so requests for the person are
                            ' cleared whatever team they were made for.
                            OpenSE("SELECT * FROM Tbl_visitation_request WHERE Person_id=" & Person_Id & ";")
                            DeleteAllRowsSE()
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(610, ex)
                    End Try
                End If
            End If
        End While
        Text_File.Close()
        Text_File.Dispose()
        Process_Records(Process_postion) = "Visitation Teams Updated by " & User_Name
        Process_postion += 1
    End Sub

    ''' <summary>
    ''' The first line is the request's Cloud_ID, the second the surname used in the log, and every
    ''' later line is a line of notes. The notes are joined with Carriage_R and written into
    ''' Pre_notes of the matching request.
    ''' </summary>
    Public Sub Check_Visitation_Update_Notes(User_Name As String, File_Name As String)
        Dim Notes As String = "", surname As String = "", Hold_Id As Integer
        Dim row As Integer
        Try
            Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            While Text_File.Peek <> -1
                If row = 0 Then
                    row = -1
                    Hold_Id = CInt(Val(Text_File.ReadLine()))
                    surname = Text_File.ReadLine()
                Else
                    Notes = Notes & Text_File.ReadLine() & Carriage_R
                End If
            End While
            Text_File.Close()
            Text_File.Dispose()
            ' A 2-character value containing vbCr is treated as a lone line break from a single
            ' empty notes line and cleared.
            If Len(Notes) = 2 Then
                If InStr(Notes, vbCr) > 0 Then
                    Notes = ""
                End If
            End If
        Catch ex As Exception
            Error_Record(611, ex)
        End Try
        ' Runs even if reading failed; Hold_Id then keeps whatever was read, 0 if nothing, and the
        ' query simply matches on that value.
        Try
            OpenSE("SELECT * FROM tbl_Visitation_Request WHERE Cloud_ID=" & Hold_Id & ";")
            If MaxRowSE > -1 Then
                Hold_Id = ViewSE("Cloud_id", 0)
                EditSE("Pre_notes", 0, Trim(Notes))
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(612, ex)
        End Try
        Process_Records(Process_postion) = "Visitation Request Notes Updated for " & surname & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub
    ''' <summary>
    ''' The file starts with nine header lines: surname, update flag, cloud id, during-team id,
    ''' date, requested by, visitors, person id and surname id. These are followed by pre-comment
    ''' lines, the marker "#Field Separator#", then comment lines. When the update flag is non-zero
    ''' a tbl_visitation row is written. The request with the cloud id is then deleted, and a
    ''' history row is added when the mapped person id is positive.
    ''' </summary>
    Public Sub Check_Visitation_Request_Record_Completed(User_Name As String, File_Name As String)

        Dim holdsurname As String = ""
        Try
            Dim Flag As Integer, Pre_Comments As String, Comments As String
            Dim new_day As Integer, new_month As Integer, new_year As Integer
            Dim Hold_Update As Integer, Hold_Cloud_id As Integer, Hold_During_Team_id As Integer, Start_Section As Integer
            Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Pre_Comments = ""
            Comments = ""
            Dim dtd As String = ""
            Dim fg As String = ""
            Dim HoldRequested As String = ""
            Dim HoldVisitors As String = ""
            Dim Hold_person_id As Integer
            Dim Hold_surname_id As Integer
            While Text_File.Peek <> -1
                If Flag = 0 Then
                    Flag = -1
                    holdsurname = Text_File.ReadLine()
                    Hold_Update = Val(Text_File.ReadLine())
                    Hold_Cloud_id = CInt(Val(Text_File.ReadLine()))
                    Hold_During_Team_id = CInt(Val(Text_File.ReadLine()))
                    dtd = Text_File.ReadLine()
                    HoldRequested = Text_File.ReadLine()
                    HoldVisitors = Text_File.ReadLine()
                    Hold_person_id = Get_Correct_Person_id(Val(Text_File.ReadLine()))
                    Hold_surname_id = Get_Correct_Surname_id(Val(Text_File.ReadLine()))
                Else
                    fg = Text_File.ReadLine()
                    ' The marker line itself is stored nowhere; every line after it goes to
                    ' Comments, including any further marker-free text.
                    If fg = "#Field Separator#" Then
                        Start_Section = -1
                    Else
                        If Start_Section = 0 Then
                            Pre_Comments = Pre_Comments & fg & Carriage_R
                        Else
                            Comments = Comments & fg & Carriage_R
                        End If
                    End If
                End If
100:
            End While
            ' Same single-empty-line rule as the notes in Check_Visitation_Update_Notes, applied
            ' separately to each section.
            If Len(Pre_Comments) = 2 Then
                If InStr(Pre_Comments, vbCr) > 0 Then
                    Pre_Comments = ""
                End If
            End If
            If Len(Comments) = 2 Then
                If InStr(Comments, vbCr) > 0 Then
                    Comments = ""
                End If
            End If
            Text_File.Close()
            Text_File.Dispose()
            ' dtd is in year,month,day order. A missing part or an impossible date throws here or
            ' at the New Date below and is logged as 616. That skips all three table steps, but
            ' the log line after the outer Try still runs.
            New_Data = dtd.Split(CChar(","))
            new_year = CInt(Val(New_Data(0)))
            new_month = CInt(Val(New_Data(1)))
            new_day = CInt(Val(New_Data(2)))

            Dim dto As Date = New Date(new_year, new_month, new_day)
            ' Each of the three table steps has its own Try, so a failure adding the visitation
            ' row does not stop the request deletion or the history entry.
            Try
                If Hold_Update <> 0 Then

                    OpenSE("tbl_visitation")
                    AddRowSE()
                    RowDataSE("surname_id", Hold_surname_id)
                    RowDataSE("Date1", dto)
                    RowDataSE("Requested_by", HoldRequested)
                    RowDataSE("visitor", HoldVisitors)
                    RowDataSE("pre_comments", Pre_Comments)
                    RowDataSE("Comments", Comments)
                    UpdateRowSE()
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(613, ex)
            End Try
            Try
                ' Removes every request with this Cloud_ID, not just the first, so the completed
                ' request leaves no copies behind.
                OpenSE("SELECT * FROM tbl_Visitation_Request WHERE Cloud_ID=" & Hold_Cloud_id & ";")
                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(614, ex)
            End Try
            Try
                If Hold_person_id > 0 Then
                    OpenSE("tbl_visitation_history")
                    AddRowSE()
                    RowDataSE("surname_id", Hold_surname_id)
                    RowDataSE("Date1", dto)
                    RowDataSE("person_id", Hold_person_id)
                    ' The during-team id is stored in the history row's Cloud_id column, the
                    ' column Check_Visitation_Request_Record_Deleted_History later matches on.
                    RowDataSE("Cloud_id", Hold_During_Team_id)
                    UpdateRowSE()
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(615, ex)
            End Try
        Catch ex As Exception
            Error_Record(616, ex)
        End Try
        Process_Records(Process_postion) = "Visitation Completed for the " & holdsurname & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub
    ''' <summary>
    ''' Reads a cloud id and a surname, then deletes only the first history row whose Cloud_ID
    ''' matches. When no row matches nothing is deleted, but the log entry is still written.
    ''' </summary>
    Public Sub Check_Visitation_Request_Record_Deleted_History(User_Name As String, File_Name As String)
        Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
        Dim Cloud_Id As Integer = CInt(Val(Text_File.ReadLine()))
        Dim Surname1 As String = Text_File.ReadLine()
        Text_File.Close()
        Text_File.Dispose()
        OpenSE("SELECT * FROM tbl_Visitation_history WHERE Cloud_ID=" & Cloud_Id & ";")
        If MaxRowSE > -1 Then
            DeleteRowSE(0)
            SaveSE()
        End If
        Process_Records(Process_postion) = "Visitation History Deleted for the " & Surname1 & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub


    ''' <summary>
    ''' Reads a cloud id and a surname, then deletes only the first visitation request row whose
    ''' Cloud_ID matches, logging the surname either way.
    ''' </summary>
    Public Sub Check_Visitation_Request_Record_Deleted(User_Name As String, File_Name As String)
        Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
        Dim Cloud_Id As Integer = CInt(Val(Text_File.ReadLine()))
        Dim Surname1 As String = Text_File.ReadLine()
        Text_File.Close()
        Text_File.Dispose()
        OpenSE("SELECT * FROM tbl_visitation_request WHERE Cloud_ID=" & Cloud_Id & ";")
        If MaxRowSE > -1 Then
            DeleteRowSE(0)
            SaveSE()
        End If
        Process_Records(Process_postion) = "Visitation Request Deleted for the " & Surname1 & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub

    ''' <summary>
    ''' The header lines are cloud id, a year,month,day date, person id, team id, requested by,
    ''' email flag and surname; all remaining lines are notes. The request found by Cloud_ID has its
    ''' fields overwritten on row 0.
    ''' </summary>
    Public Sub Check_Visitation_Request_Updated(User_Name As String, File_Name As String)
        Dim Notes As String = "", Requested_By As String = "", Surname_1 As String = ""
        Dim flag As Integer, Cloud_Id As Integer, New_Date As Date, Person_id As Integer, Team_Id As Integer, Email As Integer
        Dim Read_Failed As Boolean
        Try
            Using Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            flag = 0
            While Text_File.Peek <> -1
                If flag = 0 Then
                    flag = -1
                    Cloud_Id = CInt(Val(Text_File.ReadLine()))
                    New_Data = Text_File.ReadLine().Split(CChar(","))
                    ' The three string parts are converted implicitly by the Date constructor, so
                    ' a missing or non-numeric part throws and is handled through Read_Failed.
                    New_Date = New Date(New_Data(0), New_Data(1), New_Data(2))
                    Person_id = Get_Correct_Person_id(Val(Text_File.ReadLine()))
                    Team_Id = Get_Correct_Visitation_Setup_id(Val(Text_File.ReadLine()))
                    Requested_By = Text_File.ReadLine()
                    Email = CInt(Val(Text_File.ReadLine()))
                    Surname_1 = Text_File.ReadLine()
                Else
                    Notes = Notes & Text_File.ReadLine() & Carriage_R
                End If
            End While
            If Len(Notes) = 2 Then
                If InStr(Notes, vbCr) > 0 Then
                    Notes = ""
                End If
            End If
            Text_File.Close()
            Text_File.Dispose()
            End Using
        Catch ex As Exception
            Error_Record(617, ex)
            ' Set so the database step is skipped entirely rather than writing zeroed or partly
            ' read values over an existing request.
            Read_Failed = True
        End Try
        Try
            If Read_Failed Then Exit Try
            OpenSE("SELECT * FROM Tbl_visitation_request WHERE Cloud_ID=" & Cloud_Id & ";")
            EditSE("Request_Date", 0, New_Date)
            EditSE("person_id", 0, Person_id)
            EditSE("team_id", 0, Team_Id)
            EditSE("pre_notes", 0, Notes)
            EditSE("Requested_by", 0, Requested_By)
            ' An email value of -1 or below in the file leaves the stored email unchanged; 0 and
            ' above overwrite it.
            If Email > -1 Then
                EditSE("email", 0, Email)
            End If
            SaveSE()
        Catch ex As Exception
            Error_Record(618, ex)
        End Try
        Process_Records(Process_postion) = "Visitation Request Updated for the " & Surname_1 & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub

    ''' <summary>
    ''' The file is a series of two-line pairs: an incoming surname id and a target number. Each
    ''' pair replaces any existing target rows for that surname. A number of 0 or less only clears
    ''' them, so a surname ends with at most one target row.
    ''' </summary>
    Public Sub Check_Visitation_Target(User_Name As String, File_Name As String)
        Dim Set_surname As Integer, Number As Integer
        Try
            Dim Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            While Text_File.Peek <> -1
                Set_surname = CInt(Val(Text_File.ReadLine()))
                Number = CInt(Val(Text_File.ReadLine()))
                Set_surname = Get_Correct_Surname_id(Set_surname)
                OpenSE("SELECT * FROM [tbl_visitation_target] WHERE [Surname_ID]=" & Set_surname & ";")
                ' Clearing first means a repeated surname in the file leaves only the last pair's
                ' target.
                DeleteAllRowsSE()
                Try
                    If Number > 0 Then
                        AddRowSE()
                        RowDataSE("surname_id", Set_surname)
                        RowDataSE("target", Number)
                        UpdateRowSE()
                    End If
                    ' Saved in both branches so that a clear without a new target is still
                    ' persisted.
                    SaveSE()
                Catch ex As Exception
                    Error_Record(619, ex)
                End Try
            End While
            Text_File.Close()
            Text_File.Dispose()
        Catch ex As Exception
            Error_Record(620, ex)
        End Try
        Process_Records(Process_postion) = "Visitation Target Updated - Updated by " & User_Name
        Process_postion += 1
    End Sub

    ''' <summary>
    ''' The header matches Check_Visitation_Request_Updated with an added surname id after the cloud
    ''' id; all remaining lines are notes. A new request row is inserted holding all of these
    ''' values.
    ''' </summary>
    Public Sub Check_Visitation_Request_Record(User_Name As String, File_Name As String)
        Dim Notes As String = "", Requested_By As String = "", Surname_1 As String = ""
        Dim flag As Integer, Cloud_Id As Integer, Person_id As Integer, Team_Id As Integer
        Dim Surname_Id As Integer, New_Date As Date, email As Integer
        Dim Read_Failed As Boolean
        Try
            Using Text_File As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            flag = 0
            While Text_File.Peek <> -1
                If flag = 0 Then
                    flag = -1
                    Cloud_Id = CInt(Val(Text_File.ReadLine()))
                    Surname_Id = Get_Correct_Surname_id(Val(Text_File.ReadLine()))
                    New_Data = Text_File.ReadLine().Split(CChar(","))
                    New_Date = New Date(New_Data(0), New_Data(1), New_Data(2))
                    Person_id = Get_Correct_Person_id(Val(Text_File.ReadLine()))
                    Team_Id = Get_Correct_Visitation_Setup_id(Val(Text_File.ReadLine()))
                    Requested_By = Text_File.ReadLine()
                    email = CInt(Val(Text_File.ReadLine()))
                    Surname_1 = Text_File.ReadLine()
                Else
                    Notes = Notes & Text_File.ReadLine() & Carriage_R
                End If
            End While
            If Len(Notes) = 2 Then
                If InStr(Notes, vbCr) > 0 Then
                    Notes = ""
                End If
            End If
            Text_File.Close()
            Text_File.Dispose()
            End Using
        Catch ex As Exception
            Error_Record(621, ex)
            Read_Failed = True
        End Try
        Try
            If Read_Failed Then Exit Try
            OpenSE("Tbl_visitation_request")
            AddRowSE()
            RowDataSE("Request_Date", New_Date)
            RowDataSE("person_id", Person_id)
            RowDataSE("team_id", Team_Id)
            RowDataSE("surname_id", Surname_Id)
            RowDataSE("pre_notes", Notes)
            RowDataSE("Requested_by", Requested_By)
            RowDataSE("email", email)
            ' Cloud_Id is the key the notes-update, request-update, completed and deleted Subs use
            ' to find this row later.
            RowDataSE("Cloud_Id", Cloud_Id)
            UpdateRowSE()
            SaveSE()
        Catch ex As Exception
            Error_Record(622, ex)
        End Try
        Process_Records(Process_postion) = "Visitation Request created for the " & Surname_1 & " Family - Updated by " & User_Name
        Process_postion += 1
    End Sub
#End Region

End Module
