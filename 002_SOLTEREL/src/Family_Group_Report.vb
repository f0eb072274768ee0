''' <summary>
''' The selected people, a family a row, with their family groups (the family group table loaded for the name checks).
''' </summary>
Public Class Family_Group_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {15})
    End Sub
End Class
