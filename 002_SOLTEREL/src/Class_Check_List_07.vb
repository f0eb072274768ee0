Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Public Class Class_Check_List_07

    ''' <summary>
    ''' Starts at -1 so the first step in FetchData lands on row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' pos is the index control variable for the master table, repeat the loop for each entry in the master table.
        ' check the filter to determine whether the current record belongs in the report
        While (1 = 1)
            ' step the master data table down by one record
            pos = pos + 1

            ' Test to see if past the end of the table?
            If pos > Master_Table.Rows.Count - 1 Then
                ' On an empty Master_Table the first fetch ends the report at once.
                eArgs.EOF = True
                ' Resetting to -1 lets a second run of the report start again at row 0, and tells
                ' Detail1_Format there is no current row.
                pos = -1
                Exit Sub

            End If
            ' start by assuming that the record WILL be used on the report
            eArgs.EOF = False

            ' Call the logic that determines inclusion or exclusion of the current master table record
            Select Case Class_Room_Tagging_filter
                Case 1 ' Student
                    ' Leaving with EOF still False prints this row; a row that fails the test
                    ' loops on to the next one.
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Student_Id"))) Then Exit Sub
                Case 2 ' ADULT
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("adult_Id"))) Then Exit Sub
                Case 3 ' Teacher
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Teacher_Id"))) Then Exit Sub
                ' Any filter value other than 1, 2 or 3 prints every row unfiltered.
                Case Else
                    Exit Sub
            End Select
        End While


    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Clear the strings to prevent repeaters in case no data is found.
        surname.Text = ""
        Adult_name.Text = ""

        If pos <> -1 Then
            surname.Text = Master_Table.Rows(pos)("Surname")
            Adult_name.Text = Master_Table.Rows(pos)("Name")
        End If

    End Sub

End Class
