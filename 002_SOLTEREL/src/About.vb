Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Public Class About
    Private unload_window As Integer
#Region "After load"
    Public Sub New()
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the executable's file date cannot be read, the version and registration labels are
        ' still filled in.
        On Error Resume Next
        Dim path As String
        Dim Date_Time As String
        path = Application.ExecutablePath
        Date_Time = FileDateTime(path)
        Edition.Text = "Edition Released: " & Date_Time
        label_version.Text = "Version: " & Application.ProductVersion

        If Len(Church_Registration_name) > 0 Then
            Church_Name.Text = "Registered To : " & Church_Registration_name
        Else
            Church_Name.Text = "This product is yet to be registered"
        End If
        If Server_Session_active = True Then
            ' No timer starts here, so the window appears at once, and the first tick after Close
            ' disposes it.
            AllowTransparency = False
        ElseIf Disable_splash_transition = False Then
            Opacity = 0.0
            Timer1.Interval = 17.0 'roughly 60 times a second
            Timer1.Start()  'enable the timer and start the tick event
        Else
            ' Opacity is left as designed, so the window shows fully without fading in.
            Timer1.Interval = 1.0 '1ms 
            Timer1.Start()  'enable the timer and start the tick event
        End If
    End Sub
#End Region
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        ' True is stored as -1 in this Integer, and it still compares equal to True in the tick
        ' handler.
        unload_window = True
        Timer1.Enabled = True   'enable the timer and start the transition
    End Sub

    ''' <summary>
    ''' One timer drives both the fade-in after load and the fade-out after Close, chosen by
    ''' unload_window.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If unload_window = True Then
            If Server_Session_active = True Then
                Me.Close() 'close me if a windows xp hidden server then do not fade on unloading
            Else
                If Windows_XP_Active = True Then
                    Me.Close() 'close me if a windows xp hidden server then do not fade on unloading
                Else
                    ' At 0.05 per 17 ms tick, a full fade-out takes 20 ticks, about 340 ms.
                    Me.Opacity -= 0.05
                    ' With transitions disabled, the window closes on the first tick after Close,
                    ' without fading.
                    If Disable_splash_transition = False Then Timer1.Interval = 17.0 Else Me.Close() 'close me if the no fade system is set or windows xp is active ,  reduce the number the better the fade process
                    If Me.Opacity <= 0.0 Then Me.Close() 'close me
                End If
            End If
        Else
            If Disable_splash_transition = False Then
                Me.Opacity += 0.05
                ' Stopping here leaves the window fully shown until Close re-enables the timer.
                If Me.Opacity >= 1.0 Then
                    Timer1.Enabled = False
                End If
            End If
        End If


    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Private Sub About_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
Module A_Useful_Info
    Public Sub error_Catch()

    End Sub
    Public Sub MoveSelectedItemUp(ByVal Box As ListBox)
        Dim index As Integer
        Dim item As Object
        index = Box.SelectedIndex
        item = Box.SelectedItem
        ' Does nothing with no selection (index -1) or when the first entry is selected.
        If (Not (item Is Nothing)) AndAlso index > 0 Then
            Box.Items.RemoveAt(index)
            Box.Items.Insert(index - 1, item)
            ' Keeps the moved entry selected, so repeated calls keep moving it up.
            Box.SelectedItem = item
        End If
    End Sub
    Public Sub stiching_reports_Together()
        Try
            Dim result2 As Integer
            Dim Open_Report_Dialog As New OpenFileDialog()

            'perfoming a check to see whether there is a default report path...
            result2 = 0
            If Export_Path_Option = True Then
                If Len(Export_Default_Path) > 0 Then
                    ' Only the test against 0 below reads this flag.
                    result2 = True
                    Open_Report_Dialog.InitialDirectory = Export_Default_Path
                End If
            End If
            If result2 = 0 Then
                Open_Report_Dialog.InitialDirectory = Application.StartupPath & "\..\RDFs"
            End If
            Open_Report_Dialog.Filter = "Report Document Files(*.rdf)|*.rdf"

            Open_Report_Dialog.ShowDialog()
            CursorBusy()
            Dim PathLength As Integer = Open_Report_Dialog.FileName.Length
            CursorFree()
        Catch ex As Exception

            ' This exits with a message and skips the err call.
            If InStr(ex.Message, "OutOfMemory") > 0 Then
                MsgBox("Unable to load in another report as Pastoral Care has hit a memory limit stopping this functionTo reset the memory used by Pastoral Care exit the program and restart it again", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If
            Dim errorpath As String = ""
            err("Report Viewer Save Report", ex, errorpath, 0)
        End Try
    End Sub
End Module
