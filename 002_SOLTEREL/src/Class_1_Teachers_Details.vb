Imports GrapeCity.ActiveReports

''' <summary>
''' The teachers of each class of Class_Detail_Report with their details: contacts (pass3, pass4,
''' pass14), pass6 address, pass15 classes, pass5 notes, under the switches that load their
''' tables there.
''' </summary>
Public Class Class_1_Teachers_Details
    Dim pos As Integer = -1

    ''' <summary>
    ''' The teachers of the class Class_Detail_Report is printing (pass20) are loaded into Master_Table,
    ''' which the class reports share, at each start; the report's own rows are read by then.
    ''' </summary>
    Private Sub Class_1_Teachers_Details_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Call C_Class_Report_Details.Load_Teachers_For_Class_Report()
        pos = -1
    End Sub

    Private Sub Class_1_Teachers_Details_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Rows that the tagging filter returns 0 for are skipped.
        Do
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
        Loop Until Class_Room_Tagging_filter_find(CInt(Master_Table.Rows(pos).Item("Teacher_Id"))) <> 0
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        lb1.Text = "" : Address.Text = "" : lb2.Text = "" : Class_L.Text = "" : lb3.Text = "" : Notes.Text = ""
        Dim Title As String = ""
        Teacher_Name.Text = ""
        If Pos = -1 Then Exit Sub
        If pass27 = -1 Then Teacher_Details_Report_title(Pos, Title)
        Teacher_Name.Text = Master_Table.Rows(Pos).Item("Surname") & " " & Title & Master_Table.Rows(Pos).Item("Name") & Teacher_Details_Report_Contact_Details(Pos)
        If pass6 = -1 Then Show_Item(lb1, "Address:", Address, Teachers_Details_Report_Address_Details(Pos))
        If pass15 = -1 Then Show_Item(lb2, "Class:", Class_L, Teacher_Details_Report_Class_Details(Pos))
        If pass5 = -1 Then Show_Item(lb3, "Notes:", Notes, Class_Notes_Test(Teacher_Details_Report_Notes_Details(Pos)))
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
