' Prints one detail line (surname and name) for each row of Master_Table in an ActiveReports
' section report. FetchData moves the shared row index pos forward and skips rows rejected by the
' classroom tagging filter. Detail1_Format then reads the row at that index.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Chart
Imports GrapeCity.ActiveReports.Chart.Annotations

Public Class Class_Check_List_12
    ''' <summary>
    ''' Index of the current Master_Table row, shared by FetchData and Detail1_Format; -1 means no
    ''' row is current.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
next_pos:
        pos = pos + 1
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            ' Resetting to -1 makes a later run of the report start again from row 0.
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False


        ' Selects which id column is tested; any other filter value accepts every row.
        Select Case Class_Room_Tagging_filter

            Case 1
                ' Example: Student_Id "15" gives Val 15; if the lookup returns 0, control jumps
                ' back and the next row is tried in the same fetch.
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Student_Id"))) = 0 Then GoTo next_pos
            Case 2
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("adult_Id"))) = 0 Then GoTo next_pos
            Case 3
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Teacher_Id"))) = 0 Then GoTo next_pos
        End Select
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        surname.Text = ""
        Adult_name.Text = ""
        ' With pos at -1, the fields stay blank instead of reading row -1.
        If pos = -1 Then Exit Sub
        surname.Text = Master_Table.Rows(pos)("Surname")
        Adult_name.Text = Master_Table.Rows(pos)("Name")
    End Sub
End Class
