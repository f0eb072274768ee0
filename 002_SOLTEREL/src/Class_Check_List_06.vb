' Feeds the section report rows from Master_Table, using the shared pos cursor. FetchData advances
' pos past rows whose id, from the column picked by Class_Room_Tagging_filter, fails
' Class_Room_Tagging_filter_find. Detail1_Format then prints the row at pos. Header and footer
' work is passed to shared setup routines.
Partial Public Class Class_Check_List_06

    ''' <summary>
    ''' The value -1 means there is no current row: either before the first row or after the last.
    ''' </summary>
    Private pos As Int32 = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Do
            pos = pos + 1

            ' Past the last row, end the data and reset pos to -1 so the next run starts again at
            ' row 0.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
            ' A matching id exits the loop and that row prints; otherwise Continue Do tries the
            ' next row. For example, mode 2 tests adult_Id.
            Select Case Class_Room_Tagging_filter
                Case 1 ' students
                    
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) Then Exit Do
                        
                    Continue Do
                Case 2 ' adults
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) Then Exit Do
                    Continue Do
                Case 3 ' teachers
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) Then Exit Do
                     Continue Do
                Case Else
                    Exit Sub

            End Select
            
        Loop

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Clearing first leaves the fields blank rather than stale when pos is -1.
        surname.Text = ""
        Adult_name.Text = ""
        If pos <> -1 Then
            surname.Text = Master_Table.Rows(pos).Item("Surname")
            Adult_name.Text = Master_Table.Rows(pos).Item("Name")
        End If
    
    End Sub
End Class
