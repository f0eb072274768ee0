''' <summary>
''' Shows the days on which one person is absent within a chosen date range, which defaults to today
''' through three months ahead. When the form is first shown it runs btn_stats, which collects dates
''' into date_list from three sources. The sources are the person's stored absence ranges, the
''' monthly repeat options and the weekly repeat options; both repeat sets are read from the owner
''' form, which must be a Roster_Absence. The collected dates are written to tbl_roster_date_sort,
''' read back through qry_roster_date_sort and shown in Date_Final with their weekday names. A run
''' disables btn_stats until either range date changes.
''' </summary>
Public Class Roster_Absence_Review
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Roster_Absence_Review_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposing while closing means a closed instance cannot be shown again; a new form must
        ' be created each time.
        Dispose()
    End Sub

    '   ========================================================================================================
    Public Sub New()
        ' The scale mode is set before InitializeComponent builds the controls, and the rescale is
        ' applied only after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Absence_Review_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PassB and PassC must hold their values before the form loads, because they are copied
        ' into the labels only here.
        Person.Text = PassB
        duty_label.Text = PassC
        date_start.Value = Now
        ' A start of 10 Jan gives a finish of 10 Apr; the date passes through Forced_Date_Format
        ' text before it is assigned back.
        date_finish.Value = DateAdd("m", 3, Now).ToString(Forced_Date_Format)
    End Sub

    Private Sub btn_stats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stats.Click
        Try
            ' The list is cleared first so that a second run does not add to the dates from an
            ' earlier run.
            date_list.Items.clear()
            CursorBusy()

            Dim d_start As Date = Common_Dates.Date_Short_Time(date_start.Value)
            Dim d_finish As Date = Common_Dates.Date_Short_Time(date_finish.Value)
            '   ===================================================================================================

            Dim P_id As Integer = pass1
            ' This reads every absence row for the person id in pass1, and MaxRowSV then bounds
            ' the loop below.
            OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & P_id & ";")

            '   1)      ====== ACTUAL DATES - Specific abseence date range ===================================
            For j1 = 0 To Startup_Shutdown.MaxRowSV
                Dim d_s As Date = Common_Dates.Date_Short_Time(ViewSV("absent_from", j1))
                Dim d_f As Date = Common_Dates.Date_Short_Time(ViewSV("absent_to", j1))

                ' Each stored range is walked one day at a time and stops at its own end or at the
                ' view's finish, whichever comes first. For an absence of 1–10 Mar viewed from 5
                ' Mar, only 5–10 Mar pass the check below.
                While CDate(DateValue(d_s)) <= CDate(DateValue(d_finish))
                    If CDate(DateValue(d_s)) > CDate(DateValue(d_f)) Then
                        Exit While
                    End If
                    If CDate(DateValue(d_s)) >= CDate(DateValue(d_start)) And CDate(DateValue(d_s)) <= CDate(DateValue(d_finish)) Then
                        date_list.Items.Add(d_s)
                    End If
                    d_s = DateAdd("d", 1, d_s).ToString(Forced_Date_Format)
                End While
            Next

            '   2)      ====== REPEATING BY MONTH ===========================================================
            '   2a)     Fix repeat dates and add action to date list
            Dim fix_start_date As String = Common_Dates.Date_Short_Time(date_start.Value)
            Dim fix_end_date As String = Common_Dates.Date_Short_Time(date_finish.Value)

            Fix_actual_Dates(fix_start_date, fix_end_date)

            '   2b)     Step through each day adding records to the list
            If CType(Owner, Roster_Absence).ab1.Checked = True Or CType(Owner, Roster_Absence).ab2.Checked = True Or CType(Owner, Roster_Absence).ab3.Checked = True Or CType(Owner, Roster_Absence).ab4.Checked = True Or CType(Owner, Roster_Absence).ab5.Checked = True Then
                Dim d_m As Date = d_start
                While CDate(DateValue(d_m)) <= CDate(DateValue(d_finish))
                    Dim check_month As Integer = 0
                    ' roster_day_position and roster_month_position are read right after this
                    ' call, so it must run for each day before the checks.
                    roster_date_position(d_m)
                    ' A day counts only if its weekday matches avail_day and its position number
                    ' 1–5 matches a ticked box with the same number.
                    If roster_day_position = CType(Owner, Roster_Absence).avail_day.SelectedIndex Then
                        If CType(Owner, Roster_Absence).ab1.Checked = True Then
                            If roster_month_position = 1 Then check_month = -1
                        End If
                        If CType(Owner, Roster_Absence).ab2.Checked = True Then
                            If roster_month_position = 2 Then check_month = -1
                        End If
                        If CType(Owner, Roster_Absence).ab3.Checked = True Then
                            If roster_month_position = 3 Then check_month = -1
                        End If
                        If CType(Owner, Roster_Absence).ab4.Checked = True Then
                            If roster_month_position = 4 Then check_month = -1
                        End If
                        If CType(Owner, Roster_Absence).ab5.Checked = True Then
                            If roster_month_position = 5 Then check_month = -1
                        End If

                        ' Setting the flag to -1 on any match adds the day once, even when several
                        ' boxes agree.
                        If check_month = -1 Then
                            date_list.Items.Add(d_m)
                        End If
                    End If
                    d_m = DateAdd("d", 1, d_m).ToString(Forced_Date_Format)
                End While
            End If

            '   3)      ====== REPEATING WEEKLY ===========================================================
            '   3a)     Fix repeat dates and add action to date list
            If CType(Owner, Roster_Absence).every_monday.Checked = True Or CType(Owner, Roster_Absence).every_Tuesday.Checked = True Or CType(Owner, Roster_Absence).every_Wednesday.Checked = True Or CType(Owner, Roster_Absence).every_Thursday.Checked = True Or CType(Owner, Roster_Absence).every_Friday.Checked = True Or CType(Owner, Roster_Absence).every_Saturday.Checked = True Or CType(Owner, Roster_Absence).every_Sunday.Checked = True Then
                Dim d_w As Date = d_start
                While CDate(DateValue(d_w)) <= CDate(DateValue(d_finish))
                    Dim check_week As Integer = 0
                    roster_date_position(d_w)
                    ' The cases map position 0 to Sunday through 6 to Saturday.
                    Select Case roster_day_position
                        Case 0
                            If CType(Owner, Roster_Absence).every_Sunday.Checked = True Then check_week = -1
                        Case 1
                            If CType(Owner, Roster_Absence).every_monday.Checked = True Then check_week = -1
                        Case 2
                            If CType(Owner, Roster_Absence).every_Tuesday.Checked = True Then check_week = -1
                        Case 3
                            If CType(Owner, Roster_Absence).every_Wednesday.Checked = True Then check_week = -1
                        Case 4
                            If CType(Owner, Roster_Absence).every_Thursday.Checked = True Then check_week = -1
                        Case 5
                            If CType(Owner, Roster_Absence).every_Friday.Checked = True Then check_week = -1
                        Case 6
                            If CType(Owner, Roster_Absence).every_Saturday.Checked = True Then check_week = -1
                    End Select

                    '   3b)     Step through each day adding records to the list
                    If check_week = -1 Then
                        Dim start_d_w As Date = Common_Dates.Date_Short_Time(CType(Owner, Roster_Absence).every_start.Value)


                        ' The comparison is strict, so days up to and including the every_start
                        ' anchor are never added.
                        If CDate(DateValue(start_d_w)) < CDate(DateValue(d_w)) Then

                            ' action_w is the cycle length in weeks and action_d is the number of
                            ' days covered at the start of each cycle.
                            Dim action_w As Integer = (CType(Owner, Roster_Absence).every_week.SelectedIndex) + 1
                            Dim action_d As Integer = (CType(Owner, Roster_Absence).every_day.SelectedIndex + 1) * 7

                            Dim d_w_8_14 As Date = DateAdd("d", action_d, start_d_w).ToString(Forced_Date_Format)
                            Dim d_w_w_t As Date = DateAdd("ww", action_w, start_d_w).ToString(Forced_Date_Format)

                            ' This moves the anchor forward by whole cycles until the cycle end is
                            ' no earlier than the current day. With an anchor of 1 Jan, a two-week
                            ' cycle and a 7-day span, the day 20 Jan shifts the anchor to 15 Jan
                            ' and the span end to 22 Jan.
                            While CDate(DateValue(d_w_w_t)) < CDate(DateValue(d_w))
                                start_d_w = DateAdd("ww", action_w, start_d_w).ToString(Forced_Date_Format)
                                d_w_8_14 = DateAdd("ww", action_w, d_w_8_14).ToString(Forced_Date_Format)
                                d_w_w_t = DateAdd("ww", action_w, d_w_w_t).ToString(Forced_Date_Format)
                            End While

                            ' Continuing that example, 20 Jan is on or before 22 Jan and is added,
                            ' while 24 Jan is not.
                            If CDate(DateValue(d_w)) <= CDate(DateValue(d_w_8_14)) Then
                                date_list.Items.Add(d_w)
                            End If
                        End If
                    End If

                    d_w = DateAdd("d", 1, d_w).ToString(Forced_Date_Format)
                End While
            End If

            '   4)      ====== ALL RECORDS ================================================================
            '   dates listed in date list. need to sort for double ups.
            '   put all into database and sort it then read back out into the date_final array
            Date_Final.Items.Clear()

            ' An empty list skips the table work and leaves Date_Final empty.
            If date_list.Items.Count > 0 Then
                OpenSE("tbl_roster_date_sort")
                ' The sort table is emptied first so that dates from earlier runs or other people
                ' are not mixed in.
                DeleteAllRowsSE()

                Dim d_a As Date
                For j1 = 0 To date_list.Items.Count - 1
                    AddRowSE()
                    RowDataSE("date_sort", ListDesc(date_list, j1))
                    UpdateRowSE()
                Next
                ' The rows must be saved before the query reads the table back.
                SaveSE()

                OpenSV("qry_roster_date_sort")
                For j1 = 0 To Startup_Shutdown.MaxRowSV
                    d_a = ViewSV("date_sort", j1)
                    ' Date_Final shows the rows in the order the query returns them, each followed
                    ' by its weekday name.
                    Date_Final.Items.Add(Common_Dates.Date_Short_Time(d_a.Date) & "  " & d_a.DayOfWeek.ToString)
                Next
                '       END OF THE DATE LIST PROCESS
            End If

            '   ===================================================================================================
            btn_stats.Enabled = False

        Catch as_erj As Exception
            ' Any failure, including an owner that is not a Roster_Absence, is reported here and
            ' leaves the lists as they were when the failure happened.
            Error_Control.err("Roster Absence Review Process", as_erj, "", 0)

        End Try

    End Sub

    Private Sub Roster_Absence_Review_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This builds the list once when the form appears, using the default range.
        btn_stats.PerformClick()
    End Sub

    Private Sub date_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles date_start.ValueChanged
        ' Changing the start date re-enables the button so the list can be rebuilt.
        btn_stats.Enabled = True
    End Sub

    Private Sub date_finish_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles date_finish.ValueChanged
        ' The finish date re-enables the button in the same way.
        btn_stats.Enabled = True
    End Sub

End Class
