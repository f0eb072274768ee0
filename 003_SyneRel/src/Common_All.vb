' Shared helpers used across the program, grouped by task: window placement and busy cursors, list
' reordering, key filtering, date formatting, file copying and deletion, and setup checks for a
' Dropbox data folder. Most helpers report success as -1 and failure as 0, so callers test against
' those two values and not Booleans. Several depend on module-level settings defined elsewhere,
' such as DB_Folder, Drop_Box_folder, History_Folder, PC_Cloud_Folder, Developer_Edition and the
' forced date formats. The cloud checks run in a fixed order: prove the folder readable, create
' the data and Upload subfolders, write and then delete a test file.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports System.IO
Imports System.Security
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Net.Mail.SmtpClient
Imports System.Text.ASCIIEncoding
Imports System.Text.RegularExpressions
Imports System.Drawing.Color
Imports System.Timers
Imports System.Threading
Imports System.Runtime.CompilerServices

Module Common_All
    ''' <summary>
    ''' One generator is shared by every GetRandomNumber call, so repeated calls don't reuse a seed.
    ''' The Ticks value is reduced modulo Integer.MaxValue so it fits the Integer seed the
    ''' constructor takes.
    ''' </summary>
    Private objRandom As New Random(System.DateTime.Now.Ticks Mod Integer.MaxValue)
    ''' <summary>
    ''' Centres the form horizontally on the working area of whichever screen contains its current
    ''' top-left corner and pins it to that area's top edge. For example, a 1920-wide area at Left 0
    ''' with an 800-wide form gives X = 560.
    ''' </summary>
    Public Sub CenterForm(ByVal frm As System.Windows.Forms.Form)
        Dim r As Rectangle = Screen.FromPoint(frm.Location).WorkingArea
        Dim X As Integer = r.Left + (r.Width - frm.Width) \ 2
        Dim Y As Integer = r.Top
        frm.Location = New Point(X, Y)
    End Sub
    ''' <summary>
    ''' Turns the "$@#" placeholder back into commas in text read from cloud data. The argument is
    ''' passed ByRef but never changed, and an empty input returns an empty string.
    ''' </summary>
    Public Function Fix_Cloud_Comma(ByRef dt As String) As String
        If Len(dt) > 0 Then
            Fix_Cloud_Comma = dt.Replace("$@#", ",")
        Else
            Fix_Cloud_Comma = ""
        End If
    End Function
    ''' <summary>
    ''' Returns -1 and shows a message naming the first matching program found running, or 0 when
    ''' none is found. The caller must not start an update on -1.
    ''' </summary>
    Public Function Test_If_You_Can_Run_Update() As Integer
        Dim msg As Integer, prog As Integer, ct As Integer
        ct = 10
        prog = -1
        ' Checks the process names in Process1 at indexes 0 through 11 in order and stops at the
        ' first hit. The index held in ct is skipped, so that entry is never checked.
        For msg = 0 To 11
            If msg <> ct Then
                ' ProcessesRunning returns an instance count, and this test accepts only a count
                ' of exactly one.
                If ProcessesRunning(Process1(msg)) = 1 Then
                    prog = msg
                    Exit For
                End If
            End If
        Next msg
        If prog > -1 Then
            ' The case number is the Process1 index that matched, and it picks which program the
            ' message names.
            Select Case prog
                Case 0
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Program is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 1
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Communicator is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 2
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Directory is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 3
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Personal SMS is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 4
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care External Backup is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 5
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care External Restore is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 6
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Conversion is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 7
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Doctor is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 8
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Email Queue is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 9
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care SMS Queue is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 10
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Cloud Host is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
                Case 11
                    MsgBox("Unable to Install any updates on this computer currently because the Pastoral Care Cloud Conflict is running." & vbCr & vbCr & "Please shut it down first before attempting to install an update.", MsgBoxStyle.Information, Pc)
            End Select
            Test_If_You_Can_Run_Update = -1
        Else
            Test_If_You_Can_Run_Update = 0
        End If
    End Function
    ''' <summary>
    ''' Counts running processes with the given name. An empty result has an upper bound of -1,
    ''' which gives 0, and any exception also gives 0.
    ''' </summary>
    Public Function ProcessesRunning(ByVal ProcessName As String) As Integer
        Try
            ProcessesRunning = Process.GetProcessesByName(ProcessName).GetUpperBound(0) + 1
        Catch
            ProcessesRunning = 0
        End Try
    End Function
    ''' <summary>
    ''' Applies EncryptText when frmt is 0 and DecryptText for any other value, one character at a
    ''' time, then joins the results. Each call gets a single-character string, so the loop inside
    ''' the helper only runs with lngCount = 1 and every character is shifted by the same key
    ''' character, the one at position 2. A string passed through with 0 and then with 1 comes back
    ''' unchanged.
    ''' </summary>
    Public Function password_encrypt(ByVal a As String, ByVal frmt As Integer) As String
        Dim xor4 As String
        Dim z As Integer, xx As String
        xx = ""
        If Len(a) = 0 Then
            password_encrypt = ""
            Exit Function
        End If
        For z = 1 To Len(a)
            xor4 = Mid(a, z, 1)
            If frmt = 0 Then
                xor4 = EncryptText(xor4)
            Else
                xor4 = DecryptText(xor4)
            End If
            xx = xx & xor4
        Next
        password_encrypt = xx
    End Function
    ''' <summary>
    ''' Reverses EncryptText by subtracting the key character's code from each input character's
    ''' code. The key is upper-cased first, so encryption and decryption use identical codes.
    ''' </summary>
    Private Function DecryptText(ByVal strText As String) As Object
        Dim strKey As String = "%&gkI(159:Srnv20"
        Dim strBuffer As String
        Dim lngCount As Integer
        Dim ascVal As Integer

        ' Perform the decryption...
        strBuffer = ""
        strKey = UCase(strKey)
        If Len(strKey) Then
            For lngCount = 1 To Len(strText)
                ascVal = Asc(Mid(strText, lngCount, 1))
                ' The key position is (lngCount Mod key length) + 1, so with a 16-character key,
                ' character 1 uses key position 2, character 15 uses 16, and character 16 wraps
                ' back to position 1.
                ascVal = ascVal - (Asc(Mid(strKey, ((lngCount Mod Len(strKey))) + 1, 1)))
                ' Masking with 255 wraps negative results into 0 to 255. For example, 10 - 70 =
                ' -60 becomes 196, which undoes the wrap made on encryption.
                strBuffer = strBuffer & Chr(ascVal And 255)
            Next lngCount
        Else
            strBuffer = strText
        End If

        ' Return the decrypted string to the caller...
        DecryptText = strBuffer
    End Function
    ''' <summary>
    ''' Adds the code of a key character to each input character's code, wrapping modulo 256. The
    ''' key walk matches DecryptText, so the two must keep the same key and indexing.
    ''' </summary>
    Private Function EncryptText(ByRef strText As String) As Object
        Dim strKey As String = "%&gkI(159:Srnv20"
        Dim lngCount As Integer
        Dim ascVal As Integer
        Dim strBuffer As String

        ' Perform the encryption...
        strBuffer = ""
        strKey = UCase(strKey)
        If Len(strKey) Then
            For lngCount = 1 To Len(strText)
                ascVal = Asc(Mid(strText, lngCount, 1))
                ascVal = ascVal + (Asc(Mid(strKey, ((lngCount Mod Len(strKey))) + 1, 1)))
                strBuffer = strBuffer & Chr(ascVal And 255)
            Next lngCount
        Else
            strBuffer = strText
        End If

        ' Return the encrypted string to the caller...
        EncryptText = strBuffer
    End Function
    ''' <summary>
    ''' Returns the physical address of the first network interface whose status is Up, as the hex
    ''' digits that PhysicalAddress.ToString produces. If no interface is up it returns an empty
    ''' string. Cloud_Test_folder2 compares this value with the one stored in Church_Online.dat, so
    ''' it depends on enumeration order staying stable.
    ''' </summary>
    Public Function getMacAddress() As String
        For Each nic As System.Net.NetworkInformation.NetworkInterface _
     In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            If nic.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up Then
                Return nic.GetPhysicalAddress.ToString()
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Looks for a Dropbox folder under Documents first, then under the user profile, and returns
    ''' the path with a trailing backslash. Otherwise it returns the literal "NOT SETUP", which
    ''' callers must check for before using the result as a path.
    ''' </summary>
    Public Function Find_Auto_Mode_Drop_Box_Folder() As String
        Dim pth As String
        pth = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Dropbox\"
        Dim di As New IO.DirectoryInfo(pth)
        If di.Exists = True Then
            Find_Auto_Mode_Drop_Box_Folder = pth
        Else
            pth = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox\"
            Dim di1 As New IO.DirectoryInfo(pth)
            If di1.Exists = True Then
                Find_Auto_Mode_Drop_Box_Folder = pth
            Else
                Find_Auto_Mode_Drop_Box_Folder = "NOT SETUP"
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes every zero-length file in the folder, ignoring files that can't be deleted. It
    ''' returns 0 if at least one non-empty file is present, and -1 when the folder holds only empty
    ''' files or none at all. A missing folder makes GetFiles throw out of this function.
    ''' </summary>
    Public Function Test_folder_For_Zero_Byte_Files(ByVal fl As String) As Integer
        Dim fil As FileInfo
        Dim fl_cnt As Integer
        Dim ex As Exception
        fl_cnt = 0
        Dim dir_r As New DirectoryInfo(fl)
        For Each fil In dir_r.GetFiles("*.*")
            Try
                If fil.Length = 0 Then
                    Try
                        File.Delete(fil.FullName)
                    Catch ex
                    End Try
                Else
                    ' -1 here only marks that real content was seen; the function's result is set
                    ' from it after the loop.
                    fl_cnt = -1
                End If
            Catch ex
            End Try
        Next fil
        If fl_cnt = -1 Then
            Test_folder_For_Zero_Byte_Files = 0
        Else
            Test_folder_For_Zero_Byte_Files = -1
        End If
    End Function
    ''' <summary>
    ''' Returns -1 for an acceptable address, or 0 after showing a message box. The address is
    ''' lower-cased and all underscores are removed before matching, so underscores are allowed
    ''' anywhere.
    ''' </summary>
    Public Function Test_Email_Format(ByVal email As String) As Integer
        Dim Email_Test As String
        Dim not_ok As Integer
        email = LCase(email)
        If InStr(email, "_") > 0 Then
            email = email.Replace("_", "")
        End If
        Dim zErr As MatchCollection
        ' This accepts either a quoted local part or one that starts and ends with a letter or
        ' digit and never has two dots in a row. The domain must be a bracketed dotted IPv4
        ' address or dotted labels ending in a 2-to-24-character top-level part.
        Email_Test = "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,24}))$"
        If Not Regex.IsMatch(email, Email_Test) Then
            If not_ok = 0 Then
                MsgBox("The Email Address entered is not in a Email Format" & Carriage_R_D & "Please enter a correct Email Address", vbInformation, Pc)
            End If
            Test_Email_Format = 0
        Else
            Test_Email_Format = -1
        End If
    End Function
    ''' <summary>
    ''' Starts the update program from root_path and then ends this whole application immediately.
    ''' No code after a call to this routine runs, and the hw argument is not read.
    ''' </summary>
    Public Sub run_updater(ByVal hw As Integer)
        Dim tr_SP As ProcessStartInfo
        Dim a As Process
        Dim in_shl As String
        ' Errors are suppressed only when Developer_Edition is 0, so developer builds still stop
        ' on failures.
        If Developer_Edition = 0 Then On Error Resume Next
        If Not File.Exists(root_path & Update_program) Then
            MsgBox("Unable to Run the update program as it has been removed from this computer, uninstalling then re installing Pastoral Care Communicator will fix this problem", vbInformation, Pc)
            Exit Sub
        End If
        Application.DoEvents()
        Process.Start(root_path & Update_program)
        Application.DoEvents()
        End
    End Sub
    Public Function find_Version() As Integer
        Dim z As Integer, ver As String
        If Developer_Edition = 0 Then On Error Resume Next
        ver = Application.ProductVersion
        For z = Len(ver) To 1 Step -1
            If Mid1(ver, z, 1) = "." Then
                find_Version = Right(ver, Len(ver) - z)
                Exit For
            End If
        Next z
    End Function
    ''' <summary>
    ''' Moves the selected item one place down in a late-bound list and reselects it. It returns
    ''' False only when nothing is selected.
    ''' </summary>
    Public Function Move_Down(ByVal list1) As Object
        Dim i As Integer, Checks As Integer, ChecksLater As Integer
        If list1.SelectedIndex = -1 Then
            MsgBox("Please select an item for moving down", MsgBoxStyle.Information, Pc)
            Return False
        End If
        ' A list without GetItemChecked raises an error here, which jumps to 10 with ChecksLater
        ' still 0, so the checked state is not restored later. A CheckedListBox gets its checked
        ' flag carried with the moved item.
        On Error GoTo 10
        i = list1.GetItemChecked(list1.SelectedIndex)
        Checks = i
        ChecksLater = -1
10:
        If list1.SelectedIndex < (list1.Items.Count - 1) Then
            ' Inserting a copy two places ahead leaves the original at SelectedIndex, so it can be
            ' removed there. With 5 items and index 2 selected, the copy goes in at 4, index 2 is
            ' removed, and the copy ends up at 3 = a - 1.
            Dim a As Object = list1.SelectedIndex + 2
            list1.Items.Insert(a, list1.SelectedItem)
            list1.Items.RemoveAt(list1.SelectedIndex)
            list1.SelectedIndex = a - 1
            If ChecksLater = -1 Then
                list1.setItemChecked(list1.SelectedIndex, Checks)
            End If
        Else
            MsgBox("This is the lowest position the item can be placed", MsgBoxStyle.Information, Pc)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Mirror of Move_Down that moves the selected item one place up, with the same handling of
    ''' checked state for lists that support it.
    ''' </summary>
    Public Function Move_Up(ByVal list1) As Object
        Dim i As Integer, Checks As Integer, ChecksLater As Integer
        If list1.SelectedIndex = -1 Then
            MsgBox("Please select an item for moving up", MsgBoxStyle.Information, Pc)
            Return False
        End If
        On Error GoTo 10
        i = list1.GetItemChecked(list1.SelectedIndex)
        Checks = i
        ChecksLater = -1
10:
        If list1.SelectedIndex > 0 Then
            ' Inserting the copy at index - 1 pushes the original to index + 1, which is a + 2.
            ' With index 3 selected, the copy goes in at 2, the original moves to 4 and is
            ' removed, and the copy stays at 2.
            Dim a As Object = list1.SelectedIndex - 1
            list1.Items.Insert(a, list1.SelectedItem)
            list1.Items.RemoveAt(a + 2)
            list1.SelectedIndex = a
            If ChecksLater = -1 Then
                list1.setItemChecked(list1.SelectedIndex, Checks)
            End If
        Else
            MsgBox("This is the highest position the item can be placed", MsgBoxStyle.Information, Pc)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Converts the text to a date using the current culture's parsing, then formats it as
    ''' Forced_Date_Format plus a 12-hour time with AM/PM. Empty input gives an empty string, and
    ''' unparseable text throws.
    ''' </summary>
    Public Function Date_short_AND_Time(ByVal s As String) As String
        Dim dtf As System.DateTime
        If Len(s) = 0 Then
            Date_short_AND_Time = ""
        Else
            dtf = s
            Date_short_AND_Time = dtf.ToString(Forced_Date_Format) & " " & dtf.ToString("hh:mm tt")
        End If
    End Function
    ''' <summary>
    ''' Same as Date_short_AND_Time but with a fixed day/month/year pattern, so the output does not
    ''' follow Forced_Date_Format.
    ''' </summary>
    Public Function Date_short_AND_Time_on_line(ByVal s As String) As String
        Dim dtf As System.DateTime
        If Len(s) = 0 Then
            Date_short_AND_Time_on_line = ""
        Else
            dtf = s
            Date_short_AND_Time_on_line = dtf.ToString("dd/MM/yyyy") & " " & dtf.ToString("hh:mm tt")

        End If
    End Function
    ''' <summary>
    ''' Adds each matching file name to the list with its last four characters removed, which
    ''' assumes a dot plus a three-letter extension. "Notes.txt" becomes "Notes". Names shorter than
    ''' four characters make Left throw and are skipped by the empty Catch.
    ''' </summary>
    Public Sub Load_File_Names(ByVal lstbox As Object, ByVal pth As String, ByVal filter As String)
        Dim nme As String
        Dim msgs As FileInfo
        Dim dir As DirectoryInfo = New DirectoryInfo(pth & "\")
        For Each msgs In dir.GetFiles(filter)
            Try
                nme = Left(msgs.Name, Len(msgs.Name) - 4)
                lstbox.Items.Add(nme)
            Catch ex As Exception
            End Try
        Next msgs
    End Sub
    ''' <summary>
    ''' Adds matching file names to the list with their extensions kept. A missing folder throws out
    ''' of GetFiles because only the per-item Add is guarded.
    ''' </summary>
    Public Sub Load_File_Names_Full(ByVal lstbox As System.Windows.Forms.ListBox, ByVal pth As String, ByVal filter As String)
        Dim nme As String
        Dim msgs As FileInfo
        Dim dir As DirectoryInfo = New DirectoryInfo(pth & "\")
        For Each msgs In dir.GetFiles(filter)
            Try
                lstbox.Items.Add(msgs.Name)
            Catch ex As Exception
            End Try
        Next msgs
    End Sub
    ''' <summary>
    ''' Counts lines in Church_Names.dat that start with "CLD-". If there are more than
    ''' Registered_Number, it deletes the whole file. Errors are ignored throughout.
    ''' </summary>
    Public Sub Check_Users_File()
        On Error Resume Next
        Dim ky1 As String
        Dim Church_count As Integer
        If File.Exists(Drop_Box_folder & "Church_Names.dat") = True Then
            Dim sr As New StreamReader(Drop_Box_folder & "Church_Names.dat")
            Do While sr.Peek() <> -1
                ky1 = sr.ReadLine()
                If Left1(ky1, 4) = "CLD-" Then
                    Church_count += 1
                End If
            Loop
            sr.Close()
            sr.Dispose()
            If Church_count > Registered_Number Then
                File.Delete(Drop_Box_folder & "Church_Names.dat")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Normalises the shared New_Data array in place: each entry is trimmed, and the exact strings
    ''' "True" and "False" become "1" and "0".
    ''' </summary>
    Public Sub clean_data()
        Dim i As Integer
        For i = 0 To UBound(New_Data) Step 1
            New_Data(i) = Trim(New_Data(i))
            If New_Data(i) = "True" Then New_Data(i) = "1"
            If New_Data(i) = "False" Then New_Data(i) = "0"
        Next i
    End Sub
    ''' <summary>
    ''' Reformats date text into the cloud stamp layout with a 24-hour clock. CDate parses using the
    ''' current culture, and the "/" in the pattern is replaced by the culture's date separator.
    ''' </summary>
    Public Function Get_Cloud_Date_Stamp(ByVal dt1 As String) As String
        Dim dt As String
        If Len(dt1) = 0 Then
            Get_Cloud_Date_Stamp = ""
        Else
            dt = CDate(dt1).ToString("dd/MM/yyyy HH:mm:ss")
            Get_Cloud_Date_Stamp = dt
        End If
    End Function
    ''' <summary>
    ''' Formats an actual Date value in the same layout as Get_Cloud_Date_Stamp, so both produce
    ''' comparable stamps.
    ''' </summary>
    Public Function Convert_Cloud_Date(ByVal dt1 As Date) As String
        Return dt1.ToString("dd/MM/yyyy HH:mm:ss")
    End Function
    ''' <summary>
    ''' Creates Cloud_Change.dat holding the current time only when it does not already exist, so
    ''' the first change time is kept until something else removes the file.
    ''' </summary>
    Public Sub Add_Cloud_Change_Main_DB()
        On Error Resume Next
        If Not File.Exists(DB_Folder & "Cloud_Change.dat") Then
            Dim wr1 As New StreamWriter(DB_Folder & "Cloud_Change.dat")
            wr1.WriteLine(Now)
            wr1.Close()
            wr1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same marker logic as Add_Cloud_Change_Main_DB, but for the NBook subfolder of DB_Folder.
    ''' </summary>
    Public Sub Add_Cloud_Change_Notes()
        On Error Resume Next
        If Not File.Exists(DB_Folder & "NBook\Cloud_Change.dat") Then
            Dim wr1 As New StreamWriter(DB_Folder & "NBook\Cloud_Change.dat")
            wr1.WriteLine(Now)
            wr1.Close()
            wr1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Random.Next excludes its upper bound, so High + 1 makes High reachable. The defaults give a
    ''' value from 1 to 1,000,000 inclusive.
    ''' </summary>
    Public Function GetRandomNumber(Optional ByVal Low As Integer = 1, Optional ByVal High As Integer = 1000000) As Integer
        Return objRandom.Next(Low, High + 1)
    End Function
    ''' <summary>
    ''' Builds the current date and time from the two forced format settings. DateTime.Now is read
    ''' separately for each part.
    ''' </summary>
    Public Function Current_Short_Date_Time()
        Return DateTime.Now.ToString(Forced_Date_Format) & " " & DateTime.Now.ToString(Forced_Time_Format)
    End Function
    ''' <summary>
    ''' Counts files matching the filter in the folder itself, not in subfolders. A missing or
    ''' unreadable folder gives 0 instead of an error.
    ''' </summary>
    Public Function CountFiles(ByVal FolderPath As String, ByVal filter_c As String) As Integer
        Dim FileCount As Int32 = 0
        Try
            Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(FolderPath)
            Dim diar1 As System.IO.FileInfo()
            diar1 = di.GetFiles(filter_c, IO.SearchOption.TopDirectoryOnly)
            FileCount = diar1.Length
        Catch ex As Exception
            FileCount = 0
        End Try
        Return FileCount
    End Function
    ''' <summary>
    ''' A trailing backslash is stripped from both paths so that joining them with "\" produces
    ''' exactly one separator. Existing destination files are overwritten, and a file that fails to
    ''' copy is skipped silently.
    ''' </summary>
    Public Sub CopyFiles(ByVal from As String, ByVal Destination As String, ByVal Filter As String)
        Try
            If Microsoft.VisualBasic.Right(from, 1) = "\" Then
                from = Microsoft.VisualBasic.Left(from, Microsoft.VisualBasic.Len(from) - 1)
            End If
            If Microsoft.VisualBasic.Right(Destination, 1) = "\" Then
                Destination = Microsoft.VisualBasic.Left(Destination, Microsoft.VisualBasic.Len(Destination) - 1)
            End If
            Dim fil As FileInfo
            Dim dir As DirectoryInfo = New DirectoryInfo(from & "\")
            For Each fil In dir.GetFiles(Filter)
                Try
                    File.Copy(from & "\" & fil.Name, Destination & "\" & fil.Name, True)
                Catch ex As Exception
                End Try
            Next fil
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For each matching file, this copies to History_Folder, then to Destination, then deletes the
    ''' source. History_Folder is joined without a separator, so it must already end in a backslash.
    ''' </summary>
    Public Sub CopyUpdateFiles(ByVal from As String, ByVal Destination As String, ByVal Filter As String)
        Try
            If Microsoft.VisualBasic.Right(from, 1) = "\" Then
                from = Microsoft.VisualBasic.Left(from, Microsoft.VisualBasic.Len(from) - 1)
            End If
            If Microsoft.VisualBasic.Right(Destination, 1) = "\" Then
                Destination = Microsoft.VisualBasic.Left(Destination, Microsoft.VisualBasic.Len(Destination) - 1)
            End If
            Dim fil As FileInfo
            Dim dir As DirectoryInfo = New DirectoryInfo(from & "\")
            For Each fil In dir.GetFiles(Filter)
                Try
                    Try
                        ' A failed history copy is ignored and does not stop the update copy.
                        File.Copy(from & "\" & fil.Name, History_Folder & fil.Name, True)
                    Catch ex As Exception
                    End Try
                    ' If this copy throws, control jumps to the outer Catch and the source file is
                    ' not deleted, so a file is only removed after it reached Destination.
                    File.Copy(from & "\" & fil.Name, Destination & "\" & fil.Name, True)
                    Try
                        File.Delete(from & "\" & fil.Name)
                    Catch ex As Exception
                    End Try
                Catch ex As Exception
                End Try
            Next fil
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every file matching the pattern in the top folder only. Per-file failures and a
    ''' missing folder are ignored.
    ''' </summary>
    Public Sub RemoveFiles(ByVal path_r As String, ByVal filter_r As String)
        Try
            For Each foundFile As String In Directory.GetFiles(path_r, filter_r)
                Try
                    File.Delete(foundFile)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Like RemoveFiles, but any path containing ".DROPBOX" in any letter case is left in place.
    ''' </summary>
    Public Sub RemoveDropboxFiles(ByVal path_r As String, ByVal filter_r As String)
        Try
            For Each foundFile As String In Directory.GetFiles(path_r, filter_r)
                Try
                    ' The test is on the full path, so a folder name containing ".dropbox" also
                    ' protects every file inside it.
                    If InStr(UCase(foundFile), ".DROPBOX") = 0 Then
                        File.Delete(foundFile)
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Interactive check of a chosen Dropbox folder. It returns -1 when every step passes, or 0
    ''' after showing a message that names the first step that failed.
    ''' </summary>
    Public Function Cloud_Setup_Test_folder(ByVal fl As String) As Integer
        Dim fil As FileInfo
        Try
            Dim dir_r As New DirectoryInfo(fl)
            ' The empty loop exists only to make GetFiles throw when the folder is missing or
            ' unreadable.
            For Each fil In dir_r.GetFiles("*.*")
            Next fil
        Catch ex As Exception
            MsgBox("The Dropbox Folder does not exist." & Carriage_R_D & "If Dropbox has not been installed yet this needs to happen before you continue with setting up Pastoral Care Cloud" & Carriage_R_D & "To create the Pastoral Care data folder in Dropbox all you need to do is press the Run button to create the folder in Dropbox.", MsgBoxStyle.Information, Pc)
            Cloud_Setup_Test_folder = 0
            Exit Function
        End Try
        Try
            If Right1(fl, 1) = "\" Then
                fl = Microsoft.VisualBasic.Left(fl, Microsoft.VisualBasic.Len(fl) - 1)
            End If
        Catch ex As Exception
        End Try
        Try
            Dim di1 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder)
            If di1.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder)
            End If
            ' The Upload subfolder is created under the data folder, so both must exist before the
            ' test file is written.
            Dim di2 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\Upload")
            If di2.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder & "\Upload")
            End If
        Catch ex As Exception
            MsgBox("Unable to create the Pastoral Care data folder within Dropbox, this can happen if you don't have the required permissions", MsgBoxStyle.Information, Pc)
            Cloud_Setup_Test_folder = 0
            Exit Function
        End Try
        Try
            ' Writing Test.dat guarantees the listing below holds at least one file, so the
            ' Dropbox name check always runs.
            Dim wr1 As New StreamWriter(fl & "\" & PC_Cloud_Folder & "\Test.dat")
            wr1.WriteLine("Dropbox Test")
            wr1.Close()
            wr1.Dispose()
        Catch ex As Exception
            MsgBox("Unable to write a file to Dropbox. This can occur if you don't have the required permissions", MsgBoxStyle.OkOnly)
            Cloud_Setup_Test_folder = 0
            Exit Function
        End Try
        Try
            Dim a As Integer
            Dim SearchOption As New System.IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\")
            Dim SearchFiles As System.IO.FileInfo() = SearchOption.GetFiles("*.*")
            ' Only the first file is checked, and every file here shares one directory. The check
            ' therefore means the data folder path must contain "DROPBOX", ignoring case.
            For a = 0 To SearchFiles.Length - 1
                If InStr(UCase(SearchFiles(a).DirectoryName), "DROPBOX") > 0 Then
                    Exit For
                End If
                MsgBox("The chosen folder is NOT a Dropbox folder, please choose the Dropbox folder", vbInformation, Pc)
                Cloud_Setup_Test_folder = 0
                Exit Function
            Next a
        Catch ex As Exception
            MsgBox("The Dropbox Folder does not exists", MsgBoxStyle.Information, Pc)
            Cloud_Setup_Test_folder = 0
            Exit Function
        End Try
        Try
            ' The test file is removed last, so a successful run leaves only the two created
            ' folders behind.
            File.Delete(fl & "\" & PC_Cloud_Folder & "\Test.dat")
        Catch ex As Exception
            MsgBox("Unable to delete a test file within Dropbox, this can occur if you don't have the required permissions", MsgBoxStyle.Information, Pc)
            Cloud_Setup_Test_folder = 0
            Exit Function
        End Try
        Cloud_Setup_Test_folder = -1
    End Function
    ''' <summary>
    ''' Silent version of Cloud_Setup_Test_folder. It runs the same steps in the same order and
    ''' returns 0 on the first failure without any message, or -1 on success.
    ''' </summary>
    Public Function Cloud_Test_folder(ByVal fl As String) As Integer
        Dim fil As FileInfo
        Try
            Dim dir_r As New DirectoryInfo(fl)
            For Each fil In dir_r.GetFiles("*.*")
            Next fil
        Catch ex As Exception
            Cloud_Test_folder = 0
            Exit Function
        End Try
        Try
            If Right1(fl, 1) = "\" Then
                fl = Microsoft.VisualBasic.Left(fl, Microsoft.VisualBasic.Len(fl) - 1)
            End If
        Catch ex As Exception
        End Try
        Try
            Dim di1 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder)
            If di1.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder)
            End If
            Dim di2 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\Upload")
            If di2.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder & "\Upload")
            End If
        Catch ex As Exception
            Cloud_Test_folder = 0
            Exit Function
        End Try
        Try
            Dim wr1 As New StreamWriter(fl & "\" & PC_Cloud_Folder & "\Test.dat")
            wr1.WriteLine("Dropbox Test")
            wr1.Close()
            wr1.Dispose()
        Catch ex As Exception
            Cloud_Test_folder = 0
            Exit Function
        End Try
        Try
            Dim a As Integer
            Dim SearchOption As New System.IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\")
            Dim SearchFiles As System.IO.FileInfo() = SearchOption.GetFiles("*.*")
            For a = 0 To SearchFiles.Length - 1
                If InStr(UCase(SearchFiles(a).DirectoryName), "DROPBOX") > 0 Then
                    Exit For
                End If
                Cloud_Test_folder = 0
                Exit Function
            Next a
        Catch ex As Exception
            Cloud_Test_folder = 0
            Exit Function
        End Try
        Try
            File.Delete(fl & "\" & PC_Cloud_Folder & "\Test.dat")
        Catch ex As Exception
            Cloud_Test_folder = 0
            Exit Function
        End Try
        Cloud_Test_folder = -1
    End Function
    ''' <summary>
    ''' Returns -1 when either cloud folder had to be created or when the stored machine address
    ''' differs from this one, and 0 otherwise. It returns 0 if folder creation throws.
    ''' </summary>
    Public Function Cloud_Test_folder2(ByVal fl As String) As Integer
        'Tests if the folders are available for Cloud and if this computer is the registered one
        Try
            If Right1(fl, 1) = "\" Then
                fl = Microsoft.VisualBasic.Left(fl, Microsoft.VisualBasic.Len(fl) - 1)
            End If
        Catch ex As Exception
        End Try
        ' tst starts at 0 and is only ever set to -1, so any one trigger is enough to produce -1.
        Dim tst As Integer
        Try
            Dim di1 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder)
            If di1.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder)
                tst = -1
            End If
            Dim di2 As New IO.DirectoryInfo(fl & "\" & PC_Cloud_Folder & "\Upload")
            If di2.Exists = False Then
                System.IO.Directory.CreateDirectory(fl & "\" & PC_Cloud_Folder & "\Upload")
                tst = -1
            End If
            Try
                ' The file is read from Drop_Box_folder, not fl. Only its second line is compared,
                ' and the first line is read and discarded.
                If File.Exists(Drop_Box_folder & "Church_Online.dat") Then
                    Dim mc As String, mc1 As String
                    mc = getMacAddress()
                    Dim sr3 As New StreamReader(Drop_Box_folder & "Church_Online.dat")
                    mc1 = sr3.ReadLine()
                    mc1 = sr3.ReadLine()
                    sr3.Close()
                    sr3.Dispose()
                    If mc1 <> mc Then
                        tst = -1
                    End If
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            Return 0
        End Try
        Return tst
    End Function
    ''' <summary>
    ''' Intended for a KeyPress handler: it marks a key as handled, which suppresses it, unless the
    ''' key is a digit or backspace, or a period when typ is -1. For example, "a" (97) is above 57
    ''' and is blocked. The comma check is also covered by the below-48 test.
    ''' </summary>
    Public Sub Numbers_Only(ByRef e As Object, Optional ByVal typ As Integer = 0)
        ' e is late-bound, so an argument without KeyChar or Handled simply does nothing here.
        On Error Resume Next
        If typ = -1 Then
            If Asc(e.KeyChar) = 46 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 44 Then
            e.Handled = True
        End If
        If Asc(e.KeyChar) < 48 Then
            e.Handled = True
        ElseIf Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
    End Sub
    Public Sub CursorFree()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Public Sub CursorBusy()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub
    ''' <summary>
    ''' Returns whole seconds since midnight, rounded by CLng. During the first five seconds after
    ''' midnight it returns 86410, which is larger than any normal reading of at most 86400.
    ''' </summary>
    Public Function timer() As Long
        timer = CLng(System.DateTime.Now.TimeOfDay.TotalSeconds)
        If timer < 5 Then timer = 86410
    End Function
    ''' <summary>
    ''' Unlike Strings.Left, this returns the whole string when it is shorter than Length instead of
    ''' throwing.
    ''' </summary>
    Public Function Left1(ByVal Value As String, ByVal Length As Integer) As String
        If Developer_Edition = 0 Then On Error Resume Next
        If Value.Length >= Length Then Return Value.Substring(0, Length)
        Return Value
    End Function
    ''' <summary>
    ''' Returns the last Length characters, or the whole string when it is shorter than Length.
    ''' </summary>
    Public Function Right1(ByVal Value As String, ByVal Length As Integer) As String
        If Developer_Edition = 0 Then On Error Resume Next
        If Value.Length >= Length Then Return Value.Substring(Value.Length - Length, Length)
        Return Value
    End Function
    ''' <summary>
    ''' Uses 1-based start like Mid, but when the requested range runs past the end it returns the
    ''' whole input, not a truncated piece. For example, Mid1("abc", 3, 2) returns "abc".
    ''' </summary>
    Public Function Mid1(ByVal Value As String, ByVal start As Integer, ByVal length As Integer) As String
        If Developer_Edition = 0 Then On Error Resume Next
        If start + length - 1 <= Value.Length Then
            Return Value.Substring(start - 1, length)
        Else
            Return Value
        End If
    End Function
    ''' <summary>A list or combo item: Description is shown, Value1 is read back (List_Controls).</summary>
    Public Class ItemData
        ''' <summary>
        ''' Filled from an Object in the constructor, so a value that can't convert to Integer
        ''' throws there.
        ''' </summary>
        Public Value1 As Integer
        Public Description As String
        ''' <summary>
        ''' First_Integer is converted implicitly to Integer, so "12" becomes 12 and a fractional
        ''' number is rounded.
        ''' </summary>
        Public Sub New(ByVal NewItem As String, ByVal First_Integer As Object)
            Value1 = First_Integer
            Description = NewItem
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
End Module
