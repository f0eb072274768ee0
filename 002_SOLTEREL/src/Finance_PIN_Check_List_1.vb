Public Class Finance_PIN_Check_List_1
    ' Let's track what rows we have already printed!
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' fill in the basic information and graphics about the report
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label)

        Setup_Report_Data_Tables()

        ' Load the recordset.
        OpenSV2("Qry_finance_pin_order")
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' format the fields
        Dim temp_id As Integer
        Dim temp_pin As Integer
        Dim found_it As Integer

Get_next_record:
        ' pos starts at -1, so the first fetch reads row 0.
        pos = pos + 1
        ' MaxRowSV2 is the last valid row index, not a count.
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False

        temp_id = ViewSV2("person_id", pos)
        temp_pin = ViewSV2("Personal_Pin", pos)

        ' Let's look in the master table to see if they are here.
        found_it = 0
        For j = 0 To Master_Table.Rows.Count - 1
            ' Column 3 of the master table must hold the person id.
            If temp_id = Master_Table.Rows(j).Item(3) Then
                found_it = -1
                Exit For
            End If
        Next j

        ' If not then get the next one.
        If found_it = 0 Then
            ' Rows whose person is not in the master table are skipped here, so one fetch can pass
            ' over many rows and none of them ever print.
            GoTo Get_next_record
        End If

        ' Now we have good numbers.

        ' Paint them.
        a_pin.Text = temp_pin
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
    End Sub
End Class
