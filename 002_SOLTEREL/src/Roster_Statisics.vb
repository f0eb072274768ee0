''' <summary>
''' Shows one roster person's participation over a chosen date range, in two grids: one row per
''' attended date, and a count per duty. On load, the two date combos are filled from the distinct
''' roster dates, and the range saved in tbl_roster_view_setup is restored. When the form is shown,
''' it clicks btn_stats to run the analysis. Changing either combo saves both selections back to the
''' setup table and re-enables btn_stats. The person comes from pass1 and the heading name from
''' PassA.
''' </summary>
Public Class Roster_Statisics
    ''' <summary>
    ''' Set to -1 while Load fills the combos, so their SelectedIndexChanged handlers do not save
    ''' half-built selections; reset to 0 when Load ends.
    ''' </summary>
    Private loading As Integer
    Private load_done As Integer
    ''' <summary>
    ''' Starts empty; each index holds the count for the duty at the same index in the duty list.
    ''' </summary>
    Private r_event_count(-1) As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Roster_Statisics_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub Roster_Statisics_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Roster_Statisics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Help_Setup.LoadHelp(Me)
        Common_Scaling.Change_To_Arial_10_Font(Stats)
        Common_Scaling.Change_To_Arial_10_Font(attend)
        loading = -1
        ' InStr returns only the first ampersand's position, so at most one ampersand gets a
        ' second one inserted beside it; a Label shows a doubled ampersand as a literal character.
        Dim Spose As Integer = InStr(PassA, Chr(38))
        If Spose > 0 Then
            PassA = Left1(PassA, Spose) & Chr(38) & Right1(PassA, Len(PassA) - Spose)
        End If
        Who.Text = "Statistics For " & PassA
        '
        OpenSV("tbl_roster_view_setup")
        Dim Start As String = Date_Short_Time(ViewSV("stats_start", 0))
        '
        Dim Finish As String = Date_Short_Time(ViewSV("stats_finish", 0))
        Dim Start_point As Integer = -1
        Dim Stop_point As Integer = -1
        ' Dates are distinct and newest first, so index 0 is the latest date.
        OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
        Dim Other As String
        For I1 As Integer = 0 To MaxRowSV
            Other = Date_Short_Time(ViewSV("date1", I1))
            If Len(Other) > 0 Then
                start_date.Items.Add(Other)
                To_date.Items.Add(Other)
                ' The saved start is matched against the list here, but its index is later applied
                ' to To_date, and the saved finish to start_date; this matches the handlers, which
                ' store To_date as stats_start.
                If Other = Start Then
                    Start_point = start_date.Items.Count - 1
                End If
                If Other = Finish Then
                    Stop_point = start_date.Items.Count - 1
                End If
            End If
        Next
        ' The saved range is restored only when both dates are still in the list. Otherwise
        ' start_date defaults to the newest date and To_date to the oldest.
        If Start_point > -1 And Stop_point > -1 Then
            If start_date.Items.Count > 0 Then
                start_date.SelectedIndex = Stop_point
                start_date.Enabled = True
            End If
            If To_date.Items.Count > 0 Then
                To_date.SelectedIndex = Start_point
                To_date.Enabled = True
            End If
        Else
            If start_date.Items.Count > 0 Then
                start_date.SelectedIndex = 0
                start_date.Enabled = True
            End If
            If To_date.Items.Count > 0 Then
                To_date.SelectedIndex = To_date.Items.Count - 1
                To_date.Enabled = True
            End If
        End If
        loading = 0
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub To_date_SelectedIndexChanged(sender As Object, e As EventArgs) Handles To_date.SelectedIndexChanged
        ' The handlers do nothing during Load. Each selection change rewrites both setup fields,
        ' whichever combo changed.
        If loading <> -1 Then
            If To_date.SelectedIndex <> -1 Then
                If start_date.SelectedIndex <> -1 Then
                    OpenSE("tbl_roster_view_setup")
                    EditSE("stats_start", 0, ComboDesc(To_date, -1))
                    EditSE("stats_finish", 0, ComboDesc(start_date, -1))
                    SaveSE()
                    btn_stats.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub start_date_SelectedIndexChanged(sender As Object, e As EventArgs) Handles start_date.SelectedIndexChanged
        If loading <> -1 Then
            If To_date.SelectedIndex <> -1 Then
                If start_date.SelectedIndex <> -1 Then
                    OpenSE("tbl_roster_view_setup")
                    EditSE("stats_start", 0, ComboDesc(To_date, -1))
                    EditSE("stats_finish", 0, ComboDesc(start_date, -1))
                    SaveSE()
                    btn_stats.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub Roster_Statisics_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Auto start
        btn_stats.PerformClick()
    End Sub
    Private Sub btn_stats_Click(sender As Object, e As EventArgs) Handles btn_stats.Click
        Dim I1 As Integer
        If To_date.Items.Count = 0 Then
            I1 = MsgBox("Unable to do a statistics analysis because no date records exist", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If To_date.SelectedIndex <> -1 Then
            If start_date.SelectedIndex <> -1 Then
                Call CursorBusy()
                attend.Rows.Clear()
                Stats.Rows.Clear()
                r_event.Items.Clear()
                duty.Items.Clear()
                ReDim r_event_count(-1)
                Dim Start As String = ComboDesc(start_date, -1)
                Dim Finish As String = ComboDesc(To_date, -1)
                Call Fix_actual_Dates(Start, Finish)
                ' The range is wrapped in # delimiters for date literals in the query text.
                Dim Where As String = " ([Date1] >=#" & Start & "# AND [Date1] <= #" & Finish & "#)"

                OpenSV("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] = " & pass1 & ";")
                Dim new_Person As Integer
                ' If no roster_people row matches, new_Person stays 0 and the next query is run
                ' with person_id 0.
                If MaxRowSV > -1 Then
                    new_Person = ViewSV("person_id", 0)
                End If
                OpenSV("SELECT * FROM [qry_roster_participation_sub] WHERE " & Where & " AND [person_id]=" & new_Person & ";")
                Dim Duty_Idz, Good As Integer
                Dim Datez As String
                ' Each participation row adds one attend row. The duty list, r_event and
                ' r_event_count stay index-aligned. For example, duty ids 5, 7, 5 give the duty
                ' list [5, 7] and counts [2, 1], and r_event keeps the project from the first row
                ' for each duty.
                For I1 = 0 To MaxRowSV
                    Duty_Idz = ViewSV("duty_id", I1)
                    Good = 0
                    For I2 As Integer = 0 To duty.Items.Count - 1
                        If Duty_Idz = ListItemD(duty, I2) Then
                            r_event_count(I2) = r_event_count(I2) + 1
                            Good = -1
                            Exit For
                        End If
                    Next
                    If Good = 0 Then
                        ListBuild(duty, Duty_Fix(ViewSV("duty", I1)), Duty_Idz)
                        ListBuild(r_event, ViewSV("roster_project", I1), Duty_Idz)
                        ' Grows the count array by one so its last index matches the duty just
                        ' appended.
                        ReDim Preserve r_event_count(UBound(r_event_count) + 1)
                        r_event_count(r_event_count.GetUpperBound(0)) = 1
                    End If
                    Datez = Date_Short_Time(ViewSV("date1", I1))
                    attend.Rows.Add(Datez, ViewSV("roster_project", I1), Duty_Fix(ViewSV("duty", I1)))
                Next
                '
                OpenSV("SELECT * FROM [qry_roster_duty_load] ;")
                For I1 = 0 To MaxRowSV
                    For I2 As Integer = 0 To duty.Items.Count - 1
                        If ViewSV("duty_id", I1) = ListItemD(duty, I2) Then
                            Stats.Rows.Add(r_event_count(I2), ListDesc(r_event, I2), ListDesc(duty, I2))
                            Exit For
                        End If
                    Next
                Next
                Call CursorFree()
                ' Stays disabled until a date selection changes after Load.
                btn_stats.Enabled = False
            End If
        End If
    End Sub

    Public Sub New()
        ' The auto scale mode is set before the designer builds the controls, and the rescale step
        ' runs after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
