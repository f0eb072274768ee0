' Builds a one-page attendance analysis for a roll project over a date range. The FetchData
' handler reads attendance rows for each person, counts how often each service and absent type was
' marked, and turns each person's attendance into a percentage sorted into twenty 5% bands. It
' then adds visitor counts from a second query. Counts are averaged over total_records and written
' into fixed text boxes, with services and absent types placed in Roll_location order. When
' Include_graph is -1, Setup_graph_legend charts the same averages and band counts, so it relies
' on FetchData having already filled totals, visitors, diff, all_services, Attendance and
' Graph2_title in the shared state.
Imports GrapeCity.ActiveReports

Partial Public Class Roll_LookBack_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport


    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' pos is advanced on every call, and only a call that leaves it at zero or below goes on
        ' to build the report. Any later call sets EOF, so the detail section is produced once.
        pos = pos + 1

        If pos > 0 Then
            eArgs.EOF = True
            Exit Sub
        Else
            eArgs.EOF = False
        End If

        Dim percentage As Single
        Dim records_counted As Integer
        Dim i As Integer

        Dim attended As Integer
        Dim possible As Integer

        Dim count As Integer
        Dim value As Integer
        Dim added_record As Integer
        Dim services_attended_per_record As Integer

        ' The bounds pass through Fix_actual_Dates before they are placed between # delimiters,
        ' which the query text uses as date literals.
        Call Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        Call OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 &
                   " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")

        ' The person loop runs only when the attendance query returned at least one row, that is
        ' when MaxRowSV is above -1.
        If MaxRowSV > -1 Then
            For count = 0 To Master_Table.Rows.Count - 1
                added_record = 0
                attended = 0
                possible = 0

                ' Attendance rows are matched to each master row by taking the numeric value of
                ' its fourth column (index 3) and comparing it with person_id.
                Dim drw = Dtset_S_V.Tables(0).Select("person_id=" & Val(Master_Table.Rows(count).Item(3)))
                For Each dr As DataRow In drw

                    ' Marks that this person has at least one record in range. People with no
                    ' records get no percentage and are left out of records_counted and the
                    ' histogram.
                    added_record = -1

                    ' Every record adds the full number of expected services to possible, whatever
                    ' was actually attended.
                    possible += total_services_per_record
                    ' ReDim without Preserve gives 12 zeroed flags for each record, so marks from
                    ' the previous record cannot carry over before convert_roll_from_decimal is
                    ' given the stored attendance value.
                    ReDim attendance_found(11)
                    Dim use(11) As Integer


                    value = Mrow(dr, "attendance")
                    convert_roll_from_decimal(attendance_found, value)

                    Dim y As Integer
                    Dim person_attended As Integer
                    person_attended = 0
                    services_attended_per_record = 0

                    ' Slots 1 to 7 are services and count only when the service is selected for
                    ' analysis (Analysis_service = -1). Slots 8 to 11 are the absent types and are
                    ' counted in totals regardless of that selection.
                    For y = 1 To 11
                        If y < 8 Then
                            If Analysis_service(y) = -1 And attendance_found(y) = -1 Then
                                ' diff grows once per record that has at least one analysed
                                ' service, because person_attended is reset for every record
                                ' rather than for every person.
                                If person_attended = 0 Then diff += 1
                                person_attended = -1


                                services_attended_per_record += 1
                                totals(y) += 1
                                attended += 1
                            End If
                        Else
                            If attendance_found(y) = -1 Then
                                totals(y) += 1
                                ' include_as_full is indexed from 0, so slot 8 reads element 0.
                                ' When it is set, the mark credits the record as if every expected
                                ' service was attended. Together with service marks on the same
                                ' record, this can push attended above possible.
                                If include_as_full(y - 8) = -1 Then
                                    attended += total_services_per_record
                                End If
                            End If
                        End If
                    Next
                    ' Example: with total_services_per_record = 3, a record with all three
                    ' analysed services marked adds 1 to all_services, and a record with two
                    ' marked adds nothing.
                    If services_attended_per_record = total_services_per_record Then
                        all_services += 1
                    End If
                Next

                If added_record = -1 Then

                    If possible > 0 Then
                        ' Example: 4 records at 2 services each give possible = 8, and 6 attended
                        ' gives 6 / 8 * 100 = 75%.
                        percentage = (attended / possible) * 100
                    End If
                    records_counted += 1
                    total_percentage = total_percentage + percentage
                    ' Bands are upper-inclusive steps of 5, and the first i with percentage <=
                    ' 5*(i+1) wins. So 75% lands in i = 14 and 75.1% lands in i = 15. A percentage
                    ' above 100 matches no band and is not counted.
                    For i = 0 To 19
                        If percentage <= 5 * (i + 1) Then
                            Attendance(i) += 1
                            Exit For
                        End If
                    Next
                End If
            Next
        End If

        ' Visitors come from a second query bounded by roll date ids pass7 to pass3 inclusive, and
        ' each row is added into visitors at its service_id. If MaxRowSV is -1, the loop body
        ' never runs.
        Call OpenSV("SELECT * FROM [Qry_roll_lookback_visitors] WHERE [roll_project_id]=" & pass2 &
                   " AND (([roll_date_id] <= " & pass3 & ") AND ([roll_date_id] >= " & pass7 & "));")
        For count = 0 To MaxRowSV
            value = ViewSV("service_id", count)
            visitors(value) += ViewSV("visitors", count)
            services_attended_per_record = ViewSV("visitors", count)
        Next
        ' Each tally becomes a per-record average by dividing by total_records, and visitors exist
        ' only for the seven service slots. The percentage average instead divides by
        ' records_counted, the number of people who had records.
        For count = 1 To 11
            totals(count) = totals(count) / total_records
            If count < 8 Then visitors(count) = visitors(count) / total_records
        Next
        diff = diff / total_records
        all_services = all_services / total_records
        If records_counted > 0 Then
            total_percentage = total_percentage / records_counted
        End If

        Dim service_no(7) As Integer
        Dim service_name(7) As String
        Dim absent(4) As Integer
        Dim absent_name(4) As String
        Dim service_ptr As Integer
        Dim absent_ptr As Integer


        ' Active activities are gathered in Roll_location order: the outer loop walks locations 1
        ' to 11 and the inner loop picks the activity placed at each one. Services (1–7) and
        ' absent types (8–11) fill separate lists starting at index 1, leaving index 0 unused.
        ' Example: if service 3 has location 1 and service 1 has location 2, service 3 fills row
        ' 1.
        service_ptr = 0
        absent_ptr = 0
        For use_location As Integer = 1 To 11
            For activity As Integer = 1 To 11
                If Roll_location(activity) = use_location AndAlso attend_active(activity) = -1 Then
                    If activity < 8 Then
                        service_ptr += 1
                        service_no(service_ptr) = activity
                        service_name(service_ptr) = attend_Name(activity)
                    Else
                        absent_ptr += 1
                        absent(absent_ptr) = activity
                        absent_name(absent_ptr) = attend_Name(activity)
                    End If

                End If
            Next
        Next


        Dim absent_found As Integer
        absent_found = 0
        ' Rows keep their slot position. A service not selected for analysis jumps to skip_data
        ' and leaves that row's boxes as they were, instead of moving later services up. Each row
        ' shows the member average, the visitor average and their sum, rounded to one decimal.
        For count = 1 To 7
            If service_no(count) > 0 Then
                value = service_no(count)

                Select Case count
                    Case 1
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service1.Text = service_name(1)
                        Attend1.Text = Math.Round(totals(value), 1)
                        visitors1.Text = Math.Round(visitors(value), 1)
                        total1.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 2
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service2.Text = service_name(2)
                        Attend2.Text = Math.Round(totals(value), 1)
                        visitors2.Text = Math.Round(visitors(value), 1)
                        total2.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 3
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service3.Text = service_name(3)
                        Attend3.Text = Math.Round(totals(value), 1)
                        visitors3.Text = Math.Round(visitors(value), 1)
                        total3.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 4
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service4.Text = service_name(4)
                        Attend4.Text = Math.Round(totals(value), 1)
                        visitors4.Text = Math.Round(visitors(value), 1)
                        total4.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 5
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service5.Text = service_name(5)
                        Attend5.Text = Math.Round(totals(value), 1)
                        visitors5.Text = Math.Round(visitors(value), 1)
                        total5.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 6
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service6.Text = service_name(6)
                        Attend6.Text = Math.Round(totals(value), 1)
                        visitors6.Text = Math.Round(visitors(value), 1)
                        total6.Text = Math.Round(totals(value) + visitors(value), 1)
                    Case 7
                        If Analysis_service(value) <> -1 Then GoTo skip_data
                        Service7.Text = service_name(7)
                        Attend7.Text = Math.Round(totals(value), 1)
                        visitors7.Text = Math.Round(visitors(value), 1)
                        total7.Text = Math.Round(totals(value) + visitors(value), 1)
                End Select
            End If

' The label only ends the current iteration, and the loop carries on with the next slot.
skip_data:
        Next

        ' Absent types have no visitor counts, so only their tally is shown. absent_found records
        ' whether any absent row was filled.
        For count = 1 To 4
            If absent(count) > 0 Then
                value = absent(count)

                Select Case count
                    Case 1
                        absent_found = -1
                        Absent1.Text = absent_name(1)
                        abs1.Text = Math.Round(totals(value), 1)
                    Case 2
                        absent_found = -1
                        Absent2.Text = absent_name(2)
                        abs2.Text = Math.Round(totals(value), 1)
                    Case 3
                        absent_found = -1
                        Absent3.Text = absent_name(3)
                        abs3.Text = Math.Round(totals(value), 1)
                    Case 4
                        absent_found = -1
                        Absent4.Text = absent_name(4)
                        abs4.Text = Math.Round(totals(value), 1)
                End Select
            End If
        Next

        ' The absent section's heading label and line are shown only when at least one absent type
        ' is active.
        If absent_found = -1 Then
            Label4.Visible = True
            Line3.Visible = True
        Else
            Label4.Visible = False
            Line3.Visible = False
        End If
        differant.Text = Math.Round(diff, 1)
        all.Text = Math.Round(all_services, 1)
        average.Text = Math.Round(total_percentage, 1) & "%"

        ' Writes each band's person count and stores the band's caption in Graph2_title, which
        ' Setup_graph_legend reads for the second chart, so this must run before it.
        For count = 0 To 19
            Select Case count

                Case 0
                    average0.Text = Attendance(count)
                    Graph2_title(count) = "0% - 5%"
                Case 1
                    average1.Text = Attendance(count)
                    Graph2_title(count) = "6% - 10%"
                Case 2
                    average2.Text = Attendance(count)
                    Graph2_title(count) = "11% - 15%"
                Case 3
                    average3.Text = Attendance(count)
                    Graph2_title(count) = "16% - 20%"
                Case 4
                    average4.Text = Attendance(count)
                    Graph2_title(count) = "21% - 25%"
                Case 5
                    average5.Text = Attendance(count)
                    Graph2_title(count) = "26% - 30%"
                Case 6
                    average6.Text = Attendance(count)
                    Graph2_title(count) = "31% - 35%"
                Case 7
                    average7.Text = Attendance(count)
                    Graph2_title(count) = "36% - 40%"
                Case 8
                    average8.Text = Attendance(count)
                    Graph2_title(count) = "41% - 45%"
                Case 9
                    average9.Text = Attendance(count)
                    Graph2_title(count) = "46% - 50%"
                Case 10
                    average10.Text = Attendance(count)
                    Graph2_title(count) = "51% - 55%"
                Case 11
                    average11.Text = Attendance(count)
                    Graph2_title(count) = "56% - 60%"
                Case 12
                    average12.Text = Attendance(count)
                    Graph2_title(count) = "61% - 65%"
                Case 13
                    average13.Text = Attendance(count)
                    Graph2_title(count) = "66% - 70%"
                Case 14
                    average14.Text = Attendance(count)
                    Graph2_title(count) = "71% - 75%"
                Case 15
                    average15.Text = Attendance(count)
                    Graph2_title(count) = "76% - 80%"
                Case 16
                    average16.Text = Attendance(count)
                    Graph2_title(count) = "81% - 85%"
                Case 17
                    average17.Text = Attendance(count)
                    Graph2_title(count) = "86% - 90%"
                Case 18
                    average18.Text = Attendance(count)
                    Graph2_title(count) = "91% - 95%"
                Case 19
                    average19.Text = Attendance(count)
                    Graph2_title(count) = "96% - 100%"

            End Select
        Next


        ' Charts are built last, after every tally has been averaged, and start after their own
        ' page break.
        If Include_graph = -1 Then
            PageBreak2.Enabled = True
            Setup_graph_legend()
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Report_Page_Number is given the footer's page box and this report each time the footer
        ' is formatted.
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs)
        ' Hands the header's title, logo and line controls to Setup_Report_Header.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Builds two bar charts from FetchData's results, using X_Legend and X_Data as parallel arrays
    ''' that grow one element at a time. Load_weekly_Graph_Values is called before either chart is
    ''' filled.
    ''' </summary>
    Public Sub Setup_graph_legend()
        Call Load_weekly_Graph_Values()
        Dim x_label As String
        x_label = ""
        Dim use_best_Fit As Integer
        Dim value As Integer
        Dim series_Count As Integer
        Dim graph_title As String
        use_best_Fit = 2
        Dim null_inhibit As Integer
        null_inhibit = -1
        Graph_Active = -1
        Dim services As Integer
        services = 0
        ' Unlike the table, this includes every active service whether or not it is selected for
        ' analysis, still in Roll_location order. Services show members plus visitors, and absent
        ' types show their tally alone.
        For use_location As Integer = 1 To 11
            For count = 1 To 11
                If Roll_location(count) = use_location AndAlso attend_active(count) = -1 Then
                    services += 1
                    ' Both arrays are extended by one from their current upper bound, so each
                    ' label stays at the same index as its value.
                    ReDim Preserve X_Legend(UBound(X_Legend) + 1)
                    ReDim Preserve X_Data(UBound(X_Data) + 1)
                    X_Legend(X_Legend.GetUpperBound(0)) = attend_Name(count)
                    If count < 8 Then
                        X_Data(X_Data.GetUpperBound(0)) = totals(count) + visitors(count)
                    Else
                        X_Data(X_Data.GetUpperBound(0)) = totals(count)
                    End If
                End If
            Next
        Next
        ' Two summary bars follow the activities. services counts every bar added here, so
        ' series_Count matches the number of entries appended.
        ReDim Preserve X_Legend(UBound(X_Legend) + 1)
        ReDim Preserve X_Data(UBound(X_Data) + 1)
        X_Legend(X_Legend.GetUpperBound(0)) = "Different People Attending"
        X_Data(X_Data.GetUpperBound(0)) = diff
        services += 1

        ReDim Preserve X_Legend(UBound(X_Legend) + 1)
        ReDim Preserve X_Data(UBound(X_Data) + 1)
        X_Legend(X_Legend.GetUpperBound(0)) = "Attended all Services"
        X_Data(X_Data.GetUpperBound(0)) = all_services
        services += 1

        series_Count = services
        graph_title = "Average Attendance"
        Call Chart_manage(ChartControl1, graph_title, x_label, X_Data, X_Legend, use_best_Fit, series_Count, null_inhibit)

        ' An upper bound of -1 leaves both arrays empty before the 20 band bars are added, so the
        ' second chart does not inherit the first chart's entries.
        ReDim Preserve X_Legend(-1)
        ReDim Preserve X_Data(-1)
        services = 0
        For count = 0 To 19

            services += 1
            ReDim Preserve X_Legend(UBound(X_Legend) + 1)
            ReDim Preserve X_Data(UBound(X_Data) + 1)
            X_Legend(X_Legend.GetUpperBound(0)) = Graph2_title(count)
            X_Data(X_Data.GetUpperBound(0)) = Attendance(count)
        Next
        series_Count = services
        graph_title = "Total People"
        ' The second chart shows how many people fall in each 5% band, labelled from Graph2_title.
        Call Chart_manage(ChartControl2, graph_title, x_label, X_Data, X_Legend, use_best_Fit, series_Count, null_inhibit)

    End Sub

End Class
