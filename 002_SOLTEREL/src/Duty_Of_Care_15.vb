''' <summary>
''' Duty of care 15 (45): Duty_Of_Care_13's sign sheet for the time out, as Duty_Of_Care_16 is 14's.
''' </summary>
Public Class Duty_Of_Care_15
    Inherits Duty_Of_Care_13

    Public Sub New()
        MyBase.New()
        For Each section As GrapeCity.ActiveReports.SectionReportModel.Section In Sections
            Dim caption = TryCast(section.Controls("Label1"), GrapeCity.ActiveReports.SectionReportModel.Label)
            If caption IsNot Nothing Then caption.Text = "Time Out"
        Next
    End Sub
End Class
