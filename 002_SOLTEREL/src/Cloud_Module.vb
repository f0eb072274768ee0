' Keeps local Pastoral Care data in step with a shared Dropbox folder, using small text files and
' two timestamp tables as the shared state. Stamp files ending "Stp" record a source file's last
' write time. "Cloud_Change.dat" markers note that a data area has changed, and
' "Church_Online.dat" holds an expiry for online status. Module-wide flags (Cloud_Aware,
' Cloud_Active, Cloud_Watch and others) decide whether each call writes, reads or does nothing,
' and the marker routines raise Cloud_Host_Needs_Updating. The folder checks find Dropbox, rename
' a duplicated data folder back to its proper name and probe it by writing and deleting a test
' file.
Imports System.IO
Imports System.Net.NetworkInformation

Module Cloud_Module

    ''' <summary>
    ''' Stores the last write time of a file in the Dropbox folder as a stamp file in the guest
    ''' folder. The stamp name drops the last three characters and appends "Stp", so "Family.dat"
    ''' becomes "Family.Stp"; a name shorter than three characters makes Left throw.
    ''' </summary>
    Public Sub Create_File_Stamp_Record(fl As String)
        ' The Date is converted implicitly to a string, so the stored text follows the current
        ' culture's date format.
        Dim timestamp As String = File.GetLastWriteTime(Drop_Box_folder & fl)
        fl = Left(fl, Len(fl) - 3) & "Stp"
        ' Any earlier stamp is removed, so the file holds only the latest time.
        If File.Exists(Drop_Box_Guest_Folder & fl) = True Then File.Delete(Drop_Box_Guest_Folder & fl)
        Save_Time_Stamp(Drop_Box_Guest_Folder & fl, timestamp)
    End Sub

    ''' <summary>
    ''' Reads back a stamp written by Create_File_Stamp_Record, deriving the name the same way.
    ''' Returns "" when no stamp exists, so callers can compare plain strings.
    ''' </summary>
    Public Function Retrieve_File_Stamp(fl As String) As String
        fl = Left(fl, Len(fl) - 3) & "Stp"
        If File.Exists(Drop_Box_Guest_Folder & fl) = True Then
            Return Get_Time_Stamp(Drop_Box_Guest_Folder & fl)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns only the first line of the file. A missing or unreadable file gives "", and an empty
    ''' file gives Nothing from ReadLine.
    ''' </summary>
    Public Function Get_Time_Stamp(fl As String) As String
        Try
            Dim f As New StreamReader(fl)
            fl = f.ReadLine()
            f.Close()
            f.Dispose()
            Return (fl)
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    ''' <summary>
    ''' Replaces the file with a single line. Unlike Get_Time_Stamp, I/O errors here reach the
    ''' caller.
    ''' </summary>
    Public Sub Save_Time_Stamp(fl As String, dt As String)
        Dim writer As New StreamWriter(fl)
        writer.WriteLine(dt)
        writer.Close()
        writer.Dispose()
    End Sub

    ''' <summary>
    ''' Tries Documents\Dropbox first, then the user profile's Dropbox. The first folder that exists
    ''' is repaired and returned with a trailing backslash; "NOT SETUP" is the sentinel when neither
    ''' exists.
    ''' </summary>
    Public Function Find_Auto_Mode_Drop_Box_Folder() As String
        Dim pth As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Dropbox\"
        Dim di As DirectoryInfo = New DirectoryInfo(pth)
        If di.Exists Then
            Repair_Dropbox_Folder(pth)
            Return pth
        Else
            pth = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox\"
            di = New DirectoryInfo(pth)
            If di.Exists Then
                Repair_Dropbox_Folder(pth)
                Return pth
            Else

                Return ("NOT SETUP")
            End If
        End If
    End Function

    ''' <summary>
    ''' Looks for a subfolder whose path contains PC_Cloud_Folder followed by " (", as in a
    ''' duplicated "Name (1)" folder, and renames it back to PC_Cloud_Folder in the same parent.
    ''' Only the first match is handled. Errors are swallowed, including the rename failing because
    ''' the proper name already exists.
    ''' </summary>
    Public Sub Repair_Dropbox_Folder(pth As String)
        Try
            For Each folder In Directory.GetDirectories(pth)
                If InStr(folder, PC_Cloud_Folder & " (") Then
                    FileIO.FileSystem.RenameDirectory(folder, PC_Cloud_Folder)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The notice appears only while Cloud_Active is set; otherwise the call does nothing.
    ''' </summary>
    Public Sub Check_Cloud_Active_Message()
        If Cloud_Active = True Then MsgBox("Please Note: Currently Pastoral Care is in Cloud mode." & Carriage_R_D & "In Cloud mode changes made in this area will not be sent to the church office." & Carriage_R_D & "Changes that are uploaded to the church office include changes to the family files, Custom Directory, Custom Reports & Custom Letters.", MsgBoxStyle.Information, Pc)
    End Sub

    Public Sub Reset_Cloud_current_File()
        ' The family marker file is removed only when Network is 0 and Cloud_Aware is set; in
        ' every other case it is left in place.
        If Network = 0 AndAlso Cloud_Aware = True AndAlso File.Exists(Church_Path & "Cloud_Family_ID.dat") Then File.Delete(Church_Path & "Cloud_Family_ID.dat")
    End Sub

    Public Function Online_status_Search() As Integer
        Try
            If File.Exists(Drop_Box_folder & "Church_Online.dat") Then
                Dim ns As Double
                Using aa As New StreamReader(Drop_Box_folder & "Church_Online.dat")
                    ' The file holds a date as an OLE Automation number in UTC, in days. While it is
                    ' not yet past, -1 is returned. A missing, unreadable or expired file gives 0.
                    ns = Val(aa.ReadLine())
                End Using
                ' Both sides are compared in UTC days. For example, a stored value of 45000.5 at a
                ' current value of 45000.25 gives -1, while 45000.75 gives 0. Equal values still
                ' give -1, and text Val cannot parse reads as 0, which counts as expired.
                Dim d As Date = DateTime.Now
                Dim curr As Double
                d = d.ToUniversalTime
                curr = d.ToOADate
                If ns < curr Then Return 0
                Return -1
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object. The date uses Forced_Date_Format and
    ''' the time uses the culture's short time format.
    ''' </summary>
    Public Function Cloud_Time_Stamp()
        Return DateTime.Now.ToString(Forced_Date_Format) & " " & DateTime.Now.ToShortTimeString
    End Function

    Public Function Cloud_File_Family() As String
        ' Builds the family edit file name. For example, church pos 2, file id 7, user "U", area 3
        ' and family 15 give "2_7_U_A3A_15.CLF" in the guest edit folder.
        Return Drop_Box_Guest_Edit_File_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Area & "A_" & Cloud_Family_ID & ".CLF"
    End Function

    Public Function Cloud_File_Individual(person_id As Integer) As String
        ' Uses the same prefix as Cloud_File_Family plus "_" and the person id, so every
        ' individual file of a family shares the family file's stem and ends in ".CLI".
        Return Drop_Box_Guest_Edit_File_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_A" & Cloud_Area & "A_" & Cloud_Family_ID & "_" & person_id & ".CLI"
    End Function

    ''' <summary>
    ''' Works in one of two modes. Without Cloud_Active, it stamps the surname/location row with
    ''' Now, inserting the row if none exists, and returns "". With Cloud_Active, it returns the
    ''' stored stamp formatted by Get_Cloud_Date_Stamp, or "" when no row exists. Nothing happens
    ''' when neither flag is set, and any error shows Cloud_Error_Message and yields "".
    ''' </summary>
    Public Function Family_Groups_TimeStamp(surname_id As Integer, location As Integer) As String
        Try
            If Cloud_Aware = True Or Cloud_Active = True Then
                ' The integer ids are concatenated directly into the query text, and row 0 of the
                ' result is the one used afterwards.
                OpenSE4("SELECT * FROM [TBL_Cloud_Family_Area] WHERE [Surname_ID]=" & surname_id & " AND [Location]=" & location & ";")
                If MaxRowSE4 > -1 Then
                    If Cloud_Active = False Then
                        EditSE4("Time_Stamp", 0, Now)
                        SaveSE4()
                    Else
                        Return Get_Cloud_Date_Stamp(ViewSE4("Time_Stamp", 0))
                    End If
                Else
                    If Cloud_Active = False Then
                        ' Inserts follow the same sequence as every insert in this module:
                        ' AddRowSE4, each field, UpdateRowSE4, then SaveSE4.
                        AddRowSE4()
                        RowDataSE4("Surname_ID", surname_id)
                        RowDataSE4("Location", location)
                        RowDataSE4("Time_Stamp", Now)
                        UpdateRowSE4()
                        SaveSE4()
                    Else
                        Return ""
                    End If
                End If
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Mirrors Family_Groups_TimeStamp, but on TBL_Cloud_Individual_Area keyed by Person_ID and
    ''' Location.
    ''' </summary>
    Public Function Individual_Groups_TimeStamp(person_id As Integer, location As Integer) As String
        Try
            If Cloud_Aware = True Or Cloud_Active = True Then
                OpenSE4("SELECT * FROM [TBL_Cloud_Individual_Area] WHERE [Person_ID]=" & person_id & " AND [Location]=" & location & ";")
                If MaxRowSE4 > -1 Then
                    If Cloud_Active = False Then
                        EditSE4("Time_Stamp", 0, Now)
                        SaveSE4()
                    Else
                        Return Get_Cloud_Date_Stamp(ViewSE4("Time_Stamp", 0))
                    End If
                Else
                    If Cloud_Active = False Then
                        AddRowSE4()
                        RowDataSE4("Person_ID", person_id)
                        RowDataSE4("Location", location)
                        RowDataSE4("Time_Stamp", Now)
                        UpdateRowSE4()
                        SaveSE4()
                    Else
                        Return ""
                    End If
                End If
            End If
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Stamps the individual row only when Cloud_Aware is set and Cloud_Active is not, then marks
    ''' the main database as changed. Errors are ignored silently.
    ''' </summary>
    Public Sub Individual_Tagging_TimeStamp(person_id As Integer, location As Integer)
        Try
            If Cloud_Active = True Then Exit Sub
            If Cloud_Aware = True Then
                OpenSE4("SELECT * FROM [TBL_Cloud_Individual_Area] WHERE [Person_ID]=" & person_id & " AND [Location]=" & location & ";")
                If MaxRowSE4 > -1 Then
                    EditSE4("Time_Stamp", 0, Now)
                    SaveSE4()
                Else
                    AddRowSE4()
                    RowDataSE4("Person_ID", person_id)
                    RowDataSE4("Location", location)
                    RowDataSE4("Time_Stamp", Now)
                    UpdateRowSE4()
                    SaveSE4()
                End If
                ' Runs after both the update and the insert paths, so any tagging change raises
                ' the church change marker.
                Cloud_Main_Db_Update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as Individual_Tagging_TimeStamp for families. Here the Cloud_Active check sits
    ''' outside the Try.
    ''' </summary>
    Public Sub Family_Tagging_TimeStamp(surname_id As Integer, location As Integer)
        If Cloud_Active = True Then Exit Sub
        Try
            If Cloud_Aware = True Then
                OpenSE4("SELECT * FROM [TBL_Cloud_Family_Area] WHERE [Surname_ID]=" & surname_id & " AND [Location]=" & location & ";")
                If MaxRowSE4 > -1 Then
                    EditSE4("Time_Stamp", 0, Now)
                    SaveSE4()
                Else
                    AddRowSE4()
                    RowDataSE4("Surname_ID", surname_id)
                    RowDataSE4("Location", location)
                    RowDataSE4("Time_Stamp", Now)
                    UpdateRowSE4()
                    SaveSE4()
                End If
                Cloud_Main_Db_Update()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds bare file names, not full paths, matching filter from pth. Only failures in Add are
    ''' swallowed; a missing folder makes GetFiles throw to the caller.
    ''' </summary>
    Public Sub Load_Cloud_File_Names(lstbox As ListBox, pth As String, filter As String)
        Dim x As FileInfo
        Dim dwnload As New DirectoryInfo(pth & "\")
        For Each x In dwnload.GetFiles(filter)
            Try
                lstbox.Items.Add(x.Name)
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Compares mc case-insensitively with the first line of Class_Update.Dat and, on a match,
    ''' adopts mc as Cloud_User_ID. The Boolean results convert to Integer as True = -1 and False =
    ''' 0, the same convention as the folder tests.
    ''' </summary>
    Public Function Test_VPN_Address(mc As String) As Integer

        If File.Exists(local_setting_path & "Class_Update.Dat") = True Then
            Dim reader As New StreamReader(local_setting_path & "Class_Update.Dat")
            Dim saved_id As String = reader.ReadLine()
            reader.Close()
            reader.Dispose()
            If UCase(mc) = UCase(saved_id) Then
                Cloud_User_ID = mc
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Public Function GetRandom_ID() As String
        ' Str puts a leading space before positive numbers, which Trim removes; for example,
        ' 123456 becomes "123456" before it is appended to the prefix.
        Dim as1 As String = "FQRWE" + Trim(Str(GetRandomNumber(100000, 999999)))
        If File.Exists(local_setting_path & "Class_Update.Dat") = True Then
            File.Delete(local_setting_path & "Class_Update.Dat")
        End If
        ' The new id replaces any earlier one, so a later Test_VPN_Address call matches only this
        ' value.
        Dim b1 As New StreamWriter(local_setting_path & "Class_Update.Dat")
        b1.WriteLine(as1)
        b1.Close()
        b1.Dispose()
        Return as1
    End Function

    ''' <summary>
    ''' Returns the physical address of the first interface in enumeration order whose status is Up,
    ''' as hex digits with no separators. Returns "" when no interface is up.
    ''' </summary>
    Public Function getMacAddress() As String
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If nic.OperationalStatus = OperationalStatus.Up Then
                Return (nic.GetPhysicalAddress().ToString())
            End If
        Next
        Return ("")
    End Function

    ''' <summary>
    ''' Checks a chosen folder in four stages and shows a message at the first failure: it lists fl,
    ''' writes Test.dat inside PC_Cloud_Folder, checks that the path contains "DROPBOX", then
    ''' deletes the test file. Returns -1 on success and 0 on any failure.
    ''' </summary>
    Public Function Cloud_Setup_Test_folder(fl As String) As Integer
        Dim filePaths As FileInfo()
        Try
            ' Listing the folder fails with an exception if fl is missing or unreadable; the empty
            ' loop only walks the result.
            Dim myDirInfo = New DirectoryInfo(fl)
            filePaths = myDirInfo.GetFiles("*.*")
            Dim Finfo As FileInfo
            For Each Finfo In filePaths
            Next Finfo
        Catch ex As Exception
            MsgBox("The Dropbox Folder does not exists on this computer" & Carriage_R_D & "Before continuing you need to install Dropbox on this computer", MsgBoxStyle.Information, Pc)
            Return (0)
        End Try

        Try
            ' A successful write proves that PC_Cloud_Folder exists under fl and is writable, and
            ' leaves at least one file for the next stage.
            Dim writer As New StreamWriter(fl & "\" & PC_Cloud_Folder & "\Test.dat")
            writer.WriteLine("Dropbox Test")
            writer.Close()
            writer.Dispose()
        Catch ex As Exception
            MsgBox("Unable to access the Pastoral Care data folder within Dropbox." & Carriage_R_D & "This issue could be caused by either Dropbox not being installed on this workstation or the church office are yet to share the Pastoral Care data folder with the Dropbox edition on this workstation." & Carriage_R_D & "The church office has the instructions on how to share the Pastoral Care data folder with this workstation.")
            Return (0)
        End Try

        Try
            Dim myDirInfo = New DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\")
            filePaths = myDirInfo.GetFiles("*.*")
            Dim count As Integer = 0
            ' Each branch leaves the loop, so only the first listed file is examined. All files
            ' share the same DirectoryName, so this amounts to a case-insensitive "DROPBOX" check
            ' on the folder path.
            While count < filePaths.Length
                Dim Finfo As String = filePaths(count).DirectoryName
                If InStr(UCase(Finfo), "DROPBOX") > 0 Then
                    Exit While
                Else
                    MsgBox("The chosen folder is NOT a Dropbox folder, please choose the Dropbox folder", MsgBoxStyle.Information, Pc)
                    Return (0)
                End If
            End While
        Catch ex As Exception
            MsgBox("The Dropbox Folder does not exists", MsgBoxStyle.Information, Pc)
            Return (0)
        End Try

        Try
            ' Removes the probe file, so a successful check leaves the folder as it was.
            File.Delete(fl & "\" & PC_Cloud_Folder & "\Test.dat")
        Catch ex As Exception
            MsgBox("Unable to delete a test file within Dropbox, this can occur if you don't have the required permissions", MsgBoxStyle.Information, Pc)
            Return (0)
        End Try

        Return (-1)
    End Function

    ''' <summary>
    ''' A silent form of Cloud_Setup_Test_folder that returns 0 without messages. It also repairs a
    ''' duplicated data folder name and creates the Upload subfolder when it is missing.
    ''' </summary>
    Public Function Cloud_Test_folder(fl As String) As Integer
        Dim filePaths As FileInfo()
        Try
            Dim myDirInfo = New DirectoryInfo(fl)
            filePaths = myDirInfo.GetFiles("*.*")
            Dim Finfo As FileInfo
            For Each Finfo In filePaths
            Next Finfo
        Catch ex As Exception
            Return (0)
        End Try

        Try
            Repair_Dropbox_Folder(fl)
            Dim di As DirectoryInfo = New DirectoryInfo(fl & "\" & PC_Cloud_Folder)
            If di.Exists = False Then
                ' pass9 is set before Message_Cloud_Setup is shown modally, and 0 is returned once
                ' the dialog closes.
                pass9 = 1
                Message_Cloud_Setup.ShowDialog()
                Return (0)
            End If

            di = New DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\Upload")
            ' Upload is created only after PC_Cloud_Folder is confirmed to exist, so the data
            ' folder itself is never created here.
            If di.Exists = False Then Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder & "\Upload")

        Catch ex As Exception
            Return (0)
        End Try

        Try
            Dim writer As New StreamWriter(fl & "\" & PC_Cloud_Folder & "\Test.dat")
            writer.WriteLine("Dropbox Test")
            writer.Close()
            writer.Dispose()
        Catch ex As Exception
            Return (0)
        End Try

        Try
            Dim myDirInfo = New DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\")
            filePaths = myDirInfo.GetFiles("*.*")
            Dim count As Integer = 0
            While count < filePaths.Length
                Dim Finfo As String = filePaths(count).DirectoryName
                If InStr(UCase(Finfo), "DROPBOX") > 0 Then
                    Exit While
                Else
                    Return (0)
                End If
            End While
        Catch ex As Exception
            Return (0)
        End Try

        Try
            File.Delete(fl & "\" & PC_Cloud_Folder & "\Test.dat")
        Catch ex As Exception
            Return (0)
        End Try

        Return (-1)
    End Function

    ''' <summary>
    ''' When Cloud_Change_Active is set and Locking_Network_Files is 0, writes the current time to
    ''' Church_Path\Cloud_Change.dat unless that file already exists, which keeps the time of the
    ''' first pending change. The host flag is set in both cases, and errors are swallowed.
    ''' </summary>
    Public Sub Cloud_Main_Db_Update()
        Try
            If Cloud_Change_Active = True And Locking_Network_Files = 0 Then
                If File.Exists(Church_Path & "Cloud_Change.dat") = False Then
                    Dim b8 As New StreamWriter(Church_Path & "Cloud_Change.dat")
                    b8.WriteLine(Now)
                    b8.Close()
                    b8.Dispose()
                End If
                Cloud_Host_Needs_Updating = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The same marker logic for Global_Path, gated by Cloud_Watch. There is no Try here, so I/O
    ''' errors reach the caller.
    ''' </summary>
    Public Sub Cloud_Global_Db_Update()
        If Cloud_Watch = True And Locking_Network_Files = 0 Then
            If File.Exists(Global_Path & "Cloud_Change.dat") = False Then
                Dim b11 As New StreamWriter(Global_Path & "Cloud_Change.dat")
                b11.WriteLine(Now)
                b11.Close()
                b11.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks a portrait change in the Portrait subfolder; it writes only when the marker is absent
    ''' and always raises the host flag.
    ''' </summary>
    Public Sub Cloud_Porait_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Church_Path & "Portrait\Cloud_Change.dat") = False Then
                Dim b11 As New StreamWriter(Church_Path & "Portrait\Cloud_Change.dat")
                b11.WriteLine(Now)
                b11.Close()
                b11.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks a change in the Nbook subfolder, following the same rule.
    ''' </summary>
    Public Sub Cloud_Notes_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Church_Path & "Nbook\Cloud_Change.dat") = False Then
                Dim b12 As New StreamWriter(Church_Path & "Nbook\Cloud_Change.dat")
                b12.WriteLine(Now)
                b12.Close()
                b12.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks custom letter changes in Custom_Letter_Path.
    ''' </summary>
    Public Sub Cloud_Custom_Letter_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Custom_Letter_Path & "Cloud_Change.dat") = False Then
                Dim b13 As New StreamWriter(Custom_Letter_Path & "Cloud_Change.dat")
                b13.WriteLine(Now)
                b13.Close()
                b13.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Uses a separate Cloud_Note_Change.dat in Global_Path, so main menu note changes are tracked
    ''' apart from the global Cloud_Change.dat.
    ''' </summary>
    Public Sub Cloud_Main_Menu_Note_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Global_Path & "Cloud_Note_Change.dat") = False Then
                Dim b14 As New StreamWriter(Global_Path & "Cloud_Note_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks custom report changes in Custom_Report_Path.
    ''' </summary>
    Public Sub Cloud_Custom_Reports_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Custom_Report_Path & "Cloud_Change.dat") = False Then
                Dim b14 As New StreamWriter(Custom_Report_Path & "Cloud_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks audio changes in Audio_Path; it is gated only by Cloud_Watch, not by
    ''' Locking_Network_Files.
    ''' </summary>
    Public Sub Cloud_Audio_Change_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Audio_Path & "Cloud_Change.dat") = False Then
                Dim b14 As New StreamWriter(Audio_Path & "\Cloud_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks email template changes in Email_Path.
    ''' </summary>
    Public Sub Cloud_Email_Template_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Email_Path & "Cloud_Change.dat") = False Then
                Dim b14 As New StreamWriter(Email_Path & "\Cloud_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks email signature changes in Email_Signature_Path.
    ''' </summary>
    Public Sub Cloud_Email_Signature_Template_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Email_Signature_Path & "Cloud_Change.dat") = False Then
                Dim b14 As New StreamWriter(Email_Signature_Path & "\Cloud_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Marks SMS template changes in Sms_Path, using the same write-once marker rule.
    ''' </summary>
    Public Sub Cloud_SMS_Template_Change_Update()
        If Cloud_Watch = True Then
            If File.Exists(Sms_Path & "Cloud_Change.dat") = False Then
                Dim b14 As New StreamWriter(Sms_Path & "\Cloud_Change.dat")
                b14.WriteLine(Now)
                b14.Close()
                b14.Dispose()
            End If
            Cloud_Host_Needs_Updating = True
        End If
    End Sub

    ''' <summary>
    ''' Shown by Family_Groups_TimeStamp and Individual_Groups_TimeStamp when their table access
    ''' throws.
    ''' </summary>
    Public Sub Cloud_Error_Message()
        MsgBox("Pastoral Care was unable to save the new data to Cloud" & Carriage_R & "Please try rebooting this computer and trying again", MsgBoxStyle.Information, Pc)
    End Sub

End Module
