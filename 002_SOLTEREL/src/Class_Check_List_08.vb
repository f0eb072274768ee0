''' <summary>
''' Walks Master_Table one row per detail band through the shared cursor pos, so FetchData must move
''' pos before Detail1_Format reads it. FetchData skips rows whose id column fails
''' Class_Room_Tagging_filter_find, with filter 1, 2 or 3 choosing the student, adult or teacher id.
''' Any other filter value accepts every row. Detail1_Format then fills the surname and name fields
''' from the row at pos.
''' </summary>
Public Class Class_Check_List_08
    ''' <summary>
    ''' Starts at -1 so the first increment lands on row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Do
            pos += 1
            ' With 3 rows, pos reaching 3 ends the data and resets pos to -1, so a rerun starts
            ' again at row 0.
            If pos > (Master_Table.Rows.Count - 1) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
            Select Case Class_Room_Tagging_filter
                Case 1
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows.Item(pos).Item("Student_Id"))) Then Exit Sub
                Case 2
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows.Item(pos).Item("adult_Id"))) Then Exit Sub
                Case 3
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows.Item(pos).Item("Teacher_Id"))) Then Exit Sub
                Case Else
                    Exit Sub
            End Select
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        surname.Text = ""
        Adult_name.Text = ""
        ' Leaves both fields blank once pos is back at -1 after the end of the data.
        If pos = -1 Then Exit Sub
        surname.Text = Master_Table.Rows.Item(pos).Item("Surname")
        Adult_name.Text = Master_Table.Rows.Item(pos).Item("Name")
    End Sub

End Class
