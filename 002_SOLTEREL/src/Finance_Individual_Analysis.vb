''' <summary>
''' Builds a finance report for one person and one finance project over a date range. ReportStart
''' creates a subreport and applies the shared report setup. It then queries the matching finance
''' rows and fills the record count, total, average, lowest and highest fields. ReportEnd disposes
''' the subreport that ReportStart created, so the two handlers must run as a pair. FetchData and
''' Detail1 share the pos cursor with helper routines.
''' </summary>
Public Class Finance_Individual_Analysis

    Private subreport As Finance_Individual_Analysis_sub = Nothing

    Private Sub Finance_Individual_Analysis_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        ' Disposes the subreport's document before the subreport itself, and relies on ReportStart
        ' having set subreport.
        subreport.Document.Dispose()
        subreport.Dispose()
        subreport = Nothing

    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        subreport = New Finance_Individual_Analysis_sub

        SubReport1.Report = subreport

        Report_Setup.Setup_Report(Me, 0, 1, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        t_Start.Text = PassA
        t_End.Text = PassB

        ' Sentinels: highest starts below and lowest above the expected values, so the first
        ' qualifying row replaces them.
        Dim highest As Single = -9999

        Dim lowest As Single = 100000000

        Dim count As Integer = 0

        Dim total As Decimal = 0

        Fix_actual_Dates(PassA, PassB)

        OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE [finance_project_id]=" + CStr(pass2) + " AND [Person_id]=" + CStr(pass3) + " AND ([finance_date]>= #" + PassA + "# AND [finance_date]<=  #" + PassB + "#);")

        ' A MaxRowSV of -1 means no rows matched, so the loop below runs zero times.
        If MaxRowSV = -1 Then
            highest = 0
            lowest = 0
        End If

        For x = 0 To MaxRowSV

            Dim datavalue As Single = CSng(ViewSV("Data", x))

            ' Only positive values can become lowest, so zeros and negatives are skipped; for
            ' example, values 0, 5 and 3 give lowest 3.
            If datavalue > 0 AndAlso datavalue < lowest Then lowest = datavalue

            If datavalue > highest Then highest = datavalue

            total += datavalue

            count += 1

        Next

        ' Clears sentinels no row replaced; for example, if every value is zero or negative,
        ' lowest stays 100000000 and is shown as 0.
        If lowest = 100000000 Then lowest = 0

        If highest = -9999 Then highest = 0

        Dim average As Single = 0

        ' The count guard avoids dividing by zero; for example, a total of 12 over 3 rows gives an
        ' average of 4.
        If count > 0 Then average = total / count

        t_Records.Text = CStr(count)

        t_Total.Text = FormatCurrency(total, -1, TriState.UseDefault, TriState.True, TriState.True)

        t_Average.Text = FormatCurrency(average, -1, TriState.UseDefault, TriState.True, TriState.True)

        t_Lowest.Text = FormatCurrency(lowest, -1, TriState.UseDefault, TriState.True, TriState.True)

        t_highest.Text = FormatCurrency(highest, -1, TriState.UseDefault, TriState.True, TriState.True)

        ' Hides the subreport when no row matched.
        If count = 0 Then SubReport1.Visible = False

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Retrieve_Report_End(pos, eArgs)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub

    ''' <summary>
    ''' Row cursor starting at -1, passed by FetchData and Detail1 to the retrieval helpers.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' When the helper returns -1, every object on the report is made invisible.
        If Retrieve_Report_Names2(0, 0, pos, 3, surname, Detail1, Alpha_Label, Adult_name, Children_name) = -1 Then Make_All_Objects_Invisible(Me)

    End Sub
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
