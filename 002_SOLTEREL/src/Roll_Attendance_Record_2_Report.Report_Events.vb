' Builds a roll attendance grid report where each detail row is one person and up to 41 columns
' are roll dates in the chosen range. At report start it loads settings, sets up the layout, reads
' the roll dates for project pass2 and then opens the attendance records for the same range.
' FetchData keeps the report running while pos still points at a row of Master_Table.
' Detail1_Format gets the next name through Retrieve_Report_Names2, fills each date column from
' that person's attendance rows and writes a row total. The header and footer handlers add the
' title, logo and page number.
Partial Public Class Roll_Attendance_Record_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents divider38 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider39 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider40 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider42 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider41 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shows one person's sum of live service counts across all date columns, or blank when that
    ''' sum is zero.
    ''' </summary>
    Private WithEvents Out_Total As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Fills attend_active, which Detail1_Format later checks to decide which of the 11
        ' attendance slots are counted.
        Call load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)

        Call setup_report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call setup_report_data_tables()
        ' Runs before both queries, which splice Report_lower_Date and Report_Upper_Date between #
        ' marks as inclusive bounds on roll_date.
        Call fix_actual_dates(Report_lower_Date, Report_Upper_Date)

        ' Order matters as written: the date and absent-reason loaders run after this dates query
        ' and before the attendance query is opened, whose rows Detail1_Format later reads from
        ' Dtset_S_V.
        Call OpenSV("SELECT * FROM [qry_roll_load_dates] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")
        Call Load_In_Dates()
        Call Load_in_Absent_Reasons()
        Call OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")
    End Sub


    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' pos is only read here, so with 10 rows in Master_Table detail rows are requested while
        ' pos is 0 to 9 and the report ends once pos reaches 10.
        If pos > Master_Table.Rows.Count - 1 Then ' end of the list 
            eArgs.EOF = True
        Else ' continue anyway 
            eArgs.EOF = False
        End If

    End Sub


    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Called each time a page footer is formatted, so every page gets its number.
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim c_end As String = "" ' output digit
        Dim item_found As String = ""
        Out_Total.Text = ""
        Call reset_output()

        Dim result As Integer
        Dim c As Integer
        Dim d As Integer
        Dim Drow As Object

        Dim date_found As String
        Dim date_pos As Integer
        Dim Attendance_decimal As Integer
        Dim live_counter As Integer
        Dim sum_live As Integer

        ' retrieve name for person
        Do
            ' Repeats until MaxRowSV is above -1; a result of -1 calls Make_All_Objects_Invisible
            ' and exits before any column or total is written.
            result = Retrieve_Report_Names2(c, d, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Children_name)
            If result = -1 Then ' end of the report 
                Call Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
        Loop Until MaxRowSV > -1

        sum_live = 0
        Drow = LRow("person_id=" & Val(Master_Table.Rows(pos).Item(3)))
        ' Walks each attendance row whose person_id matches column index 3 of the current
        ' Master_Table row; a person with no rows leaves Out_Total empty.
        For Each Drow In Dtset_S_V.Tables(0).Select("person_id=" & Val(Master_Table.Rows(pos).Item(3)))
            date_found = Date_Short_Time(Mrow(Drow, "roll_date")) ' roll call date
            date_pos = 0
            ' Finds the roll date's column among date_records 1 to 41; if none matches, date_pos
            ' stays 0, the Select Case below writes no column, yet the value still adds to
            ' sum_live.
            For loopa As Integer = 1 To 41
                If date_records(loopa) = date_found Then
                    date_pos = loopa
                    Exit For
                    ' here we have the band to be included
                End If
            Next loopa

            ' The stored integer is split into attendance_found flags, then services 1 to 7 whose
            ' Analysis_service is 0 are cleared so they never count.
            Attendance_decimal = Mrow(Drow, "attendance") ' convert attendance to bit pattern
            Call convert_roll_from_decimal(attendance_found, Attendance_decimal)
            For loopb As Integer = 1 To 7 Step 1
                If Analysis_service(loopb) = 0 Then
                    attendance_found(loopb) = 0
                End If
            Next loopb
            live_counter = 0
            c_end = ""
            ' Slots 1 to 7 add to live_counter when both active and found (-1, the VB value of
            ' True); slots 8 to 11 set a letter, and a later slot overwrites an earlier one, e.g.
            ' 8 and 10 both set gives "C". A nonzero Gallanex_baptist_option clears the letter.
            For loop1 As Integer = 1 To 11 Step 1 ' loop around the possible attendance records
                If attend_active(loop1) = -1 Then ' record has to be logged
                    If attendance_found(loop1) = -1 Then
                        If loop1 < 8 Then ' live meeting
                            live_counter = live_counter + 1 ' count services
                        Else ' not attend care givers
                            If Gallanex_baptist_option = 0 Then
                                If loop1 = 8 Then c_end = "A"
                                If loop1 = 9 Then c_end = "B"
                                If loop1 = 10 Then c_end = "C"
                                If loop1 = 11 Then c_end = "D"
                            Else
                                c_end = ""
                            End If
                        End If
                    End If
                End If
            Next loop1
            ' A live count beats any letter: slots 2 and 5 give "2" even if slot 9 is set, slot 9
            ' alone gives "B", and nothing gives an empty cell.
            If live_counter = 0 Then
                If Len(c_end) > 0 Then
                    item_found = c_end
                Else
                    item_found = ""
                End If
            Else
                ' The Integer count is converted to text here.
                item_found = live_counter
            End If


            Select Case date_pos
                Case 1 : output1.Text = item_found
                Case 2 : output2.Text = item_found
                Case 3 : output3.Text = item_found
                Case 4 : output4.Text = item_found
                Case 5 : output5.Text = item_found
                Case 6 : output6.Text = item_found
                Case 7 : output7.Text = item_found
                Case 8 : output8.Text = item_found
                Case 9 : output9.Text = item_found
                Case 10 : output10.Text = item_found
                Case 11 : output11.Text = item_found
                Case 12 : output12.Text = item_found
                Case 13 : output13.Text = item_found
                Case 14 : output14.Text = item_found
                Case 15 : output15.Text = item_found
                Case 16 : output16.Text = item_found
                Case 17 : output17.Text = item_found
                Case 18 : output18.Text = item_found
                Case 19 : output19.Text = item_found
                Case 20 : output20.Text = item_found
                Case 21 : output21.Text = item_found
                Case 22 : output22.Text = item_found
                Case 23 : output23.Text = item_found
                Case 24 : output24.Text = item_found
                Case 25 : output25.Text = item_found
                Case 26 : output26.Text = item_found
                Case 27 : output27.Text = item_found
                Case 28 : output28.Text = item_found
                Case 29 : output29.Text = item_found
                Case 30 : output30.Text = item_found
                Case 31 : output31.Text = item_found
                Case 32 : output32.Text = item_found
                Case 33 : output33.Text = item_found
                Case 34 : output34.Text = item_found
                Case 35 : output35.Text = item_found
                Case 36 : output36.Text = item_found
                Case 37 : output37.Text = item_found
                Case 38 : output38.Text = item_found
                Case 39 : output39.Text = item_found
                Case 40 : output40.Text = item_found
                Case 41 : output41.Text = item_found
            End Select
            ' Val of a letter or an empty string is 0, so only live counts add up; columns "2",
            ' "B" and "1" total 3.
            sum_live = sum_live + Val(item_found)
        Next
        If sum_live > 0 Then
            Out_Total.Text = sum_live
        Else
            Out_Total.Text = ""
        End If
        ' Reached only for rows that were filled, not after the end-of-report exit above.
        Call Add_To_Email_SMS_Transfer_List(500, True)
    End Sub

    ''' <summary>
    ''' Left empty; the header content is set up in ReportHeader1_BeforePrint instead.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
