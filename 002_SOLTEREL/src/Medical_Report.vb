''' <summary>
''' The selected people, a family a row, with their medical notes (Medical_sub).
''' </summary>
Public Class Medical_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {8}, Function() New Medical_sub)
    End Sub
End Class
