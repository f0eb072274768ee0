' Fills an ActiveReports layout: the footer gets the page number, the report header gets its
' title, logo and rule, and each detail pass shows one Master_Table row chosen by the shared pos
' index.
Imports GrapeCity.ActiveReports.Document.Section

Imports SOLTEREL.PC_General
Imports SOLTEREL.Report_Setup
Imports SOLTEREL.B_Class_Reports_Common

Public Class Class_Check_List_03

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        surname.Text = ""
        Adult_name.Text = ""
        ' The fields are blanked first, so a pos of -1 prints empty fields instead of repeating
        ' the previous row's names.
        If pos = -1 Then Exit Sub
        surname.Text = Master_Table.Rows(pos)!Surname
        Adult_name.Text = Master_Table.Rows(pos)!Name
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
    End Sub
End Class
