''' <summary>
''' Keeps three kinds of date alerts (birthday, individual and family) in step with the cloud
''' through one repeated pattern. A time-stamp function opens its alert table. When Cloud_Active is
''' 0 it writes the current time into every row, and otherwise it returns text from
''' Get_Cloud_Other_Date_Stamp. A path function builds a per-user file name in
''' Drop_Box_Guest_Session_Folder. A create routine overwrites that file with either a lone Delete
''' line or a New header, the passed stamp, a count and the records.
''' </summary>
Module Cloud_Date_Alert
    Public Function Cloud_Alert_Date_Birthdate_TimeStamp() As String
        Try
            OpenSE("Tbl_Alerts_Birthday")
            ' The loop runs from 0 to MaxRowSE, so MaxRowSE is the last row index and -1 means an
            ' empty table; in that case nothing is stamped and "" is returned.
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    For A = 0 To MaxRowSE
                        ' Now is read again on each pass, so rows edited a moment apart can carry
                        ' slightly different times.
                        EditSE("Time_Stamp", A, Now)
                    Next
                    ' SaveSE runs once after every row is edited, so an exception partway through
                    ' the loop skips it and goes straight to the error handler.
                    SaveSE()
                Else
                    Return Get_Cloud_Other_Date_Stamp(Now)
                End If
            End If
        Catch ex As Exception
            ' Errors are reported, not rethrown, and the function then returns "", the same result
            ' as a local stamp, so callers cannot tell the two apart by value.
            Cloud_Error_Message()
        End Try
        Return ""
    End Function
    Public Function Cloud_Alert_Individual_Date_TimeStamp() As String
        Try
            OpenSE("Tbl_Alerts_In_Date")
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    For A = 0 To MaxRowSE
                        EditSE("Time_Stamp", A, Now)
                    Next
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
    Public Function Cloud_Alert_Family_Date_TimeStamp() As String
        Try
            OpenSE("Tbl_Alerts_Family_Date")
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    For A = 0 To MaxRowSE
                        EditSE("Time_Stamp", A, Now)
                    Next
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

    ''' <summary>
    ''' Nothing is inserted between the folder and the first identifier, so the folder value must
    ''' already end in a separator; pieces 3, 7 and 12 give a name ending 3_7_12.CAD. The three
    ''' alert paths differ only in extension.
    ''' </summary>
    Public Function Cloud_Alert_Birthdate() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CAD"
    End Function
    Public Function Cloud_Alert_In_Date() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CAI"
    End Function

    Public Function Cloud_Alert_Family_Date() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".CAF"
    End Function
    Public Sub Create_Cloud_Birthdate_Alert_File(ByVal Cloud_Stamp As String, ByVal Cloud_Birth_Records() As String)

        Try

            Dim File As String = Cloud_Alert_Birthdate()

            ' Opening by path alone overwrites any existing file, so each call replaces the
            ' previous alert file; if the path cannot be opened, the outer Catch reports it and
            ' nothing is written.
            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                ' UBound gives -1 for an array with no elements, which becomes the Delete marker;
                ' a Nothing array makes UBound throw, so the inner Catch reports it and the file
                ' is left empty.
                If UBound(Cloud_Birth_Records) = -1 Then
                    FILE_NAME.WriteLine("Delete")
                Else
                    FILE_NAME.WriteLine("New")
                    FILE_NAME.WriteLine(Cloud_Stamp)
                    ' The count written is the upper bound, not the length: three records write 2
                    ' here and then three record lines, so a reader loops from 0 to this value
                    ' inclusive.
                    FILE_NAME.WriteLine(UBound(Cloud_Birth_Records))
                    For A = 0 To UBound(Cloud_Birth_Records)
                        FILE_NAME.WriteLine(Cloud_Birth_Records(A))
                    Next
                End If

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            ' Reached whether or not the inner Try failed, so the file is released even when only
            ' part of it was written.
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    ''' <summary>
    ''' Same layout as the birthday file; only the target path differs (.CAI here, .CAF below).
    ''' </summary>
    Public Sub Create_Cloud_Individual_Alert_File(ByVal Cloud_Stamp As String, ByVal Cloud_In_Records() As String)

        Try

            Dim File As String = Cloud_Alert_In_Date()

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                If UBound(Cloud_In_Records) = -1 Then
                    FILE_NAME.WriteLine("Delete")
                Else
                    FILE_NAME.WriteLine("New")
                    FILE_NAME.WriteLine(Cloud_Stamp)
                    FILE_NAME.WriteLine(UBound(Cloud_In_Records))
                    For A = 0 To UBound(Cloud_In_Records)
                        FILE_NAME.WriteLine(Cloud_In_Records(A))
                    Next
                End If

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Sub Create_Cloud_Family_Alert_File(ByVal Cloud_Stamp As String, ByVal Cloud_Family_Records() As String)

        Try

            Dim File As String = Cloud_Alert_Family_Date()

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try

                If UBound(Cloud_Family_Records) = -1 Then
                    FILE_NAME.WriteLine("Delete")
                Else
                    FILE_NAME.WriteLine("New")
                    FILE_NAME.WriteLine(Cloud_Stamp)
                    FILE_NAME.WriteLine(UBound(Cloud_Family_Records))
                    For A = 0 To UBound(Cloud_Family_Records)
                        FILE_NAME.WriteLine(Cloud_Family_Records(A))
                    Next
                End If

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
End Module
