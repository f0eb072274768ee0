''' <summary>
''' The selected people, a family a row, with their names, for a manually picked list.
''' </summary>
Public Class Manual_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {})
    End Sub
End Class
