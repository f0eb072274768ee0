Partial Public Class BarCode_01
    ''' <summary>
    ''' Row cursor shared by both fetch helpers on each FetchData call; it starts at -1, before the
    ''' first row.
    ''' </summary>
    Private pos As Int32 = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' Runs after Setup_Report and, being in ReportStart, before the first FetchData, so the
        ' data tables are ready when rows are read.
        Setup_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)
        ' Gets the same cursor and the fetch arguments after this row's names have been retrieved.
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
        ' The barcode is the first person id with "P" added, so an id of 123 prints as "123P".
        Barcode1.Text = Report_person_id(0) & "P"
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

End Class
