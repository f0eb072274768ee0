''' <summary>
''' Exchange report: each family with its details and its people's details (Exchange_2Two_Subs) (report 145).
''' </summary>
Public Class Exchange_Names_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Exchange_2Two_Subs)
    End Sub
End Class
