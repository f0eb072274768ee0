' Builds a roll attendance grid: one line per person from Master_Table, and up to 23 date columns
' taken from the roll dates of project pass2 that fall inside the report's date range. At report
' start, the dates query fills the column headers and date_records, and the absence legend is set.
' The attendance query is opened last so that Detail1_Format can select each person's rows from
' Dtset_S_V. Each detail pass decodes every attendance row into the attendance_found flags, turns
' the active flags into a count or an A to D letter, writes it under the column whose header date
' matches, and sums the counts into Out_Total. FetchData keeps the report running until pos passes
' Master_Table's last row.
Imports GrapeCity.ActiveReports.Document.Section

Public Class Roll_Attendance_Record_1_Report
    ''' <summary>
    ''' Row index into Master_Table for the current person. It starts at -1, before the first row,
    ''' is tested by FetchData, and is changed in this file only by being passed to
    ''' Retrieve_Report_Names2.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Flags indexed 1 to 11, refilled for each attendance row by convert_roll_from_decimal, where
    ''' -1 means the option is set. Slots 1 to 7 are counted and slots 8 to 11 are the A to D
    ''' absence reasons.
    ''' </summary>
    Dim attendance_found(11) As Integer 'has the attendance been found
    ''' <summary>
    ''' Option names by index 1 to 11, loaded at report start. Names 8 to 11 become the A to D
    ''' legend text.
    ''' </summary>
    Dim attend_Name(11) As String
    ''' <summary>
    ''' A value of -1 marks an option as in use. Only options with -1 here are counted or lettered
    ''' in Detail1_Format and listed in the legend.
    ''' </summary>
    Dim attend_active(11) As Integer
    Dim Roll_location(11) As Integer
    ''' <summary>
    ''' Header date text, where slot n holds the text shown over column n. Only slots 1 to 23 are
    ''' written and read.
    ''' </summary>
    Dim date_records(50) As String

    ''' <summary>
    ''' Order matters here. The option arrays are loaded before Load_in_Absent_Reasons reads them.
    ''' Load_In_Dates reads the dates result through ViewSV and MaxRowSV, so it runs between the two
    ''' queries. The attendance query is opened last for the detail rows.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        'load in attendance deatails
        load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)

        '****************************************************
        'Setup Report Section is to here
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        ' Report_lower_Date and Report_Upper_Date go into both queries below, so they are fixed
        ' before either query is opened.
        Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)

        ' The bounds sit inside # delimiters as Access date literals and are both inclusive. pass2
        ' picks the project through roll_project_id.
        OpenSV("SELECT * FROM [qry_roll_load_dates] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")

        Call Load_In_Dates()
        Call Load_in_Absent_Reasons()

        ' Uses the same project and date filter as the dates query. Detail1_Format later filters
        ' this result by person_id through Dtset_S_V.
        OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")

    End Sub


    ''' <summary>
    ''' Tells the engine when to stop producing detail lines. With 5 rows in Master_Table, EOF turns
    ''' true once pos reaches 5.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub


    ''' <summary>
    ''' The page number is set each time the page footer is formatted.
    ''' </summary>
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' Fills one person's line. It blanks the 23 cells, picks the person, then for each of that
    ''' person's attendance rows puts a count or letter under that row's date column and adds the
    ''' counts into Out_Total.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim NRow As Object
        Dim away_value As String = ""
        Dim out_val As String = ""
        Out_Total.Text = ""
        ' Cells are cleared first because only cells whose date matches an attendance row are
        ' written below. Without this, the previous person's values would remain.
        reset_output()

        Dim absent_instance As Integer
        Dim People_Alpha_sort As Integer
        Dim ID_Number1 As Integer


        'load in record
        Do
            ' A return of -1 hides every object and ends this pass with nothing printed and no
            ' transfer-list entry. Otherwise the call repeats until MaxRowSV is 0 or more.
            If Retrieve_Report_Names2(People_Alpha_sort, ID_Number1, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Children_name) = -1 Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
        Loop Until MaxRowSV > -1

        'go through the records
        Dim absent_string As String
        Dim absent_instance_pos As Integer
        Dim dateFound As Integer
        Dim attendance_Decimal As Integer
        Dim out_count As Integer
        Dim outTotal As Integer = 0


        NRow = LRow("person_id=" & Val(Master_Table.Rows(pos).Item(3)))
        ' Loops over each attendance row whose person_id equals the numeric value of column 3 of
        ' the current Master_Table row. A person with no rows leaves every cell and the total
        ' blank.
        For Each NRow In Dtset_S_V.Tables(0).Select("person_id=" & Val(Master_Table.Rows(pos).Item(3)))
            ' Formatted with the same Date_Short_Time call used for the column headers, so a plain
            ' string compare can find the column.
            absent_string = Date_Short_Time(Mrow(NRow, "roll_date"))
            dateFound = 0
            ' Finds the header column for this date. dateFound stays 0 when no column matches, for
            ' example a date after the 23rd column. In that case no cell is written below, yet the
            ' value still adds to the total.
            For absent_instance_pos = 1 To 23
                If date_records(absent_instance_pos) = absent_string Then
                    dateFound = absent_instance_pos
                    Exit For
                End If
            Next
            'date found and
            'date records found convert number
            attendance_Decimal = CInt(Mrow(NRow, "attendance"))
            ' Decodes the stored number into the attendance_found flags that the loops below read.
            convert_roll_from_decimal(attendance_found, attendance_Decimal)

            'take out options that do not apply in the months
            For absent_instance = 1 To 7
                ' Options 1 to 7 with an Analysis_service value of 0 are cleared, so they are
                ' neither counted nor shown. Reasons 8 to 11 are not filtered here.
                If Analysis_service(absent_instance) = 0 Then
                    attendance_found(absent_instance) = 0
                End If
            Next

            'produce output
            out_count = 0
            ' Reset for each attendance row so a letter from an earlier date does not carry into
            ' this one.
            away_value = ""
            ' Only options that are both in use (attend_active -1) and set (attendance_found -1)
            ' take part.
            For absent_instance = 1 To 11
                If attend_active(absent_instance) = -1 Then
                    If attendance_found(absent_instance) = -1 Then

                        ' Options 1 to 7 each add one to the count.
                        If absent_instance < 8 Then
                            out_count = out_count + 1
                        Else
                            ' Flags 8 to 11 are absence reasons shown as A to D. If more than one
                            ' is set, the highest index wins. They are left blank when
                            ' Gallanex_baptist_option is not 0, which matches the hidden legend.
                            If Gallanex_baptist_option = 0 Then

                                If absent_instance = 8 Then
                                    away_value = "A"
                                End If
                                If absent_instance = 9 Then
                                    away_value = "B"
                                End If
                                If absent_instance = 10 Then
                                    away_value = "C"
                                End If
                                If absent_instance = 11 Then
                                    away_value = "D"
                                End If
                            Else
                                away_value = ""
                            End If

                        End If


                    End If
                End If

            Next
            ' A count wins over a letter. With options 1 and 3 set plus reason 9, the cell shows
            ' 2. With only reason 10 set it shows C, and with nothing set it is blank.
            If out_count = 0 Then
                If Len(away_value) > 0 Then
                    out_val = away_value
                Else
                    out_val = ""
                End If
            Else
                out_val = CStr(out_count)
            End If

            ' Writes the value into the matching column. If two of this person's rows share a
            ' date, the later row overwrites the cell, though both add to the total.
            Select Case dateFound
                Case 1
                    output1.Text = out_val
                Case 2
                    output2.Text = out_val
                Case 3
                    output3.Text = out_val
                Case 4
                    output4.Text = out_val
                Case 5
                    output5.Text = out_val
                Case 6
                    output6.Text = out_val
                Case 7
                    output7.Text = out_val
                Case 8
                    output8.Text = out_val
                Case 9
                    output9.Text = out_val
                Case 10
                    output10.Text = out_val
                Case 11
                    output11.Text = out_val
                Case 12
                    output12.Text = out_val
                Case 13
                    output13.Text = out_val
                Case 14
                    output14.Text = out_val
                Case 15
                    output15.Text = out_val
                Case 16
                    output16.Text = out_val
                Case 17
                    output17.Text = out_val
                Case 18
                    output18.Text = out_val
                Case 19
                    output19.Text = out_val
                Case 20
                    output20.Text = out_val
                Case 21
                    output21.Text = out_val
                Case 22
                    output22.Text = out_val
                Case 23
                    output23.Text = out_val
            End Select

            ' Val gives 0 for a letter or a blank, so only counts add up. Cells of 2, C and 1 give
            ' a total of 3.
            outTotal = CInt(outTotal + Val(out_val))
        Next

        'Total column
        If outTotal > 0 Then
            Out_Total.Text = CStr(outTotal)
        Else
            Out_Total.Text = ""
        End If

        ' Runs once for each person line that gets this far. The early exit above skips it.
        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    ''' <summary>
    ''' Nothing is set here. The header contents are filled in ReportHeader1_BeforePrint through
    ''' Setup_Report_Header.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    ''' <summary>
    ''' Turns each row of the dates result into the next column, up to 23. For each one it shows the
    ''' divider, header and output cell, writes the formatted date as the header text, and stores
    ''' the same text in date_records for matching in Detail1_Format.
    ''' </summary>
    Sub Load_In_Dates()
        Dim column_number As Integer = 1
        Dim date_returned As String
        Dim loop1 As Integer
        '**************************************************
        'show all the columns required

        For loop1 = 0 To MaxRowSV
            Select Case column_number
                Case 1
                    divider1.Visible = True
                    date1.Visible = True
                    output1.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date1.Text = date_returned
                    date_records(column_number) = date_returned
                Case 2
                    divider2.Visible = True
                    date2.Visible = True
                    output2.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date2.Text = date_returned
                    date_records(column_number) = date_returned
                Case 3
                    divider3.Visible = True
                    date3.Visible = True
                    output3.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date3.Text = date_returned
                    date_records(column_number) = date_returned
                Case 4
                    divider4.Visible = True
                    date4.Visible = True
                    output4.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date4.Text = date_returned
                    date_records(column_number) = date_returned

                Case 5
                    divider5.Visible = True
                    date5.Visible = True
                    output5.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date5.Text = date_returned
                    date_records(column_number) = date_returned
                Case 6
                    divider6.Visible = True
                    date6.Visible = True
                    output6.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date6.Text = date_returned
                    date_records(column_number) = date_returned
                Case 7
                    divider7.Visible = True
                    date7.Visible = True
                    output7.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date7.Text = date_returned
                    date_records(column_number) = date_returned

                Case 8
                    divider8.Visible = True
                    date8.Visible = True
                    output8.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date8.Text = date_returned
                    date_records(column_number) = date_returned

                Case 9
                    divider9.Visible = True
                    date9.Visible = True
                    output9.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date9.Text = date_returned
                    date_records(column_number) = date_returned
                Case 10
                    divider10.Visible = True
                    date10.Visible = True
                    output10.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date10.Text = date_returned
                    date_records(column_number) = date_returned
                Case 11
                    divider11.Visible = True
                    date11.Visible = True
                    output11.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date11.Text = date_returned
                    date_records(column_number) = date_returned
                Case 12
                    divider12.Visible = True
                    date12.Visible = True
                    output12.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date12.Text = date_returned
                    date_records(column_number) = date_returned

                Case 13
                    divider13.Visible = True
                    date13.Visible = True
                    output13.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date13.Text = date_returned
                    date_records(column_number) = date_returned


                Case 14
                    divider14.Visible = True
                    date14.Visible = True
                    output14.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date14.Text = date_returned
                    date_records(column_number) = date_returned

                Case 15
                    divider15.Visible = True
                    date15.Visible = True
                    output15.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date15.Text = date_returned
                    date_records(column_number) = date_returned

                Case 16
                    divider16.Visible = True
                    date16.Visible = True
                    output16.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date16.Text = date_returned
                    date_records(column_number) = date_returned

                Case 17
                    divider17.Visible = True
                    date17.Visible = True
                    output17.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date17.Text = date_returned
                    date_records(column_number) = date_returned

                Case 18
                    divider18.Visible = True
                    date18.Visible = True
                    output18.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date18.Text = date_returned
                    date_records(column_number) = date_returned

                Case 19
                    divider19.Visible = True
                    date19.Visible = True
                    output19.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date19.Text = date_returned
                    date_records(column_number) = date_returned


                Case 20
                    divider20.Visible = True
                    date20.Visible = True
                    output20.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date20.Text = date_returned
                    date_records(column_number) = date_returned


                Case 21
                    divider21.Visible = True
                    date21.Visible = True
                    output21.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date21.Text = date_returned
                    date_records(column_number) = date_returned

                Case 22
                    divider22.Visible = True
                    date22.Visible = True
                    output22.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date22.Text = date_returned
                    date_records(column_number) = date_returned
                Case 23
                    divider23.Visible = True
                    date23.Visible = True
                    output23.Visible = True
                    date_returned = Date_Short_Time(CStr(ViewSV("roll_date", loop1)))
                    date23.Text = date_returned
                    date_records(column_number) = date_returned
            End Select
            column_number = column_number + 1
        Next

        ' After the loop, column_number is one past the last filled column, so this shows the
        ' divider to its right as a closing line. For example, 5 dates leave column_number at 6
        ' and show divider6. No dates leave it at 1, and more than 23 dates leave it at 25 or
        ' above; neither case shows a closing divider.
        Select Case column_number

            Case 2
                divider2.Visible = True
            Case 3
                divider3.Visible = True
            Case 4
                divider4.Visible = True
            Case 5
                divider5.Visible = True
            Case 6
                divider6.Visible = True
            Case 7
                divider7.Visible = True
            Case 8
                divider8.Visible = True
            Case 9
                divider9.Visible = True
            Case 10
                divider10.Visible = True
            Case 11
                divider11.Visible = True
            Case 12
                divider12.Visible = True
            Case 13
                divider13.Visible = True

            Case 14
                divider14.Visible = True
            Case 15
                divider15.Visible = True
            Case 16
                divider16.Visible = True
            Case 17
                divider17.Visible = True
            Case 18
                divider18.Visible = True
            Case 19
                divider19.Visible = True
            Case 20
                divider20.Visible = True

            Case 21
                divider21.Visible = True

            Case 22
                divider22.Visible = True
            Case 23
                divider23.Visible = True
            Case 24
                divider24.Visible = True

        End Select


    End Sub

    ''' <summary>
    ''' Sets the legend text for each absence reason 8 to 11 that is in use, lettered A to D in the
    ''' same order Detail1_Format uses. A reason not in use leaves its label's text unchanged.
    ''' </summary>
    Sub Load_in_Absent_Reasons()
        If attend_active(8) = -1 Then
            Away1.Text = "A = " & attend_Name(8)
        End If

        If attend_active(9) = -1 Then
            Away2.Text = "B = " & attend_Name(9)
        End If

        If attend_active(10) = -1 Then
            Away3.Text = "C = " & attend_Name(10)
        End If
        If attend_active(11) = -1 Then
            Away4.Text = "D = " & attend_Name(11)
        End If

        ' When Gallanex_baptist_option is -1, the legend labels and the roll_date control are
        ' hidden. Detail1_Format blanks the letters for any value other than 0.
        If Gallanex_baptist_option = -1 Then
            Away1.Visible = False
            Away2.Visible = False
            Away3.Visible = False
            Away4.Visible = False
            roll_date.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Blanks all 23 date cells. It is called at the start of every Detail1_Format pass, before any
    ''' cell is written.
    ''' </summary>
    Public Sub reset_output()
        output1.Text = ""
        output2.Text = ""
        output3.Text = ""
        output4.Text = ""
        output5.Text = ""
        output6.Text = ""
        output7.Text = ""
        output8.Text = ""
        output9.Text = ""
        output10.Text = ""
        output11.Text = ""
        output12.Text = ""
        output13.Text = ""
        output14.Text = ""
        output15.Text = ""
        output16.Text = ""
        output17.Text = ""
        output18.Text = ""
        output19.Text = ""
        output20.Text = ""
        output21.Text = ""
        output22.Text = ""
        output23.Text = ""
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub
End Class
