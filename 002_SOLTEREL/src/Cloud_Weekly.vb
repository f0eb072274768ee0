''' <summary>
''' Mirrors the finance export for weekly records: per-date files for a full record set, a notes
''' edit, a date change and a deletion, plus a stamp routine for one weekly date row. The full-set
''' file differs in holding two grids, records_M and records_A, each counted in the header and
''' tagged on every line, so both lists can be rebuilt from one file. Every writer overwrites its
''' target file and reports failures through Cloud_Error_Message instead of throwing.
''' </summary>
Module Cloud_Weekly
    Public Sub Create_Cloud_Weekly_Edit_Notes(ByVal Cloud_Date_Notes As String, ByVal Cloud_Notes As String, ByVal prj As Integer)

        Try

            ' Keyed by date only, so a second notes edit for the same date overwrites the first
            ' file.
            Dim File As String = Cloud_File_Weekly_Edit_Notes(Cloud_Date_Notes)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                FILE_NAME.WriteLine(prj)

                FILE_NAME.WriteLine(Cloud_Notes)

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Sub Create_Cloud_Weekly_Edit_Date(ByVal Cloud_Date_old As String, ByVal Cloud_Date_new As String, ByVal prj As Integer)

        Try

            ' Named after the old date; the new date is the last of three lines, after prj and the
            ' old date.
            Dim File As String = Cloud_File_Weekly_Edit_Date(Cloud_Date_old)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                FILE_NAME.WriteLine(prj)

                FILE_NAME.WriteLine(Cloud_Date_old)
                FILE_NAME.WriteLine(Cloud_Date_new)

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Sub Create_Cloud_Weekly_Delete(ByVal Cloud_Date As String, ByVal prj As Integer)

        Try

            Dim File As String = Cloud_File_Weekly_Delete(Cloud_Date)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                ' Only prj is written; the date comes from the file name, whose _.CWD ending keeps
                ' it apart from the .CWU file for the same date.
                FILE_NAME.WriteLine(prj)

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Sub Create_Cloud_Weekly_File(ByVal Cloud_Date As String, ByVal records_M As DataGridView, ByVal records_A As DataGridView, ByVal prj As Integer, ByVal Cloud_Stamp As String)

        Try

            Dim File As String = Cloud_File_Weekly(Cloud_Date)
            Dim Number_M As Integer
            Dim Number_A As Integer

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)

            ' These are upper bounds, not counts: a grid with 4 rows gives 3, and an empty grid
            ' gives -1 followed by no lines for it.
            Number_M = records_M.Rows.Count - 1
            Number_A = records_A.Rows.Count - 1

            Try
                ' Header order is Number_M, Number_A, prj, Cloud_Stamp, then every records_M line
                ' before every records_A line.
                FILE_NAME.WriteLine(Number_M)
                FILE_NAME.WriteLine(Number_A)
                FILE_NAME.WriteLine(prj)
                FILE_NAME.WriteLine(Cloud_Stamp)

                For A = 0 To records_M.Rows.Count - 1
                    ' Tag 1 marks records_M rows and tag 2 marks records_A rows; each line carries
                    ' cell 2 before cell 1, joined by ChrW(9786), and a Nothing cell adds an empty
                    ' string.
                    FILE_NAME.WriteLine("1" & ChrW(9786) & records_M.Rows(A).Cells(2).Value & ChrW(9786) & records_M.Rows(A).Cells(1).Value)
                Next
                For A = 0 To records_A.Rows.Count - 1
                    FILE_NAME.WriteLine("2" & ChrW(9786) & records_A.Rows(A).Cells(2).Value & ChrW(9786) & records_A.Rows(A).Cells(1).Value)
                Next

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Function Cloud_File_Weekly_Setup() As String
        ' Setup path has no date part, so there is one .WSU file per user.
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".WSU"
    End Function
    Public Function Cloud_File_Weekly(ByVal Cloud_Date As String) As String
        ' For date text D the name ends _AD.CWU, beside the _AD.CWE and _AD.CWN edit files.
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CWU"
    End Function
    Public Function Cloud_File_Weekly_Delete(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & "_.CWD"
    End Function

    Public Function Cloud_File_Weekly_Edit_Date(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CWE"
    End Function
    Public Function Cloud_File_Weekly_Edit_Notes(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CWN"
    End Function
    Public Function Cloud_Weekly_Date_TimeStamp(ByVal Date_id As Integer) As String
        Try
            ' Looks up one weekly date row by id; only row 0 of the result is stamped.
            OpenSE("SELECT * FROM [tbl_Weekly_date] WHERE [Weekly_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                ' Cloud_Active = 0 stamps the record and returns "". Otherwise the record is left
                ' untouched and the stamp text is returned. Errors are reported and also return "".
                If Cloud_Active = 0 Then
                    EditSE("Time_Stamp", 0, Now)
                    SaveSE()
                Else
                    Return Get_Cloud_Other_Date_Stamp(Now)
                End If
            End If
        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try
        Return ""
    End Function

End Module
