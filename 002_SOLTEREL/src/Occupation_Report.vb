''' <summary>
''' The selected people, a family a row, with their occupations (Occupation_sub).
''' </summary>
Public Class Occupation_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {4}, Function() New Occupation_sub)
    End Sub
End Class
