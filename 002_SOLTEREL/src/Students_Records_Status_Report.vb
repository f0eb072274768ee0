' Builds a report whose detail section holds four student status subreports. When the report
' starts, it creates one instance of each subreport, attaches each to its SubReport control,
' applies the shared layout through Report_Setup, prepares the data tables and sets the title. The
' page footer and report header are filled through Report_Setup as those sections render. When the
' report ends, the four instances are disposed, so they exist only between those two events.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Students_Records_Status_Report
    Dim pos As Integer = -1
    Dim First_Run As Integer = 1
    Dim Reset_message As Integer = -1

    ''' <summary>
    ''' These four fields hold the subreport instances created at report start, so they can be
    ''' disposed at report end.
    ''' </summary>
    Dim Records1_SubReport As Students_Status_1 = Nothing
    Dim Records2_SubReport As Students_Status_2 = Nothing
    Dim Records3_SubReport As Students_Status_3 = Nothing
    Dim Records4_SubReport As Students_Status_4 = Nothing

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles MyBase.ReportEnd
        ' If a field is still Nothing, or one disposal fails, the error is skipped and the
        ' remaining subreports are still released.
        On Error Resume Next

        Records1_SubReport.Document.Dispose()
        Records1_SubReport.Dispose()
        Records1_SubReport = Nothing
        Records2_SubReport.Document.Dispose()
        Records2_SubReport.Dispose()
        Records2_SubReport = Nothing
        Records3_SubReport.Document.Dispose()
        Records3_SubReport.Dispose()
        Records3_SubReport = Nothing
        Records4_SubReport.Document.Dispose()
        Records4_SubReport.Dispose()
        Records4_SubReport = Nothing
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        '**************************************************************************
        'Set up the report:
        '**************************************************************************
        Records1_SubReport = New Students_Status_1
        SubReport1.Report = Records1_SubReport
        Records2_SubReport = New Students_Status_2
        SubReport2.Report = Records2_SubReport
        Records3_SubReport = New Students_Status_3
        SubReport3.Report = Records3_SubReport
        Records4_SubReport = New Students_Status_4
        SubReport4.Report = Records4_SubReport

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        '**************************************************************************
        'If necessary prepare the data tables:
        '**************************************************************************
        Report_Setup.Setup_Report_Data_Tables()

        ' Lets the detail section with the subreports break across pages instead of being moved
        ' whole to the next page.
        Detail1.KeepTogether = False

        '**************************************************************************
        'Create the report title based on the class name and filter information:
        '**************************************************************************
        If Sign_Class_Filter_Type = 0 Then
            ' The title is replaced only for filter type 0; otherwise the text already in
            ' Report_Name is kept.
            Report_Name.Text = "Student Attendance - '" & Sign_Class_Name & "'"
        End If

        ' PassD is appended whatever the filter type.
        Report_Name.Text = Report_Name.Text & PassD

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles MyBase.FetchData
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Runs each time a page footer is formatted, so every page shows its own number.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
