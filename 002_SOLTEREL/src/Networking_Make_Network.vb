''' <summary>
''' Builds the application's folder tree under the PassA root the first time the form is activated.
''' It then copies the top-level files from matching folders under Startup_Shutdown.Local_Path into
''' that tree, and seeds the family and global databases from the master folder when they are
''' missing. All of this runs on the UI thread inside the Activated handler, guarded by
''' setup_started so it happens once per instance, with failing statements skipped by On Error
''' Resume Next. The form stays up until at least four seconds after the work began, then closes
''' itself. FormClosing queues its disposal, so each instance serves a single run.
''' </summary>
Public Class Networking_Make_Network
    ''' <summary>
    ''' Activated fires every time the form regains focus, including during the DoEvents calls
    ''' below, so this flag makes the setup body run only on the first activation of an instance.
    ''' </summary>
    Private setup_started As Boolean

    ''' <summary>
    ''' Setup runs here rather than in Load because Activated fires once the window is shown, so the
    ''' form is on screen before the busy cursor and the long run of file work.
    ''' </summary>
    Private Sub Networking_Make_Network_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If setup_started Then Exit Sub
        ' The flag is set before the first DoEvents, so an activation raised while messages are
        ' pumped returns at once instead of starting a second, nested run.
        setup_started = True
        ' Pumping messages here lets the window paint before the blocking directory and file work
        ' below starts.
        Application.DoEvents()
        ' The clock is started before any work so that the wait below covers the whole run, not
        ' four seconds added after it.
        Dim wait_watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()

        ' From here on any statement that raises an error, such as a denied CreateDirectory or a
        ' FileCopy of a locked file, is skipped and the next one runs, so the handler still
        ' reaches the wait and the Close call; such failures leave no trace.
        On Error Resume Next

        CursorBusy()

        ' Names below are appended to this root with no separator, so it must end in a backslash:
        ' with a root of C:\Data\ the next call but one makes C:\Data\Error_Log, while C:\Data
        ' would give C:\DataError_Log.
        Dim pass As String = PassA
        ' CreateDirectory also makes any missing parent folders and does nothing when the folder
        ' already exists, so rerunning this setup against an existing tree is harmless.
        IO.Directory.CreateDirectory(pass)
        Dim local_path As String
        local_path = pass

        IO.Directory.CreateDirectory(local_path & "Error_Log")
        IO.Directory.CreateDirectory(local_path & "Update")
        ' Ten numbered rollback folders, RollBack1 to RollBack10, are created under Update.
        IO.Directory.CreateDirectory(local_path & "Update\RollBack1")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack2")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack3")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack4")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack5")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack6")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack7")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack8")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack9")
        IO.Directory.CreateDirectory(local_path & "Update\RollBack10")

        IO.Directory.CreateDirectory(local_path & "Audio")
        IO.Directory.CreateDirectory(local_path & "Export")

        IO.Directory.CreateDirectory(local_path & "Directory_Setup")
        IO.Directory.CreateDirectory(local_path & "Directory_Setup\Compile")
        IO.Directory.CreateDirectory(local_path & "List_Setup")
        IO.Directory.CreateDirectory(local_path & "List_Setup\Compile")

        IO.Directory.CreateDirectory(local_path & "Reports")
        IO.Directory.CreateDirectory(local_path & "CarePlus")
        IO.Directory.CreateDirectory(local_path & "Letter")
        IO.Directory.CreateDirectory(local_path & "Global")
        IO.Directory.CreateDirectory(local_path & "Images")
        IO.Directory.CreateDirectory(local_path & "Custom")
        IO.Directory.CreateDirectory(local_path & "Custom\Export")

        IO.Directory.CreateDirectory(local_path & "SMS")
        IO.Directory.CreateDirectory(local_path & "Email")
        IO.Directory.CreateDirectory(local_path & "Email_Signature")
        IO.Directory.CreateDirectory(local_path & "Logo")


        ' Each of Church1 to Church7 gets the same 13 folders. Creating Compact\Backup would
        ' create Compact on its own, so the separate Compact call only makes the list explicit.
        IO.Directory.CreateDirectory(local_path & "Church1")
        IO.Directory.CreateDirectory(local_path & "Church1\Compact")
        IO.Directory.CreateDirectory(local_path & "Church1\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church1\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church1\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church1\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church1\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church1\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church1\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church1\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church1\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church1\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church1\Email_History")


        IO.Directory.CreateDirectory(local_path & "Church2")
        IO.Directory.CreateDirectory(local_path & "Church2\Compact")
        IO.Directory.CreateDirectory(local_path & "Church2\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church2\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church2\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church2\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church2\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church2\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church2\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church2\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church2\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church2\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church2\Email_History")


        IO.Directory.CreateDirectory(local_path & "Church3")
        IO.Directory.CreateDirectory(local_path & "Church3\Compact")
        IO.Directory.CreateDirectory(local_path & "Church3\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church3\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church3\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church3\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church3\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church3\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church3\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church3\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church3\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church3\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church3\Email_History")

        IO.Directory.CreateDirectory(local_path & "Church4")
        IO.Directory.CreateDirectory(local_path & "Church4\Compact")
        IO.Directory.CreateDirectory(local_path & "Church4\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church4\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church4\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church4\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church4\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church4\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church4\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church4\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church4\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church4\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church4\Email_History")

        IO.Directory.CreateDirectory(local_path & "Church5")
        IO.Directory.CreateDirectory(local_path & "Church5\Compact")
        IO.Directory.CreateDirectory(local_path & "Church5\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church5\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church5\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church5\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church5\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church5\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church5\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church5\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church5\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church5\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church5\Email_History")

        IO.Directory.CreateDirectory(local_path & "Church6")
        IO.Directory.CreateDirectory(local_path & "Church6\Compact")
        IO.Directory.CreateDirectory(local_path & "Church6\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church6\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church6\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church6\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church6\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church6\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church6\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church6\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church6\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church6\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church6\Email_History")

        IO.Directory.CreateDirectory(local_path & "Church7")
        IO.Directory.CreateDirectory(local_path & "Church7\Compact")
        IO.Directory.CreateDirectory(local_path & "Church7\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Church7\Nbook")
        IO.Directory.CreateDirectory(local_path & "Church7\Backup1")
        IO.Directory.CreateDirectory(local_path & "Church7\Backup2")
        IO.Directory.CreateDirectory(local_path & "Church7\Backup3")
        IO.Directory.CreateDirectory(local_path & "Church7\Backup4")
        IO.Directory.CreateDirectory(local_path & "Church7\Backup5")
        IO.Directory.CreateDirectory(local_path & "Church7\Portrait")
        IO.Directory.CreateDirectory(local_path & "Church7\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Church7\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Church7\Email_History")

        ' The Cloud_Host tree is created parent first; every nested path would create its parents
        ' anyway.
        IO.Directory.CreateDirectory(local_path & "Cloud_Host")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Backup")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Compile")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Compile\Compact")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Conflict")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Conflict_Unpack")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Log")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Manage_Records")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Queue")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Queue_Temp")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Cloud_Host_Update\Unpack")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\History")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Package")
        IO.Directory.CreateDirectory(local_path & "Cloud_Host\Report_Preview_User")
        IO.Directory.CreateDirectory(local_path & "Smartphone")
        IO.Directory.CreateDirectory(local_path & "Smartphone\Template")


        ' Training gets a self-contained copy of the per-church folders plus its own versions of
        ' the shared top-level folders (Custom, Global, Export, Reports, Letter and so on), so it
        ' can run apart from the real church data.
        IO.Directory.CreateDirectory(local_path & "Training")
        IO.Directory.CreateDirectory(local_path & "Training\Audio")
        IO.Directory.CreateDirectory(local_path & "Training\Nbook")
        IO.Directory.CreateDirectory(local_path & "Training\Backup1")
        IO.Directory.CreateDirectory(local_path & "Training\Backup2")
        IO.Directory.CreateDirectory(local_path & "Training\Backup3")
        IO.Directory.CreateDirectory(local_path & "Training\Backup4")
        IO.Directory.CreateDirectory(local_path & "Training\Backup5")
        IO.Directory.CreateDirectory(local_path & "Training\Roster_History")
        IO.Directory.CreateDirectory(local_path & "Training\Sms_History")
        IO.Directory.CreateDirectory(local_path & "Training\Email_History")

        IO.Directory.CreateDirectory(local_path & "Training\Custom")
        IO.Directory.CreateDirectory(local_path & "Training\Custom\Export")
        IO.Directory.CreateDirectory(local_path & "Training\Global")
        IO.Directory.CreateDirectory(local_path & "Training\Export")
        IO.Directory.CreateDirectory(local_path & "Training\Reports")
        IO.Directory.CreateDirectory(local_path & "Training\CarePlus")
        IO.Directory.CreateDirectory(local_path & "Training\Letter")
        IO.Directory.CreateDirectory(local_path & "Training\Portrait")
        IO.Directory.CreateDirectory(local_path & "Training\Compact")
        IO.Directory.CreateDirectory(local_path & "Training\Compact\Backup")
        IO.Directory.CreateDirectory(local_path & "Training\Email")
        IO.Directory.CreateDirectory(local_path & "Training\Email_Signature")
        IO.Directory.CreateDirectory(local_path & "Training\SMS")
        IO.Directory.CreateDirectory(local_path & "Training\Logo")

        Dim next_one As String

        ' The two arrays are paired by index: slot n of local_path_array is a source folder and
        ' slot n of root_path_array is the destination with the same relative path. Both hold 21
        ' slots, 0 to 20, and slots 4, 10, 13, 15, 16 and 20 are left as Nothing.
        Dim local_path_array(20) As String
        Dim root_path_array(20) As String
        ' The source is Startup_Shutdown.Local_Path and the destination is the PassA root, so each
        ' pair moves files between the same subfolder of the two trees. Every entry ends in a
        ' backslash because file names are appended directly.
        local_path_array(0) = Startup_Shutdown.Local_Path & "Training\"
        root_path_array(0) = local_path & "Training\"

        local_path_array(1) = Startup_Shutdown.Local_Path & "Training\global\"
        root_path_array(1) = local_path & "Training\global\"

        local_path_array(2) = Startup_Shutdown.Local_Path & "Training\letter\"
        root_path_array(2) = local_path & "Training\letter\"

        local_path_array(3) = Startup_Shutdown.Local_Path & "Training\export\"
        root_path_array(3) = local_path & "Training\export\"

        local_path_array(5) = Startup_Shutdown.Local_Path & "Training\Nbook\"
        root_path_array(5) = local_path & "Training\Nbook\"

        local_path_array(6) = Startup_Shutdown.Local_Path & "Training\portrait\"
        root_path_array(6) = local_path & "Training\portrait\"

        local_path_array(7) = Startup_Shutdown.Local_Path & "Training\reports\"
        root_path_array(7) = local_path & "Training\reports\"

        local_path_array(8) = Startup_Shutdown.Local_Path & "Audio\"
        root_path_array(8) = local_path & "Audio\"

        local_path_array(9) = Startup_Shutdown.Local_Path & "export\"
        root_path_array(9) = local_path & "export\"

        local_path_array(11) = Startup_Shutdown.Local_Path & "Images\"
        root_path_array(11) = local_path & "Images\"

        local_path_array(12) = Startup_Shutdown.Local_Path & "Letter\"
        root_path_array(12) = local_path & "Letter\"

        local_path_array(14) = Startup_Shutdown.Local_Path & "Reports\"
        root_path_array(14) = local_path & "Reports\"

        local_path_array(17) = Startup_Shutdown.Local_Path & "Training\custom\"
        root_path_array(17) = local_path & "Training\custom\"

        local_path_array(18) = Startup_Shutdown.Local_Path & "custom\"
        root_path_array(18) = local_path & "custom\"

        local_path_array(19) = Startup_Shutdown.Local_Path & "logo\"
        root_path_array(19) = local_path & "logo\"


        Dim ii As Integer
        ' For example, with slot 8 the files in Local_Path\Audio\ are copied one by one into the
        ' root's Audio\ folder under the same names.
        For ii = 0 To 20

            ' Len(Trim(Nothing)) is 0, so the unassigned slots are skipped without calling Dir.
            If Len(Trim(local_path_array(ii))) > 0 Then
                ' Dir with a pattern starts a new listing and returns its first match. With the
                ' default attributes it lists plain files and not subfolders, so only the top
                ' level of each source folder is copied.
                next_one = Dir(local_path_array(ii) & "*.*")
                If Len(Trim(next_one)) > 0 Then
                    ' The first file is copied here because the loop below fetches the next name
                    ' before copying.
                    FileCopy(local_path_array(ii) & next_one, root_path_array(ii) & next_one)
                End If
                ' Dir() with no argument continues the listing started above and returns an empty
                ' string when it runs out. The inner length check keeps that final empty result
                ' from being passed to FileCopy, and the loop then ends.
                While next_one <> ""
                    next_one = Dir()
                    If Len(Trim(next_one)) > 0 Then
                        FileCopy(local_path_array(ii) & next_one, root_path_array(ii) & next_one)
                    End If
                End While
            End If

        Next ii

        ' The family database is copied into Church1 only when it is absent, so an existing file
        ' is never replaced. Church2 to Church7 receive no database here.
        If Not (IO.File.Exists(local_path & "Church1\" & Family_DB)) Then
            FileCopy(Startup_Shutdown.root_path & "master\" & Family_DB, local_path & "Church1\" & Family_DB)
        End If

        ' The global database is seeded the same way, copied from the master folder only when no
        ' copy exists under Global.
        If Not (IO.File.Exists(local_path & "Global\" & Global_DB)) Then
            FileCopy(Startup_Shutdown.root_path & "master\" & Global_DB, local_path & "Global\" & Global_DB)
        End If

        ' The stopwatch counts time since the start, so the form stays up until four seconds after
        ' the start. If the work took longer, the loop exits at once.
        While wait_watch.ElapsedMilliseconds < 4000
            ' Pumping messages on each pass keeps the window painting and responsive while the
            ' loop polls the stopwatch without sleeping.
            Application.DoEvents()
        End While
        ' Closing the form disposes it once the dialog ends (FormClosing): no DoEvents may follow here, which would
        ' dispose it before ShowDialog has seen it close (Mono's ShowDialog then waits on for ever).
        MyBase.Close()
    End Sub
    ''' <summary>
    ''' Every close path reaches this handler, whether from the Close call above or from the user,
    ''' so every close schedules disposal and a closed instance cannot be shown again; a new
    ''' instance is needed for each run.
    ''' </summary>
    Private Sub Networking_Make_Network_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' BeginInvoke posts Dispose to the message queue instead of calling it, so it runs only
        ' after the current closing sequence has finished.
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    ''' <summary>
    ''' The first scale call runs before InitializeComponent has built any controls and the second
    ''' runs after, so the rescale step sees the finished layout. Swapping or moving them would
    ''' change what each call finds on the form.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Nothing happens at Load; all setup waits for the first activation, when the window is
    ''' already visible.
    ''' </summary>
    Private Sub Networking_Make_Network_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
