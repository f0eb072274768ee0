''' <summary>
''' The selected people, a family a row, with their statuses (the status table loaded for the name checks).
''' </summary>
Public Class Status_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {5})
    End Sub
End Class
