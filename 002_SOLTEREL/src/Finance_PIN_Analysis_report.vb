''' <summary>
''' Builds a per-person finance report for one project and date range: ReportStart sets up the
''' layout, fills the range and project labels, then opens the SV finance rows and the SV2 PIN
''' ordering. Each Detail1 band walks forward through SV2 with the shared cursor pos, skips people
''' not in Master_Table column 3 (or with a zero total when pass3 is -1), and prints that person's
''' payment total, average, PIN and row count. FetchData ends the report once pos passes MaxRowSV2.
''' </summary>
Public Class Finance_PIN_Analysis_report
    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads SV2 row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 1, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Report_Setup.Setup_Report_Data_Tables()

        t_Start.Text = Receipt_From_Date
        t_End.Text = Receipt_To_Date
        a_project.Text = PassB

        Call Fix_actual_Dates(Receipt_From_Date, Receipt_To_Date)

        ' The project id and both dates are concatenated into the SQL text, with the dates wrapped
        ' in # delimiters.
        Call OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE [finance_project_id]=" & pass2 & " AND ([finance_date]>= #" & Receipt_From_Date & "# AND [finance_date]<=  #" & Receipt_To_Date & "#);")
        Call OpenSV2("Qry_finance_pin_order")

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
' Jumping back here resets the sums and tries the next SV2 row, so one band prints the first
' qualifying person at or after the cursor.
check_again:
        Dim ftotal As Decimal = 0
        Dim average As Decimal = 0
        Dim cnt As Integer = 0
        Dim pay As Decimal
        pos += 1 'advance loop by 1
        If pos > MaxRowSV2 Then 'are we at end?
            ' Running out of rows mid-band hides every object, leaving that band blank.
            Call Make_All_Objects_Invisible(Me)
            Exit Sub
        End If

        Dim pin2 As Integer = ViewSV2("person_id", pos)
        Dim pin As Integer = ViewSV2("Personal_Pin", pos)
        Dim flag As Integer = 0

        ' If no Master_Table row matches, flag stays 0 and the row is skipped.
        For p = 0 To Master_Table.Rows.Count - 1
            If pin2 = Master_Table.Rows(p)(3) Then
                flag = -1
                Exit For
            End If
        Next
        If flag = 0 Then GoTo check_again


        For Each row4 As DataRow In LRow("person_id =" & pin2)
            pay = Mrow(row4, "Data") 'pull payment from table #2
            ftotal += pay
            cnt += 1 'increase count by 1 if row was selected
        Next
        ' With no rows, cnt is 0 and average stays 0; payments 10 and 30 give total 40, average
        ' 20.
        If cnt > 0 Then
            average = ftotal / cnt
        End If
        If pass3 = -1 Then
            If ftotal = 0 Then
                GoTo check_again
            End If
        End If
        a_Total.Text = FormatCurrency(ftotal, -1, TriState.UseDefault, TriState.True, TriState.True)
        a_Average.Text = FormatCurrency(average, -1, TriState.UseDefault, TriState.True, TriState.True)
        a_pin.Text = pin
        a_records.Text = cnt
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
