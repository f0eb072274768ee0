''' <summary>
''' Builds one "Not Available" line per person for an ActiveReports section report. ReportStart
''' loads the person rows, then each FetchData call moves the shared cursor pos forward to the next
''' person with any recorded absence. For that person it reads date-range absences from a second
''' query and combines them with monthly and repeating-week rules from the person row into one
''' sentence. pos starts at -1 and goes back to -1 at the end, so the rows can be walked again.
''' </summary>
Public Class Absence_Report_Sub
    ''' <summary>
    ''' Index of the person row last shown, kept between FetchData calls; -1 means no row has been
    ''' read yet.
    ''' </summary>
    Dim pos As Integer = -1




    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim roster_people_id As Integer
        Dim work_days As String
        Dim monthly As String
        Dim monthly_first As Integer
        Dim Skip As Integer
        Dim Not_Avail As Integer
        Dim daily As String
        Do
            ' The row index is advanced before it is checked, so the first call reads row 0.
            pos = pos + 1
            If pos > MaxRowSV2 Then
                eArgs.EOF = True
                ' The cursor is reset at end of data, and Exit Sub leaves the fields untouched.
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If
            duty.Text = ""
            avail.Text = ""
            roster_people_id = ViewSV2("roster_people_id", pos)
            ' A separate query is run for each person to fetch that person's dated absence ranges.
            OpenSV3("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & roster_people_id & ";")
            work_days = ""
            monthly = ""
            monthly_first = 0

            ' The first range puts "between " in front, and each range adds "from to, ". Any range
            ' marks the person as not available.
            For N1 As Integer = 0 To MaxRowSV3
                If monthly_first = 0 Then
                    monthly_first = -1
                    work_days = "between "
                End If
                work_days = work_days + Date_Short_Time(ViewSV3("absent_from", N1)) + " to " + Date_Short_Time(ViewSV3("absent_to", N1)) + ", "
                Not_Avail = -1
            Next
            ' Each week-of-month flag that is set appends its ordinal and sets Skip, so the
            ' weekday name is added once after the flags.
            If ViewSV2("absent_1st", pos) > 0 Then
                monthly = monthly + " 1st,"
                Not_Avail = -1
                Skip = -1
            End If
            If ViewSV2("absent_2nd", pos) > 0 Then
                monthly = monthly + " 2nd,"
                Not_Avail = -1
                Skip = -1
            End If
            If ViewSV2("absent_3rd", pos) > 0 Then
                monthly = monthly + " 3rd,"
                Not_Avail = -1
                Skip = -1
            End If
            If ViewSV2("absent_4th", pos) > 0 Then
                monthly = monthly + " 4th,"
                Not_Avail = -1
                Skip = -1
            End If
            If ViewSV2("absent_5th", pos) > 0 Then
                monthly = monthly + " 5th,"
                Not_Avail = -1
                Skip = -1
            End If
            If Skip = -1 Then
                ' absent_day is 0 for Sunday through 6 for Saturday, giving text such as " 1st,
                ' 3rd, Monday of each month".
                If ViewSV2("absent_day", pos) = 0 Then monthly = monthly + " Sunday of each month"
                If ViewSV2("absent_day", pos) = 1 Then monthly = monthly + " Monday of each month"
                If ViewSV2("absent_day", pos) = 2 Then monthly = monthly + " Tuesday of each month"
                If ViewSV2("absent_day", pos) = 3 Then monthly = monthly + " Wednesday of each month"
                If ViewSV2("absent_day", pos) = 4 Then monthly = monthly + " Thursday of each month"
                If ViewSV2("absent_day", pos) = 5 Then monthly = monthly + " Friday of each month"
                If ViewSV2("absent_day", pos) = 6 Then monthly = monthly + " Saturday of each month"
            End If
            daily = ""
            ' A repeating rule applies only when every_start has a value.
            If Len(ViewSV2("every_start", pos)) > 0 Then
                Not_Avail = -1
                ' Week counts are stored one lower than shown. For example, every_week 1 and
                ' every_day 0 give "Absent Every 2 weeks for 1 week", and the singular branch is
                ' chosen.
                If ViewSV2("every_day", pos) + 1 = 1 Then
                    daily = "Absent Every " & (ViewSV2("every_week", pos) + 1) & " weeks for " & (ViewSV2("every_day", pos) + 1) & " week this person is away on "
                Else
                    daily = "Absent Every " & (ViewSV2("every_week", pos) + 1) & " weeks for " & (ViewSV2("every_day", pos) + 1) & " weeks this person is away on "
                End If
                If ViewSV2("every_monday", pos) > 0 Then daily = daily + "Monday,"
                If ViewSV2("every_tuesday", pos) > 0 Then daily = daily + "Tuesday,"
                If ViewSV2("every_wednesday", pos) > 0 Then daily = daily + "Wednesday,"
                If ViewSV2("every_thursday", pos) > 0 Then daily = daily + "Thursday,"
                If ViewSV2("every_Friday", pos) > 0 Then daily = daily + "Friday,"
                If ViewSV2("every_Saturday", pos) > 0 Then daily = daily + "Saturday,"
                If ViewSV2("every_Sunday", pos) > 0 Then daily = daily + "Sunday,"
                daily = daily + " starting from " + Date_Short_Time(ViewSV2("every_start", pos))
            End If
        Loop Until Not_Avail = -1

        Dim full As String = ""
        ' The parts are joined with " and ". Trim removes only spaces, so the last range keeps its
        ' trailing comma.
        If Len(work_days) > 0 Then
            If Len(monthly) > 0 Then
                full = Trim(work_days) + " and " + Trim(monthly)
            Else
                full = Trim(work_days)
            End If
        Else
            If Len(monthly) > 0 Then
                full = Trim(monthly)
            End If
        End If
        If Len(daily) > 0 And Len(full) > 0 Then
            full = full + " and " + daily
        Else
            full = full + daily
        End If
        avail.Text = "Not Available " + full
        ' -1 is the True value here and adds the project name before the duty.
        If Include_Event_Roster_Report = -1 Then
            duty.Text = ViewSV2("roster_project", pos) & " \ " & Duty_Fix(ViewSV2("duty", pos))
        Else
            duty.Text = Duty_Fix(ViewSV2("duty", pos))
        End If
    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' PassB is put in parentheses as the WHERE condition, and PassC is appended after it
        ' before the statement ends.
        Dim SQL = "SELECT * FROM [qry_roster_availability_report_person] WHERE (" + PassB + ")" + PassC + ";"
        OpenSV2(SQL)
    End Sub
End Class
