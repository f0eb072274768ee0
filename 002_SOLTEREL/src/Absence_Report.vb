''' <summary>
''' Prints one block per person who has roster absences. ReportStart lays out the report, attaches a
''' new Absence_Report_Sub as the subreport, stores the roster filter in PassB and loads people rows
''' through OpenSV, sorted by surname. FetchData keeps the report running until pos passes MaxRowSV,
''' then resets pos and current_id and signals the end of data. Each Detail1 format moves pos
''' forward to the next printable person, fills in the name and sets PassC. ReportEnd disposes the
''' subreport.
''' </summary>
Public Class Absence_Report
    'Report for printing roster absences.

    Dim position As Integer, current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Dim ReportSubReport1 As Absence_Report_Sub = Nothing

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim vx As Integer
        ' This loop exits only on a new person who has absence data; running past the last row
        ' hides every object and returns.
        Do
            pos += 1
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            SubReport1.Visible = True
            vx = ViewSV("person_id", pos)
            ' Rows whose person_id matches the previous person are skipped, which relies on the
            ' sorted query keeping each person's rows together.
            If current_id <> vx Then
                '
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    Dim flt_present As Integer = 0
                    For pt = 0 To Master_Table.Rows.Count - 1
                        If vx = Master_Table.Rows(pt).Item(3) Then flt_present = -1 : Exit For
                    Next
                    If flt_present = 0 Then Continue Do
                End If
                Dim it As Integer = 0
                OpenSV2("SELECT * FROM [qry_roster_absence_report] WHERE " & PassB & _
                        " AND [person_id] = " & vx & ";")
                ' A person prints if the absence query returns a row, any of the five absence
                ' counts is above zero (for example absent_3rd = 2), or every_start is non-empty.
                If MaxRowSV2 > -1 Then it = -1
                If ViewSV("absent_1st", pos) > 0 Then it = -1
                If ViewSV("absent_2nd", pos) > 0 Then it = -1
                If ViewSV("absent_3rd", pos) > 0 Then it = -1
                If ViewSV("absent_4th", pos) > 0 Then it = -1
                If ViewSV("absent_5th", pos) > 0 Then it = -1
                If Len(ViewSV("every_start", pos)) > 0 Then it = -1
                '
                If it = -1 Then Exit Do
            End If
        Loop
        ' Recorded so later rows for the same person are skipped.
        current_id = vx
        PassC = "AND [Person_id]=" & vx
        surname.Text = Roster_Surname(pos)
        Given.Text = DB_Common.Given_Name("QRY_1", pos, Dtset_S_V)
    End Sub

    Private Sub Duty_Order_By_Person_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ReportSubReport1.Document.Dispose()
        ReportSubReport1.Dispose()
        ReportSubReport1 = Nothing
    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        '
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, _
                     Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        '
        Setup_Report_Data_Tables()
        ' A new subreport is made on each run and released in ReportEnd.
        ReportSubReport1 = New Absence_Report_Sub
        SubReport1.Report = ReportSubReport1
        '
        'Main SQL Query to build report.
        Dim Temp_String As String = Roster_Output_Project
        PassB = Temp_String
        Dim Temp_string2 As String
        If Roster_surnames = -1 Then
            Temp_string2 = " ORDER BY [sort_surname], [name], [Position1]"
        Else
            Temp_string2 = " ORDER BY [Surname], [primary_name], [Position1]" 'Use this ordering
        End If
        OpenSV("SELECT * FROM [qry_roster_report_availability_people] WHERE " & Temp_String & Temp_string2 & ";")
        '
    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > MaxRowSV Then
            ' Resetting here lets the report run again from the first row.
            pos = -1
            current_id = 0
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
