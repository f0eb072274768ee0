''' <summary>
''' Prints surnames and names from Master_Table as an ActiveReports section report. FetchData moves
''' the shared cursor pos to the next row to print, skipping rows the classroom tagging filter
''' rejects. Detail1_Format then reads that same row into the labels.
''' </summary>
Public Class Class_Check_List_16
    ''' <summary>
    ''' Row cursor shared by FetchData and Detail1_Format; -1 means there is no current row.
    ''' </summary>
    Dim pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Do
            pos = pos + 1

            ' With three rows, pos reaches 3 here and the data ends; resetting pos to -1 lets the
            ' report run again from the first row.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If

            eArgs.EOF = False

            ' Filter values 1 to 3 choose which id column is tested, and rejected rows loop on to
            ' the next; any other value prints every row.
            Select Case Class_Room_Tagging_filter
                Case Is = 1
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) Then Exit Sub
                Case Is = 2
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) Then Exit Sub
                Case Is = 3
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) Then Exit Sub
                Case Else
                    Exit Do
            End Select
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        surname.Text = ""
        Adult_name.Text = ""
        If pos <> -1 Then
            surname.Text = Master_Table.Rows(pos).Item("Surname")
            Adult_name.Text = Master_Table.Rows(pos).Item("Name")
        End If
    End Sub
End Class
