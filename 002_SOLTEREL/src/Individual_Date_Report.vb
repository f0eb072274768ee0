''' <summary>
''' The selected people, a family a row, with their individual dates (Individual_Date_sub).
''' </summary>
Public Class Individual_Date_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {11}, Function() New Individual_Date_sub)
    End Sub
End Class
