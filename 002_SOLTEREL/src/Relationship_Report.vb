''' <summary>
''' The selected people, a family a row, with their relationships (the relationship tables loaded for the name checks).
''' </summary>
Public Class Relationship_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {9, 10})
    End Sub
End Class
