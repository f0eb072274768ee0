' Finds removable drives and copies a folder tree onto one of them. Find_USB_Stick calls
' GetDrives, which fills five parallel 26-slot arrays indexed by drive letter and uses
' GetNetDriveName for network drives. It then lists only the removable ones in
' USB_Deployment.Drive_List. USB_Deployment_CopyDirectory walks the source recursively, filters
' files by the options on the USB_Deployment form when USB_Family_being_deployed is -1, and
' advances USB_Progress's bar. The module-level USB_Deployment_error flag is shared by all calls:
' once it is -1, every later call returns at once.
Option Explicit On
Option Strict On

Imports System.IO

Module USB_Sub
    ''' <summary>
    ''' Maps a local device name such as "X:" to its remote network name. The buffer and its length
    ''' are passed by reference so the call can fill them.
    ''' </summary>
    Public Declare Ansi Function WNetGetConnection Lib "mpr.dll" Alias "WNetGetConnectionA" (ByRef lpszLocalName As String, ByRef lpszRemoteName As String, ByRef cbRemoteName As Integer) As Integer

    ''' <summary>
    ''' Adds one to the shared counter and shows it only while it stays below Maximum. With Maximum
    ''' 100, counts of 100 and above leave the bar at 99. DoEvents lets pending UI events run
    ''' between items.
    ''' </summary>
    Private Sub update_progress(ByRef Progress_Count As Integer)
        Application.DoEvents()
        ' When Developer_Edition is 0, errors here are skipped; otherwise they reach the caller's
        ' Try block.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        Progress_Count += 1
        If Progress_Count < USB_Progress.ProgressBar1.Maximum Then
            USB_Progress.ProgressBar1.Value = Progress_Count
            USB_Progress.ProgressBar1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Progress_Count and cancel are ByRef so all recursive calls share one counter and can report
    ''' cancellation. A nonzero ignore_error suppresses the error report and leaves the flag alone;
    ''' recursive calls always pass 0.
    ''' </summary>
    Public Sub USB_Deployment_CopyDirectory(ByVal strSrc As String, ByVal strDest As String, ByRef Progress_Count As Integer, ByRef cancel As Integer, Optional ByVal ignore_error As Integer = 0)
        Dim File_processing As String
        Dim Dont_copy As Integer
        Dim file_type As String
        Dim msg As String
        If USB_Deployment_error = -1 Then Exit Sub 'If there was an error in deployment do not continue deploying to the USB sick
        Dim di As DirectoryInfo
        Dim subDir As FileSystemInfo
        Dim destPath As String

        Try
            ' Resetting the flag here happens only when it was not already -1, because the check
            ' above has returned first in that case.
            USB_Deployment_error = 0
            di = New DirectoryInfo(strSrc)
            If Not Directory.Exists(strDest) Then
                Directory.CreateDirectory(strDest)
            End If

            ' Every entry, file or folder, advances the progress count before filtering, so
            ' skipped files still count.
            For Each subDir In di.GetFileSystemInfos
                ' Increment progress bar
                update_progress(Progress_Count)
                'Cancels the deployment
                If pass1 = -1 Then
                    cancel = -1
                    Exit Sub
                End If

                destPath = IO.Path.Combine(strDest, subDir.Name)
                If TypeOf subDir Is FileInfo Then
                    If USB_Family_being_deployed = -1 Then 'this will stipulte out the files required for deploying Pastoral Care if its only wanted to be deployed.
                        File_processing = UCase(subDir.Name)
                        Dont_copy = 0
                        ' The type is the last three uppercased characters, so "DATA.DB" gives
                        ' ".DB". A name such as "X.PASX" gives "ASX", which is why the
                        ' five-character check below is needed.
                        file_type = Microsoft.VisualBasic.Right(UCase(subDir.Name), 3)
                        'If family members is checked only copy required files to the USB Family drive.
                        For lp As Integer = 0 To 6
                            If (USB_Deployment.church_selection.GetItemCheckState(lp) = CheckState.Unchecked) Then
                                ' Str gives a positive number a leading space, which Trim removes,
                                ' so the test is "\CHURCH3", not "\CHURCH 3".
                                If InStr(UCase(subDir.FullName), "\CHURCH" & Trim(Str(lp + 1)), CompareMethod.Binary) > 0 Then
                                    Dont_copy = -1
                                    Exit For
                                End If
                            End If
                        Next lp
                        If InStr(UCase(subDir.FullName), "\UPDATE", CompareMethod.Binary) > 0 Then
                            Dont_copy = -1
                        End If
                        If InStr(UCase(subDir.FullName), "\SHADOW", CompareMethod.Binary) > 0 Then
                            Dont_copy = -1
                        End If
                        ' Unchecked Notes excludes FLL files, and unchecked Portraits excludes JPG
                        ' files.
                        If USB_Deployment.Chk_Notes.Checked = False Then
                            If file_type = "FLL" Then
                                Dont_copy = -1
                            End If
                        End If
                        If USB_Deployment.Chk_Portraits.Checked = False Then
                            If file_type = "JPG" Then
                                Dont_copy = -1
                            End If
                        End If
                        ' The listed types are kept out of the general copy. Among them, only a
                        ' file whose uppercased name equals USB_Deployment_Family or
                        ' USB_Deployment_Global is copied by the next branch. Both branches still
                        ' require Dont_copy to be 0.
                        If Dont_copy = 0 And file_type <> "ZIP" And file_type <> "PAS" And file_type <> "LDB" And file_type <> "TMP" And Microsoft.VisualBasic.Right(File_processing, 5) <> ".PASX" And file_type <> "EXE" And file_type <> "DLL" And file_type <> ".DB" Then 'extender section
                            USB_Progress.File_processing.Text = File_processing
                            USB_Progress.File_processing.Refresh()
                            File.Copy(subDir.FullName, destPath, True)
                        ElseIf Dont_copy = 0 And (File_processing = USB_Deployment_Family Or File_processing = USB_Deployment_Global) Then 'Only copy the global settings and specific family settings file (not extender files)
                            USB_Progress.File_processing.Text = File_processing
                            USB_Progress.File_processing.Refresh()
                            File.Copy(subDir.FullName, destPath, True)
                        End If
                    ElseIf InStr(UCase(subDir.FullName), "\USB_DEPLOYMENT", CompareMethod.Binary) = 0 And InStr(UCase(subDir.FullName), "\MICROSOFT_DOT_NET_DEPLOYMENT", CompareMethod.Binary) = 0 Then 'If Pastoral Care only is not being deployed then deploy everything to the USB stick (apart from folders specified)
                        File.Copy(subDir.FullName, destPath, True)
                    End If
                Else
                    File_processing = UCase(subDir.Name)
                    USB_Progress.File_processing.Text = File_processing
                    USB_Progress.File_processing.Refresh()
                    ' Folders are always recursed into. The recursive call creates the destination
                    ' folder first, so folders whose files are all filtered out, such as \SHADOW,
                    ' still appear on the drive, empty.
                    USB_Deployment_CopyDirectory(subDir.FullName, destPath, Progress_Count, cancel, 0)
                End If
            Next
        Catch ex As Exception
            ' Reporting through err and setting the flag to -1 makes every remaining and outer
            ' call stop copying.
            If ignore_error = 0 Then
                msg = "An error occurred while deploying to the USB stick with Pastoral Care." & vbCr & vbCr & "This USB stick is not recommended to be used with Pastoral Care at this time. Before attempting to deploy on this USB stick again it is recommended that you do a FULL format of this USB Stick."
                err("USB Deployment", ex, msg, 0)
                USB_Deployment_error = -1
            End If
        End Try
    End Sub

    Public Function GetNetDriveName(ByVal DriveLetter As String) As String
        Dim sDriveName As String
        Dim iLength As Integer
        ' The 260-space buffer and matching length give the API room to write into. Nulls are
        ' turned to spaces and trailing spaces trimmed, so an untouched buffer yields an empty
        ' string.
        sDriveName = New String(" "c, 260)
        iLength = 260

        Try
            WNetGetConnection(DriveLetter, sDriveName, iLength)
            sDriveName = sDriveName.Replace(vbNullChar, " ")
            sDriveName = sDriveName.TrimEnd(" "c)
            Return sDriveName
        Catch
            ' An empty string is also returned if the call throws.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Each array is re-created with 26 slots, indexed 0 to 25 by letter position, and given
    ''' defaults. Only letters found at index 2 or above, C onward, are filled from the drives. An
    ''' exception is swallowed and leaves the arrays partly filled.
    ''' </summary>
    Public Sub GetDrives(ByRef DriveLetter() As String, ByRef VolumeLabel() As String, ByRef DriveTypeVal() As System.IO.DriveType, ByRef PathToDrive() As String, ByRef IsDriveReady() As Boolean)
        Dim objDrive As IO.DriveInfo
        Dim iMax As Integer
        Dim i As Integer

        'Array values
        '1    Driveletter           '?:
        '2    Volume label name     'sets the name of a Drive (C:) Win2000, WinXP
        '3    Drive type              enum
        '4    Path to drive         ''C:

        Dim intDriveIndex As Integer

        Try
            'For each drive letter in "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            iMax = ("ABCDEFGHIJKLMNOPQRSTUVWXYZ").Length - 1

            ReDim DriveLetter(iMax)
            ReDim VolumeLabel(iMax)
            ReDim DriveTypeVal(iMax)
            ReDim PathToDrive(iMax)
            ReDim IsDriveReady(iMax)

            For i = 0 To iMax
                DriveLetter(i) = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".Substring(i, 1)
                VolumeLabel(i) = ""
                DriveTypeVal(i) = IO.DriveType.Unknown
                PathToDrive(i) = ""
                IsDriveReady(i) = False
            Next
            For Each objDrive In My.Computer.FileSystem.Drives
                ' IndexOf returns -1 for a root that does not start with an uppercase letter, and
                ' the test below skips it.
                intDriveIndex = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".IndexOf(objDrive.RootDirectory.FullName.Substring(0, 1))
                'A & B are floppy devices, so anything after them should exists, hard drives or NW drives
                If intDriveIndex > 1 Then
                    DriveTypeVal(intDriveIndex) = objDrive.DriveType
                    If objDrive.IsReady Then
                        IsDriveReady(intDriveIndex) = True
                        VolumeLabel(intDriveIndex) = objDrive.VolumeLabel
                    Else
                        IsDriveReady(intDriveIndex) = False
                        VolumeLabel(intDriveIndex) = ""
                    End If

                    If objDrive.DriveType = IO.DriveType.Network Then
                        ' Network drives get their remote name; all others get the plain "X:"
                        ' form.
                        PathToDrive(intDriveIndex) = GetNetDriveName(DriveLetter(intDriveIndex) & ":")
                    Else
                        PathToDrive(intDriveIndex) = DriveLetter(intDriveIndex) & ":"
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Delete_Folder(ByVal USB_Path As String)
        ' The delete is recursive, and any error, including a missing folder, is ignored.
        On Error Resume Next
        Directory.Delete(USB_Path, True)
    End Sub

    Public Sub Find_USB_Stick()
        Try
            ' These one-slot arrays are only placeholders; GetDrives re-creates them with 26
            ' slots.
            Dim DriveLabel(0) As String
            Dim DriveVolume(0) As String
            Dim DriveType(0) As System.IO.DriveType
            Dim DrivePath(0) As String
            Dim DriveReady(0) As Boolean

            GetDrives(DriveLabel, DriveVolume, DriveType, DrivePath, DriveReady)

            USB_Deployment.Drive_List.Items.Clear()

            Dim iMax As Integer = DriveLabel.GetUpperBound(0)
            Dim i As Integer

            For i = 0 To iMax
                ' The test compares the enum's name text, so only DriveType.Removable matches. An
                ' entry looks like "E:\ (Removable USB Drive)".
                If UCase(DriveType(i).ToString) = "REMOVABLE" Then
                    USB_Deployment.Drive_List.Items.Add(DriveLabel(i) & ":\ (Removable USB Drive)") 'Only show REMOVABLE drives
                End If
            Next
        Catch ex As Exception
            err("Finding USB Stick", ex, "", 0)
        End Try
        ' A single listed drive is selected automatically. This check runs even after an
        ' exception, on whatever the list holds.
        If USB_Deployment.Drive_List.Items.Count = 1 Then
            USB_Deployment.Drive_List.SelectedIndex = 0
        End If
    End Sub
End Module
