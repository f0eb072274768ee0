''' <summary>
''' The selected people, a family a row, with their birth dates and ages (Birthday_sub).
''' </summary>
Public Class Birthday_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {3}, Function() If(Find_Birthdates_exist(), New Birthday_sub, Nothing))
    End Sub
End Class
