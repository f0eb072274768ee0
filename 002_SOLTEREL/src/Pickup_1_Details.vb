Imports GrapeCity.ActiveReports

''' <summary>
''' The details of the pickup adult on Master_Table's row Class_Room_Report_Position, beside that
''' row in Pickup_Detail_Report, each item under the switch that also loads its tables there:
''' pass10 P.I.N., pass11 pickup id, pass13 address, pass15 the adult's students, pass18 the date
''' added, pass26 notes.
''' </summary>
Public Class Pickup_1_Details

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim Pos As Integer = Class_Room_Report_Position
        lb1.Text = "" : m_Pin.Text = "" : lb2.Text = "" : m_Projector.Text = "" : lb3.Text = "" : Address.Text = ""
        lb4.Text = "" : Students.Text = "" : lb5.Text = "" : Added.Text = "" : lb6.Text = "" : Notes.Text = ""
        If pass10 = -1 Then Show_Item(lb1, "P.I.N.:", m_Pin, Pickup_Details_Report_PIN_Details(Pos))
        If pass11 = -1 Then Show_Item(lb2, "Pickup ID:", m_Projector, Pickup_Details_Report_Projector_Details(Pos))
        If pass13 = -1 Then Show_Item(lb3, "Address:", Address, Pickup_Details_Report_Address_Details(Pos))
        If pass15 = -1 Then Show_Item(lb4, "Students:", Students, Pickup_Students_Details_Report(Pos))
        If pass18 = -1 Then Show_Item(lb5, "Added:", Added, Date_Short_Time(Pickup_Details_Report_Added_Details(Pos)))
        If pass26 = -1 Then Show_Item(lb6, "Notes:", Notes, Class_Notes_Test(Pickup_Details_Report_Notes_Details(Pos)))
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
