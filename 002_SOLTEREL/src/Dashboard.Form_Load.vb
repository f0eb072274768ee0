' Builds the dashboard window when it loads. It reads the dashboard's saved settings from a
' fifteen-line Dashboard.dat file in the local settings folder, and falls back to built-in
' defaults when that file is absent or can't be parsed. It then fixes the window size and places
' the tab control beside the menu column with its tab headers collapsed. It sets the starting
' dates and counters, runs each tab's setup routine in turn, and turns on alerts only after every
' tab is ready. A key press on the form is passed to the help handler along with the form's Tag.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    Friend WithEvents Menu2 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn156 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn157 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn158 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn159 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn160 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn161 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn162 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Project_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn148 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn149 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn150 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn151 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn152 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn153 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn154 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alert_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Venue_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn124 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn126 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn127 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Asset_Alert_Display As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn125 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn128 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn129 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn130 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_Asset As System.Windows.Forms.Button

    ''' <summary>
    ''' Both dates are set to Todays_Date() when the form loads, so they start out equal.
    ''' </summary>
    Dim start_date As Date
    Dim Dates_start_date As Date
    Dim Adult_age As Integer
    ''' <summary>
    ''' These twelve settings come from Dashboard.dat in a fixed order, or all of them get the
    ''' defaults in Dashboard_Load; nothing in between is kept.
    ''' </summary>
    Dim Save_dashboard_Librarys_Project As Integer
    Dim Save_Roll_project As Integer
    Dim Save_Finance_project As Integer
    Dim Save_Weekly_project As Integer
    Dim Save_Roster_project As Integer
    Dim Save_Gauge_Dipslay_On_Startup As Integer
    Dim Save_Gauge_Make_Same_Scale As Integer
    Dim Save_Gauge_Meter1 As Integer
    Dim Save_Gauge_Meter2 As Integer
    Dim Save_Gauge_Meter3 As Integer
    Dim Save_Chart_Style As Integer
    Dim Save_Chart_Type As Integer

    Private Sub Dashboard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Any exception outside the settings read, including one from a setup routine, stops the rest
    ''' of the load and goes to err under the label "Load Dashboard".
    ''' </summary>
    Private Sub Dashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Max_Setting_Exists As Integer
        Dim Max_Setting_file As String
        Dim Skipped_Value As Integer
        ' The reader is declared outside the inner Try so the Catch can dispose it when a read
        ' fails partway.
        Dim Max_Value As System.IO.StreamReader = Nothing

        Dim err_no As String

        ' Keeps the dashboard above other windows.
        TopMost = True
        Try
            Try
                Menu2.BackColor = System.Drawing.Color.FromName(Startup_Shutdown.Current_Active_Tab_colour)
                Max_Setting_file = local_setting_path & "Dashboard.dat"
                If System.IO.File.Exists(Max_Setting_file) Then
                    Max_Value = New System.IO.StreamReader(Max_Setting_file)
                    ' Each line is converted with CInt. A line that isn't numeric throws, and the
                    ' inner Catch then treats the whole file as missing.
                    Save_Roll_project = CInt(Max_Value.ReadLine)
                    Save_Finance_project = CInt(Max_Value.ReadLine)
                    Save_Weekly_project = CInt(Max_Value.ReadLine)
                    Save_Roster_project = CInt(Max_Value.ReadLine)
                    Save_dashboard_Librarys_Project = CInt(Max_Value.ReadLine)
                    'column count
                    Skipped_Value = CInt(Max_Value.ReadLine)
                    ' The three skipped numbers are read only so the gauge and chart values that
                    ' follow line up with the right lines; their values are discarded.
                    Skipped_Value = CInt(Max_Value.ReadLine)
                    'chart count
                    Skipped_Value = CInt(Max_Value.ReadLine)
                    Save_Gauge_Dipslay_On_Startup = CInt(Max_Value.ReadLine)
                    Save_Gauge_Make_Same_Scale = CInt(Max_Value.ReadLine)
                    Save_Gauge_Meter1 = CInt(Max_Value.ReadLine)
                    Save_Gauge_Meter2 = CInt(Max_Value.ReadLine)
                    Save_Gauge_Meter3 = CInt(Max_Value.ReadLine)
                    Save_Chart_Style = CInt(Max_Value.ReadLine)
                    Save_Chart_Type = CInt(Max_Value.ReadLine)
                    Max_Value.Close()
                    Max_Value.Dispose()
                    ' The flag is an Integer, so True is stored as -1 and False as 0, and the
                    ' comparison with False below still works.
                    Max_Setting_Exists = True
                Else
                    Max_Setting_Exists = False
                End If
            Catch ex As Exception
                ' Fields already read before the failure are not kept, because the defaults below
                ' overwrite every one of them.
                If Max_Value IsNot Nothing Then Max_Value.Dispose()
                Max_Setting_Exists = False
            End Try

            ' Example: a file whose ninth line holds text fails on that line, and every setting
            ' then becomes 0 except the display and same-scale flags (1) and meters 1, 2 and 3 (1,
            ' 0 and 2).
            If Max_Setting_Exists = False Then
                Save_Roll_project = False
                Save_Finance_project = False
                Save_Weekly_project = False
                Save_Roster_project = False
                Save_dashboard_Librarys_Project = False

                Save_Gauge_Dipslay_On_Startup = 1
                Save_Gauge_Make_Same_Scale = 1
                Save_Gauge_Meter1 = 1
                Save_Gauge_Meter2 = 0
                Save_Gauge_Meter3 = 2
                Save_Chart_Style = 0
                Save_Chart_Type = 0
            End If
            ' With its anchor cleared, setting the form's height and width below doesn't stretch
            ' or move the tab control before it is placed by hand.
            Program_Selection.Anchor = AnchorStyles.None
            Me.Height = 730
            Me.Width = 1024
            Program_Selection.Top = 69
            ' Where the form was laid out larger (Mono scales it to its fonts), the unanchored tab
            ' control moved left by half the change, over the menu column: it goes back beside it.
            Program_Selection.Left = Panel1.Right
            ' It ends at the window's bottom: laid out so, it reached past it, the lower part of each page out of reach.
            Program_Selection.Height = ClientSize.Height - Program_Selection.Top
            ' A one-pixel header height makes the tab strip take up no visible space, leaving only
            ' the page area.
            Program_Selection.ItemSize = New System.Drawing.Size(0, 1)
            ' The anchor is restored only after placement, so from then on the control follows the
            ' window's top, bottom and left edges.
            Program_Selection.Anchor = (AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left)
            pass2 = False
            ' Both start dates get the same day, taken once so they can't differ if the load runs
            ' past midnight.
            start_date = Todays_Date()
            Dates_start_date = start_date
            Adult_age = 18
            Dashboard_Roster_surnames = -1
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)

            ' The tab setups run in this order before alerts and bookings. Because they all share
            ' the outer Try, a failure in one leaves the tabs after it unset.
            Setup_Church_tab()
            Setup_Date_tab()
            Setup_Group_tab()
            Setup_Roll()
            Setup_Finance()
            Setup_Weekly()
            setup_Roster()
            setup_Library()
            setup_Backup()
            Setup_Registry()
            setup_CarePlus()

            Setup_Alerts()
            Setup_Booking()

            ' Alerts are activated last, once every tab has been set up, and only when
            ' Dashboard_Alert_Active is True.
            If Dashboard_Alert_Active = True Then
                Activate_Alerts()
            End If

        Catch ex As Exception
            ' err receives an empty error number and 0 along with the exception.
            err_no = ""
            Call err("Load Dashboard", ex, err_no, 0)
        End Try
    End Sub

End Class
