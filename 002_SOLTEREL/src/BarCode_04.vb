' Prints one barcode per person record with ActiveReports, drawing on shared report helpers.
' ReportStart runs first and applies the common layout and data tables. Each FetchData event then
' pulls the next names row, using the pos field as a position kept between calls, and lets the end
' check set whether data is finished. It also adds the row to the email/SMS transfer list.
' Detail1_Format then sets the barcode text for the current record, and the page footer adds the
' page number on each page.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document

Partial Public Class BarCode_04
    ''' <summary>
    ''' Starts at -1 and persists for the report's life, so every FetchData event passes the same
    ''' field to both the names retrieval and the end-of-data check.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' InitializeComponent creates the designer controls (Title, Detail1, Barcode1 and others) that
    ''' every event handler below relies on, so it must run first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '*****************************************************************************************************************
    'Setup_Report - Define The Report Layout
    '*****************************************************************************************************************
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' ReportStart fires once before the first FetchData, so the layout and the data tables are
        ' ready before any record is retrieved.
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                                  ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        '*****************************************************************************************************************
        'Setup Report Layout - Define data tables to be used for this report - Make a report specific one
        '*****************************************************************************************************************
        Report_Setup.Setup_Report_Data_Tables()

    End Sub

    '***************************************************************************************************************************************
    'PC_Report_FetchData - Get The Data
    '***************************************************************************************************************************************
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        '*****************************************************************************************************************
        ' Retrieve Report Names Data
        '*****************************************************************************************************************
        Report_Names.Retrieve_Report_Names2(0, 0, pos, 2, surname, Detail1, Alpha_Label, adult_name, Nothing)

        '*************************************************************************************
        'Retrieve_Report_End()
        '****************************************************************************************************
        Reports_Common.Retrieve_Report_End(pos, eArgs)

        '*****************************************************************************************************************
        'Add Data To The Email List
        '*****************************************************************************************************************
        Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    '****************************************************************************************************************************************
    'PageFooter1_Format_1 - Performed before the page footer is printed - Add the page number
    '****************************************************************************************************************************************

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Format fires for each page's footer, so the number is refreshed on every page.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    ''' <summary>
    ''' Runs before the report header prints, filling Title, Logo and Header_line.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        '**************************************************************************************************
        'Setup the report header 
        '**************************************************************************************************
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)


    End Sub


    ''' <summary>
    ''' Detail1 formats once per record delivered by FetchData, so the barcode reflects the current
    ''' row.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Only element 0 is used; for example, an id of 1234 gives barcode text "1234P".
        Barcode1.Text = Report_person_id(0) & "P"

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
