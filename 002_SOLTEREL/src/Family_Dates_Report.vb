''' <summary>
''' The selected people, a family a row, with their family dates (the family date table loaded for the name checks).
''' </summary>
Public Class Family_Dates_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {18})
    End Sub
End Class
