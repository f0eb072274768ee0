''' <summary>
''' Writes small text files that describe finance changes for the cloud: a full record set for a
''' date, a notes edit, a date change and a deletion. Each goes to a per-user path in
''' Drop_Box_Guest_Session_Folder, keyed by the date string and told apart by extension. Every
''' writer opens its path afresh, overwriting any earlier file of that name, puts prj among its
''' first lines, and reports errors through Cloud_Error_Message instead of throwing.
''' Cloud_Finance_Date_TimeStamp stamps or returns a time for one finance date row under the same
''' Cloud_Active rule as the alert stamps.
''' </summary>
Module Cloud_Finance
    Public Sub Create_Cloud_Finance_Edit_Notes(ByVal Cloud_Date_Notes As String, ByVal Cloud_Notes As String, ByVal prj As Integer)

        Try

            Dim File As String = Cloud_File_Finance_Edit_Notes(Cloud_Date_Notes)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                ' Layout is prj on line one and the note after it; a note with line breaks spans
                ' several lines, so everything after line one belongs to the note.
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
    Public Sub Create_Cloud_Finance_Edit_Date(ByVal Cloud_Date_old As String, ByVal Cloud_Date_new As String, ByVal prj As Integer)

        Try

            ' The file is named after the old date, and the new date appears only inside it, on
            ' line three after prj and the old date.
            Dim File As String = Cloud_File_Finance_Edit_Date(Cloud_Date_old)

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
    Public Sub Create_Cloud_Finance_Delete(ByVal Cloud_Date As String, ByVal prj As Integer)

        Try

            Dim File As String = Cloud_File_Finance_Delete(Cloud_Date)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                ' A delete file holds only prj; the date it applies to is carried by the name,
                ' which ends _.CFD.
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
    Public Sub Create_Cloud_Finance_File(ByVal Total_Count As Integer, ByVal Cloud_Date As String, ByVal records As DataGridView, ByVal prj As Integer, ByVal Cloud_Stamp As String)

        Try

            Dim File As String = Cloud_File_Finance(Cloud_Date)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)

            Try
                ' Header is Total_Count - 1, prj and Cloud_Stamp; the first value comes from the
                ' parameter, while the loop below runs over records.Rows.Count.
                FILE_NAME.WriteLine(Total_Count - 1)
                FILE_NAME.WriteLine(prj)
                FILE_NAME.WriteLine(Cloud_Stamp)

                For A = 0 To records.Rows.Count - 1
                    ' Each row becomes cell 3 then cell 2, joined by ChrW(9786); an empty cell
                    ' (Nothing) concatenates as an empty string.
                    FILE_NAME.WriteLine(records.Rows(A).Cells(3).Value & ChrW(9786) & records.Rows(A).Cells(2).Value)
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
    Public Function Cloud_File_Finance_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".FSU"
    End Function
    Public Function Cloud_File_Finance(ByVal Cloud_Date As String) As String
        ' For date text D the name ends _AD.CFU; D is inserted as given, so it must hold only
        ' characters valid in a file name.
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CFU"
    End Function
    Public Function Cloud_File_Finance_Delete(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & "_.CFD"
    End Function
    Public Function Cloud_File_Finance_Edit_Date(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CFE"
    End Function

    Public Function Cloud_File_Finance_Edit_Notes(ByVal Cloud_Date As String) As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CFN"
    End Function
    Public Function Cloud_Finance_Date_TimeStamp(ByVal Date_id As Integer) As String
        Try
            OpenSE("SELECT * FROM [tbl_Finance_date] WHERE [Finance_date_id] = " & Date_id & ";")
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    ' Only row 0 of the query result is stamped; Date_id is an Integer, so it can
                    ' add only digits to the SQL text.
                    EditSE("Time_Stamp", 0, Now)
                    SaveSE()
                Else
                    Return Get_Cloud_Other_Date_Stamp(Now)
                End If
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Return ""
    End Function

End Module
