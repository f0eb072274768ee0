Imports SyneRel.Startup_Shutdown
Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Compression.Formats
Imports Xceed.Compression
Imports System.Threading.Tasks.Task
Module Update_Common
    ''' <summary>
    ''' Returns 0 when Cloud_Host_Memory.dat holds a line exactly equal to the area number, an
    ''' underscore and Mac_address; for example, area 7 looks for "7_" followed by the address.
    ''' Otherwise it returns -1, and a missing file also gives -1. Record_Memory writes lines in
    ''' this same format.
    ''' </summary>
    Public Function Confirm_User_Not_In_Conflict(ByVal Area As Integer) As Integer
        Dim search As String = CStr(Area) + "_" + Mac_address
        If File.Exists(PC_local_Settings_path + "Cloud_Host_Memory.dat") Then
            Dim holder As String
            Dim rf As New StreamReader(PC_local_Settings_path + "Cloud_Host_Memory.dat")
            Do While rf.Peek <> -1
                holder = rf.ReadLine
                If search = holder Then
                    rf.Close()
                    rf.Dispose()
                    Return 0
                End If
            Loop
            rf.Close()
            rf.Dispose()
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Opens in append mode, which creates the file if absent. Duplicate lines are not checked,
    ''' which does no harm because Confirm_User_Not_In_Conflict only needs one match.
    ''' </summary>
    Public Sub Record_Memory(ByVal Area As Integer)
        Dim rf As New StreamWriter(PC_local_Settings_path + "Cloud_Host_Memory.dat", True)
        rf.WriteLine(CStr(Area) + "_" + Mac_address)
        rf.Close()
        rf.Dispose()
    End Sub
    ''' <summary>
    ''' Returns 0 and sets surname_locked to -1 and Surname_Id to id when the family is marked
    ''' locked; otherwise it returns -1 with surname_locked at 0. When network is -1, any row in
    ''' tbl_locked_family_files counts as a lock; otherwise the lock is the first line of
    ''' Cloud_Family_ID.dat read as a number. Errors are logged with code 21 and also give -1.
    ''' </summary>
    Public Function Family_Not_locked(ByVal id As Integer) As Integer
        Try
            ' Reset first so that a miss or an exception leaves the family reported as unlocked.
            surname_locked = 0
            If network = -1 Then
                OpenSV("SELECT * FROM tbl_locked_family_files WHERE [surname_id]=" & id & ";")
                If MaxRowSV > -1 Then
                    surname_locked = -1
                    Surname_Id = id
                    Return 0
                End If
            Else
                If File.Exists(DB_Folder + "Cloud_Family_ID.dat") Then
                    Dim rf As New StreamReader(DB_Folder + "Cloud_Family_ID.dat")
                    ' Val gives 0 for a blank or non-numeric line, so in that case only an id of 0
                    ' can match.
                    Dim holder As Integer = Val(rf.ReadLine)
                    rf.Close()
                    rf.Dispose()
                    If holder = id Then
                        Surname_Id = id
                        surname_locked = -1
                        Return 0
                    End If
                End If
            End If
        Catch ex As Exception
            Error_Record(21, ex)
        End Try
        Return -1
    End Function
    ''' <summary>
    ''' Returns 0 to apply the update and -1 to skip it, and sets Append_Record to -1 only when the
    ''' update should be appended. A Conflict_Decision_Global of 0 selects global mode, where
    ''' Conflict_Decision_Global_How gives 0 skip, 1 apply, 2 delete the file and skip. Otherwise
    ''' the per-area Conflict_Decisions entry decides, with the extra choice 3 meaning append and
    ''' apply. Any other value skips.
    ''' </summary>
    Public Function Handle_DB_Conflicts(ByVal fl As String, ByVal Area As Integer) As Integer
        ' Cleared on entry so an append flag from an earlier file never carries over to this one.
        Append_Record = 0

        If (Conflict_Decision_Global = 0) Then
            ' In global mode the append choice applies only to areas 6, 7 and 8, and it overrides
            ' Conflict_Decision_Global_How.
            If Area = 6 Or Area = 7 Or Area = 8 Then
                If Conflict_Decision_Global_Append = 1 Then
                    Append_Record = -1
                    Return 0
                End If
            End If
            Select Case Conflict_Decision_Global_How
                Case 0
                    Return -1
                Case 1
                    Return 0
                Case 2
                    Delete_update_File(fl)
                    Return -1
            End Select
            Return -1
        End If
        Select Case Conflict_Decisions(Area)
            Case 0
                Return -1
            Case 1
                Return 0
            Case 2
                Delete_update_File(fl)
                Return -1
            Case 3
                Append_Record = -1
                Return 0
        End Select
        Return -1
    End Function
    ''' <summary>
    ''' Same return rule as Handle_DB_Conflicts but with no append choice. The delete choice removes
    ''' both fl and its companion file Rs from the unpack folder before skipping.
    ''' </summary>
    Public Function Handle_Extra_Conflicts(ByVal fl As String, ByVal Rs As String, ByVal Area As Integer) As Integer
        If Conflict_Decision_Global = 0 Then
            Select Case Conflict_Decision_Global_How
                Case 0
                    Return -1
                Case 1
                    Return 0
                Case 2
                    Delete_update_File(fl)
                    Delete_update_File(Rs)
                    Return -1
            End Select
            Return -1
        End If
        Select Case Conflict_Decisions(Area)
            Case 0
                Return -1
            Case 1
                Return 0
            Case 2
                Delete_update_File(fl)
                Delete_update_File(Rs)
                Return -1
        End Select
        Return -1
    End Function

#Disable Warning BC40009 ' Le type « Xceed.Zip.ZipEvents » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
    ''' <summary>
    ''' Event source handed to the folder copy in Zip_Up_Conflicts so that byte progress raises
    ''' ByteProgression.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents
#Enable Warning BC40009 ' Le type « Xceed.Zip.ZipEvents » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »

#Disable Warning BC40000 ' Le type ou le membre est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
#Enable Warning BC40000 ' Le type ou le membre est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
        ' Lets the UI process pending messages while the zip copy runs on this thread.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Packs every top-level file in the unpack folder into the archive fl inside the conflict
    ''' folder, adding to the archive if it already exists. Conflict_Happened is 0 when the unpack
    ''' folder is empty, and in that case nothing is created. Otherwise it is -1. Copy errors are
    ''' logged with code 22, and any other failure goes to Error_Control.err.
    ''' </summary>
    Public Sub Zip_Up_Conflicts(ByVal fl As String)
        Try
            Conflict_Happened = 0
            ' Checked before Conflict_Happened is set to -1, so an empty folder reports no
            ' conflict.
            If CountFiles(Update_Unpack_Folder, "*.*") = 0 Then
                Exit Sub
            End If
            Conflict_Happened = -1
            Application.DoEvents()
            'create disk file that represents the zip file
#Disable Warning BC40009 ' Le type « Xceed.FileSystem.DiskFile » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
            Dim zipFile As New DiskFile(Update_Conflict_Folder + fl)
#Enable Warning BC40009 ' Le type « Xceed.FileSystem.DiskFile » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
            'now create ZipArchive object
            'If zipfile exists, don't recreate it (ZipArchive contructor will open in read/write mode)
            If Not zipFile.Exists Then
                zipFile.Create()
            End If
#Disable Warning BC40000 ' Le type ou le membre est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
            Dim zip As New ZipArchive(zipFile)
#Enable Warning BC40000 ' Le type ou le membre est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
            zip.AllowSpanning = False
            ' Files added after this line are encrypted with this default password, so anything
            ' that opens the archive needs the same one.
            zip.DefaultEncryptionPassword = "ZIP_PASSWORD_PLACEHOLDER"

#Disable Warning BC40009 ' Le type « Xceed.FileSystem.DiskFolder » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
        Dim Unpack_Folder As New DiskFolder(Update_Unpack_Folder)
#Enable Warning BC40009 ' Le type « Xceed.FileSystem.DiskFolder » est obsolète : « Use the Xceed.FileSystem.ArchiveHelper class instead (see KB article 522). »
        Dim Foldermask As Object = "*.*"
        ' Only files directly in the unpack folder are copied; subfolders are not descended into.
        Dim recursive As Object = False
            Try
                'copy the files using our events throughout the passing of the file stream
                Unpack_Folder.CopyFilesTo(m_zipEvents, "Zipping", zip, recursive, True, Foldermask)
            Catch ex As Exception
                Error_Record(22, ex)
            End Try

        Catch ex As Exception
            Error_Control.err("Compress Conflicts", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the marker only when it is absent, so the time of the first change is kept and later
    ''' calls do nothing until the marker is deleted. Each marker writer below follows the same
    ''' pattern for its own folder.
    ''' </summary>
    Public Sub Cloud_Main_Db_Update()
        If Not System.IO.File.Exists(DB_Folder + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(DB_Folder + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Global_Db_Update()
        If Not System.IO.File.Exists(Global_path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Global_path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Portrait_Change_Update()
        If Not System.IO.File.Exists(Portrait_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Portrait_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Notes_Change_Update()
        If Not System.IO.File.Exists(Note_Book_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Note_Book_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Email_Signature_Change_Update()
        If Not System.IO.File.Exists(Email_Signature_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Email_Signature_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Email_Template_Change_Update()
        If Not System.IO.File.Exists(Email_path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Email_path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Sms_Template_Change_Update()
        If Not System.IO.File.Exists(Sms_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Sms_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Custom_Letter_Change_Update()
        If Not System.IO.File.Exists(Custom_Letter_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Custom_Letter_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Main_Menu_Note_Change_Update()
        ' Uses the name Cloud_Note_Change.dat so it stays separate from the Cloud_Change.dat that
        ' Cloud_Global_Db_Update writes in the same Global_path.
        If Not System.IO.File.Exists(Global_path + "Cloud_Note_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Global_path + "Cloud_Note_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Custom_Reports_Change_Update()
        If Not System.IO.File.Exists(Custom_Report_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Custom_Report_Path + "Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    Public Sub Cloud_Audio_Change_Change_Update()
        If Not System.IO.File.Exists(Audio_Path + "Cloud_Change.dat") Then
            Dim dbb As StreamWriter
            dbb = New StreamWriter(Audio_Path + "\Cloud_Change.dat")
            dbb.WriteLine(Now())
            dbb.Close()
            dbb.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' An empty string returns an empty string. Otherwise the text is parsed with CDate, which
    ''' throws on unparseable text, and is reformatted with Forced_Date_Format.
    ''' </summary>
    Public Function Date_Short_Time(ByVal s As String) As String
        If Len(s) = 0 Then
            Date_Short_Time = ""
        Else
            Date_Short_Time = CDate(s).ToString(Forced_Date_Format)
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the shared arrays Update_Fm_File and Update_Fm_Area from .CLF files, and
    ''' Update_In_File and Update_In_Area from .CLI files, ordered by the area code embedded as
    ''' "_ANNA_" in each name. For example, "x_A07A_y.CLF" is filed under area 7. Matching is done
    ''' with InStr against the whole file name.
    ''' </summary>
    Public Sub Update_File_Names()
        Dim ct, ct1 As Integer
        Dim holder As String
        Dim fl(100) As String
        Dim cl(100) As String
        ' ReDim to -1 leaves empty arrays, so UBound is -1 when the folder holds no matching
        ' files.
        ReDim Update_Fm_File(-1)
        ReDim Update_Fm_Area(-1)
        ReDim Update_In_File(-1)
        ReDim Update_In_Area(-1)

        Dim Unpack_Folder_Dir As New DirectoryInfo(Update_Unpack_Folder)
        Dim Update_files As FileInfo() = Unpack_Folder_Dir.GetFiles("*.CLF")
        ' Sized one slot larger than the file count, so indexes 0 to ct always fit.
        ReDim fl(Update_files.Length)
        Dim Updates As FileInfo
#Disable Warning BC42016 ' Conversion implicite de « Long » en « String ».
        ct = -1
        For Each Updates In Update_files
            Try
                ct = ct + 1
                fl(ct) = Updates.Name
            Catch ex As Exception
                Error_Record(23, ex)
            End Try
        Next
        If ct > -1 Then
            ' Arrays get ct+1 slots, one per file. Names carrying no area code leave trailing
            ' slots as Nothing.
            ReDim Update_Fm_File(ct)
            ReDim Update_Fm_Area(ct)
            ct1 = -1
            ' .CLF areas run from 1 to 31. Single digits are padded, so 7 gives "07" and the
            ' search text "_A07A_".
            For xa = 1 To 31
                If xa < 10 Then
                    holder = "0" & xa
                Else
                    holder = xa
                End If
                For xb = 0 To ct
                    If InStr(fl(xb), "_A" & holder & "A_") > 0 Then
                        ct1 = ct1 + 1
                        Update_Fm_File(ct1) = fl(xb)
                        Update_Fm_Area(ct1) = xa
                        ' At most one .CLF file is kept per area: the first match in directory
                        ' order. Any other file for that area is not listed.
                        Exit For
                    End If
                Next
            Next xa
        End If
        'Update_In_File
        Unpack_Folder_Dir = New DirectoryInfo(Update_Unpack_Folder)
        Dim Update_files_in As FileInfo() = Unpack_Folder_Dir.GetFiles("*.CLI")
        ReDim cl(Update_files_in.Length)
        Dim Updates_in As FileInfo
#Disable Warning BC42016 ' Conversion implicite de « Long » en « String ».
        ct = -1
        For Each Updates_in In Update_files_in
            Try
                ct = ct + 1
                cl(ct) = Updates_in.Name
            Catch ex As Exception
                Error_Record(24, ex)
            End Try
        Next
        If ct > -1 Then
            ReDim Update_In_File(ct)
            ReDim Update_In_Area(ct)
            ct1 = -1
            ' .CLI areas run from 1 to 30 with no Exit For, so every file matching an area is kept
            ' and one area can have several entries.
            For xa = 1 To 30
                If xa < 10 Then
                    holder = "0" & xa
                Else
                    holder = xa
                End If
                For xb = 0 To ct
                    If InStr(cl(xb), "_A" & holder & "A_") > 0 Then
                        ct1 = ct1 + 1
                        Update_In_File(ct1) = cl(xb)
                        Update_In_Area(ct1) = xa
                    End If
                Next
            Next xa
        End If
    End Sub
    ''' <summary>
    ''' Precondition: the file's first line has at least three comma-separated fields. Field 2 is
    ''' mapped through Get_Correct_Surname_id into Surname_Id. When New_File_Active is -1 it returns
    ''' 0 with an empty Time_Stamp. Otherwise it returns -1 with Time_Stamp taken from the
    ''' TBL_Cloud_Family_Area row for that surname and area, or empty if no row exists.
    ''' </summary>
    Public Function Retrieve_Family_Data(ByVal fl As String, ByVal Area As Integer) As Integer
        Dim holder As String
        Dim rf1 As New StreamReader(Update_Unpack_Folder + fl)
        holder = rf1.ReadLine
        rf1.Close()
        rf1.Dispose()
        New_Data = holder.Split(",")
        ' Runs after the split, so field values are read only after clean_data has processed
        ' New_Data.
        clean_data()
        Surname_Id = Get_Correct_Surname_id(CInt(Val(New_Data(2))))
        If New_File_Active = -1 Then
            Time_Stamp = ""
            Return 0
        End If
        OpenSE("SELECT * FROM [TBL_Cloud_Family_Area] WHERE [Surname_ID]=" & Surname_Id & " AND [Location]=" & Area & ";")
        If MaxRowSE > -1 Then
            Time_Stamp = Get_Cloud_Date_Stamp(ViewSE("Time_Stamp", 0))
        Else
            Time_Stamp = ""
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Works like Retrieve_Family_Data but is keyed on the person id in field 4. An
    ''' Old_ID_Person_File entry that is positive, recorded for this Mac_address and equal to field
    ''' 4 swaps in the matching New_ID_Person_File id. Only the first such entry is used.
    ''' </summary>
    Public Function Retrieve_Individual_Data(ByVal fl As String, ByVal Area As Integer) As Integer
        Dim holder As String
        Dim rf1 As New StreamReader(Update_Unpack_Folder + fl)
        holder = rf1.ReadLine
        rf1.Close()
        rf1.Dispose()
        New_Data = holder.Split(",")
        clean_data()
        Dim person_ct As Integer
        ' New files return 0 with no time stamp, whether or not the id was remapped.
        If New_File_Active = -1 Then
            person_ct = 0
            For j As Integer = 0 To UBound(Old_ID_Person_File)
                If Old_ID_Person_File(j) > 0 Then
                    If Mac_address = New_ID_Person_File_Mac(j) AndAlso Val(New_Data(4)) = Old_ID_Person_File(j) Then
                        New_Data(4) = New_ID_Person_File(j)
                        person_ct = -1
                        Exit For
                    End If
                End If
            Next
            Time_Stamp = ""
            Return 0
        End If
        If UBound(Old_ID_Person_File) > -1 Then
            person_ct = 0
            For j As Integer = 0 To UBound(Old_ID_Person_File)
                If Old_ID_Person_File(j) > 0 Then
                    If Mac_address = New_ID_Person_File_Mac(j) AndAlso Val(New_Data(4)) = Old_ID_Person_File(j) Then
                        New_Data(4) = New_ID_Person_File(j)
                        person_ct = -1
                        Exit For
                    End If
                End If
            Next
            ' When an existing person's id was remapped, the area is recorded in
            ' Cloud_Host_Memory.dat, so a later Confirm_User_Not_In_Conflict for this area and
            ' machine returns 0.
            If person_ct = -1 Then
                Record_Memory(Area)
                Time_Stamp = ""
                Return 0
            End If
        End If
        ' CLng(Val(...)) keeps the id numeric in the query, and a non-numeric field becomes 0. The
        ' result is -1 with Time_Stamp taken from the matching row, or empty if no row exists.
        OpenSE("SELECT * FROM [TBL_Cloud_Individual_Area] WHERE [Person_ID]=" & CLng(Val(New_Data(4))) & " AND [Location]=" & Area & ";")
        If MaxRowSE > -1 Then
            Time_Stamp = Get_Cloud_Date_Stamp(ViewSE("Time_Stamp", 0))
        Else
            Time_Stamp = ""
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Only loads and cleans New_Data from the first line, with no id mapping or time stamp lookup.
    ''' </summary>
    Public Sub Retrieve_New_Family_Data(ByVal fl As String)
        Dim holder As String
        Dim rf1 As New StreamReader(Update_Unpack_Folder + fl)
        holder = rf1.ReadLine
        rf1.Close()
        rf1.Dispose()
        New_Data = holder.Split(",")
        clean_data()
    End Sub
    ''' <summary>
    ''' Returns -1 when a TBL_People row with this id exists and 0 otherwise, the reverse of the
    ''' 0-means-found rule in Confirm_User_Not_In_Conflict.
    ''' </summary>
    Public Function Test_Person_Exists(ByVal id As Integer) As Integer
        OpenSE("SELECT * FROM [TBL_People] WHERE [Person_ID]=" & id & ";")
        If MaxRowSE > -1 Then
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Same rule as Test_Person_Exists, checking TBL_Surname instead.
    ''' </summary>
    Public Function Test_Surname_Exists(ByVal id As Integer) As Integer
        OpenSE("SELECT * FROM [TBL_Surname] WHERE [Surname_ID]=" & id & ";")
        If MaxRowSE > -1 Then
            Return -1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' A failed delete is logged with code 25 and swallowed, so the caller carries on. File.Delete
    ''' does not throw when the file is already gone.
    ''' </summary>
    Public Sub Delete_update_File(ByVal fl As String)
        Try
            System.IO.File.Delete(Update_Unpack_Folder + fl)
        Catch ex As Exception
            Error_Record(25, ex)
        End Try
    End Sub
End Module
