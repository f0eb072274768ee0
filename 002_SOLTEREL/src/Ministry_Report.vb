''' <summary>
''' The selected people, a family a row, with their ministries (Ministry_sub).
''' </summary>
Public Class Ministry_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {7}, Function() If(Find_ministry_exist(), New Ministry_sub, Nothing))
    End Sub
End Class
