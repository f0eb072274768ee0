''' <summary>
''' Builds a pickup portrait report by gathering Master_Table rows into Master_Table2 (name,
''' surname, image path) and handing them to an embedded Portrait_Common_3 subreport. ReportStart
''' creates the subreport and sets up layout and data tables. FetchData then walks Master_Table with
''' the pos cursor and fills Master_Table2 with up to three accepted rows per detail record.
''' ReportEnd disposes the subreport. The pos and Current_Port_Position fields carry state between
''' FetchData calls.
''' </summary>
Public Class Pickup_Portrait_3
    ''' <summary>
    ''' Index of the last Master_Table row read; starting at -1 makes the first increment land on
    ''' row 0.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Number of rows added to Master_Table2 for the current detail record, from 0 up to 3.
    ''' </summary>
    Private Current_Port_Position As Integer
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport_Portrait As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private Portrait_SubReport As Portrait_Common_3 = Nothing
    Private Sub Students_1_Report_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' Lets each disposal step run even if an earlier one fails, such as when the subreport was
        ' never created.
        On Error Resume Next
        Portrait_SubReport.Document.Dispose()
        Portrait_SubReport.Dispose()
        Portrait_SubReport = Nothing
    End Sub
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Portrait_SubReport = New Portrait_Common_3
        SubReport_Portrait.Report = Portrait_SubReport
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, _
                             Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        ' The class name is appended to the report name only when the filter type is 0.
        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Pickup Portrait Report - '" & Sign_Class_Name & "'"
        End If
        'Initialize to first record
        Current_Port_Position = 0
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' At the start of each group, Master_Table2 is emptied and rebuilt with three string
        ' columns, so every detail record gets a fresh set of up to three entries.
        If Current_Port_Position = 0 Then
            'Prepare the Portrait Table
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()
            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))
        End If

' Loop target: every accepted or skipped row jumps back here to test the group size and read the
' next row.
Phase2:
        ' A full group of three ends this fetch as one detail record. The counter goes back to 0,
        ' so the next call starts a new table. For example, rows 0, 1 and 2 all accepted give a
        ' count of 3 here.
        If Current_Port_Position = 3 Then
            eArgs.EOF = False
            Current_Port_Position = 0
            Exit Sub
        End If

        pos += 1
        ' Past the last row, a partial group of 1 or 2 is emitted first. The following call still
        ' finds pos beyond the end with the count at 0, and then ends the data.
        If pos > Master_Table.Rows.Count - 1 Then
            If Current_Port_Position > 0 Then
                eArgs.EOF = False
                Current_Port_Position = 0
                Exit Sub
            End If
            eArgs.EOF = True
            ' Resetting the cursor lets a rerun of the report start again from row 0.
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
            Dim file As String = ""
            Dim Mode As Integer = Master_Table.Rows(pos)("Mode")
            Dim Person_Id As Integer = Master_Table.Rows(pos)("Person_Id")
            Dim adult_Id As Integer = Master_Table.Rows(pos)("adult_Id")
            'check for printing allowed status
            If B_Class_Reports_Common.Class_Room_Tagging_filter_find(adult_Id) Then
                ' Mode 1 looks for a photo named by Person_Id; other modes use the SnP_ file for
                ' adult_Id. If no file exists, the path stays empty.
                If Mode = 1 Then
                    If System.IO.File.Exists(Portrait_Path & Person_Id & ".jpg") Then
                        file = Portrait_Path & Person_Id & ".jpg"
                    End If
                Else
                    If System.IO.File.Exists(Portrait_Path & "SnP_" & adult_Id & ".jpg") Then
                        file = Portrait_Path & "SnP_" & adult_Id & ".jpg"
                    End If
                End If
                Dim Name As String = Master_Table.Rows(pos)("Name")
                Dim Surname As String = Master_Table.Rows(pos)("Surname")
                ' When pass25 is -1, rows without a photo are skipped. Otherwise they are added
                ' with an empty path.
                If pass25 = -1 Then
                    If Len(file) = 0 Then GoTo Phase2
                End If
                Current_Port_Position += 1
                Master_Table2.Rows.Add(Name, Surname, file)
                GoTo Phase2
            Else
                GoTo Phase2
            End If

        End If
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        ' Fills the page number label each time the page footer is formatted.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
