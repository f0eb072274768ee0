''' <summary>
''' The selected people, a family a row, with their SMS numbers (the SMS table loaded for the name checks).
''' </summary>
Public Class Sms_List_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {13})
    End Sub
End Class
