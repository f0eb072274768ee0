' Applies Email/SMS list changes read from files in Update_Unpack_Folder to the tbl_list_name and
' tbl_list_groups tables through the OpenSE, AddRowSE, EditSE and SaveSE helpers. New and resaved
' lists use one file shape: a block of single-value header lines whose first value is the highest
' group-record index, then one ☺-separated line per group member. Those member lines are staged in
' the module-level Record_Info array before any table is touched. Updated lists instead carry one
' command per line, applied as soon as it is read. Failures inside the reading and writing steps
' go to Error_Record with a per-step code rather than being thrown, and on its normal path each
' routine ends by adding a status line to Process_Records at Process_postion.
Imports System.IO
Module Email_SMS_List
    ''' <summary>
    ''' Staging table shared by the new and resaved routines, with one row per group member: column
    ''' 0 is the person id, 1 the forced-list value and 2 the forced person id, as read from the
    ''' file. The upper bound of -1 makes it start with no rows, and each file's header
    ''' re-dimensions it before any records are filled.
    ''' </summary>
    Dim Record_Info(-1, 0 To 3) As Integer
    ''' <summary>
    ''' Holds the #-separated person ids of the current command in Check_Updated_List_Setup, and is
    ''' emptied at the start of every line.
    ''' </summary>
    Dim fm_data() As String = {}

    ''' <summary>
    ''' Accepts a header's highest record index only from -1 (no group records) up to the file's
    ''' length in bytes. Each record needs at least one character, so a larger count cannot be real,
    ''' and rejecting it stops the ReDim from allocating a huge array; for example, a 300-byte file
    ''' allows at most 300.
    ''' </summary>
    Private Function Record_Max_In_Range(Record_Max As Integer, reader As StreamReader) As Boolean
        ' every record takes at least one character of the file
        Return Record_Max >= -1 AndAlso Record_Max <= reader.BaseStream.Length
    End Function

#Region "Check Email/SMS list setup"
    '========================================================================
    ' Saving New Email List setup
    '========================================================================
    Public Sub Check_New_List_Setup(User_Name As String, File_Name As String)
        Dim List_Name As String = ""
        Dim List_order As String = ""
        Dim List_order_ative As String = ""
        Dim z As Integer
        Dim x As Integer
        Dim List_Send As Integer
        Dim List_Old_id As Integer
        Dim List_Type As Integer
        Dim List_id As Integer
        Dim List_other As Integer
        Dim List_hidden As Integer
        Dim List_Name_id As Integer
        ' The reader is opened outside the Try, so a missing file raises to the caller instead of
        ' going to Error_Record.
        Dim text_file As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
        Try
            ' z is a header flag: it is 0 until the nine header lines are read and -1 afterwards,
            ' so every later line is treated as a group record, while x counts those records.
            z = 0
            x = 0
            While text_file.Peek <> -1

                If z = 0 Then
                    z = -1
                    ' Header order is highest group index, send, name, old id, type, hidden, other
                    ' surname, order, order active; Val turns a non-numeric line into 0.
                    List_Name_id = Val(text_file.ReadLine)
                    List_Send = Val(text_file.ReadLine)
                    List_Name = text_file.ReadLine
                    List_Old_id = Val(text_file.ReadLine)
                    List_Type = Val(text_file.ReadLine)
                    List_hidden = Val(text_file.ReadLine)
                    List_other = Val(text_file.ReadLine)
                    List_order = text_file.ReadLine
                    List_order_ative = text_file.ReadLine
                    If Not Record_Max_In_Range(List_Name_id, text_file) Then
                        ' Set to -1 before throwing so the group loop below runs zero times
                        ' instead of reading a Record_Info sized by an earlier file.
                        List_Name_id = -1
                        Throw New InvalidDataException("List group count is out of range")
                    End If
                    ' Example: a header value of 2 gives rows 0 to 2, so three record lines are
                    ' expected; a fourth would overrun the array, end reading through the catch,
                    ' and be logged as error 514.
                    ReDim Record_Info(List_Name_id, 0 To 3)
                Else
                    ' Only the first three ☺ fields are used; a line with fewer raises and stops
                    ' reading.
                    New_Data = text_file.ReadLine.Split("☺")
                    Record_Info(x, 0) = Val(New_Data(0))
                    Record_Info(x, 1) = Val(New_Data(1))
                    Record_Info(x, 2) = Val(New_Data(2))
                    x = x + 1
                End If
            End While
        Catch ex As Exception
            Error_Record(514, ex)
        End Try
        ' Closed after the Try so the file is released even when a bad line ended reading early.
        text_file.Close()
        text_file.Dispose()
        Try
            ' List_id is not assigned anywhere else in this method, so the id used for the list
            ' row and all its group rows is whatever this call leaves in it; the list row is
            ' written only when the call returns -1.
            Dim sucessfull = get_unique_id(List_id, 57)
            If sucessfull = -1 Then
                OpenSE("tbl_list_name")
                AddRowSE()
                RowDataSE("list_name", List_Name)
                RowDataSE("list_id", List_id)
                RowDataSE("list_type", List_Type)
                RowDataSE("list_Send", List_Send)
                RowDataSE("list_hidden", List_hidden)
                RowDataSE("list_other_surname", List_other)
                RowDataSE("list_order", List_order)
                RowDataSE("list_order_active", List_order_ative)
                UpdateRowSE()
                SaveSE()
                ' Pairs the new id with the id carried in the file, after the list row has been
                ' saved.
                Update_List_Record_two_id(List_id, List_Old_id)
            End If
            ' adding Groups
            Dim a As Integer
            ' Runs whether or not the list row above was written, and adds nothing when
            ' List_Name_id is -1. Columns 0 and 2 are person ids and pass through
            ' Get_Correct_Person_id, column 1 is stored as read, and all rows are saved by the
            ' single SaveSE after the loop.
            OpenSE("tbl_list_groups")
            For a = 0 To List_Name_id
                AddRowSE()
                RowDataSE("list_id", List_id)
                RowDataSE("person_id", Get_Correct_Person_id(Record_Info(a, 0)))
                RowDataSE("forced_list", Record_Info(a, 1))
                RowDataSE("forced_person", Get_Correct_Person_id(Record_Info(a, 2)))
                UpdateRowSE()
            Next
            SaveSE()
        Catch ex As Exception
            Error_Record(515, ex)
        End Try
        ' Reached even if reading or saving failed, since both failures are caught above.
        Process_Records(Process_postion) = "New Email/SMS List Created - Updated by " & User_Name
        Process_postion = Process_postion + 1
    End Sub
#End Region
#Region "Check Email/SMS list setup"
    ' ==================================================================
    ' updating existing list
    '   ===============================================================
    Public Sub Check_Updated_List_Setup(User_Name As String, File_Name As String)
        Dim List_id As Integer
        Dim count As Integer
        Dim data As Integer
        Dim i As Integer
        Dim fm_count As Integer
        Dim fm_sql As String

        ' Each line is one command: field 0 picks the action, field 1 is a list setup id mapped
        ' through Get_List_Setup_id, and the remaining fields depend on the action. Commands run
        ' in file order with no staging.
        Try
            Dim log_file As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While log_file.Peek <> -1
                fm_data = {}
                ' Per-line Try: a malformed line is logged as 521 and the loop moves on to the
                ' next line.
                Try
                    New_Data = log_file.ReadLine.Split("☺")
                    List_id = Get_List_Setup_id(Val(New_Data(1)))
                    data = Val(New_Data(0))
                    Select Case data
                        Case 1
                            ' visabile sql
                            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & List_id & ";")
                            ' list_hidden is changed, to field 2, only when it is currently 0.
                            Dim d As Integer = ViewSE("list_hidden", 0)
                            If d = 0 Then
                                EditSE("list_hidden", 0, Val(New_Data(2)))
                                SaveSE()
                            End If
                            ' A group row is added only when none exists for the person in field
                            ' 3; the new row takes its person, forced-list and forced-person
                            ' values from fields 5, 6 and 7.
                            OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND [Person_id]=" & Get_Correct_Person_id(Val(New_Data(3))) & ";")
                            ' MaxRowSE is treated as the last row index, so -1 means the query
                            ' returned no rows.
                            If MaxRowSE = -1 Then
                                ' new entery
                                AddRowSE()
                                RowDataSE("list_id", List_id)
                                RowDataSE("person_id", Get_Correct_Person_id(Val(New_Data(5))))
                                RowDataSE("forced_list", Val(New_Data(6)))
                                RowDataSE("forced_person", Get_Correct_Person_id(Val(New_Data(7))))
                                UpdateRowSE()
                                SaveSE()
                            End If
                        Case 2
                            ' removal sql for 
                            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & List_id & ";")
                            ' Deletes only the list's name row; its tbl_list_groups rows are not
                            ' touched here.
                            DeleteAllRowsSE()
                            SaveSE()
                        Case 3
                            ' modifing sql for forcing 
                            Try
                                ' Field 2 holds person ids joined by #. fm_count is 0 before the
                                ' first id and -1 after, so only later ids get an OR prefix: "4#9"
                                ' becomes "( [person_id] =p4 OR [person_id] =p9)", where p4 and p9
                                ' are the mapped ids.
                                fm_data = New_Data(2).Split("#")
                                fm_count = 0
                                fm_sql = ""
                                For count = 0 To UBound(fm_data)
                                    If fm_count = 0 Then
                                        fm_sql = " [person_id] =" & Get_Correct_Person_id(Val(fm_data(count)))
                                        fm_count = -1
                                    Else
                                        fm_sql = fm_sql & " OR [person_id] =" & Get_Correct_Person_id(Val(fm_data(count)))
                                    End If
                                Next
                                fm_sql = "(" & fm_sql & ")"
                                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND " & fm_sql & ";")
                                ' Every matching row gets forced_list from field 3 and
                                ' forced_person from the mapped field 4, with a save after each
                                ' row.
                                For i = 0 To MaxRowSE
                                    EditSE("forced_list", i, Val(New_Data(3)))
                                    EditSE("forced_person", i, Get_Correct_Person_id(Val(New_Data(4))))
                                    SaveSE()
                                Next
                            Catch ex As Exception
                                Error_Record(516, ex)
                            End Try
                        Case 4
                            ' modifing sql for forcing 
                            Try
                                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND [Person_id] =" & Get_Correct_Person_id(Val(New_Data(2))) & ";")
                                If MaxRowSE > -1 Then
                                    ' Only the first matching row is edited.
                                    EditSE("forced_list", 0, Val(New_Data(3)))
                                    EditSE("forced_person", 0, Get_Correct_Person_id(Val(New_Data(4))))
                                    SaveSE()
                                End If
                            Catch ex As Exception
                                Error_Record(517, ex)
                            End Try
                        Case 5
                            ' modifing sql for foe un-forcing 
                            Try
                                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND [Person_id] =" & Get_Correct_Person_id(Val(New_Data(2))) & ";")
                                If MaxRowSE > -1 Then
                                    ' Clears both forcing columns to 0 on the first matching row.
                                    EditSE("forced_list", 0, 0)
                                    EditSE("forced_person", 0, 0)
                                    SaveSE()
                                End If
                            Catch ex As Exception
                                Error_Record(518, ex)
                            End Try
                        Case 6
                            ' removal sql for person ides for Email_sms group list
                            Try
                                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND [Person_id] =" & Get_Correct_Person_id(Val(New_Data(2))) & ";")
                                ' Deletes every group row for this list and person.
                                DeleteAllRowsSE()
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(519, ex)
                            End Try
                        Case 7
                            ' removal sql for person ides
                            Try
                                ' Builds the same OR clause as case 3, but deletes the matching
                                ' rows instead of editing them.
                                fm_data = New_Data(2).Split("#")
                                fm_count = 0
                                fm_sql = ""
                                For count = 0 To UBound(fm_data)
                                    If fm_count = 0 Then
                                        fm_sql = " [person_id] =" & Get_Correct_Person_id(Val(fm_data(count)))
                                        fm_count = -1
                                    Else
                                        fm_sql = fm_sql & " OR [person_id] =" & Get_Correct_Person_id(Val(fm_data(count)))
                                    End If
                                Next
                                fm_sql = "(" & fm_sql & ")"
                                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & List_id & " AND " & fm_sql & ";")
                                DeleteAllRowsSE()
                                SaveSE()
                            Catch ex As Exception
                                Error_Record(520, ex)
                            End Try
                    End Select
                Catch ex As Exception
                    Error_Record(521, ex)
                End Try
            Loop
            log_file.Close()
            log_file.Dispose()

            ' Only reached when the file was opened and read to the end; an error at that level
            ' goes to 522 with no status line.
            Process_Records(Process_postion) = "Email/SMS List updated - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(522, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces an existing list's settings and its whole membership from a resave file, using the
    ''' same header-then-records layout as a new list.
    ''' </summary>
    Public Sub Check_Resaved_List_Setup(User_Name As String, File_Name As String)
        Dim Modified_id As Integer
        Dim List_order As String = ""
        Dim List_order_ative As String = ""
        Dim Group_Count As Integer
        Dim Data_Count As Integer
        Dim Get_Group_Max As Integer
        Dim List_Send As Integer
        Dim List_hidden As Integer
        Dim List_other_surname As Integer
        Dim text_file As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
        Try
            Group_Count = 0
            Data_Count = 0
            While text_file.Peek <> -1

                If Group_Count = 0 Then
                    Group_Count = -1
                    ' Header order is highest group index, send, list setup id (mapped through
                    ' Get_List_Setup_id), hidden, other surname, order, order active; unlike the
                    ' new-list file there is no name, old id or type.
                    Get_Group_Max = Val(text_file.ReadLine)
                    List_Send = Val(text_file.ReadLine)
                    Modified_id = Get_List_Setup_id(Val(text_file.ReadLine))
                    List_hidden = Val(text_file.ReadLine)
                    List_other_surname = Val(text_file.ReadLine)
                    List_order = text_file.ReadLine
                    List_order_ative = text_file.ReadLine
                    If Not Record_Max_In_Range(Get_Group_Max, text_file) Then
                        ' Set to -1 before throwing so the re-add loop below runs zero times.
                        Get_Group_Max = -1
                        Throw New InvalidDataException("List group count is out of range")
                    End If
                    ReDim Record_Info(Get_Group_Max, 0 To 3)
                Else
                    New_Data = text_file.ReadLine.Split("☺")
                    Record_Info(Data_Count, 0) = Val(New_Data(0))
                    Record_Info(Data_Count, 1) = Val(New_Data(1))
                    Record_Info(Data_Count, 2) = Val(New_Data(2))
                    Data_Count = Data_Count + 1
                End If
            End While
        Catch ex As Exception
            Error_Record(523, ex)
        End Try
        text_file.Close()
        text_file.Dispose()
        Try
            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Modified_id & ";")
            ' Nothing is changed when the mapped id matches no list.
            If MaxRowSE > -1 Then
                EditSE("list_Send", 0, List_Send)
                EditSE("list_hidden", 0, List_hidden)
                EditSE("list_other_surname", 0, List_other_surname)
                EditSE("list_order", 0, List_order)
                EditSE("list_order_active", 0, List_order_ative)
                SaveSE()
                ' Membership is replaced, not merged: every existing group row for the list is
                ' deleted and saved before the staged rows are added. A rejected header leaves
                ' Get_Group_Max at -1, so the list then ends with no group rows.
                OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Modified_id & ";")
                DeleteAllRowsSE()
                SaveSE()
                ' Data_Count is reused here as the index into Record_Info.
                For Data_Count = 0 To Get_Group_Max
                    AddRowSE()
                    RowDataSE("list_id", Modified_id)
                    RowDataSE("person_id", Get_Correct_Person_id(Record_Info(Data_Count, 0)))
                    RowDataSE("forced_list", Record_Info(Data_Count, 1))
                    RowDataSE("forced_person", Get_Correct_Person_id(Record_Info(Data_Count, 2)))
                    UpdateRowSE()
                Next
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(524, ex)
        End Try
        Process_Records(Process_postion) = "Email/SMS Re Saved - Updated by " & User_Name
        Process_postion = Process_postion + 1
    End Sub
#End Region


End Module
