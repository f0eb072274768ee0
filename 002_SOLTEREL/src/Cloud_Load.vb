' Brings this workstation's local copy of the cloud data up to date from a shared folder and
' decides whether the program can run in cloud mode. When the form is shown, DropBox_Shown runs a
' fixed chain: Test_Ready waits for the host's update markers, Update_Files mirrors the .Ntw
' archives into the guest folder, choose_church applies the registration lines and picks a church,
' update_data unpacks each changed archive into folders under Local_Path, the two Test_*_DB
' functions open each Jet database once, and Get_Extra_allowed sets the area flags. Each step
' returns -1 on success and 0 on failure, and a failure closes the form. A Time_Stamp.dat beside
' each unpacked set holds the source archive's last write time, so an archive is unpacked again
' only when that time changes. Database files and archives are patched at fixed byte offsets just
' before they are opened and patched back afterwards.
Imports System.IO
Imports System.Net.NetworkInformation
Imports Xceed.FileSystem
Imports Xceed.Zip
Imports Xceed.Ftp

Public Class Cloud_Load
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the progress events of the extraction in Unzip_Dropbox_files, which passes this
    ''' object to CopyFilesTo; WithEvents connects it to the ByteProgression handler below.
    ''' </summary>
    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents

    ''' <summary>
    ''' Pumps the message loop on each progress report so the form can repaint while a large archive
    ''' is extracted on the UI thread.
    ''' </summary>
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        Application.DoEvents()
    End Sub

    Private Sub DropBox_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent creates the controls and
    ''' Scale_Mode_Rescale_Set after it; keep InitializeComponent between the two calls.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Places the form at a fixed offset from the Splash form's top-left corner, so Splash must
    ''' already be positioned when this form loads.
    ''' </summary>
    Private Sub DropBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Top = Splash.Top + 175
        Me.Left = Splash.Left + 70
    End Sub


    ''' <summary>
    ''' Runs the whole load chain once the form is visible. The order matters because later steps
    ''' rely on files and globals set by earlier ones: Update_Files copies Church_Names.dat and
    ''' Last_Update.dat, and choose_church sets Cloud_church_pos, which update_data, the database
    ''' tests and Get_Extra_allowed use.
    ''' </summary>
    Private Sub DropBox_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim i As Integer
        Try
            ' Repaint and pump messages first so the form appears before the blocking file work
            ' starts.
            Me.Refresh()
            Application.DoEvents()
            ' Test_Ready and Update_Files clear Cloud_Active themselves on failure, so only
            ' closing is needed for these two.
            If Test_Ready() = 0 Then
                Me.Close()
                Exit Sub
            End If
            If Update_Files() = 0 Then
                Me.Close()
                Exit Sub
            End If
            ' From here on the caller clears Cloud_Active, since these functions only report
            ' failure through their return value.
            If choose_church() = 0 Then
                Cloud_Active = 0
                Me.Close()
                Exit Sub
            End If
            If update_data() = 0 Then
                Cloud_Active = 0
                Me.Close()
                Exit Sub
            End If
            ' Each database test shows its own message before returning 0.
            If Test_Family_DB() = 0 Then
                Cloud_Active = 0
                Me.Close()
            End If
            If Test_Global_DB() = 0 Then
                Cloud_Active = 0
                Me.Close()
            End If
            ' Reads Last_Update.dat, which Update_Files copied into the guest folder, to turn the
            ' optional areas on or off.
            Call Get_Extra_allowed()
            ' Holds the form open for about a second. With timer() at 100.4, i becomes 100 and
            ' then 101, and the loop runs until timer() passes 101, about 0.6 s. The second test
            ' ends the loop if timer() falls back, as it does at midnight.
            i = timer()
            i = i + 1
            Do While i >= timer() And timer() >= i - 2
                Application.DoEvents()
            Loop
            Me.Close()
        Catch ex As System.Exception
            Call err("Loading Cloud Records", ex, "", 0)
            Me.Close()
        End Try
    End Sub

''' <summary>
''' Sets the seven Cloud_*_Active flags from the lines of Last_Update.dat, using -1 for on and 0 for
''' off. On Error Resume Next skips any error inside the read loop instead of raising it.
''' </summary>
Public Sub Get_Extra_allowed()
    On Error Resume Next
    Dim T1 As String
    Dim T2 As Integer
        Dim oRead As System.IO.StreamReader
        oRead = File.OpenText(Drop_Box_Guest_Folder & "Last_Update.dat")
        ' Every flag is reset before reading, so an area that no longer appears in the file turns
        ' off.
        Cloud_Portrait_Active = 0
        Cloud_Nbook_Active = 0
        Cloud_Letters_Active = 0
        Cloud_Reports_Active = 0
        Cloud_Emails_Active = 0
        Cloud_SMS_Active = 0
        Cloud_Audio_Active = 0
        ' Without Last_Update.dat oRead is Nothing and no area is on.
        Do While oRead IsNot Nothing AndAlso oRead.Peek <> -1
            T1 = oRead.ReadLine()
            ' The first character of a line, read as a number, is the church position the line
            ' belongs to, and Val gives 0 for a non-digit. For a line that starts with "2" and
            ' contains "Portrait", the Portrait flag turns on only when Cloud_church_pos is 2.
            T2 = Val(Left1(T1, 1))
            If T2 = Cloud_church_pos Then
                If InStr(T1, "Portrait") > 0 Then Cloud_Portrait_Active = -1
                If InStr(T1, "Nbook") > 0 Then Cloud_Nbook_Active = -1
            End If
            ' These five areas are matched on any line, whatever church position the line starts
            ' with.
            If InStr(T1, "Letters") > 0 Then Cloud_Letters_Active = -1
            If InStr(T1, "Reports") > 0 Then Cloud_Reports_Active = -1
            If InStr(T1, "Emails") > 0 Then Cloud_Emails_Active = -1
            If InStr(T1, "SMS") > 0 Then Cloud_SMS_Active = -1
            If InStr(T1, "Audio") > 0 Then Cloud_Audio_Active = -1
        Loop
    End Sub

    ''' <summary>
    ''' Checks that the selected church's family database exists and can be opened through Jet,
    ''' leaving adoconnection built but closed. Returns -1 on success and 0 after showing a message.
    ''' It needs Cloud_church_pos from choose_church and the file unpacked by update_data.
    ''' </summary>
    Public Function Test_Family_DB() As Integer
        Try
            If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB) = False Then
                MsgBox("Unable to load the Cloud data files as the Family Database is missing" & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Test_Family_DB = 0
                Exit Function
            End If
            ' The connection stays in adoconnection after this function returns, already
            ' configured for the cloud copy of the database.
            adoconnection = New OleDb.OleDbConnection
            adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";Data Source=" & Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB
            Try
                ' The file gets the Decrypt patch only for the moment of Open and the Crypt patch
                ' straight after, so the file on disk is left in the Crypt state.
                Call Decrypt_Database_cloud()
                adoconnection.Open()
                Call Crypt_Database_cloud()
                adoconnection.Close()
            Catch ex As Exception
                ' Open failed after the Decrypt patch, so the Crypt patch is written again to
                ' return the file to the state it was found in.
                Call Crypt_Database_cloud()
                MsgBox("Pastoral Care is unable to open the Cloud Family Database, this could have been caused by corrupted data on the Cloud." & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Test_Family_DB = 0
                Exit Function
            End Try
        Catch ex As Exception
            MsgBox("Pastoral Care is unable to open the Cloud Family Database, this could have been caused by corrupted data on the Cloud." & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
            Test_Family_DB = 0
            Exit Function
        End Try
        Test_Family_DB = -1
    End Function
    ''' <summary>
    ''' Writes one character at byte 66 and another at byte 82 of the family database; in binary
    ''' mode FilePut positions start at 1. Crypt_Database_cloud writes a different pair at the same
    ''' two offsets, so the two calls are used as a pair around each open.
    ''' </summary>
    Public Sub Decrypt_Database_cloud()
        On Error Resume Next
        Dim rec, recc As String
        Application.DoEvents()
        ' On Error Resume Next skips a failed open, such as a locked file, and the file is then
        ' left unchanged.
        FileOpen(1, Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        rec = "N"
        FilePut(1, rec, 66)
        recc = "`"
        FilePut(1, recc, 82)
        FileClose(1)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes its own pair of characters at offsets 66 and 82, undoing Decrypt_Database_cloud.
    ''' Test_Family_DB calls it after each open attempt, whether the open succeeded or failed.
    ''' </summary>
    Public Sub Crypt_Database_cloud()
        On Error Resume Next
        Dim rec, recc As String
        Application.DoEvents()
        FileOpen(2, Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        rec = "M"
        FilePut(2, rec, 66)
        recc = "'"
        FilePut(2, recc, 82)
        FileClose(2)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs the same check as Test_Family_DB, but for the global database in Cloud\Global, using
    ''' Global_adoconnection and the global patch pair.
    ''' </summary>
    Public Function Test_Global_DB() As Integer
        Try
            If File.Exists(Local_Path & "Cloud\Global\" & Global_DB) = False Then
                MsgBox("Unable to load the Cloud data files as the Global Database is missing" & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Test_Global_DB = 0
                Exit Function
            End If
            Global_adoconnection = New OleDb.OleDbConnection
            Global_adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";Data Source=" & Local_Path & "Cloud\Global\" & Global_DB
            Try
                Call Decrypt_Cloud_Global_Database()
                Global_adoconnection.Open()
                Call Crypt_Cloud_Global_Database()
            Catch ex As Exception
                MsgBox("Pastoral Care is unable to open the Cloud Global Database, this could have been caused by corrupted data on the Cloud." & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Test_Global_DB = 0
                Exit Function
            End Try
            Global_adoconnection.Close()
        Catch ex As Exception
            MsgBox("Pastoral Care is unable to open the Cloud Global Database, this could have been caused by corrupted data on the Cloud." & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
            Test_Global_DB = 0
            Exit Function
        End Try
        Test_Global_DB = -1
    End Function
    ''' <summary>
    ''' Writes the same two characters as Decrypt_Database_cloud at offsets 66 and 82, but into the
    ''' global database file.
    ''' </summary>
    Public Sub Decrypt_Cloud_Global_Database()
        On Error Resume Next
        Dim rec, recc As String
        Application.DoEvents()
        FileOpen(1, Local_Path & "Cloud\Global\" & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        rec = "N"
        FilePut(1, rec, 66)
        recc = "`"
        FilePut(1, recc, 82)
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Writes the pair that Crypt_Database_cloud uses, at the same two offsets, into the global
    ''' database file.
    ''' </summary>
    Public Sub Crypt_Cloud_Global_Database()
        On Error Resume Next
        Dim rec, recc As String
        Application.DoEvents()
        FileOpen(2, Local_Path & "Cloud\Global\" & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        rec = "M"
        FilePut(2, rec, 66)
        recc = "'"
        FilePut(2, recc, 82)
        FileClose(2)
    End Sub
    ''' <summary>
    ''' Refreshes each local cloud folder from its archive in the guest folder. For each archive, a
    ''' mismatched or missing stamp clears the old files, unpacks the archive and saves the new
    ''' time. An archive missing from the guest folder removes its stamp and, in most cases, its old
    ''' files. Returns -1 when every set is handled, and 0 when the family archive is absent, any
    ''' unpack fails or an exception occurs.
    ''' </summary>
    Public Function update_data() As Integer
        Dim Activity_In_Process As Integer
        Dim T1, T2 As String
        Dim filenames As FileInfo()
        Dim myFile As FileInfo
        Try
            ' The global archive is optional: if it is absent, only its stamp is deleted and
            ' loading carries on.
            If File.Exists(Drop_Box_Guest_Folder & "Global_DB.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Global\Time_Stamp.dat") = True Then
                    ' The write time is read from Drop_Box_folder, the source Update_Files copies
                    ' from, while the unpack uses the guest copy. Stamps are compared as text, T2
                    ' being the Date converted to a string, so any change of the write time,
                    ' earlier or later, counts as new.
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Global\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Global_DB.Ntw")
                    If T1 <> T2 Then
                        If File.Exists(Local_Path & "Cloud\Global\" & Global_DB) = True Then
                            ' The old database is deleted first so the unpack writes a fresh file.
                            Call File.Delete(Local_Path & "Cloud\Global\" & Global_DB)
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Global_DB.Ntw", Local_Path & "Cloud\Global") = 0 Then
                            Return (0)
                        End If

                        ' The stamp is saved only after a successful unpack, so a failed unpack
                        ' keeps the old stamp and the archive is tried again on the next load.
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Global_DB.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Global\Time_Stamp.dat", T2)
                    End If

                Else
                    ' With no stamp yet, the archive is unpacked unconditionally.
                    If File.Exists(Local_Path & "Cloud\Global\" & Global_DB) = True Then
                        Call File.Delete(Local_Path & "Cloud\Global\" & Global_DB)
                    End If
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Global_DB.Ntw", Local_Path & "Cloud\Global") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Global_DB.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Global\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Global\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Global\Time_Stamp.dat")
                End If
            End If
            ' The chosen church's family archive is required; without it the stamp is deleted, a
            ' message is shown and 0 is returned.
            If File.Exists(Drop_Box_Guest_Folder & Cloud_church_pos & "_Family_DB.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw")
                    If T1 <> T2 Then
                        If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB) = True Then
                            Call File.Delete(Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB)
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Family_DB.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos) = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat", T2)
                        ' A date stamp for this church is also recorded through
                        ' Save_Cloud_DB_Date_Time_Stamp, but only when a changed family archive is
                        ' unpacked, not on a first unpack.
                        Call Save_Cloud_DB_Date_Time_Stamp(Cloud_church_pos)
                    End If
                Else
                    If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB) = True Then
                        Call File.Delete(Local_Path & "Cloud\Church" & Cloud_church_pos & "\" & Family_DB)
                    End If
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Family_DB.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos) = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Family_DB.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Time_Stamp.dat")
                End If
                MsgBox("Pastoral Care is unable to locate the main database within the Cloud" & Carriage_R_D & "Please contact the church office and ask that the Refresh option is activated within the Guest Host program to refresh all the files on Cloud" & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Return (0)
            End If
            ' Activity_In_Process becomes -1 when the online check is False and the upload folder
            ' holds a .CLT file whose name contains Cloud_User_ID, which Test_Mac_Address set from
            ' this machine's adapter address. While it is -1, the old files of a changed or
            ' vanished archive are kept instead of removed. The branches with no stamp still
            ' remove them.
            Activity_In_Process = 0
            If Cloud_On_Line_Status() = False Then
                Dim dir As New DirectoryInfo(Drop_Box_Upload_folder)
                filenames = dir.GetFiles("*.CLT")
                For Each myFile In filenames
                    Try
                        ' A substring test, so the ID may appear anywhere in the file name.
                        If InStr(myFile.Name, Cloud_User_ID) > 0 Then
                            Activity_In_Process = -1
                            Exit For
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
            ' Handles the portrait pictures for the chosen church. Each block from here on repeats
            ' the same three cases, each with its own archive, folder and file pattern.
            If File.Exists(Drop_Box_Guest_Folder & Cloud_church_pos & "_Portrait.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Portrait.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait", "*.jpg")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Portrait.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Portrait.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat", T2)
                    End If
                Else
                    ' With no stamp, the *.jpg files are cleared before the first unpack, whatever
                    ' Activity_In_Process says.
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait", "*.jpg")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Portrait.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Portrait.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat", T2)
                End If
            Else
                ' The archive is gone from the guest folder: the stamp is dropped so a later
                ' reappearance is unpacked, and the pictures are removed unless local activity is
                ' pending.
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Portrait", "*.jpg")
                End If
            End If
            ' Nbook files (*.fll) for the chosen church, handled the same way as the portraits.
            If File.Exists(Drop_Box_Guest_Folder & Cloud_church_pos & "_NBook.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Nbook.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook", "*.fll")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Nbook.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Nbook.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook", "*.fll")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & Cloud_church_pos & "_Nbook.Ntw", Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & Cloud_church_pos & "_Nbook.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Church" & Cloud_church_pos & "\Nbook", "*.fll")
                End If
            End If
            ' Letter.Ntw into Cloud\Letter with pattern *.Csl; its paths do not include
            ' Cloud_church_pos.
            If File.Exists(Drop_Box_Guest_Folder & "Letter.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Letter\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Letter\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Letter.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Letter", "*.Csl")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Letter.Ntw", Local_Path & "Cloud\Letter") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Letter.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Letter\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Letter", "*.Csl")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Letter.Ntw", Local_Path & "Cloud\Letter") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Letter.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Letter\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Letter\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Letter\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Letter", "*.Csl")
                End If
            End If
            ' Reports.Ntw unpacks into Cloud\Custom and covers two patterns, *.CsD and *.CsR,
            ' which are always cleared together.
            If File.Exists(Drop_Box_Guest_Folder & "Reports.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Custom\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Custom\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Reports.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsD")
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsR")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Reports.Ntw", Local_Path & "Cloud\Custom") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Reports.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Custom\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsD")
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsR")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Reports.Ntw", Local_Path & "Cloud\Custom") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Reports.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Custom\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Custom\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Custom\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsD")
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Custom", "*.CsR")
                End If
            End If
            ' Emails.Ntw into Cloud\Email, pattern *.Erc.
            If File.Exists(Drop_Box_Guest_Folder & "Emails.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Email\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Email\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Email", "*.Erc")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Emails.Ntw", Local_Path & "Cloud\Email") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Email\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Email", "*.Erc")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Emails.Ntw", Local_Path & "Cloud\Email") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Email\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Email\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Email\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Email", "*.Erc")
                End If
            End If
            ' Emails_Signature.Ntw into Cloud\Email_Signature, pattern *.Eso.
            If File.Exists(Drop_Box_Guest_Folder & "Emails_Signature.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails_Signature.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Email_Signature", "*.Eso")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Emails_Signature.Ntw", Local_Path & "Cloud\Email_Signature") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails_Signature.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Email_Signature", "*.Eso")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Emails_Signature.Ntw", Local_Path & "Cloud\Email_Signature") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Emails_Signature.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Email_Signature\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Email_Signature", "*.Eso")
                End If
            End If
            ' SMS.Ntw into Cloud\SMS, pattern *.Src.
            If File.Exists(Drop_Box_Guest_Folder & "SMS.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\SMS\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\SMS\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "SMS.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\SMS", "*.Src")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "SMS.Ntw", Local_Path & "Cloud\SMS") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "SMS.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\SMS\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\SMS", "*.Src")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "SMS.Ntw", Local_Path & "Cloud\SMS") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "SMS.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\SMS\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\SMS\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\SMS\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\SMS", "*.Src")
                End If
            End If
            ' Audio.Ntw into Cloud\Audio, pattern *.Wav.
            If File.Exists(Drop_Box_Guest_Folder & "Audio.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Audio\Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Audio\Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Audio.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Audio", "*.Wav")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Audio.Ntw", Local_Path & "Cloud\Audio") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Audio.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Audio\Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Audio", "*.Wav")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Audio.Ntw", Local_Path & "Cloud\Audio") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Audio.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Audio\Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Audio\Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Audio\Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Audio", "*.Wav")
                End If
            End If
            ' Note.Ntw shares Cloud\Global with the global database, so it keeps its own
            ' Note_Time_Stamp.dat and clears only *.GLB files, never the database unpacked above.
            If File.Exists(Drop_Box_Guest_Folder & "Note.Ntw") = True Then
                If File.Exists(Local_Path & "Cloud\Global\Note_Time_Stamp.dat") = True Then
                    T1 = Cloud_Module.Get_Time_Stamp(Local_Path & "Cloud\Global\Note_Time_Stamp.dat")
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Note.Ntw")
                    If T1 <> T2 Then
                        If Activity_In_Process = 0 Then
                            Call Common_File.RemoveFiles(Local_Path & "Cloud\Global\", "*.GLB")
                        End If
                        If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Note.Ntw", Local_Path & "Cloud\Global") = 0 Then
                            Return (0)
                        End If
                        T2 = File.GetLastWriteTime(Drop_Box_folder & "Note.Ntw")
                        Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Global\Note_Time_Stamp.dat", T2)
                    End If
                Else
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Global", "*.GLB")
                    If Unzip_Dropbox_files(Drop_Box_Guest_Folder & "Note.Ntw", Local_Path & "Cloud\Global") = 0 Then
                        Return (0)
                    End If
                    T2 = File.GetLastWriteTime(Drop_Box_folder & "Note.Ntw")
                    Call Cloud_Module.Save_Time_Stamp(Local_Path & "Cloud\Global\Note_Time_Stamp.dat", T2)
                End If
            Else
                If File.Exists(Local_Path & "Cloud\Global\Note_Time_Stamp.dat") = True Then
                    Call File.Delete(Local_Path & "Cloud\Global\Note_Time_Stamp.dat")
                End If
                If Activity_In_Process = 0 Then
                    Call Common_File.RemoveFiles(Local_Path & "Cloud\Global", "*.GLB")
                End If
            End If
            ' Every archive has been processed; optional archives that were absent do not count as
            ' failures.
            Return (-1)
        Catch ex As Exception
            ' Any exception, such as File.Delete on a locked file, shows the generic error dialog
            ' and reports failure.
            Message_Error.ShowDialog()
            Return (0)
        End Try

    End Function

    ''' <summary>
    ''' Reads Church_Names.dat from the guest folder, applies the registration, device, date-format
    ''' and version lines it carries, and fills Cloud_Church_Names and Cloud_Church_Names_pos from
    ''' the church lines. It then sets Cloud_church_name and Cloud_church_pos. Returns -1 only if
    ''' some CLD- line matched this machine and 0 after a failed check; a failed VRS- check ends the
    ''' program outright.
    ''' </summary>
    Public Function choose_church() As Integer
        Dim test_pass, dummy1, dummy2, dummy4, x1, x2, max_fmt, sx1 As Integer
        Dim Cloud_pos As Integer
        Dim idc_ex As Integer
        Dim pw, idc, dummy As String
        Dim fmt_max As Single
        Dim pwx As String
        Dim date_test As Date
        Dim oRead As System.IO.StreamReader
        ' Update_Files has just copied this file into the guest folder. There is no Try here, so
        ' an open failure goes to the Catch in DropBox_Shown.
        oRead = File.OpenText(Drop_Box_Guest_Folder & "Church_Names.dat")
        Do While oRead.Peek <> -1
            pw = (oRead.ReadLine())
            ' Lines with one of these four 4-character prefixes are settings; any other line is a
            ' church entry.
            If Left1(pw, 4) = "CLD-" Or Left1(pw, 4) = "IDC-" Or Left1(pw, 4) = "FMT-" Or Left1(pw, 4) = "VRS-" Then
                If Left1(pw, 4) = "CLD-" Then
                    ' The text after the prefix goes through password_encrypt in mode 1. A result
                    ' with the prefix checked next is tested as a VPN address, and any other
                    ' result as an adapter address. Several CLD- lines may appear, and one match
                    ' is enough to set test_pass.
                    pwx = password_encrypt(Right1(pw, (Len(pw) - 4)), 1)
                    If Left1(pwx, 5) = "FQRWE" Then
                        If Test_VPN_Address(pwx) = -1 Then test_pass = -1
                    Else
                        If Test_Mac_Address(pwx) = -1 Then test_pass = -1
                    End If
                End If
                If Left1(pw, 4) = "IDC-" Then
                    ' Test_Mac_Address sets Devloper_Pc_Active, so an earlier CLD- line that
                    ' matched one of its fixed addresses turns this device check off.
                    If Devloper_Pc_Active = 0 Then
                        If File.Exists(local_setting_path & "Church_Serial.dat") Then
                            Dim oReadx As System.IO.StreamReader = New System.IO.StreamReader(local_setting_path & "Church_Serial.dat")
                            Dim dummy10 As String = Trim(oReadx.ReadLine)
                            Dim dummy11 As String = Trim(oReadx.ReadLine)
                            Dim dummy12 As String = Trim(oReadx.ReadLine)
                            ' The device ID is the fourth line of Church_Serial.dat; the first
                            ' three lines are read only to move past them. A missing file or an
                            ' empty fourth line skips the check.
                            Dim Device_ID As String = Trim(oReadx.ReadLine)
                            oReadx.Close()
                            oReadx.Dispose()

                            If Len(Trim(Device_ID)) > 0 Then
                                pwx = password_encrypt(Right1(pw, (Len(pw) - 4)), 1)
                                ' A non-empty ID that differs from the decoded IDC- value shows
                                ' the mismatch dialog and fails the load.
                                If Device_ID <> pwx Then
                                    Message_Match_Registration.ShowDialog()
                                    Return (0)
                                End If
                            End If
                        End If
                    End If
                End If
                ' The digit at the end of an FMT- line must match this machine's date order, which
                ' is found by parsing a day-first date. It parses under a day-first culture,
                ' giving 1, and throws under a month-first one, giving 2. So a line ending in 1
                ' passes only on a day-first machine.
                If Left1(pw, 4) = "FMT-" Then
                    idc_ex = Val(Right1(pw, 1))
                    Try
                        date_test = CDate("31/01/2013")
                        max_fmt = 1
                    Catch ex As Exception
                        max_fmt = 2
                    End Try
                    If idc_ex <> max_fmt Then
                        'Formatting doesnt match
                        Message_Date_Error.ShowDialog()
                        Return (0)
                    End If
                End If
                ' The number after VRS- must equal Current_Host_Version exactly. A lower or higher
                ' number shows the matching message, and End stops the whole program, not just
                ' cloud mode.
                If Left1(pw, 4) = "VRS-" Then
                    fmt_max = Val(Right1(pw, (Len(pw) - 4)))
                    If fmt_max < Current_Host_Version Then
                        MsgBox("Unable to enter Cloud mode as the church office needs to be informed that they need to get the latest Cloud Host update so that it becomes compatible with this edition of Pastoral Care." & Carriage_R_D & "Once they update the program you will be able to work in Cloud mode again." & Carriage_R_D & "For the church office to update the Cloud Host program all they need to do is press the `Update' button in the tool Bar of the program." & Carriage_R_D & "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
                        End
                    End If
                    If fmt_max > Current_Host_Version Then
                        MsgBox("Unable to enter Cloud mode as this edition of Pastoral Care needs updating to match a new edition of the Cloud Host program that the church office is running." & Carriage_R_D & "To do this enter Pastoral Care via the 'Local' mode and activate the 'Update' button in the tool bar at the main menu." & Carriage_R_D & "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
                        End
                    End If
                End If
            Else
                ' A church line ends with a one-character separator and a one-digit position: for
                ' a line "Hope_4" the name is "Hope" and the position is 4. A non-digit last
                ' character makes CInt throw, which ends the load through DropBox_Shown.
                x1 = CInt(Right1(pw, 1))
                dummy = Left1(pw, Len(pw) - 2)
                Cloud_Church_Names(x2) = dummy
                Cloud_Church_Names_pos(x2) = x1
                ' Cloud_pos keeps the position of the last church read; this function uses it only
                ' when the file lists a single church.
                Cloud_pos = x1
                x2 = x2 + 1
            End If
        Loop
        oRead.Close()
        oRead.Dispose()
            ' test_pass stays 0 unless a CLD- line matched, so a file with no CLD- line fails
            ' registration.
            If test_pass = 0 Then
                Message_Registration.ShowDialog()
                Return (0)
            Else
                ' With more than one church, Return_DB_Open = -1 lets the user pick through
                ' Cloud_DB_To_Load, followed by the host update check. Any other value forces that
                ' church, with Return_Cloud_Names as its name.
                If x2 > 1 Then
                    If Return_DB_Open = -1 Then

                        Cloud_DB_To_Load.ShowDialog()

                        Call Check_For_Possible_Host_Update(Cloud_church_pos)
                    Else ' force a database to open
                        Cloud_church_name = Return_Cloud_Names
                        Cloud_church_pos = Return_DB_Open
                    End If
                Else
                    ' With a single church, the first name and the last position read come from
                    ' the same line.
                    Cloud_church_name = Cloud_Church_Names(0)
                    Cloud_church_pos = Cloud_pos
                End If
                Return (-1)
            End If
    End Function
''' <summary>
''' Returns -1 when any network adapter's address equals mc_in or one of the fixed developer
''' addresses, and sets Cloud_User_ID to that address. A developer address also sets
''' Devloper_Pc_Active. Adapters are checked in the order the system lists them and the first match
''' wins; 0 means no match. PhysicalAddress.ToString gives upper-case hex without separators, so
''' mc_in must be in that form.
''' </summary>
Public Function Test_Mac_Address(ByVal mc_in As String) As Integer
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim info As String
        Dim nic As System.Net.NetworkInformation.NetworkInterface
        For Each nic In nics
            info = nic.GetPhysicalAddress.ToString
            ' Adapters with an empty address, and the one fixed address below, are skipped.
            If Len(info) > 0 Then
                If info <> "00000000000000E0" Then
                    ' Any of these fixed addresses passes whatever mc_in is.
                    If info = "902B345ED7BD" Or info = "94DE80A61E3D" Or info = "0019D1A9D941" Or info = "B42E993188EF" Then
                        Devloper_Pc_Active = -1
                        Cloud_User_ID = info
                        Return (-1)
                    End If
                    If info = mc_in Then
                        Cloud_User_ID = info
                        Return (-1)
                    End If
                End If
            End If
        Next
        Return (0)
    End Function
    ''' <summary>
    ''' Mirrors the host's .Ntw archives from Drop_Box_folder into Drop_Box_Guest_Folder. Guest
    ''' copies without a source are deleted, new sources are copied and changed ones are copied
    ''' again; then Church_Names.dat and Last_Update.dat are copied. Returns -1 on success. On an
    ''' exception the user may retry, which restarts the whole pass at label 100.
    ''' </summary>
    Public Function Update_Files() As Integer
        Dim File_NX1, t1, t2 As String
100:
        Try
            ' File_List1 and File_List2 receive, in their Items, the .Ntw names found in the guest
            ' and source folders.
            Cloud_Module.Load_Cloud_File_Names(File_List1, Drop_Box_Guest_Folder, "*.Ntw")
            Cloud_Module.Load_Cloud_File_Names(File_List2, Drop_Box_folder, "*.Ntw")
            ' The first pass deletes guest archives whose source is gone, so update_data later
            ' treats those areas as absent.
            For x1 = 0 To File_List1.Items.Count - 1 Step 1
                File_NX1 = File_List1.Items(x1).ToString
                If File.Exists(Drop_Box_folder & File_NX1) = False Then
                    Call File.Delete(Drop_Box_Guest_Folder & File_NX1)
                End If
            Next
            For x1 = 0 To File_List2.Items.Count - 1 Step 1
                File_NX1 = File_List2.Items(x1).ToString
                If File.Exists(Drop_Box_Guest_Folder & File_NX1) = True Then
                    ' Retrieve_File_Stamp gives the write time recorded at the last copy. As in
                    ' update_data this is a text compare, so any change of the source time causes
                    ' a copy.
                    t1 = Cloud_Module.Retrieve_File_Stamp(File_NX1)
                    t2 = File.GetLastWriteTime(Drop_Box_folder & File_NX1)
                    If t1 <> t2 Then
                        ' Overwrite is True so the older guest copy is replaced. The stamp record
                        ' is written after the copy, so a copy that throws leaves the old record
                        ' and the file is tried again on the next pass.
                        File.Copy(Drop_Box_folder & File_NX1, Drop_Box_Guest_Folder & File_NX1, True)
                        Call Cloud_Module.Create_File_Stamp_Record(File_NX1)
                    End If
                Else
                    File.Copy(Drop_Box_folder & File_NX1, Drop_Box_Guest_Folder & File_NX1, True)
                    Call Cloud_Module.Create_File_Stamp_Record(File_NX1)
                End If
            Next
            ' Church_Names.dat is required for choose_church. Last_Update.dat is optional, and
            ' when it is absent the existing guest copy is left as it was.
            If File.Exists(Drop_Box_folder & "Church_Names.dat") = False Then
                MsgBox("Unable to load the Cloud Database as the file Church_Names.dat is missing from Cloud" & Carriage_R_D & "Please contact the church office for them to upload the Cloud files using the Pastoral Care Cloud Host program" & Carriage_R_D & "Pastoral Care is now going to enter Non Cloud Mode", MsgBoxStyle.Information, Pc)
                Cloud_Active = 0
                Return (0)
            End If

            ' Church_Names.dat is copied on every successful pass, without a stamp check.
            File.Copy(Drop_Box_folder & "Church_Names.dat", Drop_Box_Guest_Folder & "Church_Names.dat", True)
            If File.Exists(Drop_Box_folder & "Last_Update.dat") = True Then
                File.Copy(Drop_Box_folder & "Last_Update.dat", Drop_Box_Guest_Folder & "Last_Update.dat", True)
            End If
            ' Cloud_Last_Update is set only when the source file exists, and an error reading its
            ' time is ignored.
            Try
                If File.Exists(Drop_Box_folder & "Last_Update.dat") = True Then
                    Cloud_Last_Update = File.GetLastWriteTime(Drop_Box_folder & "Last_Update.dat")
                End If
            Catch ex As Exception

            End Try
            Return (-1)
        Catch ex As Exception
            ' pass1 is reset before the dialog, and the jump back to label 100 happens only if the
            ' dialog set it to -1.
            pass1 = 0
            Message_Unable_To_Load_Cloud.ShowDialog()
            If pass1 = -1 Then
                GoTo 100
            End If
            Cloud_Active = 0
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Waits for the host to finish writing. First it waits up to 30 seconds while
    ''' Update_In_Process.dat exists. Then it checks that .Ntw archives and Church_Names.dat exist,
    ''' and waits up to 30 seconds more for Update_completed.dat. After each timed-out wait, the
    ''' retry dialog decides between waiting again and leaving cloud mode.
    ''' </summary>
    Public Function Test_Ready() As Integer
        Dim k1 As Integer
CheckAgain:
        ' k1 is the deadline in seconds, 30 past the current timer() value: starting at 100, the
        ' wait ends once timer() exceeds 130.
        k1 = timer()
        k1 = k1 + 30
        Do While File.Exists(Drop_Box_folder & "Update_In_Process.dat") = True
            ' A failed Internet_Test ends the wait at once, and the marker check below then
            ' decides.
            If Internet_Test() = 0 Then
                Exit Do
            End If
            Application.DoEvents()
            If k1 < timer() Then
                Exit Do
            End If
        Loop
        ' The marker is still present after the wait: a retry choice in the dialog sets pass1 to
        ' -1 and restarts the 30-second wait.
        If File.Exists(Drop_Box_folder & "Update_In_Process.dat") = True Then
            pass1 = 0
            Message_Unable_To_Load_Cloud.ShowDialog()
            If pass1 = -1 Then
                GoTo CheckAgain
            Else
                Cloud_Active = 0
                Return (0)
            End If
        End If
        ' No archives in the source folder ends cloud mode with a message and no retry offer.
        If CountFiles(Drop_Box_folder, "*.Ntw") = 0 Then
            MsgBox("Unable to load the Cloud Database as no files exist on Cloud" & Carriage_R_D & "This could be caused by the church office is doing a complete refresh of the Cloud Files, if so please wait until Dropbox has updated your files." & Carriage_R_D & "If this problem still continues then please firstly confirm that the Cloud configuration setup area is correctly pointing to the Dropbox folder located on this workstation." & Carriage_R_D & "If you are unable to establish why you cant access the Cloud data files contact the church office for them to upload the Cloud files using the Pastoral Care Cloud Host program by pressing the 'Run' and 'Refresh' buttons in the program" & Carriage_R_D & "Pastoral Care is now going to enter Non Cloud Mode", MsgBoxStyle.Information, Pc)
            Cloud_Active = 0
            Return (0)
        End If
            If File.Exists(Drop_Box_folder & "Church_Names.dat") = False Then
                MsgBox("Unable to load the Cloud Database as the file Church_Names.dat is missing from Cloud" & Carriage_R_D & "Please contact the church office for them to upload the Cloud files using the Pastoral Care Cloud Host program as they need to press the 'Run' button." & Carriage_R_D & "Pastoral Care is now going to enter Non Cloud Mode", MsgBoxStyle.Information, Pc)
                Cloud_Active = 0
                Return (0)
            End If

            Dim k As Integer
CheckAgain1:
            k = timer()
            k = k + 30
            ' Unlike the first wait, this one has no internet test and ends only when the marker
            ' appears or the deadline passes.
            Do While File.Exists(Drop_Box_folder & "Update_completed.dat") = False
                Application.DoEvents()
                If k < timer() Then
                    Exit Do
                End If
            Loop
            ' The completion marker never appeared: the same retry dialog decides between another
            ' wait and leaving cloud mode.
            If File.Exists(Drop_Box_folder & "Update_completed.dat") = False Then
                pass1 = 0
                Message_Unable_To_Load_Cloud.ShowDialog()
                If pass1 = -1 Then
                    GoTo CheckAgain1
                Else
                    Cloud_Active = 0
                    Return (0)
                End If
        End If
        Return (-1)
    End Function
    ''' <summary>
    ''' Extracts all entries of one archive into Zip_Destination, returning -1 on success and 0
    ''' after a message. The archive gets one patch at byte 3 before it is opened and is patched
    ''' back afterwards.
    ''' </summary>
    Public Function Unzip_Dropbox_files(ByVal Zip_file As String, ByVal Zip_Destination As String) As Integer
        Dim dummy As String
        Dim zipEvents As Xceed.Zip.ZipEvents
        ' Decrypt_Zip writes byte value 3 at position 3 before the archive is read. Crypt_Zip_file
        ' writes "M" there on both the success and the failure exit of the Try below.
        Call Decrypt_Zip(Zip_file)
        Dim file As New Xceed.FileSystem.DiskFile(Zip_file)
        Dim zipArchive As New ZipArchive(file)
        ' Cloud_password is converted to upper case before it is used as the decryption password.
        zipArchive.DefaultDecryptionPassword = UCase(Cloud_password)
        Dim destination As New DiskFolder(Zip_Destination)
        dummy = "*.*"
        Try
            ' Every entry is checked before anything is written. A ".." path segment rejects the
            ' whole archive, and the Catch below treats it as a general error.
            If Zip_Entries_Stay_In(zipArchive) = False Then
                Throw New IOException("Archive entry points outside the destination folder")
            End If
            ' The "*.*" filter takes every entry, and m_zipEvents receives the progress events
            ' that keep the form responsive.
            zipArchive.CopyFilesTo(m_zipEvents, "Extracting", destination, True, True, dummy)
        Catch ex As Exception
            ' The archive is patched back before any message, so it is left in the same state as
            ' after a successful unpack.
            Call CursorFree()
            Call Crypt_Zip_file(Zip_file)
            ' A wrong password is recognised only by the word "password" in the exception message;
            ' any other failure shows the generic error dialog.
            If InStr(ex.Message, "password") > 0 Then
                MsgBox("Unable to load in Cloud records as you have the incorrect password." & Carriage_R_D & "You must enter the same password that is used at the church office in creating the Cloud files, please contact them to confirm the correct password used within the Cloud Host program" & Carriage_R_D & "If the passwords are correct then get the church office to press the 'Refresh' Button in the Host program to rest the Cloud files." & Carriage_R_D & "The program is now going to enter Non Cloud mode", MsgBoxStyle.Information, Pc)
                Return (0)
            End If
            Call Message_Error.ShowDialog()
            Return (0)
        End Try
        Call Crypt_Zip_file(Zip_file)
        Return (-1)
    End Function

    ''' <summary>
    ''' Returns False if any entry's full name, split on both kinds of slash, has a segment that
    ''' trims to "..", as in "data\..\x"; otherwise returns True.
    ''' </summary>
    Private Function Zip_Entries_Stay_In(ByVal archive As ZipArchive) As Boolean
        For Each item As AbstractFile In archive.GetFiles(True)
            For Each part As String In item.FullName.Split(New Char() {"\"c, "/"c})
                If part.Trim() = ".." Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes the character "M" at byte position 3 of the archive, using file number 2. On Error
    ''' Resume Next ignores a missing or locked file.
    ''' </summary>
    Public Sub Crypt_Zip_file(ByVal fl As String)
        On Error Resume Next
        Dim rec As String = ""
        FileOpen(2, fl, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        rec = "M"
        FilePut(2, rec, 3)
        FileClose(2)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Counterpart of Crypt_Zip_file: writes the byte value 3 at byte position 3, using file number
    ''' 1. Errors are ignored, so a file that cannot be opened is left unchanged.
    ''' </summary>
    Public Sub Decrypt_Zip(ByVal fl As String)
        On Error Resume Next
        Dim rec As Byte = 3
        FileOpen(1, fl, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        FilePut(1, rec, 3)
        FileClose(1)
        Exit Sub
    End Sub
End Class
