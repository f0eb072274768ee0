''' <summary>
''' Connects this report's events to shared helpers: setup when the report starts, header setup
''' before the header prints, page numbering on the footer, and a fetch sequence on every FetchData.
''' The pos field starts at -1 and is held by the instance, so it carries across FetchData calls.
''' </summary>
Public Class Duty_Of_Care_01
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision,
                          Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

    End Sub


    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData


        Retrieve_Report_Names2(Nothing, Nothing, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' Runs after the name retrieval with the same pos field, and is the only call here that
        ' receives eArgs.
        Retrieve_Report_End(pos, eArgs)

        ' Runs on every FetchData, after both fetch helpers, with the fixed arguments 500 and -1.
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

    Private Sub ReportFooter1_Format(sender As Object, e As EventArgs) Handles ReportFooter1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
