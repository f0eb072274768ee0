Partial Public Class Class_Check_List_09
    ''' <summary>
    ''' -1 means before the first row, because FetchData adds one before reading.
    ''' </summary>
    Private pos As Integer = -1
    '
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                                  ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Do
            pos += 1
            '
            'Skip any entries on the table that should not be in the report
            '
            If pos > (Master_Table.Rows.Count - 1) Then
                eArgs.EOF = True ' end of data
                ' Resetting to -1 lets the report run again from row 0, and tells Detail1_Format
                ' there is no current row.
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False ' we haven't reached the end of data
            '
            'Check to see if we want to print this row and if so, exit loop to return
            '
            Select Case Class_Room_Tagging_filter
                Case 0 'Class_tagging off so include the report
                    Exit Do
                Case 1 'Student Filter
                    ' Val turns an empty or non-numeric id into 0 before the lookup. The row is
                    ' kept only when the lookup returns non-zero; otherwise the loop tries the
                    ' next row.
                    If B_Class_Reports_Common.Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("Student_Id")))) <> 0 Then Exit Do
                Case 2 ' adult filter
                    If B_Class_Reports_Common.Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("adult_Id")))) <> 0 Then Exit Do
                Case 3 ' teacher filter
                    If B_Class_Reports_Common.Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("Teacher_Id")))) <> 0 Then Exit Do
                ' Any unknown filter value includes every row, the same as 0.
                Case Else
                    Exit Do
            End Select
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

#Disable Warning IDE1006 ' Naming Styles - this sub name is used for all detail1 routines
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
#Enable Warning IDE1006 ' Naming Styles
        ' Clearing first means a row with pos -1 prints blank rather than the previous row's
        ' names.
        surname.Text = ""
        Adult_name.Text = ""
        '
        'Fill in the fields below to report items heading.
        '
        If pos = -1 Then Exit Sub
        surname.Text = CStr(Master_Table.Rows(pos).Item("Surname"))
        Adult_name.Text = CStr(Master_Table.Rows(pos).Item("Name"))
    End Sub

End Class
