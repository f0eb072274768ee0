''' <summary>
''' The selected people, a family a row, with their personal details (preferred names).
''' </summary>
Public Class Preferred_Name
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {2})
    End Sub
End Class
