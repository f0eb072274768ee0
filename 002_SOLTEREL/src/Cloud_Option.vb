' A topmost dialog that lets the user pick local or cloud operation, or take a third choice
' through Button1, and fades itself in and out with Timer1. Each choice button disposes the
' Control_Centre_More_Info panel, resets the More Info toggle, sets unload_window to -1 and
' enables the timer, which then fades the form out and closes it. The local and cloud buttons set
' Cloud_Active to 0 and -1, and Button1 sets Startup_Shutdown.pass1 to -1. The cloud button may
' first show DropBox_syncing when the clock looks earlier than the recorded startup.
Imports System.IO

Public Class Cloud_Option

    ''' <summary>
    ''' Stays 0 while the form is shown or fading in; -1 makes each Timer1 tick fade the form out
    ''' and close it.
    ''' </summary>
    Dim unload_window As Integer

    Private Sub Cloud_Option_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Control_Centre_More_Info.Dispose()

        Me.Dispose()

    End Sub

    Public Sub New()

        ' One scaling call runs before the controls are created and the other runs after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Cloud_Option_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.TopMost = True

        ' Reset on every load, so pass1 reads -1 only when Button1 was the choice.
        Startup_Shutdown.pass1 = 0

        On Error Resume Next

        ' With transitions on, the form starts invisible and gains 0.05 opacity every 17 ms, so it
        ' reaches 1 after 20 ticks (about 340 ms). With transitions off, the 1 ms ticks leave the
        ' opacity unchanged until a button is pressed.
        If Startup_Shutdown.Disable_splash_transition = 0 Then

            Me.Opacity = 0

            Timer1.Interval = 17

            Timer1.Start()

        Else

            Timer1.Interval = 1

            Timer1.Start()

        End If

    End Sub

    Private Sub btn_local_Click(sender As Object, e As EventArgs) Handles btn_local.Click

        Control_Centre_More_Info.Dispose()

        More_Info.Text = "More Info"
        More_Info.Image = My.Resources.Arrow_More_Info

        ' Lets the reset button text and image repaint before the rest of the handler runs.
        Application.DoEvents()

        unload_window = -1

        Timer1.Enabled = True

        Cloud_Active = 0

    End Sub

    Private Sub btn_Cloud_Click(sender As Object, e As EventArgs) Handles btn_Cloud.Click

        Control_Centre_More_Info.Dispose()

        More_Info.Text = "More Info"
        More_Info.Image = My.Resources.Arrow_More_Info

        Application.DoEvents()

        Confirm_Time_Startup_Program_Exists()

        If Internet_Test() = -1 Then

            Try

                'Ensure enough tick exists.
                If Environment.TickCount > 1000000000 Or Environment.TickCount < 0 Then Exit Try

                ' The guard keeps temp_tick*2 within Integer range: 1,000,000,000*2 is
                ' 2,000,000,000, below 2,147,483,647. The subtraction therefore yields -temp_tick,
                ' the time since boot.
                Dim temp_tick As Integer = Environment.TickCount

                Dim time_of_turning_on_pc As Date
                Dim time_stamp_of_startup As Date
                Dim reader As StreamReader
                Dim actual_time_now As Date

                'Get time of turning on the computer.
                time_of_turning_on_pc = DateTime.Now.AddMilliseconds(temp_tick - temp_tick * 2)

                'open time pc was turned on.
                Try
                    'Read time PC was turned on and convert the string into a date variable.
                    If File.Exists(local_setting_path & "Local_PC_Startup_Time_Stamp.dat") = True Then
                        reader = New StreamReader(local_setting_path & "Local_PC_Startup_Time_Stamp.dat")
                        Try
                            ' If the first line is not a valid date, the error is swallowed and
                            ' the time stamp keeps its default Date, which never triggers a sync.
                            time_stamp_of_startup = CDate(reader.ReadLine)
                        Finally
                            reader.Close()
                            reader.Dispose()
                        End Try
                    Else
                        ' Without the file the time stamp is one hour back, so the
                        ' now-minus-two-minutes test can fail only against the boot time.
                        time_stamp_of_startup = Now.AddMinutes(-60)
                    End If
                Catch ex As Exception

                End Try

                'Get actual time now.
                actual_time_now = Now

                'Minus 2 minute in case of date changing when the pastoral care loads.
                actual_time_now = actual_time_now.AddMinutes(-2)

                'If start time is less than the time the PC was turned on, then sync again.
                If actual_time_now < time_of_turning_on_pc Or actual_time_now < time_stamp_of_startup Then
                    ' Modal, so the fade-out below starts only after the sync dialog closes.
                    DropBox_syncing.ShowDialog()
                End If

            Catch ex As Exception

            End Try

        End If

        Dim mwait As Integer

        mwait = 70

        unload_window = -1

        Timer1.Enabled = True

        Cloud_Active = -1

    End Sub

    Sub Confirm_Time_Startup_Program_Exists()

        Try

            Dim sStartup As String = ListFolder(Environment.SpecialFolder.Startup)

            ' Copied from the application folder only when missing, so an existing copy is never
            ' overwritten; copy errors are swallowed.
            If File.Exists(sStartup & "\" & "Pastoral_Care_Start_Time_Stamp.exe") = False Then

                Dim srcFilePath As String = Application.StartupPath & "\" & "Pastoral_Care_Start_Time_Stamp.exe"
                Dim tgtFilePath As String = sStartup & "\" & "Pastoral_Care_Start_Time_Stamp.exe"

                File.Copy(srcFilePath, tgtFilePath)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns GetFolderPath for the given special folder, for example the per-user Startup folder.
    ''' </summary>
    Function ListFolder(ByVal folder_type As System.Environment.SpecialFolder)

        Dim folder As String = folder_type.ToString() & ":"

        ListFolder = System.Environment.GetFolderPath(folder_type)

        Exit Function

    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next

        If unload_window = -1 Then

            ' Starting from full opacity, 20 ticks of 0.05 reach 0 and close the form. With
            ' transitions disabled the form closes on the first tick.
            Me.Opacity = Me.Opacity - 0.05

            If Startup_Shutdown.Disable_splash_transition = 0 Then
                Me.Timer1.Interval = 17
            Else
                Me.Close()
                Exit Sub
            End If

            If Me.Opacity <= 0 Then
                Me.Close()
                Exit Sub
            End If

        Else

            If Startup_Shutdown.Disable_splash_transition = 0 Then

                ' The timer stops once the form is fully opaque.
                Me.Opacity = Me.Opacity + 0.05

                If Me.Opacity >= 1 Then
                    Timer1.Enabled = False
                End If

            End If

        End If


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Control_Centre_More_Info.Dispose()

        More_Info.Text = "More Info"
        More_Info.Image = My.Resources.Arrow_More_Info

        Application.DoEvents()

        ' Leaves Cloud_Active unchanged.
        Startup_Shutdown.pass1 = -1

        unload_window = -1

        Timer1.Enabled = True

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub

    Dim message_position As Integer
    Private Sub More_Info_Click(sender As Object, e As EventArgs) Handles More_Info.Click


        ' 0 means the panel is hidden and 1 means it is shown; the panel opens directly below this
        ' form, aligned with its left edge.
        If message_position = 0 Then

            message_position = 1

            More_Info.Text = "Less Info"
            More_Info.Image = My.Resources.Arrow_Less_Info

            Control_Centre_More_Info.Top = Me.Top + Me.Height

            Control_Centre_More_Info.Left = Me.Left

            Control_Centre_More_Info.Show()

        Else

            message_position = 0

            Control_Centre_More_Info.Dispose()

            More_Info.Text = "More Info"
            More_Info.Image = My.Resources.Arrow_More_Info

        End If


    End Sub
End Class
