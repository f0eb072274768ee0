' A report whose handlers lay out the page at start, fetch data through shared helpers on each
' FetchData event, number pages in the footer and fill the header before it prints.
Partial Public Class Check_List_13
    ''' <summary>
    ''' Row position kept on the instance, so it persists between FetchData events; both retrieval
    ''' calls use it.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        'Report Data Labels
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_Names2(Nothing, Nothing, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' This is the only call given the fetch event arguments, and it runs after the names
        ' retrieval with the same pos.
        Retrieve_Report_End(pos, eArgs)

        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
