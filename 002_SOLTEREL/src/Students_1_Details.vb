Imports GrapeCity.ActiveReports

''' <summary>
''' The details of the student on Master_Table's row Class_Room_Report_Position, beside that row
''' in Students_Detail_Report, each item under the switch that also loads its tables there:
''' pass12 alerts, pass35 medical, pass10 pickups, pass13 address, pass15 classes, pass11 notes,
''' pass18 the date added. The classes are loaded, as Students_Detail_Report loads them, in the
''' class manager's report mode (1) only.
''' </summary>
Public Class Students_1_Details

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim Pos As Integer = Class_Room_Report_Position
        lb1.Text = "" : Alerts.Text = "" : lb2.Text = "" : Medical.Text = "" : lb3.Text = "" : Pickups.Text = ""
        lb4.Text = "" : Address.Text = "" : lb5.Text = "" : Class_L.Text = "" : lb6.Text = "" : Notes.Text = "" : lb7.Text = "" : Added.Text = ""
        If pass12 = -1 Then Show_Item(lb1, "Alerts:", Alerts, Student_Details_Report_Alerts_Details(Pos, 0))
        If pass35 = -1 Then Show_Item(lb2, "Medical:", Medical, Student_Details_Medical_Details(Pos, 0))
        If pass10 = -1 Then Show_Item(lb3, "Pickups:", Pickups, Student_Details_Report_Pickup_Details(Pos, 0))
        If pass13 = -1 Then Show_Item(lb4, "Address:", Address, Student_Details_Report_Address_Details(Pos, 0))
        If Class_Manager_Report_Mode = 1 AndAlso pass15 = -1 Then Show_Item(lb5, "Class:", Class_L, Student_Details_Report_Class_Details(Pos, 0))
        If pass11 = -1 Then Show_Item(lb6, "Notes:", Notes, Class_Notes_Test(Student_Details_Report_Notes_Details(Pos, 0)))
        If pass18 = -1 Then Show_Item(lb7, "Added:", Added, Date_Short_Time(Student_Details_Report_Added_Details(Pos)))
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
