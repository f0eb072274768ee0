Imports GrapeCity.ActiveReports

''' <summary>
''' The details of the teacher on Master_Table's row Class_Room_Report_Position, beside that row
''' in Teachers_Detail_Report, each item under the switch that also loads its tables there:
''' pass13 address, pass15 classes (loaded in the class manager's report mode, 1, only), pass10 the
''' students of the teacher's classes, pass11 notes.
''' </summary>
Public Class Teachers_1_Details

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim Pos As Integer = Class_Room_Report_Position
        lb1.Text = "" : Address.Text = "" : lb2.Text = "" : Class_L.Text = "" : lb3.Text = "" : Students.Text = ""
        lb4.Text = "" : Notes.Text = ""
        If pass13 = -1 Then Show_Item(lb1, "Address:", Address, Teachers_Details_Report_Address_Details(Pos))
        If Class_Manager_Report_Mode = 1 AndAlso pass15 = -1 Then Show_Item(lb2, "Class:", Class_L, Teacher_Details_Report_Class_Details(Pos))
        If pass10 = -1 Then Show_Item(lb3, "Students:", Students, Teacher_Students_in_Class(Pos))
        If pass11 = -1 Then Show_Item(lb4, "Notes:", Notes, Class_Notes_Test(Teacher_Details_Report_Notes_Details(Pos)))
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
