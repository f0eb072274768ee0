' Builds a student alerts report that shows up to four sub-reports (medical, custody, protection
' order, violence), picked from flag columns in the rows of Master_Table. ReportStart sets a flag
' and a count for each category, narrows them by the pass5, pass6, pass7 and pass36 selections,
' then creates each needed sub-report and stacks it at the next free vertical slot. ReportEnd
' reads the same flags to dispose the sub-reports ReportStart created, so those flags must not
' change between the two events. Page header and footer are filled by shared helpers.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Document
Imports System.Drawing.Printing
Partial Public Class Students_Alerts
    Dim pos As Integer = -1
    ''' <summary>
    ''' For this and the next three fields, -1 means the category is shown in this run; ReportEnd
    ''' uses the same value to decide which sub-report to dispose.
    ''' </summary>
    Dim medical As Integer
    Dim custody As Integer
    Dim protection As Integer
    Dim violence As Integer
    ''' <summary>
    ''' Top offsets for up to four stacked sub-reports, used in category order, so the first one
    ''' shown always sits at 0.
    ''' </summary>
    Dim locat(3) As Single
    Dim Medical_SubReport As Alert_Medical = Nothing
    Dim Custody_SubReport As Alert_Custody = Nothing
    Dim Protection_SubReport As Alert_Protection_Order = Nothing
    Dim Violence_SubReport As Alert_Violence = Nothing
    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' A failing dispose of one sub-report is skipped, so the remaining ones are still
        ' released.
        On Error Resume Next
        If medical = -1 Then
            Medical_SubReport.Document.Dispose()
            Medical_SubReport.Dispose()
            Medical_SubReport = Nothing
        End If
        If custody = -1 Then
            Custody_SubReport.Document.Dispose()
            Custody_SubReport.Dispose()
            Custody_SubReport = Nothing
        End If
        If protection = -1 Then
            Protection_SubReport.Document.Dispose()
            Protection_SubReport.Dispose()
            Protection_SubReport = Nothing
        End If
        If violence = -1 Then
            Violence_SubReport.Document.Dispose()
            Violence_SubReport.Dispose()
            Violence_SubReport = Nothing
        End If
    End Sub
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim total_sub_reports As Integer
        Dim counter As Integer
        Dim user_name As String
        ' Lets the detail section split across pages when the stacked sub-reports do not fit on
        ' one page.
        Detail1.KeepTogether = False
        total_sub_reports = 0
        locat(0) = 0.0!
        locat(1) = 0.503!
        locat(2) = 1.06!
        locat(3) = 1.59!
        ' The per-category counts of flagged rows are reset before counting, so a value left from
        ' an earlier run does not carry over.
        pass21 = 0
        pass22 = 0
        pass23 = 0
        pass24 = 0
        ' A category turns on if at least one row has a 1 in its column; for example, two rows
        ' with Medical = 1 give medical = -1 and pass21 = 2.
        For counter = 0 To Master_Table.Rows.Count - 1
            If Master_Table.Rows(counter).Item("Medical") = 1 Then
                user_name = CType(Master_Table.Rows(counter).Item("Name"), String)
                medical = -1
                pass21 = pass21 + 1
            End If
            If Master_Table.Rows(counter).Item("Custody") = 1 Then
                user_name = CType(Master_Table.Rows(counter).Item("Name"), String)
                custody = -1
                pass22 = pass22 + 1
            End If
            If Master_Table.Rows(counter).Item("Protection") = 1 Then
                protection = -1
                pass23 = pass23 + 1
            End If
            If Master_Table.Rows(counter).Item("Violence") = 1 Then
                violence = -1
                pass24 = pass24 + 1
            End If
        Next counter
        ' If any category was selected (-1), each category whose selection is 0 is turned off; if
        ' none was selected, every flagged category stays on.
        If pass5 = -1 Or pass6 = -1 Or pass7 = -1 Or pass36 = -1 Then
            If pass36 = 0 Then
                medical = 0
            End If
            If pass5 = 0 Then
                custody = 0
            End If
            If pass6 = 0 Then
                protection = 0
            End If
            If pass7 = 0 Then
                violence = 0
            End If
        End If
        ' Each shown sub-report takes the next slot of locat; for example, with only custody and
        ' violence on, custody gets Top 0 and violence gets Top 0.503.
        If medical = -1 Then
            Medical_SubReport = New Alert_Medical
            Me.SubReport_Medical.Report = Medical_SubReport
            SubReport_Medical.Visible = True
            SubReport_Medical.Top = locat(total_sub_reports)
            total_sub_reports = total_sub_reports + 1
        End If
        If custody = -1 Then
            Custody_SubReport = New Alert_Custody
            SubReport_Custody.Report = Custody_SubReport
            SubReport_Custody.Visible = True
            SubReport_Custody.Top = locat(total_sub_reports)
            total_sub_reports = total_sub_reports + 1
        End If
        If protection = -1 Then
            Protection_SubReport = New Alert_Protection_Order
            SubReport_Protection.Report = Protection_SubReport
            SubReport_Protection.Visible = True
            SubReport_Protection.Top = locat(total_sub_reports)
            total_sub_reports = total_sub_reports + 1
        End If
        If violence = -1 Then
            Violence_SubReport = New Alert_Violence
            SubReport_Violence.Report = Violence_SubReport
            SubReport_Violence.Visible = True
            SubReport_Violence.Top = locat(total_sub_reports)
            total_sub_reports = total_sub_reports + 1

        End If
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        ' The class name is added to the title only when the filter type is 0.
        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Student Alerts - '" & Sign_Class_Name & "'"
        End If

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' No data is read here; the detail content comes from the sub-reports set up in
        ' ReportStart.
        Exit Sub

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Fills the page number on each page as the footer is formatted.
        Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the title, logo and header line just before the report header prints.
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
