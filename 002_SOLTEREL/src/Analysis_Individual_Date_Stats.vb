' Builds a one-page ActiveReports analysis for a single individual-date record set. At report
' start it loads the matching rows, looks up each person's "in_date", and sorts the years elapsed
' up to the date in Startup_Shutdown.PassB into seventeen five-year bands. The counts, their
' percentages and an average fill the report fields and a chart. FetchData supplies exactly one
' detail pass, so these totals print once.
Imports GrapeCity.ActiveReports

Public Class Analysis_Individual_Date_Stats
    ''' <summary>
    ''' Starts at -1 so the first FetchData call moves it to 0 for the single detail row. The reset
    ''' to -1 on EOF lets a rerun start fresh.
    ''' </summary>
    Private pos As Integer = -1
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    ''' <summary>
    ''' Holds 17 counters, indices 0 to 16, one per band in xLabels; R_Percentage runs parallel to
    ''' it.
    ''' </summary>
    Dim Age(16) As Integer
    Dim R_Percentage(16) As Single


    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resets the class-level arrays so a rerun does not carry over counts from an earlier run;
        ' the fixed-size Age array is zeroed instead.
        Group_Name = {}
        Group_ID = {}
        Group_Count = {}
        Array.Clear(Age, 0, Age.Length)

        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)


        Report_Name.Text = Startup_Shutdown.PassC + " (Individual Date Analysis)"


        'Master Query
        Dim ss(0) As String
        Dim Temp_name(0) As String
        Dim found_date As Date
        found_date = Startup_Shutdown.PassB
        ' The query and the name "XX" are passed as parallel one-element arrays; the per-person
        ' lookup below reads the same "XX" data by that name.
        ss(0) = "SELECT * FROM [tbl_individual_date] WHERE [in_date_id]=" & Startup_Shutdown.pass3 & ";"
        Temp_name(0) = "XX"
        Call DB_Access.Report_DB(ss, Temp_name)

        Dim Total_Ages As Integer
        Dim Unknown_Dates As Integer

        ' Every master row counts toward the total, but the average and the percentages later
        ' divide by this total minus Unknown_Dates.
        Total_Found = Master_Table.Rows.Count

        For xx = 0 To Master_Table.Rows.Count - 1

            Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, xx)

            ' Column 3 of the master row is the person id used to filter the "XX" rows.
            Dim ff As Integer = Master_Table.Rows(xx).Item(3)

            Dim Date_Program_Started As String
            Dim fd As Date
            Dim Age_From_Filed_Date As Integer


            ' Stays 0 unless at least one usable in_date is found for this person; it decides
            ' whether the person counts as unknown.
            Dim hxr As Integer = 0


            'See if person has a (date of filing) or admission so that they can add to the average stay.
            For Each Found_Data As DataRow In Family_Data_Reports.Family_Table_Data("XX", "person_id=" & ff)

                Date_Program_Started = Mrow(Found_Data, "in_date")
                Date_Program_Started = Common_Dates.Date_Short_Time(Date_Program_Started)

                If Len(Date_Program_Started) = 0 Then
                    Exit For
                End If

                ' A date whose text contains "1800" is treated like a missing one and ends the
                ' search.
                If InStr(Date_Program_Started, "1800") > 0 Then
                    Exit For

                End If


                fd = CDate(Date_Program_Started)

                hxr = -1

                Dim hh As Integer = 0


                ' Whole days divided by 365 is rounded when stored in an Integer, so 1000 days
                ' gives 2.74 and becomes 3. This value feeds only the average, while the bands use
                ' Workout_Age.
                hh = DateDiff("d", fd, found_date) / 365


                Total_Ages = Total_Ages + hh
                ' Bands are upper-inclusive: 5 goes to Age(0), 12 goes to Age(2), and anything
                ' above 80 goes to Age(16). Each usable row adds to a band, so a person with
                ' several rows is counted several times.
                Age_From_Filed_Date = Workout_Age(CStr(fd), found_date)
                If Age_From_Filed_Date <= 5 Then
                    Age(0) = Age(0) + 1
                End If
                If Age_From_Filed_Date > 5 And Age_From_Filed_Date <= 10 Then
                    Age(1) = Age(1) + 1
                End If
                If Age_From_Filed_Date > 10 And Age_From_Filed_Date <= 15 Then
                    Age(2) = Age(2) + 1
                End If
                If Age_From_Filed_Date > 15 And Age_From_Filed_Date <= 20 Then
                    Age(3) = Age(3) + 1
                End If
                If Age_From_Filed_Date > 20 And Age_From_Filed_Date <= 25 Then
                    Age(4) = Age(4) + 1
                End If
                If Age_From_Filed_Date > 25 And Age_From_Filed_Date <= 30 Then
                    Age(5) = Age(5) + 1
                End If
                If Age_From_Filed_Date > 30 And Age_From_Filed_Date <= 35 Then
                    Age(6) = Age(6) + 1
                End If
                If Age_From_Filed_Date > 35 And Age_From_Filed_Date <= 40 Then
                    Age(7) = Age(7) + 1
                End If
                If Age_From_Filed_Date > 40 And Age_From_Filed_Date <= 45 Then
                    Age(8) = Age(8) + 1
                End If
                If Age_From_Filed_Date > 45 And Age_From_Filed_Date <= 50 Then
                    Age(9) = Age(9) + 1
                End If
                If Age_From_Filed_Date > 50 And Age_From_Filed_Date <= 55 Then
                    Age(10) = Age(10) + 1
                End If
                If Age_From_Filed_Date > 55 And Age_From_Filed_Date <= 60 Then
                    Age(11) = Age(11) + 1
                End If
                If Age_From_Filed_Date > 60 And Age_From_Filed_Date <= 65 Then
                    Age(12) = Age(12) + 1
                End If
                If Age_From_Filed_Date > 65 And Age_From_Filed_Date <= 70 Then
                    Age(13) = Age(13) + 1
                End If
                If Age_From_Filed_Date > 70 And Age_From_Filed_Date <= 75 Then
                    Age(14) = Age(14) + 1
                End If
                If Age_From_Filed_Date > 75 And Age_From_Filed_Date <= 80 Then
                    Age(15) = Age(15) + 1
                End If
                If Age_From_Filed_Date > 80 Then
                    Age(16) = Age(16) + 1
                End If

            Next

            'Count the people without a known date
            If hxr = 0 Then
                ' Added once per person with no usable date, however many rows they have.
                Unknown_Dates = Unknown_Dates + 1
            End If


        Next


        'workout total with/without group

        People_without_group = Total_Found - People_with_group

        'Insert Report variables for total pop and group

        average_adult.Text = average_calc(Total_Ages, Total_Found - Unknown_Dates)
        ' Total_done shows every master row, while the average on the line above uses only people
        ' with a known date.
        Total_done.Text = Total_Found
        unknown_date.Text = Unknown_Dates


        For dc = 0 To 16
            ' If Age(2)=3, Total_Found=20 and Unknown_Dates=5, this calls Percentage_Calc(3, 15).
            R_Percentage(dc) = Percentage_Calc(Age(dc), (Total_Found - Unknown_Dates))
        Next

        ' The band arrays go to the helpers by index, together with the name prefixes "AMOUNT" and
        ' "PERCENTAGE".
        Call Place_Report_Variable_integer(Me, "AMOUNT", Age)
        Call Place_Report_Variable_single(Me, "PERCENTAGE", R_Percentage)

        'chart

        Dim vHtitle As String
        Dim vVtitle As String
        Dim StartSet As Integer = 1
        Dim endSet As Integer = 5
        Dim p As Integer = -1
        ' Needs one label per Age index; "5-10" covers ages above 5 up to 10.
        Dim xLabels() As String = {"0-5", "5-10", "10-15", "15-20", "20-25", "25-30", "30-35", "35-40", "40-45", "45-50", "50-55", "55-60", "60-65", "65-70", "70-75", "75-80", "80+"}

        vHtitle = "People"
        vVtitle = "Age Range"

        Call Common_Graph.Chart_manage(ChartControl1, vHtitle, vVtitle, Age, xLabels, StartSet, endSet, p)


    End Sub

    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' The second call sets EOF and resets pos, so only one detail record is produced.
        If pos > 0 Then eArgs.EOF = True : pos = -1 : Exit Sub
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Fills the page-number field each time the footer is laid out.
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the header's title, logo and line just before the header is printed.
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
