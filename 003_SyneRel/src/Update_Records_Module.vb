' Logs cloud sync changes and builds the queue of cloud update files to import. The two time-stamp
' routines stamp the tbl_Cloud_Family_Area row for the current Surname_Id and a location, then log
' a change. Load_In_cloud_Records first unzips incoming .CLT archives into Update_Queue_Folder. It
' then fills the parallel Update_* arrays at index pos, one entry per matching file, in the
' pattern order from Set_File_Import_Order. OpenUpdateDB switches the active church database, and
' Lock_Family_File and Save_conflict_record guard or set aside individual update files.
Imports System.IO

Module Update_Records_Module

    Public Sub Update_Family_Time_Stamp(location As Integer)

        ' The query is built by concatenating the module-level Surname_Id and the location.
        ' MaxRowSE > -1 means at least one row came back, and only row 0 gets the new Time_Stamp.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Cloud_Family_Area] WHERE [surname_id]=" & Surname_Id & " AND [Location]=" & location & ";")

        If MaxRowSE > -1 Then
            DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Now)
        End If

        DB_Family_Edit_Single.SaveSE()

        ' Locations 11 and 12 are logged as notes changes; every other location is logged as a
        ' main database change.
        Select Case location
            Case 11, 12
                Add_Cloud_Change_Notes()
            Case Else
                Add_Cloud_Change_Main_DB()
        End Select
    End Sub

    ''' <summary>
    ''' Does the same work as Update_Family_Time_Stamp: stamps the family-area row for Surname_Id
    ''' and location, then logs the change by location.
    ''' </summary>
    Public Sub Update_Individual_Time_Stamp(person_id As Integer, location As Integer)

        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Cloud_Family_Area] WHERE [surname_id]=" & Surname_Id & " AND [Location]=" & location & ";")

        If MaxRowSE > -1 Then
            DB_Family_Edit_Single.EditSE("Time_Stamp", 0, Now)
        End If

        DB_Family_Edit_Single.SaveSE()
        Select Case location
            Case 11, 12
                Add_Cloud_Change_Notes()
            Case Else
                Add_Cloud_Change_Main_DB()
        End Select
    End Sub

    Public Sub Unpack_Cload_Update_Files()

        ' Each copied archive is unzipped into the queue folder. An archive that throws is logged
        ' with code 31, and the loop moves on to the next file.
        CopyUpdateFiles(Drop_Box_Upload_folder, Update_Queue_Temp_Folder, "*.CLT")

        Dim d1 As New System.IO.DirectoryInfo(Update_Queue_Temp_Folder & "\")
        For Each fi As FileInfo In d1.GetFiles("*.CLT")
            Try
                Unzip_Update_files(fi.FullName, Update_Queue_Folder)
            Catch ex As Exception
                Error_Record(31, ex)
            End Try
        Next fi

        ' After the temporary copies are removed, waits five seconds while DoEvents keeps the UI
        ' responsive.
        RemoveFiles(Update_Queue_Temp_Folder, "*.CLT")
        Dim sw As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < 5000
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop

    End Sub

    ''' <summary>
    ''' Returns -1 when at least one queue entry was built, and 0 when none were built, when
    ''' Registered_Users is empty, or on error. On return, pos holds the number of filled entries.
    ''' </summary>
    Public Function Load_In_cloud_Records(ByRef pos As Integer) As Integer

        Dim x1 As String = ""
        Dim num As Integer

        Try
            If UBound(Registered_Users) = -1 Then
                Load_In_cloud_Records = False
                Exit Function
            End If

            Unpack_Cload_Update_Files()

L1:
100:
            ' Reached again through GoTo L1 after a file is deleted, so the arrays are reallocated
            ' empty (indexes 0 to 1000) and pos restarts at 0.
            ReDim Update_File(1000)
            ReDim Update_File_Name_Only(1000)
            ReDim Update_DB(1000)
            ReDim Update_Type(1000)
            ReDim Update_User(1000)
            ReDim Update_Family_ID(1000)
            ReDim Update_Mac_address(1000)

            pos = 0

            Dim ext As String
            Dim up_order As String() = New String() {}
            Dim up_extra_types As String() = New String() {}

            Set_File_Import_Order(up_order, up_extra_types)

            ' Patterns are processed in array order, and an empty entry ends the list.
            Dim sz As Integer = UBound(up_order)
            For r As Integer = 0 To sz
                If Len(up_order(r)) = 0 Then Exit For
                ' A "Refresh DB" pattern adds a marker entry with Update_Type 1000 and no file.
                If up_order(r) = "Refresh DB" Then
                    Update_Type(pos) = 1000
                    pos = pos + 1
                Else

                    Dim d1 As New System.IO.DirectoryInfo(Update_Queue_Folder)
                    ' Files matching the pattern are taken oldest creation time first.
                    Dim ug = From file In d1.GetFiles(up_order(r)) Order By file.CreationTime

                    For Each fi As FileInfo In ug

                        ext = UCase(Right(fi.Name, 3))
                        ' Under the catch-all "*.*" pattern, a file whose three-letter extension
                        ' appears in up_extra_types is skipped; label 200 is the Next of this
                        ' loop.
                        If up_order(r) = "*.*" Then
                            For x As Integer = 0 To UBound(up_extra_types)
                                If Len(up_extra_types(x)) = 0 Then Exit For
                                If up_extra_types(x) = ext Then GoTo 200
                            Next
                        End If

                        ' A file matches a user when the user's ID appears anywhere in its name.
                        ' Each matching ID adds its own entry.
                        For i As Integer = 0 To UBound(Registered_Users_ID)
                            If InStr(fi.Name, Registered_Users_ID(i)) > 0 Then
                                num = -1
                                If pos < 1000 Then
                                    ' Characters 3 and 4 of the name must parse to Cloud_File_Id;
                                    ' for example, "05" gives 5.
                                    If Cloud_File_Id = Val(Mid(fi.Name, 3, 2)) Then
                                        Update_User(pos) = Registered_Users(i)
                                        Update_File(pos) = fi.FullName
                                        Update_File_Name_Only(pos) = fi.Name
                                        Update_Mac_address(pos) = Registered_Users_ID(i)
                                        Update_DB(pos) = Val(Left1(fi.Name, 1))
                                        If ext = "CLN" Then Update_Type(pos) = 1
                                        If ext = "CLP" Then Update_Type(pos) = 2
                                        If ext = "CLU" Then Update_Type(pos) = 3
                                        Check_Other_Extensions_Exist(ext, pos, Update_Type)
                                        If Update_Type(pos) < 4 Then
                                            x1 = ""
                                            ' Collects the characters before the dot back to the
                                            ' last underscore. For "X_12_345.CLN", x starts at 8
                                            ' and gathers "5", "4", "3", then stops at the
                                            ' underscore at position 5, so the family ID is 345.
                                            For x As Integer = Len(fi.Name) - 4 To 0 Step -1
                                                If Mid(fi.Name, x, 1) = "_" Then Exit For
                                                x1 = Mid(fi.Name, x, 1) & x1
                                            Next

                                            Update_Family_ID(pos) = Val(x1)
                                        End If
                                        pos = pos + 1
                                    End If
                                End If

                            End If
                        Next

                        ' num starts at 0, is set to -1 on a user match, and is not reset. So this
                        ' branch runs only while no file in this call has matched a user.
                        If num = 0 Then
                            ' A file whose name ends with none of the listed suffixes is deleted.
                            ' Scanning then restarts at L1, because the folder contents have
                            ' changed.
                            If UCase(Right1(fi.Name, 4)) <> "SRCD" _
                                And UCase(Right1(fi.Name, 4)) <> "ERCD" _
                                And UCase(Right1(fi.Name, 4)) <> "CSRD" _
                                And UCase(Right1(fi.Name, 4)) <> "CSDD" _
                               And UCase(Right1(fi.Name, 4)) <> "CSLD" _
                               And UCase(Right1(fi.Name, 4)) <> "ESOD" _
                        And UCase(Right1(fi.Name, 3)) <> "ESO" _
                                And UCase(Right1(fi.Name, 3)) <> "SRC" _
                                And UCase(Right1(fi.Name, 3)) <> "ERC" _
                               And UCase(Right1(fi.Name, 3)) <> "ESO" _
                                And UCase(Right1(fi.Name, 3)) <> "CSD" _
                                And UCase(Right1(fi.Name, 3)) <> "CSR" _
                                And UCase(Right1(fi.Name, 3)) <> "CFR" _
                                And UCase(Right1(fi.Name, 4)) <> "CFRD" _
                                And UCase(Right1(fi.Name, 3)) <> "CSL" _
                                And UCase(Right1(fi.Name, 3)) <> "GLB" Then

                                File.Delete(fi.FullName)
                                GoTo L1
                            End If
                        End If
200:
                    Next
                End If
250:
            Next


            If pos = 0 Then
                Load_In_cloud_Records = 0
                Exit Function
            End If
            Load_In_cloud_Records = -1
        Catch ex As Exception
            ' The failure is logged with code 32 and reported through Error_Control, and the
            ' function returns 0.
            Error_Record(32, ex)
            Error_Control.err("Loading in Cloud Records", ex, "", 0)
            Load_In_cloud_Records = 0
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the requested database is already open, and 0 if anything throws,
    ''' including an out-of-range index into Church_Names.
    ''' </summary>
    Public Function OpenUpdateDB(ByVal db_open As Integer) As Integer

        Try
            If db_open = Current_opened_DB Then
                OpenUpdateDB = True
                Exit Function
            End If
            Current_Church_Name = Church_Names(db_open)
            ' Any open database is closed, then the code waits one second while pumping UI
            ' messages before opening the new one.
            If Current_opened_DB > 0 Then
                Close_Database()
                Dim sw As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
                Do While sw.ElapsedMilliseconds < 1000
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(10)
                Loop
            End If

            ' All paths are built under Data_Folder & "Church" & number; for example, db_open 3
            ' gives Data_Folder & "Church3\Nbook\" for notes.
            DB_name_path = Data_Folder & "Church" & db_open & "\" & Family_DB
            DB_Folder = Data_Folder & "Church" & db_open & "\"
            Note_Book_Path = Data_Folder & "Church" & db_open & "\Nbook\"
            Portrait_Path = Data_Folder & "Church" & db_open & "\Portrait\"
            Dim pst As Integer = 0
            Open_Database(pst)
            OpenUpdateDB = True
        Catch ex As Exception
            OpenUpdateDB = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the surname row exists and the lock succeeds. If the surname is
    ''' missing, the update file fl is deleted.
    ''' </summary>
    Public Function Make_sure_Family_File_Exists_First(fl As String) As Integer

        Dim x As Integer
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_surname] WHERE [surname_id]=" & Surname_Id & ";")
        If MaxRowSE > -1 Then
            If Lock_Family_File(Surname_Id) = 0 Then Return False
        Else
            File.Delete(fl)
            Return False
        End If

        Return True
    End Function

    Public Function Lock_Family_File(id As Integer) As Integer

        ' With network equal to 0, no lock row is written and the function reports success.
        If network = 0 Then Lock_Family_File = True : Exit Function
        On Error GoTo L0
        DB_Family_Edit_Single.OpenSE("tbl_locked_family_files")
        DB_Family_Edit_Single.AddRowSE()
        DB_Family_Edit_Single.RowDataSE("surname_id", id)
        DB_Family_Edit_Single.UpdateRowSE()
        DB_Family_Edit_Single.SaveSE()
        Lock_Family_File = True
        Exit Function
' Any error in the insert lands here. Resume L1 clears the error, and the function returns False.
L0:
        Resume L1
L1:
46:
        On Error Resume Next
        Lock_Family_File = False
    End Function

    Public Sub Save_conflict_record(fl As String)

        ' The copy is named day_month_year_hour_minute_second.CLD, so two saves in the same second
        ' overwrite each other before the original is deleted.
        Dim x As String = Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".CLD"
        File.Copy(fl, Update_Conflict_Folder & "\" & x, True)
        File.Delete(fl)

    End Sub

End Module
