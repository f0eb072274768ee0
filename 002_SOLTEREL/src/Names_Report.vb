''' <summary>
''' The names of the selected families: a family a row, adults then children (report 1).
''' </summary>
Public Class Names_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {})
    End Sub
End Class
