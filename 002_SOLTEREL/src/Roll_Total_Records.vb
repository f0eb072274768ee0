' Builds an ActiveReports section report that totals roll attendance marks per person for one
' project over a date range. At report start it loads the roll column details and queries the roll
' dates and attendance rows for the range. Between those two queries it calls Load_in_Titles,
' which gives each selected roll column a lettered slot in rp and decides whether an
' attendance-total and an absence-total column lead each row. Each Detail1_Format then counts one
' person's marks and writes the counts into output1 to output13 through rp. Load_in_Titles
' therefore has to run before any detail is formatted, because rp and the two total flags are set
' only there.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports System
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Public Class Roll_Total_Records
    ''' <summary>
    ''' Row cursor into Master_Table; it starts at -1 and is handed to Retrieve_Report_Names2 before
    ''' Detail1_Format indexes Master_Table with it, and FetchData reads it to decide end of data.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Holds the per-column marks decoded from one roll row; indexes 1 to 11 are read, and columns
    ''' 1 to 7 count as attendance while 8 to 11 count as absence.
    ''' </summary>
    Dim attendance_found(11) As Integer
    Dim attend_Name(11) As String
    ''' <summary>
    ''' Per-column enable flags filled at report start; Detail1_Format counts a column only when its
    ''' entry equals True, which as an Integer is -1.
    ''' </summary>
    Dim attend_active(11) As Integer
    ''' <summary>
    ''' Filled at report start together with the names and active flags.
    ''' </summary>
    Dim Roll_location(11) As Integer
    ''' <summary>
    ''' Maps a roll column index (0 to 11) to the output/label slot (1 to 13) it was given in
    ''' Load_in_Titles; a column left at 0 matches no Case in Detail1_Format and is never printed.
    ''' </summary>
    Dim rp(13) As Integer
    ''' <summary>
    ''' Per-column counts for the current person, re-zeroed by ReDim at the start of every
    ''' Detail1_Format.
    ''' </summary>
    Dim Totals_Collected(11) As Integer
    ''' <summary>
    ''' Set to True (-1) by Load_in_Titles when any of columns 1 to 7 is selected; the attendance
    ''' total then takes slot 1.
    ''' </summary>
    Dim attend_total_active As Integer
    ''' <summary>
    ''' Set to True (-1) when any of columns 8 to 11 is selected; the absence total takes slot 1 or
    ''' 2 depending on the flag above.
    ''' </summary>
    Dim absence_total_active As Integer
    Private Sub PC_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The three arrays are handed to the loader before anything else, because Load_in_Titles
        ' and Detail1_Format both read the names and active flags.
        Load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        ' Chooses "records" or "record" by whether the count in pass5 is above one.
        If pass5 > 1 Then
            Date_Range.Text = "Analysis between " & Report_lower_Date & " and " & Report_Upper_Date & ", " & pass5 & " records,  Project: " & PassB
        Else
            Date_Range.Text = "Analysis between " & Report_lower_Date & " and " & Report_Upper_Date & ", " & pass5 & " record,  Project: " & PassB
        End If
        ' Called before the queries are built, so the two SQL statements below use the same lower
        ' and upper dates.
        Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        'load up attendance data over range for this project
        OpenSV("SELECT * FROM [qry_roll_load_dates] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")
        ' Runs before the attendance query so rp and the total flags are ready before the first
        ' detail row is formatted.
        Load_in_Titles()
        OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND ([roll_date] <=#" & Report_Upper_Date & "#));")
    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' With pos at -1 and an empty Master_Table, -1 > -1 is false, so at least one detail still
        ' formats; that pass then relies on Retrieve_Report_Names2 returning -1.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim temp_text As String
        Dim tabing_adult As Integer
        Dim x As Integer
        Dim n As Integer
        Dim y_1 As Integer
        Dim Right_position_anchor As Integer
        Dim List_Adult_Children_Partners(5) As Integer
        Dim Attend_total As Integer
        Dim total_collect As Integer
        Dim temp_value As Integer
        ' Blanks all thirteen boxes first, so a zero count shows as empty rather than keeping the
        ' previous person's value.
        reset_output()


        Attend_total = 0
        ' ReDim with no Preserve gives a fresh zeroed array for this person; total_collect needs
        ' no reset because a procedure-level Dim starts at 0 on every call.
        ReDim Totals_Collected(11)
        ' Retries Retrieve_Report_Names2 until MaxRowSV is above -1; a return of -1 hides every
        ' control and abandons this detail.
        Do
            n = Retrieve_Report_Names2(tabing_adult, Right_position_anchor, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Children_name)
            If n = -1 Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            If MaxRowSV > -1 Then Exit Do
        Loop

        LRow("person_id=" & Val(Master_Table.Rows(pos)(3)))
        ' Column 3 of the current Master_Table row holds the person id used to pick this person's
        ' roll rows from the attendance dataset.
        Dim result() As System.Data.DataRow = Dtset_S_V.Tables(0).Select("person_id=" & Val(Master_Table.Rows(pos)(3)))
        ' Lets use the For Each statement to iterate through 
        For Each FoundRow In result
            Date_Short_Time(Mrow(FoundRow, "roll_date"))
            temp_value = Mrow(FoundRow, "attendance")
            ' The decoded marks land in attendance_found, overwriting what the previous roll row
            ' left there.
            convert_roll_from_decimal(attendance_found, temp_value)
            ' Marks in columns the report did not select are cleared, so they add nothing to the
            ' per-column counts or to either total.
            For y_1 = 1 To 11
                If Roll_Total_Analysis_Report(y_1) = 0 Then
                    attendance_found(y_1) = 0
                End If
            Next
            ' Worked example: with columns 2 and 9 active, selected and marked on one roll row,
            ' total_collect and Totals_Collected(2) go up by 1, and Attend_total and
            ' Totals_Collected(9) go up by 1.
            For n = 1 To 11
                If attend_active(n) = True Then
                    If attendance_found(n) = True Then
                        ' Columns 1 to 7 feed the attendance total; columns 8 to 11 feed
                        ' Attend_total, which Load_in_Titles labels "Absence Total".
                        If n < 8 Then
                            total_collect = total_collect + 1
                            Totals_Collected(n) = Totals_Collected(n) + 1
                        Else
                            Attend_total = Attend_total + 1
                            Totals_Collected(n) = Totals_Collected(n) + 1
                        End If
                    End If
                End If
            Next
        Next
        Dim temp_adding As Integer = 0
        ' The attendance total, when present, always occupies slot 1, matching the first legend
        ' entry built in Load_in_Titles.
        If attend_total_active = True Then
            If total_collect > 0 Then
                output1.Text = total_collect
            End If
            temp_adding = temp_adding + 1
        End If
        If absence_total_active = True Then
            ' With no attendance total, the absence total moves up into slot 1; otherwise it sits
            ' in slot 2.
            If attend_total_active = 0 Then
                If Attend_total > 0 Then
                    output1.Text = Attend_total
                End If
            Else
                If Attend_total > 0 Then
                    output2.Text = Attend_total

                End If
            End If
            temp_adding = temp_adding + 1
        End If
        ' Each column count goes to the box numbered rp(n), so it lines up with the label letter
        ' assigned in Load_in_Titles.
        For n = 1 To 11
            If Totals_Collected(n) > 0 Then
                Select Case rp(n)
                    Case 1
                        output1.Text = Totals_Collected(n)
                    Case 2
                        output2.Text = Totals_Collected(n)

                    Case 3
                        output3.Text = Totals_Collected(n)

                    Case 4
                        output4.Text = Totals_Collected(n)

                    Case 5
                        output5.Text = Totals_Collected(n)

                    Case 6
                        output6.Text = Totals_Collected(n)

                    Case 7
                        output7.Text = Totals_Collected(n)

                    Case 8
                        output8.Text = Totals_Collected(n)

                    Case 9
                        output9.Text = Totals_Collected(n)

                    Case 10
                        output10.Text = Totals_Collected(n)

                    Case 11
                        output11.Text = Totals_Collected(n)

                    Case 12
                        output12.Text = Totals_Collected(n)

                    Case 13
                        output13.Text = Totals_Collected(n)
                End Select
            End If
        Next

    End Sub
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub
    ''' <summary>
    ''' Builds the three legend texts, makes visible the labels and dividers for the slots in use,
    ''' fills rp, and thickens the divider after the total columns and the divider between
    ''' attendance and absence columns. Slots are handed out in order: the attendance total first,
    ''' then the absence total, then each selected column 0 to 11, with the letter advancing from
    ''' Chr(65) ("A") in step with each slot.
    ''' </summary>
    Sub Load_in_Titles()
        Dim ascii_value As Integer
        Dim legend_temp As String
        Dim legend_temp0 As String
        Dim legend_temp1 As String
        Dim legend_temp0_active As Integer
        Dim legend_temp1_active As Integer
        Dim legend_temp_alpha As String
        Dim legend_alpha_flag As Integer
        Dim legend_numeric As Integer
        Dim lt_col As Integer
        Dim lt_col1 As Integer
        Dim lt_col2 As Integer
        ascii_value = 65
        legend_temp0 = ""
        legend_temp1 = ""
        legend_temp = ""
        legend_numeric = 1
        ' Only the first selected attendance column matters here (Exit For); it adds one
        ' "Attendance Total" legend line and claims slot 1.
        For lt_col = 1 To 7
            If Roll_Total_Analysis_Report(lt_col) = True Then
                legend_temp = legend_temp & Chr(ascii_value) & " = Attendance Total" & Carriage_R
                ascii_value = ascii_value + 1
                L_Label1.Visible = True
                divider1.Visible = True
                legend_temp0_active = -1
                legend_numeric = legend_numeric + 1
                attend_total_active = True
                lt_col1 = 1
                Exit For
            End If
        Next
        For lt_col = 8 To 11
            If Roll_Total_Analysis_Report(lt_col) = True Then
                ' If legend_numeric is still 1, no attendance total was added, so the absence
                ' total takes slot 1 instead of slot 2.
                If legend_numeric = 1 Then
                    legend_temp = legend_temp & Chr(ascii_value) & " = Absence Total" & Carriage_R
                    L_Label1.Visible = True
                    divider1.Visible = True
                    lt_col1 = 1
                Else
                    legend_temp = legend_temp & Chr(ascii_value) & " = Absence Total" & Carriage_R
                    L_Label2.Visible = True
                    divider2.Visible = True
                    lt_col1 = 2
                End If
                legend_temp1_active = -1
                legend_numeric = legend_numeric + 1
                ascii_value = ascii_value + 1
                absence_total_active = True
                Exit For
            End If
        Next
        ' Thickens the divider after the last total column; any lt_col1 other than 1, including 0
        ' when neither total was added, thickens divider2.
        If lt_col1 = 1 Then
            divider1.LineWeight = 4
        Else
            divider2.LineWeight = 4
        End If
        legend_alpha_flag = 0

        For lt_col = 0 To 11

            If Roll_Total_Analysis_Report(lt_col) = True Then

                legend_temp_alpha = attend_Name(lt_col)
                ' At the first selected column above 7, lt_col2 records the slot just before it,
                ' which is the last slot before the absence columns begin.
                If lt_col > 7 Then
                    If legend_alpha_flag = 0 Then
                        lt_col2 = legend_numeric - 1
                        legend_alpha_flag = -1
                    End If
                Else
                    If legend_alpha_flag = -1 Then
                        lt_col2 = -1
                    End If
                End If

                ' legend_numeric is the next free slot; a slot above 13 matches no Case, so that
                ' column gets no label and its rp entry stays 0.
                Select Case legend_numeric

                    Case 1  'label A

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label1.Visible = True
                        divider1.Visible = True
                        rp(lt_col) = 1
                    Case 2  'label B

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label2.Visible = True
                        divider2.Visible = True
                        rp(lt_col) = 2
                    Case 3  'label C

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label3.Visible = True
                        divider3.Visible = True
                        rp(lt_col) = 3
                    Case 4  'label D

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label4.Visible = True
                        divider4.Visible = True
                        rp(lt_col) = 4
                    Case 5  'label E

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label5.Visible = True
                        divider5.Visible = True
                        rp(lt_col) = 5
                    Case 6  'label F

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label6.Visible = True
                        divider6.Visible = True
                        rp(lt_col) = 6
                    Case 7  'label G

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label7.Visible = True
                        divider7.Visible = True
                        rp(lt_col) = 7
                    Case 8  'label H

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label8.Visible = True
                        divider8.Visible = True
                        rp(lt_col) = 8
                    Case 9  'label I
                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label9.Visible = True
                        divider9.Visible = True
                        rp(lt_col) = 9
                    Case 10  'label J

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label10.Visible = True
                        divider10.Visible = True
                        rp(lt_col) = 10

                    Case 11  'label K

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label11.Visible = True
                        divider11.Visible = True
                        rp(lt_col) = 11
                    Case 12  'label L

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label12.Visible = True
                        divider12.Visible = True
                        rp(lt_col) = 12

                    Case 13  'label M

                        If lt_col < 8 Then
                            legend_temp0 = legend_temp0 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        Else
                            legend_temp1 = legend_temp1 & Chr(ascii_value) & " = " & legend_temp_alpha & Carriage_R
                        End If
                        L_Label13.Visible = True
                        divider13.Visible = True
                        rp(lt_col) = 13
                End Select


                ' The slot and the letter advance together, so letter and slot stay paired for the
                ' rest of the loop.
                legend_numeric = legend_numeric + 1
                ascii_value = ascii_value + 1
            End If
        Next
        ' Worked example: with columns 2 and 5 (attendance) and 9 (absence) selected, the slots
        ' are A and B for the totals, then C for column 2, D for column 5 and E for column 9. That
        ' makes lt_col2 = 4, so divider4 is thickened between D and E, and divider2 is thickened
        ' after the totals.
        If legend_temp0_active = -1 And legend_temp1_active = -1 And lt_col2 > -1 Then

            Select Case lt_col2
                Case 1
                    divider1.LineWeight = 4
                Case 2
                    divider2.LineWeight = 4
                Case 3
                    divider3.LineWeight = 4
                Case 4
                    divider4.LineWeight = 4
                Case 5
                    divider5.LineWeight = 4
                Case 6
                    divider6.LineWeight = 4
                Case 7
                    divider7.LineWeight = 4
                Case 8
                    divider8.LineWeight = 4
                Case 9
                    divider9.LineWeight = 4
                Case 10
                    divider10.LineWeight = 4
                Case 11
                    divider11.LineWeight = 4
                Case 12
                    divider12.LineWeight = 4
                Case 13
                    divider13.LineWeight = 4
            End Select
        End If

        ' Left1 is given the length minus two so that the separator added after the last entry is
        ' trimmed before the text is shown; each legend is shown only if something was added to
        ' it.
        If Len(legend_temp) > 0 Then
            legend_temp = Left1(legend_temp, Len(legend_temp) - 2)
            legend3.Text = legend_temp
            legend3.Visible = True
            Label2.Visible = True

        End If
        ' Legend1 lists the selected attendance columns (0 to 7); legend2 below lists the absence
        ' columns (8 to 11).
        If Len(legend_temp0) > 0 Then
            legend_temp0 = Left1(legend_temp0, Len(legend_temp0) - 2)
            Legend1.Text = legend_temp0
            Legend1.Visible = True
            Label4.Visible = True

        End If
        If Len(legend_temp1) > 0 Then
            legend_temp1 = Left1(legend_temp1, Len(legend_temp1) - 2)
            legend2.Text = legend_temp1
            Label1.Visible = True
            legend2.Visible = True

        End If
    End Sub
    ''' <summary>
    ''' Clears every output slot that rp can point at, 1 through 13.
    ''' </summary>
    Sub reset_output()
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
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
