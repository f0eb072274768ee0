Imports GrapeCity.ActiveReports

''' <summary>
''' The students of each class of Class_Detail_Report with their details: alerts, pass12 address,
''' pass16 classes, pass10 or pass11 notes, under the switches that load their tables there.
''' </summary>
Public Class Class_1_Student_Details
    Dim pos As Integer = -1

    ''' <summary>
    ''' The students of the class Class_Detail_Report is printing (pass20) are loaded into Master_Table,
    ''' which the class reports share, at each start; the report's own rows are read by then.
    ''' </summary>
    Private Sub Class_1_Student_Details_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Call C_Class_Report_Details.Load_Students_For_Class_Report()
        pos = -1
    End Sub

    Private Sub Class_1_Student_Details_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Rows that the tagging filter returns 0 for are skipped.
        Do
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
        Loop Until Class_Room_Tagging_filter_find(CInt(Master_Table.Rows(pos).Item("Student_Id"))) <> 0
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        lb1.Text = "" : Alerts.Text = "" : lb2.Text = "" : Address.Text = "" : lb3.Text = "" : Class_L.Text = ""
        lb4.Text = "" : Notes.Text = ""
        Student_Name.Text = ""
        If Pos = -1 Then Exit Sub
        Student_Name.Text = Master_Table.Rows(Pos).Item("Surname") & " " & Master_Table.Rows(Pos).Item("Name")
        Show_Item(lb1, "Alerts:", Alerts, Student_Details_Report_Alerts_Details(Pos, 0))
        If pass12 = -1 Then Show_Item(lb2, "Address:", Address, Student_Details_Report_Address_Details(Pos, 0))
        If pass16 = -1 Then Show_Item(lb3, "Class:", Class_L, Student_Details_Report_Class_Details(Pos, 0))
        If pass10 = -1 Or pass11 = -1 Then Show_Item(lb4, "Notes:", Notes, Class_Notes_Test(Student_Details_Report_Notes_Details(Pos, 0)))
    End Sub

    ''' <summary>
    ''' Writes one item and its caption; an empty item leaves both blank, so its boxes shrink away.
    ''' </summary>
    Private Sub Show_Item(ByVal Caption As SectionReportModel.TextBox, ByVal Caption_Text As String, ByVal Box As SectionReportModel.TextBox, ByVal Value As String)
        If Len(Trim(Value)) > 0 Then
            Caption.Text = Caption_Text
            Box.Text = Trim(Value)
        End If
    End Sub

End Class
