''' <summary>
''' Report that sets up its layout and data tables when it starts, then produces rows through shared
''' retrieval helpers on each fetch, with the pos field carrying the position between fetches; the
''' header and footer events fill in the title, logo and page number.
''' </summary>
Public Class Check_List_01
    ''' <summary>
    ''' Starts at -1 and, being a field, keeps its value across FetchData calls.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()

    End Sub


    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        Dim rt As Integer
        Dim ct As Integer
        Dim rd_ct As Integer
        Dim Default_Family_ID As Integer

        rd_ct = Retrieve_Report_Names2(rt, ct, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        ' Takes the same pos and the fetch arguments that FetchData received.
        Retrieve_Report_End(pos, eArgs)
        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format


        ' Runs on every page footer format.
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint


        Setup_Report_Header(Title, Logo, Header_line)

    End Sub


    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format


    End Sub


    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader1.Format


    End Sub
End Class
