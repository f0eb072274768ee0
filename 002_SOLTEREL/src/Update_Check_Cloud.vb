' Shows a waiting window while the church office's cloud host rebuilds the shared database, and
' keeps it open until the synced file changes, the host goes offline, Timer3 fires or the user
' leaves. Load fades the form in through Timer1 and starts Timer2, which polls the synced folder,
' and Timer3, which ends the wait as a failure. Each exit leaves an outcome in
' Startup_Shutdown.pass1: 0 on success, -1 when cancelled, 2 on failure or offline, 3 when a
' refresh is requested. Most exits set unload_window to -1 and re-enable Timer1, which fades the
' form out and closes it. Timer2 also moves the status label through steps 2 and 3.
Imports System.IO
Public Class Update_Check_Cloud
    ''' <summary>
    ''' When this is -1, Timer1 fades the form out and closes it; when it is 0, Timer1 fades the
    ''' form in.
    ''' </summary>
    Dim unload_window As Integer
    Dim Local_DB As String
    Dim Dropbox_DB As String
    Dim mac_id As String() = {}

    ''' <summary>
    ''' Set to -1 once the step 2 label has been shown, so Timer2 then checks for step 3.
    ''' </summary>
    Dim Dont_Show_again As Integer
    ''' <summary>
    ''' Set to -1 once the step 3 label has been shown, which ends all further progress checks.
    ''' </summary>
    Dim Dont_Show_again3 As Integer
    ''' <summary>
    ''' The Timer count of seconds since midnight, seven seconds after step 2 was shown. It is held
    ''' as an Integer, so fractions are rounded.
    ''' </summary>
    Dim t_delay As Integer
    Private Sub Cloud_Option_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close releases the form and its designer components, timers included.
        Me.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cloud_Option_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Startup_Shutdown.pass1 = 0
        On Error Resume Next
        ' With the transition on, opacity starts at 0 and rises 0.05 every 17 ms, so the form is
        ' fully shown after 20 ticks, about a third of a second.
        If Startup_Shutdown.Disable_splash_transition = 0 Then
            Me.Opacity = 0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If
        Local_DB = Startup_Shutdown.PassA
        Dropbox_DB = Startup_Shutdown.PassB

        Dropbox_DB = Nothing
        ' The watched file is the cloud copy named from the folder plus pass2; for example, a
        ' pass2 of "3" gives "3_Family_DB.Ntw" in that folder. The PassB value assigned above is
        ' replaced here.
        Dropbox_DB = Startup_Shutdown.Drop_Box_folder & Startup_Shutdown.pass2 & "_Family_DB.Ntw"
        Timer2.Enabled = True
        Timer3.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' To fade out, each tick removes 0.05 opacity, so a form at 1 reaches 0 after 20 ticks.
        ' With the transition off, the form closes on the first tick.
        If unload_window = -1 Then
            Me.Opacity = Me.Opacity - 0.05
            If Startup_Shutdown.Disable_splash_transition = 0 Then
                Timer1.Interval = 17
            Else
                Me.Close()
            End If
            If Me.Opacity <= 0 Then Me.Close()
            Exit Sub
        End If
        If Startup_Shutdown.Disable_splash_transition = 0 Then
            Me.Opacity = Me.Opacity + 0.05
            ' Timer1 stops at full opacity and is only enabled again to fade out.
            If Me.Opacity >= 1 Then Timer1.Enabled = False
        Else
            'Do Nothing.
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Timer1 and Timer2 are paused so that fading and polling do not run behind the message
        ' box.
        ProgressBar1.Style = ProgressBarStyle.Blocks
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' With pass3 equal to 1 the user is only informed; otherwise they must confirm leaving an
        ' out-of-sync database.
        If Startup_Shutdown.pass3 = 1 Then
            MsgBox("The database on this computer will continue to be received in the background after Pastoral Care is shut down" & Startup_Shutdown.Carriage_R_D & "It is safe to shutdown this computer at any time, if the database has not been fully received when the computer is shut down then this will continue the next time the computer starts up.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
        Else
            Dim Response1 As MsgBoxResult
            Response1 = MsgBox("Canceling the wait time will mean that the database will be out of sync with the church office master database." & Startup_Shutdown.Carriage_R_D & "You will be unable to add new data to your local database until it is updated." & Startup_Shutdown.Carriage_R_D & "Do you wish to cancel the waiting period?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            ' Answering No restores the timers and the marquee, so the wait carries on as before.
            If Response1 = MsgBoxResult.No Then
                Timer1.Enabled = True
                Timer2.Enabled = True
                ProgressBar1.Style = ProgressBarStyle.Marquee
                Exit Sub
            End If
        End If
        ' Marks the local database as out of sync and records -1 as the outcome before fading out.
        Startup_Shutdown.Dont_Save_Cloud_Data_DB_Out_OF_Sync = -1
        Startup_Shutdown.pass1 = -1
        unload_window = -1
        Timer1.Enabled = True
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Stops the polling and ends with outcome 2, closing directly with no fade.
        Timer3.Enabled = False
        Timer2.Enabled = False
        ProgressBar1.Enabled = False
        MsgBox("For an unknown reason Pastoral Care is unable to receive the new database from the church office." & Startup_Shutdown.Carriage_R_D & "It is recommended firstly that after exiting this message an option will be given to `Update Now' the local database, please use this option." & Startup_Shutdown.Carriage_R_D & "Secondly if that fails arrange to have the 'Refresh' option activated in the Pastoral Care Cloud Host program which runs at the church office and then re-enter Pastoral Care on this workstation to resolve any issues of syncing the church office database with the one on this workstation.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
        Startup_Shutdown.pass1 = 2
        Me.Close()
        Exit Sub
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        System.Windows.Forms.Application.DoEvents()
        Dim Time_check As String = ""
        Try
            ' If the lookup throws, Time_check stays empty and that empty text is what gets
            ' compared below.
            Time_check = My.Computer.FileSystem.GetFileInfo(Dropbox_DB).LastWriteTime
        Catch ex As Exception
        End Try
        Dim Dropbox_Online As Integer
        ' Any difference from the write time stored in Dropbox_memory_date_Time counts as the host
        ' having replaced the cloud database.
        If Startup_Shutdown.Dropbox_memory_date_Time <> Time_check Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            Delete_UDQ_Files()
            ProgressBar1.Style = ProgressBarStyle.Blocks
            Label_Status.Text = "Step 4 of 4 : Now Updated and in Sync with the Church Office."
            If Startup_Shutdown.pass3 = 1 Then
                MsgBox("Success! Pastoral Care is now synced with the church office." & Startup_Shutdown.Carriage_R_D & "Pastoral Care will now continue to close down.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Else
                MsgBox("Success! Pastoral Care is now synced with the church office.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            End If
            ' Setting this to -1 keeps the offline check below from firing on the same tick as a
            ' success.
            Dropbox_Online = -1
            If System.IO.File.Exists(Startup_Shutdown.Drop_Box_folder & "Last_Update.dat") Then
                ' Cloud_Last_Update is taken from the write time of Last_Update.dat only when that
                ' file exists; otherwise it keeps its value.
                Startup_Shutdown.Cloud_Last_Update = System.IO.File.GetLastWriteTime(Startup_Shutdown.Drop_Box_folder & "Last_Update.dat")
            End If
            unload_window = -1
            Timer1.Enabled = True
        End If
        ' A missing Church_Online.dat is taken to mean the host is offline, giving outcome 2 and a
        ' fade-out.
        If Not System.IO.File.Exists(Startup_Shutdown.Drop_Box_folder & "Church_Online.dat") And Dropbox_Online = 0 Then
            ProgressBar1.Style = ProgressBarStyle.Blocks
            Timer1.Enabled = False
            Timer2.Enabled = False
            MsgBox("The Church Office computer has just gone Off Line." & Startup_Shutdown.Carriage_R_D & "This can happen if either your internet connection or the church internet connection has gone down or someone has turned off the Pastoral Care Cloud Host program at the church office." & Startup_Shutdown.Carriage_R & "Before continuing it is recommended that whatever the issue is that it be resolved before continuing editing data on your edition of Pastoral Care on this computer.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Startup_Shutdown.pass1 = 2
            unload_window = -1
            Timer1.Enabled = True
        End If

        ' Each progress label is shown at most once. Step 2 appears when no upload of this user
        ' remains, and step 3 when the write time of Church_Online.dat changes.
        If Dont_Show_again3 = 0 Then
            If Dont_Show_again = 0 Then
                If Find_Waiting_Uploads() = True Then
                    Label_Status.Text = "Step 2 of 4 : Changes Received. Church Office is updating Cloud."
                    ' For example, a Timer value of 36000.4 gives a t_delay of 36007. The early
                    ' exit means step 3 is checked from the next tick onward.
                    t_delay = timer() + 7
                    Dont_Show_again = -1
                    Exit Sub
                End If
            Else
                If Len(Startup_Shutdown.Cloud_Online_Time_Memory) > 0 Then
                    Dim Church_Online_check As String = File.GetLastWriteTime(Startup_Shutdown.Drop_Box_folder & "Church_Online.dat")
                    ' Timer_delay holds the step 2 label on screen until t_delay has passed before
                    ' it switches to step 3.
                    If File.GetLastWriteTime(Startup_Shutdown.Drop_Box_folder & "Church_Online.dat") <> Startup_Shutdown.Cloud_Online_Time_Memory Then
                        Call Timer_delay()
                        Label_Status.Text = "Step 3 of 4 : Now Receiving a new Cloud Database from the Church Office."
                        System.Windows.Forms.Application.DoEvents()
                        Dont_Show_again3 = -1
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub Timer_delay()
        ' Loops while Timer lies between t_delay - 7 and t_delay. With a t_delay of 36007 it loops
        ' until Timer passes 36007. If Timer wraps to near 0 at midnight, it falls below the lower
        ' bound and the loop ends.
        While t_delay >= timer() And timer() >= t_delay - 7
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' Returns False as soon as any file name in the upload folder contains Cloud_User_ID, and True
    ''' otherwise. An exception inside the loop also gives True. With an empty Cloud_User_ID, InStr
    ''' returns 1, so any file gives False.
    ''' </summary>
    Public Function Find_Waiting_Uploads()
        Dim folder As New DirectoryInfo(Startup_Shutdown.Drop_Box_Upload_folder & "\")
        For Each File As FileInfo In folder.GetFiles("*.*")
            Try
                If InStr(File.Name, Startup_Shutdown.Cloud_User_ID) > 0 Then
                    Find_Waiting_Uploads = False
                    Exit Function
                End If
            Catch ex As Exception
                Find_Waiting_Uploads = True
                Exit Function
            End Try
        Next
        Find_Waiting_Uploads = True
    End Function
    Public Sub Delete_UDQ_Files()
        Dim sThisMacID As String
        Dim n As Integer

        Try
            'MAC ID-------------------------------------------------------------------------------
            'This section finds the mac-id numbers of this local computer for use in the next part 
            'of this sub that deletes this computer's UDQ files from the cloud folder
            '-------------------------------------------------------------------------------------
            ReDim mac_id(-1)
            ' Collects the upper-cased MAC address of each interface, skipping empty addresses and
            ' the one excluded literal. An exception keeps whatever was gathered before it.
            For Each ni As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                sThisMacID = ni.GetPhysicalAddress().ToString
                If Len(sThisMacID) > 0 Then
                    If sThisMacID <> "00000000000000E0" Then
                        ' The array grows by one slot for each address added.
                        ReDim Preserve mac_id(UBound(mac_id) + 1)
                        mac_id(UBound(mac_id)) = UCase(sThisMacID)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        'end---------------------------------------------------------------------------------------
        ''------------------------------------------------------------------------------------------
        'delete the UDQ Updates to the Cloud database files
        ''------------------------------------------------------------------------------------------
        Dim folder As New DirectoryInfo(Startup_Shutdown.Drop_Box_folder)
        ' Deletes each .UDQ file whose upper-cased name contains any collected address. For
        ' example, "PC_001122AABBCC.UDQ" is removed when 001122AABBCC was collected. An empty list
        ' deletes nothing.
        For Each File As FileInfo In folder.GetFiles("*.UDQ")
            'File found now see if a mac id is in the file name
            For n = 0 To UBound(mac_id)
                If InStr(UCase(File.Name), mac_id(n)) > 0 Then
                    System.IO.File.Delete(Startup_Shutdown.Drop_Box_folder & File.Name)
                End If
            Next
        Next
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Ask_Conformation As Integer
        Dim dropbox_working As Integer = 0
        ' The first line is read as an OLE Automation date, and the host counts as online only if
        ' it is later than the current UTC time. For example, 45000.5 against a current 45000.4
        ' counts as online. Unreadable text gives 0 through Val, which counts as offline.
        If System.IO.File.Exists(Startup_Shutdown.Drop_Box_folder & "Church_Online.dat") Then
            Dim SR1 As New StreamReader(Startup_Shutdown.Drop_Box_folder & "Church_Online.dat")
            Dim Cloud_Update_tick_count As Double = Val(SR1.ReadLine)
            SR1.Close()
            SR1.Dispose()
            Dim Current_tick_count As Double = Date.Now.ToUniversalTime.ToOADate
            If Cloud_Update_tick_count > Current_tick_count Then dropbox_working = -1
        End If
        If dropbox_working = 0 Then
            MsgBox("Unable to refresh the Cloud files as the Cloud Host program at the church office has gone Off Line.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Ask_Conformation = -1
        End If
        ' When the host is offline, the form ends with outcome 2 and fades out without asking
        ' anything.
        If Ask_Conformation = -1 Then
            unload_window = -1
            Timer1.Enabled = True
            Startup_Shutdown.pass1 = 2
            Exit Sub
        End If

        Dim Response1 As MsgBoxResult
        Response1 = MsgBox("This Function runs an external program that updates the Cloud Database." & Startup_Shutdown.Carriage_R_D & "There will be a few seconds pause as Pastoral Care shuts down and starts the external program." & Startup_Shutdown.Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Startup_Shutdown.Pc)
        ' Answering No leaves the wait running.
        If Response1 = MsgBoxResult.No Then Exit Sub

        ' Cloud_church_pos and Cloud_User_ID are filled from pass2 and PassC only when unset, and
        ' outcome 3 then requests the refresh.
        If Startup_Shutdown.Cloud_church_pos = 0 Then
            Startup_Shutdown.Cloud_church_pos = Startup_Shutdown.pass2
        End If
        If Len(Trim(Startup_Shutdown.Cloud_User_ID)) = 0 Then
            Startup_Shutdown.Cloud_User_ID = Startup_Shutdown.PassC
        End If

        Startup_Shutdown.pass1 = 3
        unload_window = -1
        Timer1.Enabled = True
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Update_Check_Cloud_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub
End Class
