''' <summary>
''' The selected people, a family a row, with their occupations (Occupation_sub).
''' </summary>
Public Class Occupation_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {4}, Function() If(Find_Occupation_exist(), New Occupation_sub, Nothing))
    End Sub
End Class
