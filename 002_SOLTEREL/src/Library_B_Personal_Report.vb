''' <summary>
''' Builds a one-record personal library report that stacks four subreports for items on loan,
''' overdue, reserved and history. Each subreport is shown only when its flag is -1 (True in Visual
''' Basic) and its query returns rows. ReportStart creates and stacks the subreports and runs the
''' queries, FetchData lets the detail print once, and ReportEnd disposes what ReportStart created.
''' Every query fills the same shared result set, so each visibility test must run before the next
''' OpenSV call replaces it.
''' </summary>
Public Class Library_B_Personal_Report
    ''' <summary>
    ''' Record cursor for FetchData, starting at -1 so the first fetch yields a row and moves it to
    ''' 0.
    ''' </summary>
    Dim pos As Integer = -1

    Dim Library_on_loan As Library_1_personal_on_loan = Nothing
    Dim Library_overdue As Library_1_personal_overdue = Nothing
    Dim Library_reserved As Library_1_personal_reserved = Nothing
    Dim Library_history As Library_1_personal_history = Nothing

    Private Sub Library_In_History_Report_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd

        ' Disposes each subreport's document and the subreport itself, then clears the field, so
        ' all four must have been created by ReportStart.
        Library_on_loan.Document.Dispose()
        Library_on_loan.Dispose()
        Library_on_loan = Nothing
        Library_overdue.Document.Dispose()
        Library_overdue.Dispose()
        Library_overdue = Nothing
        Library_reserved.Document.Dispose()
        Library_reserved.Dispose()
        Library_reserved = Nothing
        Library_history.Document.Dispose()
        Library_history.Dispose()
        Library_history = Nothing
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        Setup_Report_Data_Tables()

        Title.Text = PassA + " " + PassB

        Library_on_loan = New Library_1_personal_on_loan
        Library_overdue = New Library_1_personal_overdue
        Library_reserved = New Library_1_personal_reserved
        Library_history = New Library_1_personal_history

        SubReport1.Report = Library_on_loan
        SubReport2.Report = Library_overdue
        SubReport3.Report = Library_reserved
        SubReport4.Report = Library_history

        Position_sub(SubReport1)
        Position_sub(SubReport2)
        Position_sub(SubReport3)
        Position_sub(SubReport4)

        ' Everything starts hidden, and the checks below turn on only the subreports whose data is
        ' wanted and present.
        SubReport1.Visible = False
        SubReport2.Visible = False
        SubReport3.Visible = False
        SubReport4.Visible = False

        If pass4 = -1 Or pass5 = -1 Then
            OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & library_id & " AND [Person_id]=" & pass1 & ";")
            If pass4 = -1 AndAlso MaxRowSV > -1 Then SubReport1.Visible = True

            ' The overdue check reads the on-loan rows still loaded by the query above, which is
            ' why it sits inside this block.
            If pass5 = -1 Then
                Dim xview3 As Object = Now.Day
                Dim curr_date As Integer
                ' Rebuilding today's date with DateSerial drops the time of day, so it compares as
                ' a whole day count.
                curr_date = DateSerial(Year(Now), Month(Now), xview3).ToOADate

                For i2 As Integer = 0 To MaxRowSV
                    Dim Start_Date As String = ViewSV("Loan_date", i2)
                    Dim days As Integer = ViewSV("loan_days", i2)
                    ' The due date is the loan date plus loan_days. For example, a loan on day 100
                    ' for 14 days is due on day 114 and counts as overdue only from day 115,
                    ' because the test is strictly greater.
                    Dim end_date As Date = DateAdd("d", days, Start_Date)
                    xview3 = end_date.Day
                    Dim end_DATE2 As Integer = DateSerial(Year(end_date), Month(end_date), xview3).ToOADate
                    If curr_date > end_DATE2 Then
                        SubReport2.Visible = True
                        ' One overdue item is enough, so scanning stops at the first.
                        Exit For
                    End If
                Next
            End If
        End If

        If pass6 = -1 Then
            OpenSV("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & library_id & " AND [Person_id]=" & pass1 & ";")
            If MaxRowSV > -1 Then SubReport3.Visible = True
        End If

        If pass7 = -1 Then
            OpenSV("SELECT * FROM [qry_library_asset_history] where [library_id] = " & library_id & " AND [Person_id]=" & pass1 & ";")
            If MaxRowSV > -1 Then SubReport4.Visible = True
        End If
    End Sub

    Dim object_position As Integer

    Sub Position_sub(ByVal sub_report As GrapeCity.ActiveReports.SectionReportModel.SubReport)
        ' Each call steps one millimetre lower, giving the four subreports tops of 1, 2, 3 and 4
        ' mm, each 1 mm tall.
        object_position += 1
        sub_report.Left = 0
        sub_report.Height = MMToInches(1)
        sub_report.Top = MMToInches(object_position)
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos = 0 Then
            ' The second fetch finds pos at 0 and ends the data, so the detail section prints
            ' exactly once.
            eArgs.EOF = True
        Else
            eArgs.EOF = False
            pos += 1
        End If
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
