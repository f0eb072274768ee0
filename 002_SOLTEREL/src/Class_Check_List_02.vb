''' <summary>
''' Feeds an ActiveReports section report row by row from Master_Table and prints each row's surname
''' and name. When the class-room tagging filter is set, rows it rejects are skipped. The shared pos
''' field links FetchData, which moves it forward, with Detail1_Format, which reads the row it
''' points at. At the end of the data, pos goes back to -1 so the report can run again. Report_Setup
''' sets up the report at start, fills the header and numbers each page.
''' </summary>
Public Class Class_Check_List_02

    ''' <summary>
    ''' Starts at -1 because FetchData adds one before reading, so the first fetch reads row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim run_report As Integer

        ' Moves to the next row until one is kept or the data runs out; at the end run_report
        ' stays True, so the loop stops.
        Do
            run_report = True
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
            Else
                eArgs.EOF = False
                ' A zero setting keeps every row; settings 1 to 3 choose which id column is
                ' checked.
                If StartUp_ShutDown.Class_Room_Tagging_filter Then
                    Select Case StartUp_ShutDown.Class_Room_Tagging_filter
                        Case 1
                            run_report = Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id")))
                        Case 2
                            run_report = Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id")))
                        Case 3
                            run_report = Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id")))
                    End Select
                End If
            End If
        Loop Until run_report
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        surname.Text = ""
        Adult_name.Text = ""
        ' At -1 the fields stay blank.
        If pos = -1 Then
        Else
            surname.Text = Master_Table.Rows(pos).Item("Surname")
            Adult_name.Text = Master_Table.Rows(pos).Item("Name")
        End If
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
