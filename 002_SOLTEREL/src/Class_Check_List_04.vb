' Feeds Master_Table rows to the report one FetchData call at a time, skipping rows for which
' Class_Room_Tagging_filter_find returns 0 on the student, adult or teacher id, and prints each
' row's surname and name. The pos cursor is shared: FetchData advances it, Detail1_Format reads
' it, and it returns to -1 at the end so a rerun starts over.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Class_Check_List_04
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
' Skipped rows jump back here to try the next one, so they never reach Detail1.
loop1:

        pos = pos + 1
        ' With 3 rows, pos 3 exceeds 2, which ends the data and resets pos.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False

            ' Any other filter value keeps every row.
            Select Case Class_Room_Tagging_filter
                Case 1  '   Students
                    If Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("Student_Id")))) = 0 Then GoTo loop1
                Case 2  ' Adults
                    If Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("adult_Id")))) = 0 Then GoTo loop1
                Case 3  ' Teachers
                    If Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("Teacher_Id")))) = 0 Then GoTo loop1

            End Select

        End If
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format


        Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Cleared first so that pos -1 leaves the fields blank.
        surname.Text = ""
        Adult_name.Text = ""
        If Not pos = -1 Then
            surname.Text = CStr(Master_Table.Rows(pos).Item("Surname"))
            Adult_name.Text = CStr(Master_Table.Rows(pos).Item("Name"))
        End If

    End Sub
End Class
