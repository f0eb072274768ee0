''' <summary>
''' Binds report rows one at a time from Master_Table, using the shared cursor pos to pass the
''' current row from FetchData to Detail1_Format. Layout, header and page numbers are handed to
''' Report_Setup.
''' </summary>
Public Class Class_Check_List_14

    ' This is the default constructor
    Public Sub New()
        ' Required for Windows Form Designer support.
        InitializeComponent()
    End Sub
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
    End Sub

    ''' <summary>
    ''' Row cursor shared by FetchData and Detail1_Format; -1 means no current row.
    ''' </summary>
    Dim pos As Integer = -1
   
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        Do
            pos += 1
            ' Past the last row the report ends and pos returns to -1, so a rerun starts at row 0;
            ' with 3 rows, pos 3 ends it.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If
            ' A row is emitted only when its id passes the filter, otherwise the loop advances;
            ' any value other than 1–3 emits every row.
            Select Case Class_Room_Tagging_filter
                Case 1 ' student
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) Then Exit Sub
                Case 2 ' adult
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) Then Exit Sub
                Case 3 ' teacher
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) Then Exit Sub
                Case Else
                    Exit Sub
            End Select
        Loop While eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Cleared first so that a pos of -1 prints blank fields.
        surname.Text = ""
        Adult_name.Text = ""
        If pos = -1 Then Exit Sub
        surname.Text = Master_Table.Rows(pos).Item("Surname")
        Adult_name.Text = Master_Table.Rows(pos).Item("Name")
    End Sub
End Class
