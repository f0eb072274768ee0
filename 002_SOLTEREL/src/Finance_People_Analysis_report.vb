''' <summary>
''' Builds an ActiveReports section report that totals each person's finance amounts for one project
''' over a date range. ReportStart lays out the report and opens two data sources: the project's
''' finance rows filtered by date, and a pin-order query. Detail1_Format then walks people through
''' the shared cursor pos and sums, averages and counts their "Data" rows. With pass3 = -1 it skips
''' people whose total is zero. FetchData uses the same cursor to end the report.
''' </summary>
Public Class Finance_People_Analysis_report

    ''' <summary>
    ''' Person cursor shared by Detail1_Format and Retrieve_Report_End. It starts at -1.
    ''' </summary>
    Private pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 1, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()

        t_Start.Text = Receipt_From_Date
        t_End.Text = Receipt_To_Date

        a_project.Text = PassB
        ' Runs before the dates are embedded as #...# literals in the query text below.
        Fix_actual_Dates(Receipt_From_Date, Receipt_To_Date)
        OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE [finance_project_id]=" & pass2 & " AND ([finance_date]>= #" & Receipt_From_Date & "# AND [finance_date]<=  #" & Receipt_To_Date & "#);")
        OpenSV2("Qry_finance_pin_order")
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_End(pos, eArgs)
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim lastName = ""
        Dim total As Decimal
        Dim avg As Single
        Dim recs As Integer
        Dim pid As Integer = 0
        Dim name_flag As Integer = 0
        Dim pin As Integer
        ' Each pass loads the next person. The sums are reset so a skipped person's values do not
        ' carry into the next one.
        Do
            total = 0
            avg = 0
            recs = 0
            ' A result of -1 means there are no people left, so every object is hidden and no
            ' blank detail row prints.
            If Retrieve_Report_Names2(pid, name_flag, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Children_name) = -1 Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            Dim x = Report_person_id(0)
            Dim drv = LRow2("person_id=" & x)
            ' A person with no pin-order row is skipped, but their alphabet heading is remembered.
            If drv.length > 0 Then
                pin = Vrow(drv(0)("Personal_Pin"))

                For Each dr As DataRow In LRow("person_id =" & x)
                    Dim amount As Single = Mrow(dr, "Data")
                    total += amount
                    recs += 1
                Next

                If recs > 0 Then
                    ' For example, amounts 10, 20 and 30 give a total of 60, recs 3 and avg 20.
                    avg = total / recs

                End If
                ' When pass3 is -1, zero totals keep the loop going. Any other case prints this
                ' person.
                If pass3 = -1 And total = 0 Then ' not a zero data set so print lastname
                    If Len(Alpha_Label.Text) > 0 Then
                        lastName = Alpha_Label.Text
                    End If
                Else
                    Exit Do
                End If

            Else
                If Len(Alpha_Label.Text) > 0 Then
                    lastName = Alpha_Label.Text
                End If
            End If
        Loop

        ' Carries a skipped person's heading letter over to the printed row.
        If Len(Alpha_Label.Text) = 0 Then
            If Len(lastName) > 0 Then
                Alpha_Label.Text = lastName
            End If
        End If
        Add_To_Email_SMS_Transfer_List(500, -1)

        ' The third and fourth arguments put negatives in parentheses and group digits.
        a_Total.Text = FormatCurrency(total, , , TriState.True, TriState.True)
        a_Average.Text = FormatCurrency(avg, , , TriState.True, TriState.True)
        a_pin.Text = CStr(pin)
        a_records.Text = CStr(recs)
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

End Class
