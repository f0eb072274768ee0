Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Check_List_08

    ''' <summary>
    ''' Row position shared by the fetch and end-of-report calls. It is a field so it carries over
    ''' between FetchData events, and it starts at -1 before the first row.
    ''' </summary>
    Dim pos As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs before any FetchData event, so the data tables are ready when the first row is fetched.
    ''' </summary>
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' ---------
        ' ---------
        ' Setup the report ready
        ' ---------
        ' ---------

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' ---------
        ' ---------
        ' Setup the report data tables
        ' ---------
        ' ---------

        Setup_Report_Data_Tables()

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim dummy1 As Integer
        Dim dummy2 As Integer
        ' The dummy counters are new on each call, so nothing written to them is kept.
        Retrieve_Report_Names2(dummy1, dummy2, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Nothing)

        '---------------
        '---------------
        'This is the code for the closing of the report.
        '---------------
        '---------------
        Retrieve_Report_End(pos, eArgs)
        ' now add the email to the email and SMS list.
        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        ' ---------
        ' ---------
        ' Define the display page number
        ' ---------
        ' ---------

        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        ' ---------
        ' ---------
        ' Setup the header if it's enabled
        ' ---------
        ' ---------

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
