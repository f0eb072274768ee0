''' <summary>
''' The selected people, a family a row, with their personal details (school years).
''' </summary>
Public Class School_Year
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {2})
    End Sub
End Class
