''' <summary>
''' Applies weekly update files unpacked into Update_Unpack_Folder to the weekly tables: amount
''' records, deleting a week, moving a week to another date, and replacing its notes. Each Check_
''' routine calls Find_Date on its file name first, because it then reads DB_SQL_Date and
''' DB_Save_Date. It resolves the week through Get_Weekly_Date_ID, which creates a tbl_Weekly_date
''' row when none exists. Amount updates are applied only when the file's timestamp is newer than
''' the one stored on that week's row. After a successful write, Cloud_Weekly_Save_New_TimeStamp
''' stores the newer stamp. Each routine appends a line to Process_Records at Process_postion.
''' </summary>
Module Weekly_Update
    Public Sub Check_Weekly_Record_Update(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim t_DB_Backup_Time_Stamp As String = ""
            Dim C_Count As Integer
            Dim P_Count As Integer
            Dim M_Count As Integer
            Dim Control_Max As Integer
            Dim Group_Max As Integer
            Call X_Common_Modulevb.Find_Date(File_Name)
            Dim temp_amount As String
            Dim temp_group_id As Integer
            Dim Generate_Weekly_Date_id As Integer
            Dim Setup_Date_id As Integer
            Dim Control_Ctr(0) As Integer
            Dim Control_Amt(0) As String
            Dim Group_Ctr(0) As Integer
            Dim Group_Amt(0) As String
            Using myreader As New System.IO.StreamReader((Update_Unpack_Folder & File_Name))
            C_Count = 0
            P_Count = 0
            M_Count = 0
            ' C_Count works as a header flag: the first pass reads four header lines and every
            ' later pass reads one data line.
            Do While myreader.Peek <> -1
                If C_Count = 0 Then
                    C_Count = -1
                    ' The header holds the highest control index, the highest group index, the
                    ' setup id and the backup timestamp, in that order, so the write loops run 0
                    ' To Control_Max and 0 To Group_Max inclusive.
                    Control_Max = Val(myreader.ReadLine)
                    Group_Max = Val(myreader.ReadLine)
                    Setup_Date_id = Get_Correct_Weekly_Setup_id(Val(myreader.ReadLine))
                    t_DB_Backup_Time_Stamp = myreader.ReadLine
                    ' -1 is allowed and means an empty section. ReDim(-1) gives an empty array and
                    ' "For 0 To -1" does not run. A count larger than the file's byte length
                    ' cannot be genuine, so the file is rejected before any array is sized from
                    ' it.
                    If Control_Max < -1 OrElse Group_Max < -1 OrElse Control_Max > myreader.BaseStream.Length OrElse Group_Max > myreader.BaseStream.Length Then
                        myreader.Close()
                        Throw New System.IO.InvalidDataException("Weekly update file has invalid record counts.")
                    End If
                    ReDim Control_Ctr(Control_Max)
                    ReDim Control_Amt(Control_Max)
                    ReDim Group_Ctr(Group_Max)
                    ReDim Group_Amt(Group_Max)
                Else
                    ' Fields are split on the "☺" character: field 0 is the record type, 1 is the
                    ' setup sub id and 2 is the amount. Lines of any type other than "1" or "2"
                    ' are read and ignored.
                    New_Data = myreader.ReadLine.Split("☺")
                    If New_Data(0) = "1" Then
                        ' P_Count and M_Count fill the arrays in file order, independently of each
                        ' other.
                        Control_Ctr(P_Count) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(1)))        ' gives us the cloud group range id
                        Control_Amt(P_Count) = New_Data(2)
                        P_Count += 1
                    End If
                    If New_Data(0) = "2" Then
                        Group_Ctr(M_Count) = Get_Correct_Weekly_Sub_Setup_id(Val(New_Data(1)))
                        Group_Amt(M_Count) = New_Data(2)
                        M_Count += 1
                    End If
                End If
            Loop
            myreader.Close()
            myreader.Dispose()
            End Using
            ' Find_Date has already been called, so the week id is looked up, or created, for the
            ' file's date.
            Generate_Weekly_Date_id = Get_Weekly_Date_ID(Setup_Date_id, DB_SQL_Date, DB_Save_Date)
            Guest_Time_Stamp = Get_Guest_Time_Stamp(t_DB_Backup_Time_Stamp)
            DB_Time_Stamp = Get_Weekly_DB_Time_Stamp(Generate_Weekly_Date_id)

            ' Get_Weekly_DB_Time_Stamp returns a 1900 value when the week row is missing or
            ' unreadable, so a week with no stored stamp is updated.
            If Guest_Time_Stamp > DB_Time_Stamp Then   ' if guest db are different to hosts
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_weekly_amount] WHERE [date_id]=" & Generate_Weekly_Date_id & ";")
                ' Rows are re-added from the file rather than merged, so amounts dropped on the
                ' guest side disappear here too.
                DB_Family_Edit_Single.DeleteAllRowsSE()   ' easier to totally delete and reenter incase any were removed during the week
                ' A failed save is logged, then rethrown, and ends up in the handler at code 636,
                ' which exits before the timestamp is saved. The stored stamp stays older, so the
                ' same file is applied again next time.
                Try
                    For Counter As Integer = 0 To Control_Max
                        DB_Family_Edit_Single.AddRowSE()
                        temp_group_id = Control_Ctr(Counter)
                        temp_amount = Control_Amt(Counter)
                        If Len(temp_amount) > 0 Then
                            ' Only control amounts lose their first character and a trailing
                            ' ".00". For example, "X12.00" becomes "12.00" and then "12", and Val
                            ' gives 12. Group amounts go to Val unchanged.
                            temp_amount = Right1(temp_amount, Len(temp_amount) - 1)
                            Try
                                If Right1(temp_amount, 3) = ".00" Then temp_amount = Left1(temp_amount, Len(temp_amount) - 3)
                            Catch ex As Exception
                                Call X_Common_Modulevb.Error_Record(633, ex)
                            End Try
                        End If
                        DB_Family_Edit_Single.RowDataSE(("date_id"), Generate_Weekly_Date_id)
                        DB_Family_Edit_Single.RowDataSE(("group_id"), temp_group_id)
                        DB_Family_Edit_Single.RowDataSE(("amount"), Val(temp_amount))
                        DB_Family_Edit_Single.UpdateRowSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Call X_Common_Modulevb.Error_Record(634, ex)
                            Throw
                        End Try
                    Next
                    ' The group rows go into the same date_id set as the control rows, one row per
                    ' index from 0 to Group_Max.
                    For Counter As Integer = 0 To Group_Max
                        DB_Family_Edit_Single.AddRowSE()
                        temp_group_id = Group_Ctr(Counter)
                        temp_amount = Group_Amt(Counter)
                        DB_Family_Edit_Single.RowDataSE(("date_id"), Generate_Weekly_Date_id)
                        DB_Family_Edit_Single.RowDataSE(("group_id"), temp_group_id)
                        DB_Family_Edit_Single.RowDataSE(("amount"), Val(temp_amount))
                        DB_Family_Edit_Single.UpdateRowSE()

                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Call X_Common_Modulevb.Error_Record(635, ex)
                            Throw
                        End Try
                    Next
                Catch ex As Exception
                    Call X_Common_Modulevb.Error_Record(636, ex)
                    Exit Sub
                End Try
                ' get new timestamp from the updated records so we can keep track
                Call Cloud_Weekly_Save_New_TimeStamp(Generate_Weekly_Date_id)
                Process_Records(Process_postion) = "Weekly Records for " & (DB_Save_Date) & " - Updated by " & (User_Name)
                Process_postion += 1
            End If
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(637, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first line of the file, the setup id, is read; the date comes from the file name
    ''' through Find_Date.
    ''' </summary>
    Public Sub Check_Weekly_Delete_Update(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim Setup_id As Integer
            Dim Date_id As Integer
            Call X_Common_Modulevb.Find_Date(File_Name)
            Dim myreader As System.IO.StreamReader = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Setup_id = Get_Correct_Weekly_Setup_id(Val(myreader.ReadLine))
            myreader.Close()
            myreader.Dispose()
            ' If no week row exists for this date, Get_Weekly_Date_ID inserts one. The query below
            ' then finds that row and deletes it.
            Date_id = Get_Weekly_Date_ID(Setup_id, DB_SQL_Date, DB_Save_Date)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_date_id]=" & Date_id & " AND [Weekly_project_id]=" & Setup_id & ";")
            ' MaxRowSE is the highest row index from the last OpenSE, so -1 means nothing matched
            ' and only the save runs.
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteRowSE(0)
            End If
            DB_Family_Edit_Single.SaveSE()
            Process_Records(Process_postion) = "Weekly Date " & (DB_Save_Date) & " Deleted - Updated by " & (User_Name)
            Process_postion += 1
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(638, ex)
        End Try
    End Sub
    Public Sub Check_Weekly_Change_Date_Update(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim Setup_id As Integer
            Dim Date_id As Integer
            Call X_Common_Modulevb.Find_Date(File_Name)
            Dim myreader As System.IO.StreamReader = New System.IO.StreamReader((Update_Unpack_Folder & File_Name))
            Setup_id = Get_Correct_Weekly_Setup_id(Val(myreader.ReadLine))
            ' Line two of the file is skipped; line three holds the new date.
            myreader.ReadLine()
            Dim New_Date As String = myreader.ReadLine
            ' Old_Date is captured before the second Find_Date call changes DB_Save_Date, so that
            ' the log line can show both dates.
            Dim Old_Date As String = DB_Save_Date
            myreader.Close()
            myreader.Dispose()
            ' The week is found under its old date, because Find_Date(New_Date) runs only after
            ' the row is opened.
            Date_id = Get_Weekly_Date_ID(Setup_id, DB_SQL_Date, DB_Save_Date)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_project_id]=" & Setup_id & " AND [Weekly_date_id] = " & Date_id & " ;")
            Call X_Common_Modulevb.Find_Date(New_Date)
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("Weekly_date", 0, DB_Save_Date)
                DB_Family_Edit_Single.SaveSE()
            End If
            Process_Records(Process_postion) = "Weekly Date Changed " & Old_Date & " to " & (DB_Save_Date) & " - Updated by " & (User_Name)
            Process_postion += 1
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(639, ex)
        End Try
    End Sub

    Public Sub Check_Weekly_Change_Note_Update(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim C_Count As Integer
            Dim Ctr As Integer
            Dim Temp_Notes As String
            Dim Date_ID As Integer
            Dim Generate_Weekly_Date_id As Integer
            Call X_Common_Modulevb.Find_Date(File_Name)
            Dim myreader As System.IO.StreamReader = New System.IO.StreamReader((Update_Unpack_Folder & File_Name))
            C_Count = 0
            Ctr = 0
            Temp_Notes = ""
            ' Line one is the setup id. Every later line is note text, joined with Carriage_R
            ' between lines but not after the last, so "a" and "b" become "a", Carriage_R, "b".
            Do While myreader.Peek <> -1
                If C_Count = 0 Then
                    C_Count = -1
                    Date_ID = Get_Correct_Weekly_Setup_id(Val(myreader.ReadLine))
                Else
                    If Ctr = 1 Then
                        Temp_Notes += Carriage_R
                    End If
                    Temp_Notes += myreader.ReadLine
                    Ctr = 1
                End If
            Loop
            myreader.Close()
            myreader.Dispose()
            Generate_Weekly_Date_id = Get_Weekly_Date_ID(Date_ID, DB_SQL_Date, DB_Save_Date)
            ' The notes are written against the week id for the file's date, creating the week row
            ' if needed.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_memo] WHERE [Weekly_date_id] = " & Generate_Weekly_Date_id & " ;")
            DB_Family_Edit_Single.AddRowSE()
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
            End If
            DB_Family_Edit_Single.RowDataSE("Weekly_date_id", Generate_Weekly_Date_id)
            DB_Family_Edit_Single.RowDataSE(("Notes"), Temp_Notes)
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            Process_Records(Process_postion) = "Weekly Notes Updated for " & DB_Save_Date & " -  Updated by " & (User_Name)
            Process_postion += 1
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(640, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The parameters shadow the module-level date values of the same names, so callers pass them
    ''' explicitly.
    ''' </summary>
    Public Function Get_Weekly_Date_ID(ByVal prj As Integer, ByVal DB_SQL_Date As String, ByVal DB_Save_Date As String) As Integer
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_date] = #" & (DB_SQL_Date) & "# AND [Weekly_project_id]=" & prj & ";")
        Dim ID As Integer
        ' An existing row wins, and its Weekly_date_id is returned without writing anything.
        If MaxRowSE > -1 Then
            ID = (DB_Family_Edit_Single.ViewSE(("Weekly_date_id"), (0)))
        Else
            ' A row is inserted only when get_unique_id returns -1. That call is the only place ID
            ' can be set on this path; otherwise ID keeps its default of 0.
            If get_unique_id(ID, 19) = -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE(("Weekly_date_id"), ID)
                DB_Family_Edit_Single.RowDataSE(("Weekly_date"), (DB_Save_Date))
                DB_Family_Edit_Single.RowDataSE(("Weekly_project_id"), prj)
                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single.SaveSE()
            End If
        End If
        Return ID
    End Function

    ''' <summary>
    ''' Writes Guest_Time_Stamp onto the week row, so the next Check_Weekly_Record_Update for this
    ''' week compares against it. Failures are logged and not rethrown.
    ''' </summary>
    Public Sub Cloud_Weekly_Save_New_TimeStamp(ByVal Date_id As Integer)

        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Guest_Time_Stamp)
                DB_Family_Edit_Single.SaveSE()
            End If
        Catch ex As Exception
            Call X_Common_Modulevb.Error_Record(641, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the stored stamp of the week row, or 1/1/1900 00:00:01 when the row is missing or
    ''' the read throws. That early value makes any later guest stamp compare as newer.
    ''' </summary>
    Public Function Get_Weekly_DB_Time_Stamp(ByVal Date_id As Integer) As Date
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                Return DB_Family_Edit_Single.ViewSE("Time_Stamp", 0)
            Else
                Return #1/1/1900 12:00:01 AM#
            End If
        Catch ex As Exception
            Return #1/1/1900 12:00:01 AM#
        End Try
    End Function
End Module
