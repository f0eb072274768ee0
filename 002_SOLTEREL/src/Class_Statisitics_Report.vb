' Produces a class statistics report with one detail row per class, showing the average, maximum
' and minimum number of sign-ins per date. ReportStart builds the class query from the department
' and class filters and loads the date, online and offline tables. FetchData then steps through
' the class rows using pos, counts each class's sign-ins on every date, and stores the results in
' the shared fields. Detail1_Format copies those fields into the text boxes, so the fields carry
' each row's values from FetchData to the Format call that follows it.
Partial Public Class Class_Statisitics_Report
    ''' <summary>
    ''' Index into the class rows; -1 means before the first row or after the last, and it is reset
    ''' when the data ends so the report can run again.
    ''' </summary>
    Private pos As Integer = -1
    Private Current_Class As String
    Private Current_Class_Id As Integer

    ''' <summary>
    ''' Per-class statistics written by FetchData and read by Detail1_Format.
    ''' </summary>
    Private avg As Single
    Private max As Integer
    Private min As Integer
    Private In_Time As Date
    Private out_Time As Date

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        Dim search_string_1 As String = ""    ' department
        Dim search_string_2 As String = ""    ' class filter
        Dim Num_Header As Integer
        Dim Number_Of_Records As Integer


        ' build  search strng


        If Sign_Department_Id > (-1) Then
            ' Marks that a department condition exists, so the class filter below is joined to it
            ' with AND.
            Num_Header = (-1)
            search_string_1 = " Department_ID=" & Sign_Department_Id
        Else
            search_string_1 = ""
        End If
        If Len(Sign_Class_Filter) > 0 Then
            If Num_Header = 0 Then
                search_string_2 = Sign_Class_Filter
            Else
                search_string_2 = " AND " & Sign_Class_Filter
            End If
        End If


        ' With no condition at all the whole query is opened, which avoids an empty Where clause.
        If Len(search_string_2) > 0 Or Len(search_string_1) > 0 Then
            Call OpenSV("SELECT * FROM [Qry_Sign_Class_load] Where " & search_string_1 & search_string_2 & ";")
        Else
            Call OpenSV("Qry_Sign_Class_load")
        End If


        Call OpenSV2("SELECT * FROM [tbl_Sign_Date] Where " & PassB)
        Call OpenSV3("Tbl_Sign_Online")
        Call OpenSV4("Tbl_Sign_Offline")


        ' The count shown in the title is the number of date rows loaded, not the number of
        ' classes; MaxRowSV2 is the last row index, hence the +1.
        Number_Of_Records = MaxRowSV2 + 1
        Report_Name.Text = "Class Statistics "
        If Number_Of_Records = 1 Then
            Report_Name.Text = Report_Name.Text & PassD & " (" & Number_Of_Records & " Record)"
        Else
            Report_Name.Text = Report_Name.Text & PassD & " (" & Number_Of_Records & " Records)"
        End If

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        pos = pos + 1


        ' Past the last class row, ends the data and sets pos back to -1.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = (-1)
            Exit Sub
        End If
        eArgs.EOF = False
        Current_Class = ViewSV("Class_G", pos)


        Current_Class_Id = ViewSV("Class_id", pos)


        Dim DayRow As DataRow
        Dim DateI As Integer
        Dim S_ID As Integer
        Dim sum As Integer
        Dim x As Integer

        ' Sentinels that any real day count replaces; if no dates are loaded they stay unchanged
        ' and are turned into 0 below.
        min = 100000
        max = -1

        sum = 0
        avg = 0.0#


            For DateI = 0 To Startup_Shutdown.MaxRowSV2


                x = 0
                S_ID = ViewSV2("Sign_date_id", DateI)


                ' Counts this class's sign-ins on this date in the online table; only Sign_In
                ' times later than the year 2000 count, so an unset Date, whose year is 1, is
                ' skipped.
                For Each DayRow In Startup_Shutdown.Dtset_S_V3.Tables(0).Select("Sign_Date_id=" + Str(S_ID) & " And Class_id=" & Str(Current_Class_Id))
                    In_Time = Mrow(DayRow, "Sign_In")

                    If In_Time.Year > 2000 Then
                        x = x + 1
                    End If

                Next

                ' Same count from the offline table, added to the same day total.
                For Each DayRow In Startup_Shutdown.Dtset_S_V4.Tables(0).Select("Sign_Date_id=" + Str(S_ID) & " And Class_id=" & Str(Current_Class_Id))
                    In_Time = Mrow(DayRow, "Sign_In")

                    If In_Time.Year > 2000 Then
                        x = x + 1
                    End If

                Next

                If x > max Then
                    max = x
                End If

                If x < min Then
                    min = x
                End If


                sum = sum + x
            Next

        If sum > 0 Then
            ' Averages over all dates, including days with no sign-ins; for example, day counts 2,
            ' 0 and 4 give sum 6, avg 2.0, max 4 and min 0.
            avg = Math.Round(sum / (Startup_Shutdown.MaxRowSV2 + 1), 1)
        End If

        If max = -1 Then
            max = 0
        End If

        If min = 100000 Then
            min = 0
        End If

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Class_Name.Text = ""
        T_average.Text = ""
        T_Max.Text = ""
        T_Min.Text = ""


        ' pos is -1 once the data has ended, so the fields are left blank.
        If pos = -1 Then
            Exit Sub
        End If

        Class_Name.Text = Current_Class
        T_average.Text = avg
        T_Max.Text = max
        T_Min.Text = min

    End Sub
End Class
