''' <summary>
''' Lists surname and name from Master_Table in a section report. FetchData advances the shared
''' cursor pos and skips rows whose student, adult or teacher id fails the classroom tagging filter,
''' and Detail1_Format reads the row at pos.
''' </summary>
Public Class Class_Check_List_11
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' At -1 the cursor is before the first row, so the first fetch lands on row 0.
    ''' </summary>
    Dim pos As Int32 = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

next_record:
        pos += 1

        ' Past the last row, end the data and reset pos so another run restarts at row 0.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If

        'CHECK CLASSROOM TAGGING FILTER
        eArgs.EOF = False

        ' A filter value outside 1 to 3 accepts every row; a rejected row loops back to the next
        ' one.
        Select Case Class_Room_Tagging_filter
            Case 1 'STUDENT CLASS ROOM TAGGING
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) = False Then GoTo next_record
            Case 2 'ADULT CLASS ROOM TAGGING
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) = False Then GoTo next_record
            Case 3 'STAFF CLASS ROOM TAGGING
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) = False Then GoTo next_record
        End Select

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        surname.Text = ""
        Adult_name.Text = ""
        ' Clearing first leaves blanks rather than stale values when pos is -1.
        If pos = -1 Then Exit Sub

        surname.Text = Master_Table.Rows(pos).Item("Surname")
        Adult_name.Text = Master_Table.Rows(pos).Item("Name")
    End Sub

End Class
