''' <summary>
''' Writes small text files into the folder held in Drop_Box_Guest_Session_Folder, one file per kind
''' of roll change: full roll, visitors, deletion, date edit and notes edit. Each writer first asks
''' its path builder for a name made from the global church, file and user ids plus the roll date,
''' then opens a StreamWriter and writes a header followed by the payload. The constructor
''' overwrites any file already at that path. Any exception is reported through Cloud_Error_Message
''' instead of being rethrown. Cloud_Roll_Date_TimeStamp either stamps the local roll-date row or
''' returns a cloud-format stamp.
''' </summary>
Module Cloud_Roll
    ''' <summary>
    ''' Writes the project number on the first line, then the notes text. Notes that contain line
    ''' breaks run over several lines.
    ''' </summary>
    Public Sub Create_Cloud_Roll_Edit_Notes(Cloud_Date_Notes As String, Cloud_Notes As String, prj As Integer)
        Try
            Dim Cloud_File As String = Cloud_File_Roll_Edit_Notes(Cloud_Date_Notes)
            Dim objSIn As New IO.StreamWriter(Cloud_File)
            Try
                objSIn.WriteLine(prj)
                objSIn.WriteLine(Cloud_Notes)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objSIn.Close()
            objSIn.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' The file is named from the old date, and both the old and new dates are repeated inside it
    ''' after the project number.
    ''' </summary>
    Public Sub Create_Cloud_Roll_Edit_Date(Cloud_Date_old As String, Cloud_Date_new As String, prj As Integer)
        Try
            Dim Cloud_File As String = Cloud_File_Roll_Edit_Date(Cloud_Date_old)
            Dim objSIn As New IO.StreamWriter(Cloud_File)

            Try
                objSIn.WriteLine(prj)
                objSIn.WriteLine(Cloud_Date_old)
                objSIn.WriteLine(Cloud_Date_new)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objSIn.Close()
            objSIn.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Writes only the project number; the deletion itself is signalled by the file name.
    ''' </summary>
    Public Sub Create_Cloud_Roll_Delete(Cloud_Date As String, prj As Integer)
        Try
            Dim Cloud_File As String = Cloud_File_Roll_Delete(Cloud_Date)
            Dim objSIn As New IO.StreamWriter(Cloud_File)

            Try
                objSIn.WriteLine(prj)
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objSIn.Close()
            objSIn.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    Public Sub Create_Cloud_Roll_Visitation(Cloud_Date As String, Visitors_grid As DataGridView, prj As Integer)
        Try
            Dim Cloud_File As String = Cloud_File_Roll_Visitation(Cloud_Date)
            Dim rowCount As Integer
            Dim objSIn As New IO.StreamWriter(Cloud_File)
            ' The count is written before the rows, so it equals the number of data lines that
            ' follow.
            rowCount = Visitors_grid.Rows.Count
            Try
                objSIn.WriteLine(rowCount)
                objSIn.WriteLine(prj)
                For count = 0 To Visitors_grid.Rows.Count - 1
                    ' Val turns empty or non-numeric cells into 0. For example, cells "3" and ""
                    ' give the line "3,0".
                    objSIn.WriteLine(Val(Visitors_grid.Rows(count).Cells(1).Value) & "," & Val(Visitors_grid.Rows(count).Cells(2).Value))
                Next
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objSIn.Close()
            objSIn.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    ''' <summary>
    ''' Writes three header lines (Total_Count minus 1, the project number, the stamp), then one
    ''' line per row of Personal_Info.
    ''' </summary>
    Public Sub Create_Cloud_Roll_File(Total_Count As Integer, Check_Id_Top As Integer, Cloud_Date As String, Personal_Info(,) As Integer, prj As Integer, Cloud_Stamp As String)
        Try
            Dim Cloud_File As String = Cloud_File_Roll(Cloud_Date)
            Dim objSIn As New IO.StreamWriter(Cloud_File)
            Try
                ' This header is one less than Total_Count; it is not computed from Personal_Info.
                objSIn.WriteLine(Total_Count - 1)
                objSIn.WriteLine(prj)
                objSIn.WriteLine(Cloud_Stamp)
                For x = 0 To UBound(Personal_Info)
                    ' Only columns 0 and 2 are written, joined by the character with code 9786,
                    ' and column 1 is skipped.
                    objSIn.WriteLine(Personal_Info(x, 0) & ChrW(9786) & Personal_Info(x, 2))
                Next
            Catch ex As Exception
                Cloud_Error_Message()
            End Try
            objSIn.Close()
            objSIn.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
     ''' <summary>
     ''' Contains no date, so there is one setup file per church, file and user combination.
     ''' </summary>
     Public Function Cloud_File_Roll_Setup() As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll_Setup = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".RSU"    ' roll
    End Function
     ''' <summary>
     ''' The date follows "_A". The extension (.CRR, .CRV, .CRD, .CRE, .CRN) keeps different kinds
     ''' of change for the same date in separate files.
     ''' </summary>
     Public Function Cloud_File_Roll(Cloud_Date As String) As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CRR"    ' roll
    End Function
    Public Function Cloud_File_Roll_Visitation(Cloud_Date As String) As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll_Visitation = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CRV"    ' roll
    End Function
     ''' <summary>
     ''' Unlike the other names, this one places an extra "_" between the date and the extension,
     ''' for example "..._A" &amp; date &amp; "_.CRD".
     ''' </summary>
     Public Function Cloud_File_Roll_Delete(Cloud_Date As String) As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll_Delete = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & "_" & ".CRD"    ' roll
    End Function
     Public Function Cloud_File_Roll_Edit_Date(Cloud_Date As String) As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll_Edit_Date = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CRE"    ' roll
    End Function
     Public Function Cloud_File_Roll_Edit_Notes(Cloud_Date As String) As String
        ' 0 church name
        ' 1 Absentee file id
        ' 2 User Id
        ' 3 Daily Roll time/date
        Cloud_File_Roll_Edit_Notes = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Date & ".CRN"    ' roll
    End Function
    ''' <summary>
    ''' Returns "" when no row matches, when the local row is stamped, or when an error occurs. Only
    ''' the cloud branch returns a non-empty stamp.
    ''' </summary>
    Public Function Cloud_Roll_Date_TimeStamp(Date_id As Integer) As String
        Try

            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id] = " & Date_id & ";")
            ' Proceeds only when MaxRowSE is 0 or higher after the query.
            If MaxRowSE > -1 Then
                If Cloud_Active = 0 Then
                    ' Writes the current time into Time_Stamp of row 0 and saves it. The caller
                    ' then gets "", not the stamp.
                    EditSE("Time_Stamp", 0, Now())
                    SaveSE()
                Else
                    ' No database write happens here; the current time is only formatted by
                    ' Get_Cloud_Other_Date_Stamp.
                    Cloud_Roll_Date_TimeStamp = Cloud_Common.Get_Cloud_Other_Date_Stamp(Now())
                    Exit Function
                End If
            End If
            Cloud_Roll_Date_TimeStamp = ""
            Exit Function
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Cloud_Roll_Date_TimeStamp = ""
    End Function
End Module
