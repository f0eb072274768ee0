''' <summary>
''' Applies unpacked update files to the local finance tables: project setup changes, per-person
''' amounts for a date, date deletion, date changes and date notes. Each public Check_ routine reads
''' its file from Update_Unpack_Folder, maps the sender's project id to a local one with
''' Get_Correct_Finance_Setup_id, finds or creates the finance date row with Get_Finance_Date_ID,
''' edits rows through DB_Family_Edit_Single and then appends a line to Process_Records at
''' Process_postion. The edit calls take no handle, so each OpenSE, including those inside
''' Get_Finance_Date_ID and Get_Finance_DB_Time_Stamp, replaces what the following ViewSE, EditSE
''' and MaxRowSE act on, and a routine must open its own target after those lookups. Find_Date fills
''' the shared DB_SQL_Date and DB_Save_Date before the date lookups use them, and the record update
''' sets Guest_Time_Stamp before Cloud_Finance_Save_New_TimeStamp stores it.
''' </summary>
Module Finance_Update

    ''' <summary>
    ''' Each line holds fields separated by ChrW(9786): an action code, the sender's project id, a
    ''' project name and a position. Code 1 renames and repositions the matching local project, code
    ''' 2 deletes it, code 3 adds it under a new local id, and any other code is ignored.
    ''' </summary>
    Public Sub Check_Finance_Setup(User_Name As String, File_Name As String)
        Dim x1 As Integer
        Dim Unique_id As Integer

        Try
            Call DB_Family_Edit_Single.OpenSE("tbl_finance_project")
            Dim fp As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Dim STemp As String
            Dim csv_temp As Double
            Dim i As Integer
            Do While fp.Peek() <> -1
                STemp = fp.ReadLine()
                ' After a delete or add has been saved, x1 is -1 and the table is reopened before
                ' the next line is handled, so the row search below runs on reloaded rows rather
                ' than on indices from before the save.
                If x1 = -1 Then
                    x1 = 0
                    Call DB_Family_Edit_Single.OpenSE("tbl_finance_project")
                End If

                New_Data = STemp.Split(ChrW(9786))
                csv_temp = Val(New_Data(0))
                If csv_temp = 1 Then
                    ' Linear search over rows 0 to MaxRowSE; only the first row whose id equals
                    ' the mapped sender id is changed. These edits are not saved per line but by
                    ' the SaveSE after the loop.
                    For i = 0 To MaxRowSE
                        Try
                            If DB_Family_Edit_Single.ViewSE("finance_project_id", i) = Get_Correct_Finance_Setup_id(CInt(Val(New_Data(1)))) Then
                                DB_Family_Edit_Single.EditSE("finance_project", i, New_Data(2))
                                DB_Family_Edit_Single.EditSE("Position1", i, Val(New_Data(3)))
                                Exit For
                            End If
                        Catch ex As Exception
                            Call Error_Record(525, ex)
                        End Try
                    Next i
                ElseIf csv_temp = 2 Then
                    For i = 0 To MaxRowSE
                        Try
                            If DB_Family_Edit_Single.ViewSE("finance_project_id", i) = Get_Correct_Finance_Setup_id(CInt(Val(New_Data(1)))) Then
                                x1 = -1
                                ' The deletion is saved at once, and x1 makes the next line reopen
                                ' the table first.
                                DB_Family_Edit_Single.DeleteRowSE(i)
                                DB_Family_Edit_Single.SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Call Error_Record(526, ex)
                        End Try
                    Next i
                ElseIf csv_temp = 3 Then
                    Try
                        ' The row is added only when get_unique_id returns -1; otherwise this line
                        ' changes nothing.
                        If get_unique_id(Unique_id, 16) = -1 Then
                            Call DB_Family_Edit_Single.AddRowSE()
                            Call DB_Family_Edit_Single.RowDataSE("finance_project", New_Data(2))
                            Call DB_Family_Edit_Single.RowDataSE("finance_project_id", Unique_id)
                            Call DB_Family_Edit_Single.RowDataSE("Position1", Val(New_Data(3)))
                            Call DB_Family_Edit_Single.UpdateRowSE()
                            Call Update_Finance_Setup_two_id(Unique_id, CInt(Val(New_Data(1))))
                            x1 = -1
                            Call DB_Family_Edit_Single.SaveSE()
                        End If
                    Catch ex As Exception
                        Call Error_Record(527, ex)
                    End Try
                End If
            Loop
            ' Saves any pending code 1 edits; the log entry is written only when the whole file
            ' has been read without an exception reaching the outer handler.
            Call DB_Family_Edit_Single.SaveSE()
            fp.Close()
            fp.Dispose()
            Process_Records(Process_postion) = "Financial Setup - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Call Error_Record(528, ex)
        End Try

    End Sub
    ''' <summary>
    ''' File layout is a count line, the sender's project id, a time stamp text, then one line per
    ''' person holding a person id and an amount separated by ChrW(9786). The amounts are applied
    ''' only when the sender's stamp is newer than the one stored on the date row.
    ''' </summary>
    Public Sub Check_Finance_Record_Update(User_Name As String, File_Name As String)
        Dim ST_Temp As String
        Dim newfile As Integer
        Dim record_count As Integer
        Dim Project_Id As Integer
        Try
            ST_Temp = ""
            ' Find_Date sets DB_SQL_Date and DB_Save_Date from the file name; the date row lookup
            ' further down depends on them.
            Call Find_Date(File_Name)
            Dim asc_Temp As Integer
            Dim TDate_Id As Integer
            Dim data_person(0) As Integer
            Dim data_value(0) As Single
            Dim Save_Failed As Boolean = False
            Using fp As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            newfile = 0
            record_count = 0
            Do While fp.Peek() <> -1
                If newfile = 0 Then
                    newfile = -1
                    ' The three header lines are consumed on the first pass; every later pass
                    ' reads one person line.
                    Dim total_line As Integer = CInt(Val(fp.ReadLine()))
                    Project_Id = Get_Correct_Finance_Setup_id(CInt(Val(fp.ReadLine)))
                    ST_Temp = fp.ReadLine
                    ' The bound is the declared count clamped between 0 and the file's byte
                    ' length, so a negative or very large count cannot size the arrays beyond the
                    ' file; e.g. a count of 4 in a 300-byte file gives bound 4 and slots 0 to 4.
                    Dim array_bound As Integer = CInt(Math.Max(0L, Math.Min(CLng(total_line), fp.BaseStream.Length)))
                    ReDim data_person(array_bound)
                    ReDim data_value(array_bound)

                Else
                    New_Data = fp.ReadLine().Split(ChrW(9786))
                    data_person(record_count) = CInt(Val(New_Data(0)))
                    ' An empty amount becomes 0, which the apply step below treats as removing
                    ' that person's row.
                    If Len(New_Data(1)) > 0 Then
                        asc_Temp = Asc(Left1(New_Data(1), 1)) 'Could be a currency sign; remove it 
                        ' Val stops at the first non-numeric character, so "$12.50" would read as
                        ' 0; dropping the leading sign leaves "12.50", which reads as 12.5.
                        If asc_Temp = 128 Or asc_Temp = 36 Or asc_Temp = 163 Then
                            New_Data(1) = Right1(New_Data(1), Len(New_Data(1)) - 1)
                        End If
                        data_value(record_count) = CSng(Val(New_Data(1)))
                    Else
                        data_value(record_count) = 0
                    End If
                    record_count = record_count + 1
                End If
            Loop
            fp.Close()
            fp.Dispose()
            End Using
            ' Must run before tbl_finance_data is opened, because this call and the stamp read
            ' below both reopen the shared edit context. A missing date row is created here.
            TDate_Id = Get_Finance_Date_ID(Project_Id, DB_SQL_Date, DB_Save_Date)
            ' tbl_Finance_data
            Guest_Time_Stamp = Get_Guest_Time_Stamp(ST_Temp)
            ' When the date row has no row or no readable stamp, this returns the 1900 value, so
            ' any sender stamp compares newer and the file is applied.
            DB_Time_Stamp = Get_Finance_DB_Time_Stamp(TDate_Id)
            'Compare the time stamps to see which one is newer
            If Guest_Time_Stamp > DB_Time_Stamp Then
                ' Opens only this date's data rows; the Select below checks the dataset table
                ' "QRY_1" to see whether the person already has a row before searching for its
                ' index.
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_finance_data] WHERE [finance_date_id]=" & TDate_Id & ";")
                For n1 As Integer = 0 To UBound(data_person)
                    Try
                        If Dtset_S_E.Tables("QRY_1").Select("person_id=" & data_person(n1)).length > 0 Then
                            For i As Integer = 0 To MaxRowSE
                                ' Rows in the Deleted state are skipped, since reading fields of a
                                ' deleted DataRow throws.
                                If DB_Family_Edit_Single.RowStateSE(i) <> DataRowState.Deleted Then
                                    If DB_Family_Edit_Single.ViewSE("person_id", i) = data_person(n1) Then
                                        ' A positive amount overwrites the stored one; zero or a
                                        ' negative amount removes the person's row for this date.
                                        If data_value(n1) > 0 Then
                                            DB_Family_Edit_Single.EditSE("Data", i, data_value(n1))
                                        Else
                                            DB_Family_Edit_Single.DeleteRowSE(i)
                                        End If
                                        Try
                                            ' Each change is saved at once; DoEvents lets the
                                            ' window process messages during long files, and a
                                            ' failed save only sets Save_Failed so the remaining
                                            ' people are still processed.
                                            Application.DoEvents()
                                            Call DB_Family_Edit_Single.SaveSE()
                                        Catch ex As Exception
                                            Save_Failed = True
                                            Call Error_Record(530, ex)
                                        End Try
                                        Exit For
                                    End If
                                End If
                            Next i
                        Else
                            ' A person without a row gets one only for a positive amount; zero is
                            ' not stored.
                            If data_value(n1) > 0 Then
                                Call DB_Family_Edit_Single.AddRowSE()
                                Call DB_Family_Edit_Single.RowDataSE("finance_date_id", TDate_Id)
                                Call DB_Family_Edit_Single.RowDataSE("Data", data_value(n1))
                                Call DB_Family_Edit_Single.RowDataSE("person_id", data_person(n1))
                                Call DB_Family_Edit_Single.UpdateRowSE()
                                Try
                                    Application.DoEvents()
                                    Call DB_Family_Edit_Single.SaveSE()
                                Catch ex As Exception
                                    Save_Failed = True
                                    Call Error_Record(530, ex)
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        Save_Failed = True
                        Call Error_Record(529, ex)
                    End Try
                Next n1
                ' The sender's stamp is stored only if every save succeeded, so a partly failed
                ' file still compares newer and is applied again when it next arrives.
                If Not Save_Failed Then Call Cloud_Finance_Save_New_TimeStamp(TDate_Id)
                Process_Records(Process_postion) = "Financial Records for " & DB_Save_Date & " - Updated by " & User_Name
                Process_postion = Process_postion + 1
            End If
        Catch ex As Exception
            Call Error_Record(531, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first line, the sender's project id, is read; the date itself comes from the file
    ''' name through Find_Date.
    ''' </summary>
    Public Sub Check_Finance_Delete_Update(User_Name As String, File_Name As String)
        Dim Project_Id As Integer
        Dim TDate_Id As Integer
        Try
            Call Find_Date(File_Name)
            Dim fp_chk As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Project_Id = Get_Correct_Finance_Setup_id(CInt(Val(fp_chk.ReadLine)))
            fp_chk.Close()
            fp_chk.Dispose()
            ' If no row exists for that date, Get_Finance_Date_ID creates one, and that row is the
            ' one removed below.
            TDate_Id = Get_Finance_Date_ID(Project_Id, DB_SQL_Date, DB_Save_Date)
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Finance_date] WHERE [Finance_date_id]=" & TDate_Id & " AND [Finance_project_id]=" & Project_Id & ";")
            ' Only the first matching row is deleted, and the log line is written whether or not a
            ' row matched.
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.DeleteRowSE(0)
            End If

            Call DB_Family_Edit_Single.SaveSE()
            Process_Records(Process_postion) = "Finance Date " & DB_Save_Date & " Deleted - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Call Error_Record(532, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Line one is the sender's project id, line two is skipped and line three holds the new date
    ''' text; the old date comes from the file name.
    ''' </summary>
    Public Sub Check_Finance_Change_Date_Update(User_Name As String, File_Name As String)
        Dim prj_id As Integer
        Dim date_id As Integer
        Dim date1 As String
        Dim date2 As String
        Try
            Call Find_Date(File_Name)
            Dim fp_chk As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            prj_id = Get_Correct_Finance_Setup_id(CInt(Val(fp_chk.ReadLine())))
            fp_chk.ReadLine()
            date1 = fp_chk.ReadLine
            ' Keeps the old save date for the log, because Find_Date below overwrites
            ' DB_Save_Date.
            date2 = DB_Save_Date
            fp_chk.Close()
            fp_chk.Dispose()

            ' The row is found with the old date, so this lookup has to run before
            ' Find_Date(date1).
            date_id = Get_Finance_Date_ID(prj_id, DB_SQL_Date, DB_Save_Date)
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Finance_date] WHERE [Finance_project_id]=" & prj_id & " AND [Finance_date_id] = " & date_id & " ;")
            ' DB_Save_Date now holds the new date, which is written into the date row opened
            ' above.
            Call Find_Date(date1)
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.EditSE("finance_date", 0, DB_Save_Date)
                Call DB_Family_Edit_Single.SaveSE()
            End If
            Process_Records(Process_postion) = "Finance Date Changed " & date2 & " to " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Call Error_Record(533, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The first line is the sender's project id and every further line is note text, joined with
    ''' Carriage_R between lines; e.g. lines "Paid" and "Late" give "Paid" &amp; Carriage_R &amp;
    ''' "Late".
    ''' </summary>
    Public Sub Check_Finance_Change_Note_Update(User_Name As String, File_Name As String)
        Dim newfile As Integer
        Dim record_count As Integer
        Dim NOTE As String
        Dim prj_id As Integer
        Try
            Call Find_Date(File_Name)
            Dim date_id As Integer
            Dim fp As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            newfile = 0
            record_count = 0
            NOTE = ""
            Do While fp.Peek() <> -1
                If newfile = 0 Then
                    newfile = -1
                    prj_id = Get_Correct_Finance_Setup_id(CInt(Val(fp.ReadLine())))
                Else
                    ' record_count only marks that a line is already in NOTE, so the separator
                    ' goes between lines and never before the first.
                    If record_count = 1 Then
                        NOTE = NOTE & Carriage_R
                    End If
                    NOTE = NOTE & fp.ReadLine
                    record_count = 1
                End If
            Loop
            fp.Close()
            fp.Dispose()

            ' Creates the date row when it is missing, so the memo has a date id to attach to.
            date_id = Get_Finance_Date_ID(prj_id, DB_SQL_Date, DB_Save_Date)
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Finance_memo] WHERE [Finance_date_id] = " & date_id & " ;")

            ' tbl_Finance_memo
            Call DB_Family_Edit_Single.AddRowSE()
            ' Existing memo rows for this date are removed, so the incoming note replaces the
            ' stored one instead of sitting beside it.
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            Call DB_Family_Edit_Single.RowDataSE("Finance_date_id", date_id)
            Call DB_Family_Edit_Single.RowDataSE("Notes", NOTE)
            Call DB_Family_Edit_Single.UpdateRowSE()

            Call DB_Family_Edit_Single.SaveSE()
            Process_Records(Process_postion) = "Finance Notes Updated for " & DB_Save_Date & " - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Call Error_Record(534, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the id of the date row for this project and SQL date, creating the row with a new id
    ''' and the display date when none exists. The parameters shadow the shared variables of the
    ''' same names, and the call leaves tbl_finance_date open in the shared edit context.
    ''' </summary>
    Public Function Get_Finance_Date_ID(prj As Integer, DB_SQL_Date As String, DB_Save_Date As String) As Integer
        ' The # delimiters make DB_SQL_Date a date literal in the query, so it must already be in
        ' a form the database reads as a date.
        Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_finance_date] WHERE [finance_date] = #" & DB_SQL_Date & "# AND [finance_project_id]=" & prj & ";")
        Dim iid As Integer
        If MaxRowSE > -1 Then
            iid = CInt(DB_Family_Edit_Single.ViewSE("finance_date_id", 0))
        Else
            ' A new date row is written only when get_unique_id returns -1.
            If get_unique_id(iid, 20) = -1 Then
                Call DB_Family_Edit_Single.AddRowSE()
                Call DB_Family_Edit_Single.RowDataSE("finance_date_id", iid)
                Call DB_Family_Edit_Single.RowDataSE("finance_date", DB_Save_Date)
                Call DB_Family_Edit_Single.RowDataSE("finance_project_id", prj)
                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If
        End If
        Get_Finance_Date_ID = iid
    End Function
    ''' <summary>
    ''' Writes the shared Guest_Time_Stamp, so the caller must have set it from the current file
    ''' beforehand.
    ''' </summary>
    Public Sub Cloud_Finance_Save_New_TimeStamp(Date_id As Integer)
        Try
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Finance_date] WHERE [Finance_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                Call DB_Family_Edit_Single.SaveSE()
            End If
        Catch ex As Exception
            Call Error_Record(535, ex)
        End Try
    End Sub
    Public Function Get_Finance_DB_Time_Stamp(Date_id As Integer) As Date
        Try
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_finance_date] WHERE [finance_date_id] = " & Date_id & ";")
            ' If the row is missing or its stamp cannot be converted by CDate, the caller gets the
            ' same 1900 value either way.
            If MaxRowSE > -1 Then
                Get_Finance_DB_Time_Stamp = CDate(DB_Family_Edit_Single.ViewSE("Time_Stamp", 0))
            Else
                Get_Finance_DB_Time_Stamp = #1/1/1900 12:00:01 AM# 'start at long time ago to create record
            End If
        Catch ex As Exception
            Get_Finance_DB_Time_Stamp = #1/1/1900 12:00:01 AM# 'start at long time ago to create record
        End Try
    End Function
End Module
