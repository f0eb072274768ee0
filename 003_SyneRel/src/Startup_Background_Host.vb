''' <summary>
''' The host's controls on its background window: the tray icon opens the host's windows, the timer
''' runs the monitor check, and Cloud_Log keeps what was processed (date, text; newest first) for the
''' monitor's email. (Startup_Background.vb itself is also built by 006, which needs none of this.)
''' </summary>
Partial Public Class Startup_Background
    Friend WithEvents Tray As New NotifyIcon
    Friend WithEvents Tray_Menu As New ContextMenuStrip
    Friend WithEvents Monitor_Timer As New Timer With {.Interval = 60000}
    Friend ReadOnly Cloud_Log As DataGridView = New_Cloud_Log()

    Private Shared Function New_Cloud_Log() As DataGridView
        Dim log As New DataGridView With {.AllowUserToAddRows = False}
        log.Columns.Add("Date", "Date")
        log.Columns.Add("Process", "Process")
        Return log
    End Function

    Private Sub Startup_Background_Load(sender As Object, e As EventArgs) Handles Me.Load
        Add_Window("Update Records Now", Function() New Update_Records_Progress)
        Add_Window("Update Cloud Files Now", Function() New Update_Cloud_Progress)
        Add_Window("Cloud Setup", Function() New Cloud_Setup)
        Add_Window("Conflicts", Function() New Conflict_Display)
        Add_Window("Conflict Setup", Function() New Conflicts_Setup)
        Add_Window("Internet Monitoring", Function() New Internet_Monitoring)
        Add_Window("Monitor", Function() New Monitor)
        Add_Window("Errors", Function() New Error_View)
        Add_Window("History", Function() New History_Records)
        Add_Window("Activate", Function() New Activate_Registration)
        Add_Window("Purchase", Function() New Host_Purchase)
        Add_Window("About", Function() New About)
        Tray_Menu.Items.Add("Exit", Nothing, Sub() Close())
        Tray.Text = Pc
        Tray.Icon = If(Icon, SystemIcons.Application)
        Tray.ContextMenuStrip = Tray_Menu
        Tray.Visible = True
        Monitor_Timer.Start()
        ' The start is done: the splash fades out.
        unload_Splash = -1
    End Sub

    Private Sub Add_Window(text As String, make As Func(Of Form))
        Tray_Menu.Items.Add(text, Nothing, Sub() Open_Window(make()))
    End Sub

    ''' <summary>
    ''' Shows a window of the menu and waits until it is closed, disposed or hidden, the menu off meanwhile. Not ShowDialog:
    ''' under Mono a window that disposes itself inside its own ShowDialog (the update windows do once their work is done)
    ''' ends the program's message loop, and the tray icon with it.
    ''' </summary>
    Public Sub Open_Window(window As Form)
        Tray_Menu.Enabled = False
        window.Show()
        Do While Not window.IsDisposed AndAlso window.Visible
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Tray_Menu.Enabled = True
        Log_Processes()
    End Sub

    ''' <summary>Moves the processes recorded so far (Process_Records) to the top of Cloud_Log.</summary>
    Public Sub Log_Processes()
        For i As Integer = 0 To Process_postion - 1
            Cloud_Log.Rows.Insert(0, Now, Process_Records(i))
        Next
        Array.Clear(Process_Records, 0, Process_Records.Length)
        Process_postion = 0
    End Sub

    Private Sub Monitor_Timer_Tick(sender As Object, e As EventArgs) Handles Monitor_Timer.Tick
        Monitoring_Check(Cloud_Log, Monitor_Timer)
    End Sub

    Private Sub Startup_Background_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Tray.Visible = False
        End_Program()
    End Sub
End Class
