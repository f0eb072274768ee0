' Publishes the host's church data to the shared cloud folder as encrypted zip archives once the
' progress form is shown. The Shown handler drives the run: it sets an in-progress marker and
' rebuilds each area whose change flag is set or whose archive is missing from Drop_Box_folder,
' through Backup_Family_DB for each church and Backup_Files for the folder areas. Both stage files
' in Compack_Folder and zip them into Compile_Folder through Zip_Up_file or Zip_up_folder.
' Compack_Folder is shared scratch space, emptied before each archive is staged, so archives are
' built strictly one at a time. The finished .Ntw archives are then copied to Drop_Box_folder,
' archives for removed or disabled sources are deleted, and the status files are written, with
' Backup_Data, Other_Data and Force_Refresh deciding what is published.
Imports System.IO

Imports Xceed.Zip
Imports Xceed.FileSystem

Public Class Update_Cloud_Progress

    ''' <summary>
    ''' Passed to the folder zip so its byte-progress events reach the handler below; the
    ''' single-file zip does not pass it.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents
    ''' <summary>
    ''' Pumps window messages during each chunk of a folder zip, so the form keeps painting while a
    ''' large folder compresses.
    ''' </summary>
    Private Sub m_zipEvents_ByteProgression(sender As Object, e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Restores the cursor that Shown set busy when the user closes the form.
    ''' </summary>
    Private Sub Update_Cloud_Progress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CursorFree()
        Dispose()
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the designer's controls are built between the two calls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Update_Cloud_Progress_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A host window state of 1 keeps this form minimized while it works; state 0 instead makes
        ' it top-most in Shown.
        If Main_Host_Window_State = 1 Then Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Runs the whole publish in order: each church's family data, the global database, note,
    ''' letters, reports, emails, signatures, SMS and audio, then church names, the copy to the
    ''' shared folder, pruning, status files and the data backup. Every exit, including the early
    ''' ones after four failed attempts, passes through Finally, which removes the in-process
    ''' marker.
    ''' </summary>
    Private Sub Update_Cloud_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim a, b As String
        Dim k, m, n, x As Integer
        Dim i, j, t As String
        Dim g, h, f As String

        Try

            CursorBusy()

            ' if maximised


            If Main_Host_Window_State = 0 Then
                Me.TopMost = True
            End If
            ' Repaints now because the work below holds the UI thread until it ends, apart from
            ' the DoEvents calls.
            Me.Refresh()
            ' 002's Cloud guests wait while this file is there (Test_Ready); Finally removes it.
            Try
                ' If the marker cannot be written, the error is ignored and the update goes on
                ' without it.
                File.WriteAllText(Drop_Box_folder + "Update_In_Process.dat", "")
            Catch ex As Exception
            End Try


            '' if batched clsoe the currently open databases
            Try
                ' The open database is closed before any copy is made, so this program's own
                ' handle does not lock the files being staged; any error here is ignored.
                If Current_opened_DB > 0 Then
                    Close_Database()
                    Application.DoEvents()

                End If

            Catch ex As Exception

            End Try

            ' Both working folders start empty: Compile_Folder collects every archive built in
            ' this run and is later copied to Drop_Box_folder, so no archive from an earlier run
            ' may remain in it.
            RemoveFiles(Compile_Folder, "*.*")
            RemoveFiles(Compack_Folder, "*.*")


            ' Churches are numbered 1 to 7 and stored at row k-1 of Backup_Data; column 0 set to
            ' -1 means the church is published.
            For k = 1 To 7
                If Backup_Data(k - 1, 0) = -1 Then
                    a = Data_Folder + "Church" + CStr(k) + "\"
                    ' Cloud_Active.dat in the church folder gets the current time as an OLE
                    ' Automation date on every run, whether or not the church's data changed.
                    Dim writer As New System.IO.StreamWriter(Data_Folder + "Church" + CStr(k) + "\Cloud_Active.dat")
                    writer.WriteLine(Now.ToOADate)
                    writer.Close()
                    writer.Dispose()
                    b = "Church" + CStr(k)

                    ' Up to four attempts: Backup_Family_DB returns 0 when the staged database
                    ' fails its test or an error is caught, and any other value moves on to the
                    ' next church.
                    For n = 0 To 3
45:                     If Backup_Family_DB(a, k, b) <> 0 Then GoTo Next_Church
                        ' Waits about two seconds between attempts. m holds whole seconds, so with
                        ' timer at 100.6 m becomes 101 then 103 and the loop spins until timer
                        ' passes 103; the lower bound m-3 also ends the wait if timer drops back,
                        ' as a seconds-since-midnight count does at midnight.
                        m = timer
                        m = m + 2
                        While m >= timer AndAlso timer >= m - 3
                            Application.DoEvents()
                        End While
                    Next
                    ' Reached only after all four attempts return 0; nothing is copied to
                    ' Drop_Box_folder, and Finally still removes the marker.
                    MsgBox("Unable to create the Cloud records, it suggested that all users reboot their computers as well as the computer this Cloud Host program is on as it seems something has a permanent lock on the Family Database", MsgBoxStyle.Information, Pc)
                    Me.Dispose()
                    Exit Sub

                End If
Next_Church:
            Next


            ' Description recorded in Process_Records if zipping the global database fails.
            i = "Global Database"

            ' Each area below makes the same choice: rebuild when its change flag exists or
            ' Force_Refresh is -1; leave it alone when its archive is already in Drop_Box_folder;
            ' otherwise jump to the label inside the rebuild branch, so a missing archive is
            ' rebuilt even without a flag.
            If File.Exists(Global_path + "Cloud_Change.dat") Or Force_Refresh = -1 Then
50:             RemoveFiles(Compack_Folder, "*.*")
                ' Same four-attempt pattern as the family databases, with Test_Update_Global_DB
                ' checking the staged copy rather than the live file.
                For n = 0 To 3
55:                 If File.Exists(Compack_Folder + Global_DB) Then
                        ' Any old copy is removed first, so FileCopy never finds an existing
                        ' target.
                        File.Delete(Compack_Folder + Global_DB)
                    End If
                    FileCopy(Global_path + Global_DB, Compack_Folder + Global_DB)
                    If Test_Update_Global_DB(Compack_Folder + Global_DB) <> False Then
                        j = "Global_DB.Ntw"
                        t = Compack_Folder + Global_DB
                        ' A non-zero result means the zip succeeded, so only then is the change
                        ' flag cleared and updated_extra(5) set; after a failure the flag stays
                        ' and the next run rebuilds.
                        If Zip_Up_file(t, j, i) <> 0 Then
                            If File.Exists(Global_path + "Cloud_Change.dat") Then
                                File.Delete(Global_path + "Cloud_Change.dat")
                            End If
                            updated_extra(5) = -1
                        End If
                        ' Crypt_Zip_file runs whether or not the zip succeeded, and the jump then
                        ' skips the retry wait and the failure message.
                        Crypt_Zip_file(Compile_Folder + j)
                        GoTo Note_File
                    End If

                    m = timer
                    m = m + 2
                    While m >= timer AndAlso timer >= m - 3
                        Application.DoEvents()
                    End While
                Next

                ' After four failed checks the run stops here, and archives already built stay in
                ' Compile_Folder without being published.
                MsgBox("Unable to create the Cloud records, it suggested that all users reboot their computers as well as the computer this Cloud Host program is on as it seems something has a permanent lock on the Global Database", MsgBoxStyle.Information, Pc)
                Me.Dispose()
                Exit Sub

            ElseIf File.Exists(Drop_Box_folder + "Global_DB.Ntw") Then

            Else

                ' No change flag, but no published archive either, so control goes back into the
                ' rebuild branch.
                GoTo 50
            End If

'' Note file

Note_File:
            ' The note area has no Other_Data switch; it depends only on *.Glb files in
            ' Global_path.
            If File.Exists(Global_path + "Cloud_Note_Change.dat") Or Force_Refresh = -1 Then
551:            x = CountFiles(Global_path, "*.Glb")
                If x > 0 Then
                    b = "Main Menu Note"
                    a = Global_path
                    g = "Note.Ntw"
                    h = "*.Glb"
                    f = Global_path + "\Cloud_Note_Change.dat"
                    ' Backup_Files deletes the flag file f only after a successful zip, so a
                    ' failed build leaves it for the next run.
                    Backup_Files(a, b, g, h, f)
                    updated_extra(5) = -1
                Else
                    ' With no note files left, the published note archive is withdrawn.
                    If File.Exists(Drop_Box_folder + "Note.Ntw") Then
                        File.Delete(Drop_Box_folder + "Note.Ntw")
                    End If
                End If
            ElseIf File.Exists(Drop_Box_folder + "Note.Ntw") Then

            Else

                GoTo 551
            End If


'' Custom Letters

            If Other_Data(0) = -1 Then
                ' Other_Data(0) switches letters on; when it is off this block is skipped and
                ' See_what_Files_Need_Deleting removes Letter.Ntw.
                If File.Exists(Data_Folder + "Letter\Cloud_Change.dat") Or Force_Refresh = -1 Then
60:                 x = CountFiles(Data_Folder + "letter", "*.Csl")
                    If x > 0 Then
                        b = "Custom Letters"
                        a = Data_Folder + "Letter"
                        g = "Letter.Ntw"
                        h = "*.Csl"
                        f = Data_Folder + "Letter\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(0) = -1

                    Else
                        If File.Exists(Drop_Box_folder + "Letter.Ntw") Then
                            File.Delete(Drop_Box_folder + "Letter.Ntw")
                        End If
                    End If

                ElseIf File.Exists(Drop_Box_folder + "Letter.Ntw") Then
                Else
                    GoTo 60
                End If
            End If

'' Custom reports

            If Other_Data(1) = -1 Then
                If File.Exists(Data_Folder + "Custom\Cloud_Change.dat") Or Force_Refresh = -1 Then
70:                 x = CountFiles(Data_Folder + "Custom", "*.CsD")
                    ' Reports count both *.CsD and *.CsR files, so either kind alone is enough to
                    ' build the archive.
                    n = CountFiles(Data_Folder + "Custom", "*.CsR")

                    If n + x > 0 Then

                        b = "Custom Reports"
                        a = Data_Folder + "Custom"
                        g = "Reports.Ntw"
                        ' The filter must be exactly "*.CSR" for Backup_Files to add the *.CSD and
                        ' *.CFR files to the same archive.
                        h = "*.CSR"
                        f = Data_Folder + "Custom\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(1) = -1

                    Else

                        If File.Exists(Drop_Box_folder + "Reports.Ntw") Then
                            File.Delete(Drop_Box_folder + "Reports.Ntw")
                        End If
                    End If

                ElseIf File.Exists(Drop_Box_folder + "Reports.Ntw") Then

                Else

                    GoTo 70

                End If
            End If

'' Emails 

            If Other_Data(2) = -1 Then
                If File.Exists(Data_Folder + "Email\Cloud_Change.dat") Or Force_Refresh = -1 Then
80:                 x = CountFiles(Data_Folder + "Email", "*.ERC")
                    If x > 0 Then

                        b = "Email Templates"
                        a = Data_Folder + "Email"
                        g = "Emails.Ntw"
                        h = "*.ERC"
                        f = Data_Folder + "Email\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(2) = -1
                    Else
                        If File.Exists(Drop_Box_folder + "Emails.Ntw") Then
                            File.Delete(Drop_Box_folder + "Emails.Ntw")
                        End If
                    End If

                ElseIf File.Exists(Drop_Box_folder + "Emails.Ntw") Then
                Else
                    GoTo 80
                End If
            End If

            ' Signatures share the email switch Other_Data(2) and the updated_extra(2) slot with
            ' email templates, but have their own archive and change flag.
            If Other_Data(2) = -1 Then
                If File.Exists(Data_Folder + "Email_Signature\Cloud_Change.dat") Or Force_Refresh = -1 Then
180:                x = CountFiles(Data_Folder + "Email_Signature", "*.Eso")
                    If x > 0 Then
                        b = "Email Signature Templates"
                        a = Data_Folder + "Email_Signature"
                        g = "Emails_Signature.Ntw"
                        h = "*.Eso"
                        f = Data_Folder + "Email_Signature\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(2) = -1

                    Else

                        If File.Exists(Drop_Box_folder + "Emails_Signature.Ntw") Then
                            File.Delete(Drop_Box_folder + "Emails_Signature.Ntw")

                        End If

                    End If

                ElseIf File.Exists(Drop_Box_folder + "Emails_Signature.Ntw") Then

                Else
                    GoTo 180
                End If
            End If

'' SMS


            If Other_Data(3) = -1 Then
                If File.Exists(Data_Folder + "SMS\Cloud_Change.dat") Or Force_Refresh = -1 Then
90:                 x = CountFiles(Data_Folder + "SMS", "*.SRC")
                    If x > 0 Then
                        b = "SMS Templates"
                        a = Data_Folder + "SMS"
                        g = "SMS.Ntw"
                        h = "*.SRC"
                        f = Data_Folder + "SMS\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(3) = -1
                    Else

                        If File.Exists(Drop_Box_folder + "SMS.Ntw") Then
                            File.Delete(Drop_Box_folder + "SMS.Ntw")
                        End If
                    End If

                ElseIf File.Exists(Drop_Box_folder + "SMS.Ntw") Then


                Else
                    GoTo 90
                End If
            End If

''Audio

            If Other_Data(4) = -1 Then
                If File.Exists(Data_Folder + "Audio\Cloud_Change.dat") Or Force_Refresh = -1 Then
100:                x = CountFiles(Data_Folder + "Audio", "*.Wav")
                    If x > 0 Then

                        b = "Audio Notes"
                        a = Data_Folder + "Audio"
                        g = "Audio.Ntw"
                        h = "*.Wav"
                        f = Data_Folder + "Audio\Cloud_Change.dat"
                        Backup_Files(a, b, g, h, f)
                        updated_extra(4) = -1

                    Else

                        If File.Exists(Drop_Box_folder + "Audio.Ntw") Then
                            File.Delete(Drop_Box_folder + "Audio.Ntw")
                        End If

                    End If

                ElseIf File.Exists(Drop_Box_folder + "Audio.Ntw") Then

                Else

                    GoTo 100
                End If
            End If

            ' Church_Names.dat is rewritten when any archive was built in this run or the user or
            ' cloud settings changed; both change flags are reset before the rewrite.
            If CountFiles(Compile_Folder, "*.*") > 0 Or Users_Change = -1 Or Cloud_setup_change = -1 Then
                Users_Change = 0
                Cloud_setup_change = 0
                Collect_Church_Names()
            End If


            ' Only *.Ntw archives reach Drop_Box_folder; any other file left in Compile_Folder
            ' stays behind.
            copyFiles(Compile_Folder, Drop_Box_folder, "*.Ntw")


            ' Pruning comes after the copy and before the status files, so Last_Update.dat is
            ' written once the shared folder holds its final set of archives.
            See_what_Files_Need_Deleting()
            Note_Update_Completed()


            ' Waits about one second with the same timer loop before the data backup.
            m = timer
            m = m + 1
            While m >= timer AndAlso timer >= m - 3
                Application.DoEvents()
            End While

            Backup_Data_Files()

            Me.Dispose()


        Catch ex As Exception
            ' Any uncaught error is logged under code 77 and reported; the form is disposed, and
            ' Finally still removes the marker.
            Error_Record(77, ex)
            err("Update Cloud Progress", ex, "", 0)
            Me.Dispose()

        Finally
            If File.Exists(Drop_Box_folder + "Update_In_Process.dat") Then File.Delete(Drop_Box_folder + "Update_In_Process.dat")
        End Try
    End Sub

    ''' <summary>
    ''' Writes what 002's Cloud guests read beside the archives: Last_Update.dat, the areas published
    ''' (Get_Extra_allowed: the church number before Portrait or Nbook; Letters, Reports, Emails, SMS,
    ''' Audio); Church_Online.dat, the UTC OLE date until which the office counts as on line (one update
    ''' interval ahead) and this computer's address (Cloud_Test_folder2); and Update_completed.dat.
    ''' </summary>
    Sub Note_Update_Completed()
        ' Portrait and notebook entries are listed only for published churches with that column
        ' set, for example "3_Portrait" for church 3.
        Dim areas As New List(Of String)
        For k = 1 To 7
            If Backup_Data(k - 1, 0) = -1 And Backup_Data(k - 1, 1) = -1 Then areas.Add(k & "_Portrait")
            If Backup_Data(k - 1, 0) = -1 And Backup_Data(k - 1, 2) = -1 Then areas.Add(k & "_Nbook")
        Next
        ' Position n in this array matches Other_Data(n); email signatures have no entry of their
        ' own and follow the "Emails" switch.
        Dim other_areas() As String = {"Letters", "Reports", "Emails", "SMS", "Audio"}
        For n = 0 To 4
            If Other_Data(n) = -1 Then areas.Add(other_areas(n))
        Next
        File.WriteAllLines(Drop_Box_folder + "Last_Update.dat", areas)
        ' The invariant culture fixes the decimal point in the OLE date, so every locale parses
        ' the same value; with delay_time 10 the stamp is the current UTC time plus ten minutes.
        File.WriteAllLines(Drop_Box_folder + "Church_Online.dat", {Now.ToUniversalTime.AddMinutes(delay_time).ToOADate.ToString(Globalization.CultureInfo.InvariantCulture), getMacAddress()})
        Online_Has_Been_Activated = -1
        ' Unlike the UTC stamp above, this holds local time in the current culture's format.
        File.WriteAllText(Drop_Box_folder + "Update_completed.dat", CStr(Now))
    End Sub

    ''' <summary>
    ''' Withdraws published archives whose area is switched off or whose source files are gone, so
    ''' guests stop receiving removed data; the rules match the build conditions in Shown.
    ''' </summary>
    Sub See_what_Files_Need_Deleting()

        ' With On Error Resume Next, a failed count or delete is skipped and the remaining checks
        ' still run.
        On Error Resume Next

        Dim a, b, d As String
        Dim n, m As Integer

        For k = 1 To 7

            a = Drop_Box_folder + CStr(k) + "_Family_DB.Ntw"

            b = Drop_Box_folder + CStr(k) + "_Portrait.Ntw"

            d = Drop_Box_folder + CStr(k) + "_NBook.Ntw"


            ' A church that is switched off loses all three of its archives.
            If Backup_Data(k - 1, 0) = 0 Then

                If File.Exists(a) Then
                    File.Delete(a)
                End If

                If File.Exists(b) Then
                    File.Delete(b)
                End If

                If File.Exists(d) Then
                    File.Delete(d)
                End If

            Else

                ' For a published church each archive is judged on its own: the family archive
                ' needs the database file, portraits need *.jpg files and column 1, notebooks need
                ' *.fll files and column 2.
                If Not File.Exists(Data_Folder + "Church" + CStr(k) + "\" + Family_DB) Then
                    If File.Exists(a) Then
                        File.Delete(a)
                    End If
                End If

                n = CountFiles(Data_Folder + "Church" + CStr(k) + "\Portrait", "*.jpg")
                If n = 0 Or Backup_Data(k - 1, 1) = 0 Then

                    If File.Exists(b) Then
                        File.Delete(b)
                    End If
                End If

                n = CountFiles(Data_Folder + "Church" + CStr(k) + "\Nbook", "*.fll")

                If n = 0 Or Backup_Data(k - 1, 2) = 0 Then

                    If File.Exists(d) Then
                        File.Delete(d)
                    End If

                End If

            End If

        Next

        ' The note archive has no switch and is removed only when no *.GLB files remain.
        n = CountFiles(Global_path, "*.GLB")
        If n = 0 Then
            If File.Exists(Drop_Box_folder + "Note.Ntw") Then File.Delete(Drop_Box_folder + "Note.Ntw")
        End If

        If Other_Data(0) = 0 Then
            If File.Exists(Drop_Box_folder + "Letter.Ntw") Then File.Delete(Drop_Box_folder + "Letter.Ntw")

        Else
            n = CountFiles(Data_Folder + "Letter", "*.Csl")
            If n = 0 Then
                If File.Exists(Drop_Box_folder + "Letter.Ntw") Then
                    File.Delete(Drop_Box_folder + "Letter.Ntw")
                End If

            End If
        End If

        If Other_Data(1) = 0 Then
            If File.Exists(Drop_Box_folder + "Reports.Ntw") Then File.Delete(Drop_Box_folder + "Reports.Ntw")

        Else
            ' The reports archive is kept while any *.Csr or *.Csd file remains.
            n = CountFiles(Data_Folder + "Custom", "*.Csr")
            m = CountFiles(Data_Folder + "Custom", "*.Csd")
            If n + m = 0 Then
                If File.Exists(Drop_Box_folder + "Reports.Ntw") Then
                    File.Delete(Drop_Box_folder + "Reports.Ntw")
                End If
            End If
        End If

        If Other_Data(2) = 0 Then
            If File.Exists(Drop_Box_folder + "Emails.Ntw") Then File.Delete(Drop_Box_folder + "Emails.Ntw")

        Else
            n = CountFiles(Data_Folder + "Email", "*.Erc")
            If n = 0 Then
                If File.Exists(Drop_Box_folder + "Emails.Ntw") Then
                    File.Delete(Drop_Box_folder + "Emails.Ntw")
                End If
            End If
        End If

        ' Signatures are withdrawn under the same email switch as email templates.
        If Other_Data(2) = 0 Then
            If File.Exists(Drop_Box_folder + "Emails_Signature.Ntw") Then File.Delete(Drop_Box_folder + "Emails_Signature.Ntw")

        Else
            n = CountFiles(Data_Folder + "Email_Signature", "*.Eso")
            If n = 0 Then
                If File.Exists(Drop_Box_folder + "Emails_Signature.Ntw") Then
                    File.Delete(Drop_Box_folder + "Emails_Signature.Ntw")
                End If
            End If
        End If

        If Other_Data(3) = 0 Then
            If File.Exists(Drop_Box_folder + "SMS.Ntw") Then File.Delete(Drop_Box_folder + "SMS.Ntw")

        Else
            n = CountFiles(Data_Folder + "SMS", "*.Src")
            If n = 0 Then
                If File.Exists(Drop_Box_folder + "SMS.Ntw") Then File.Delete(Drop_Box_folder + "SMS.Ntw")
            End If
        End If

        If Other_Data(4) = 0 Then
            If File.Exists(Drop_Box_folder + "Audio.Ntw") Then File.Delete(Drop_Box_folder + "Audio.Ntw")

        Else
            n = CountFiles(Data_Folder + "Audio", "*.Wav")
            If n = 0 Then
                If File.Exists(Drop_Box_folder + "Audio.Ntw") Then
                    File.Delete(Drop_Box_folder + "Audio.Ntw")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes Church_Names.dat to Drop_Box_folder: a "name,number" line for each published church
    ''' whose database exists, a CLD- line per cloud user, an optional IDC- line, a date-format line
    ''' and a version line. It also refreshes updated_church_names and enforces the licensed user
    ''' count.
    ''' </summary>
    Sub Collect_Church_Names()

        Dim a As String

        Dim writer As System.IO.StreamWriter
        Dim j As Integer
        Dim k As Integer
        Try
            OpenGSV("Church_DB_Names")

            writer = New System.IO.StreamWriter(Drop_Box_folder + "Church_Names.dat")

            For k = 1 To 7
                If Backup_Data(k - 1, 0) = -1 Then
                    If File.Exists(Data_Folder + "Church" + CStr(k) + "\" + Family_DB) Then
                        ' For example, church 2 named by key "Church2" gives the line "Name,2".
                        writer.WriteLine(ViewGSV("Church" + CStr(k), 0) & "," & k)
                    End If
                End If
                ' updated_church_names is refreshed for all seven churches, published or not.
                updated_church_names(k) = ViewGSV("Church" + CStr(k), 0)
            Next

            If File.Exists(local_setting_path + "Cloud_Users.dat") Then

                Using reader As New System.IO.StreamReader(local_setting_path + "Cloud_Users.dat")

                Do While reader.Peek <> -1
                    ' The field after the first comma is encoded with password_encrypt and written
                    ' with the CLD- prefix, and j counts users for the licence check; a line
                    ' without a comma raises an error that ends the method in the Catch below.
                    a = password_encrypt(Trim(reader.ReadLine()).Split(",")(1), 0)
                    writer.WriteLine("CLD-" + a)
                    j = j + 1
                Loop
                reader.Close()
                reader.Dispose()
                End Using

            End If

            If Len(Permanent_Church_Key) > 0 Then
                a = password_encrypt(Permanent_Church_Key, 0)

                writer.WriteLine("IDC-" + a)
            End If

            Try
                ' CDate accepts 31/01/2013 only when the current culture reads the day first,
                ' since 31 cannot be a month; FMT-1 therefore marks a day-first host and FMT-2 any
                ' other.
                a = CDate("31/01/2013")
                writer.WriteLine("FMT-1")

            Catch ax As Exception
                writer.WriteLine("FMT-2")

            End Try

            ' Str puts a leading space before a positive number, so version 5 is written as "VRS-
            ' 5".
            writer.WriteLine("VRS-" + Str(Current_Host_Version))

            writer.Close()

            writer.Dispose()


            ' More users than Registered_Number deletes the file just written, so guests get no
            ' church list, and sets Cloud_failed.
            If j > Registered_Number Then
                MsgBox("The number of computers permitted access to the church Cloud network has exceeded your license ability." + Carriage_R_D + "You must enter the User setup area to resolve this problem, until this is resolved no Cloud computers have any access to the church Cloud network." + Carriage_R_D + "The Cloud Host program is now going to stop running until this has been resolved.", MsgBoxStyle.Information, Pc)
                If File.Exists(Drop_Box_folder + "Church_Names.dat") Then File.Delete(Drop_Box_folder + "Church_Names.dat")
                Cloud_failed = -1
            End If

        Catch ex As Exception
            Error_Record(73, ex)
            err("Collect church Names", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Builds one folder archive: copies fl's matching files into the emptied Compack_Folder, zips
    ''' them as zp into Compile_Folder and deletes the change flag ch only after a successful zip.
    ''' With no matching files nothing is built and the flag stays.
    ''' </summary>
    Sub Backup_Files(ByVal fl As String, ByVal process_desc As String, ByVal zp As String, ByVal flt As String, ByVal ch As String)

        ' Errors are skipped line by line, so a failing step does not stop the steps after it.
        On Error Resume Next

        Dim i, n, m As Integer
        Dim a, b As String

        n = CountFiles(fl, flt)

        ' Reports also gather *.CSD and *.CFR files, so a folder holding only *.CFR files still
        ' counts as non-empty.
        If flt = "*.CSR" Then
            m = CountFiles(fl, "*.CSD")
            i = CountFiles(fl, "*.CFR")
            n = n + m + i
        End If

        If n > 0 Then

            RemoveFiles(Compack_Folder, "*.*")

            CopyFiles(fl, Compack_Folder, flt)

            If flt = "*.CSR" Then
                CopyFiles(fl, Compack_Folder, "*.CSD")
                CopyFiles(fl, Compack_Folder, "*.CFR")
            End If


            a = zp
            b = Compack_Folder

            ' A non-zero result from the staged-folder check skips both zipping and encryption;
            ' the change flag then stays, so the next run tries again.
            If Test_folder_For_Zero_Byte_Files(b) = 0 Then

                If Zip_up_folder(b, a, process_desc) = -1 Then
                    If File.Exists(ch) Then
                        File.Delete(ch)
                    End If

                End If

                ' Crypt_Zip_file runs whether or not the zip reported success.
                Crypt_Zip_file(Compile_Folder + a)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Builds a church's archives from its folder fl, which ends in a backslash: the family
    ''' database as x_Family_DB.Ntw, then portraits and notebooks when enabled in Backup_Data row
    ''' x-1. Returns 0 only when the staged copy fails its test or an error is caught, which makes
    ''' Shown retry; a missing database or a failed zip still returns -1.
    ''' </summary>
    Function Backup_Family_DB(ByVal fl As String, ByVal x As Integer, ByVal process_desc As String) As Integer
        Dim a As String
        Dim n, j As Integer
        Dim i, t As String
        Try

            j = 0


            If File.Exists(fl + Family_DB) Then

                t = process_desc + " Family Database"
                ' Update_Edition_Information runs only on a flagged or forced rebuild; the jump
                ' from the missing-archive branch enters below it.
                If File.Exists(fl + "Cloud_Change.dat") Or Force_Refresh = -1 Then
                    Update_Edition_Information(x)

                    '' dealing with the family Database

20:                 RemoveFiles(Compack_Folder, "*.*")

                    If File.Exists(Compack_Folder + Family_DB) Then
                        File.Delete(Compack_Folder + Family_DB)
                    End If
                    FileCopy(fl + Family_DB, Compack_Folder + Family_DB)
                    ' The test runs on the staged copy; a failure returns 0 so Shown waits and
                    ' retries.
                    If Test_Update_Master_DB(Compack_Folder + Family_DB) = False Then
                        Return 0
                    End If

                    a = CStr(x) + "_Family_DB.Ntw"

                    i = Compack_Folder + Family_DB


                    ' A failed zip sets j to -1, which skips portraits and notebooks for this
                    ' church; success sets updated_record(x) and clears both change flags.
                    If Zip_Up_file(i, a, t) = 0 Then
                        j = -1
                    Else
                        updated_record(x) = -1

                        If File.Exists(fl + "Cloud_Change.dat") Then File.Delete(fl + "Cloud_Change.dat")
                        If File.Exists(fl + "Cloud_Update_Now.dat") Then File.Delete(fl + "Cloud_Update_Now.dat")
                    End If

                    Crypt_Zip_file(Compile_Folder + a)

                ElseIf File.Exists(Drop_Box_folder + CStr(x) + "_Family_DB.Ntw") Then

                Else
                    GoTo 20

                End If
                ' j stays 0 both after a good rebuild and when the published archive is reused, so
                ' portraits and notebooks are still checked in either case.
                If j = 0 Then

                    If Backup_Data(x - 1, 1) = -1 Then
                        '' Next we will do the family portraits

                        t = process_desc + " Family Portraits"

                        If File.Exists(fl + "\Portrait\Cloud_Change.dat") Or Force_Refresh = -1 Then
30:                         n = CountFiles(Data_Folder + "Church" + CStr(x) + "\Portrait", "*.jpg")
                            ' With no *.jpg files nothing is built here;
                            ' See_what_Files_Need_Deleting removes the stale archive later.
                            If n > 0 Then

                                ' Compack_Folder still holds the database copy, so it is emptied
                                ' first and the archive holds only images.
                                RemoveFiles(Compack_Folder, "*.*")

                                CopyFiles(fl + "portrait\", Compack_Folder, "*.jpg")

                                a = CStr(x) + "_Portrait.Ntw"

                                i = Compack_Folder

                                If Test_folder_For_Zero_Byte_Files(i) = 0 Then
                                    If Zip_up_folder(i, a, t) = -1 Then
                                        updated_record(x) = -1

                                        If File.Exists(fl + "\Portrait\Cloud_Change.dat") Then File.Delete(fl + "\Portrait\Cloud_Change.dat")
                                    End If
                                    Crypt_Zip_file(Compile_Folder + a)
                                End If

                            End If


                        ElseIf File.Exists(Drop_Box_folder + CStr(x) + "_Portrait.Ntw") Then

                        Else
                            GoTo 30

                        End If


                    End If

                    ' Notebooks follow the same steps as portraits, using *.fll files and column
                    ' 2.
                    If Backup_Data(x - 1, 2) = -1 Then

                        '' Next we will do the Family Notes

                        t = process_desc + " Family Notes"


                        If File.Exists(fl + "\Nbook\Cloud_Change.dat") Or Force_Refresh = -1 Then

40:                         n = CountFiles(Data_Folder + "Church" + CStr(x) + "\Nbook", "*.fll")
                            If n > 0 Then

                                RemoveFiles(Compack_Folder, "*.*")

                                CopyFiles(fl + "Nbook\", Compack_Folder, "*.fll")

                                a = CStr(x) + "_NBook.Ntw"

                                i = Compack_Folder

                                If Test_folder_For_Zero_Byte_Files(i) = 0 Then
                                    If Zip_up_folder(i, a, t) = -1 Then
                                        updated_record(x) = -1

                                        If File.Exists(fl + "\Nbook\Cloud_Change.dat") Then File.Delete(fl + "\Nbook\Cloud_Change.dat")

                                    End If
                                    Crypt_Zip_file(Compile_Folder + a)
                                End If


                            End If


                        ElseIf File.Exists(Drop_Box_folder + CStr(x) + "_Nbook.Ntw") Then

                        Else
                            GoTo 40

                        End If


                    End If

                End If
            End If


            ' Reached on every path without an error, including a church folder that has no
            ' database.
            Backup_Family_DB = -1

        Catch ex As Exception
            Error_Record(74, ex)
            err("Backup Family Data", ex, "", 0)
            Backup_Family_DB = 0

        End Try
    End Function
    ''' <summary>
    ''' Zips every file in fl_source into Compile_Folder + fl_output under the upper-cased cloud
    ''' password, returning -1 on success and 0 on failure. A failed copy also writes a line to
    ''' Process_Records at Process_postion, which then advances.
    ''' </summary>
    Function Zip_up_folder(ByVal fl_source As String, ByVal fl_output As String, ByVal process_desc As String) As Integer
        ' used to zip up a whole folder of data


        Try

            Application.DoEvents()

            Dim fl_zipped As New DiskFile(Compile_Folder + fl_output)

            ' The archive is created if missing and added to if present; Shown empties
            ' Compile_Folder first, so within a run each archive name starts new.
            If Not fl_zipped.Exists Then
                fl_zipped.Create()
            End If

            Dim zip_fl As New ZipArchive(fl_zipped)
            zip_fl.AllowSpanning = False


            ' Upper-casing makes the password the same however cloud_password was typed.
            zip_fl.DefaultEncryptionPassword = UCase(cloud_password)


            Dim fld As New DiskFolder(fl_source)

            Dim file As Object
            Dim overwrite As Object

            file = "*.*"
            overwrite = False

            Try
                ' Passing m_zipEvents lets ByteProgression pump messages while files are added.
                fld.CopyFilesTo(m_zipEvents, "Zipping", zip_fl, overwrite, True, file)

            Catch et As Exception
                Error_Record(78, et)
                Process_Records(Process_postion) = process_desc + " FAILED to create Cloud Archive"
                Process_postion += 1
                Return 0
            End Try


            Return -1

        Catch ex As Exception
            Error_Record(75, ex)
            err("Zip up folder", ex, "", 0)
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Zips a single file the same way as Zip_up_folder but without progress events, so DoEvents
    ''' runs only before and after. There is no outer Try, so an error while opening the archive
    ''' reaches the caller's handler.
    ''' </summary>
    Function Zip_Up_file(ByVal fl_source As String, ByVal fl_output As String, ByVal process_desc As String) As Integer

        Application.DoEvents()

        Dim fl_zipped As New DiskFile(Compile_Folder + fl_output)
        If Not fl_zipped.Exists Then
            fl_zipped.Create()
        End If

        Dim zip_fl As New ZipArchive(fl_zipped)
        zip_fl.AllowSpanning = False

        zip_fl.DefaultEncryptionPassword = UCase(cloud_password)


        Dim file As New DiskFile(fl_source)
        Dim overwrite As Object

        overwrite = False

        Try
            file.CopyTo(zip_fl, True)

        Catch ex As Exception
            Error_Record(76, ex)
            ' The failure is recorded in Process_Records at Process_postion, which then advances,
            ' and 0 is returned.
            Process_Records(Process_postion) = process_desc + " FAILED to create Cloud Archive"
            Process_postion += 1
            Return 0
        End Try

        Application.DoEvents()

        Return -1

    End Function

    Private Sub TotalBytesProgressBar_Click(sender As Object, e As EventArgs) Handles TotalBytesProgressBar.Click

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
