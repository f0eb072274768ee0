Imports TXTextControl


'This report is intended to simplify the printing of basic Lists
'IMPORTANT:  Before using this report go into Designer Mode and set the layout 
'Right click and select Page Setup
'Go to Paper and Layout
'Set Page Orientation and margins according to your requirements
'Set Paper Type - this must be X3 for these reports
'Go to Script and Expression editor
'Instead of changing page and section variables go to the code behind this section
'These can be found at the top of the PC_Report_ReportStart Section (this is code behind not designer editing)
Public Class Class_Check_List_17

    'Print a customised portrait 1 page check list Alphabetical has subfunctions
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        'Enter report set up details below or load from  elsewhere
        Call Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line,
                    Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        'Pass report Variables 

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData


        ' Each call steps past rows that fail the tag filter, so when the loop exits pos is the
        ' row Detail1_Format will print.
        Do
            pos = pos + 1
            ' With an empty table Rows.Count - 1 is -1, so the first call ends the report at once.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                ' Resetting to -1 lets a rerun start again at row 0 and tells Detail1_Format there
                ' is no current row.
                pos = -1 'Just for safety
                Exit Sub
            End If
            eArgs.EOF = False
            Select Case Class_Room_Tagging_filter
                Case 1 ' Room Tag
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) Then Exit Do 'exit for a match
                Case 2
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) Then Exit Do 'exit for a match
                Case 3 ' Teacher Tag
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) Then Exit Do 'exit for a match
                ' Any filter value other than 1, 2 or 3 prints every row.
                Case Else
                    Exit Do 'all records match
            End Select
        Loop

    End Sub

    'Page Number must be set up this way - don't need to see this
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        'Sets the date and header on the report     
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        'Sets the student data in the relevant fields
        'make blank
        surname.Text = ""
        ' Clearing first keeps the previous row's names out of detail rows printed while pos is
        ' -1.
        Adult_name.Text = ""

        'Set the Student/Adult details on the Form if not of databse
        If pos <> -1 Then
            surname.Text = Master_Table.Rows(pos).Item("Surname")
            Adult_name.Text = Master_Table.Rows(pos).Item("Name")

        End If

    End Sub

End Class
