''' <summary>
''' Church directory: each family with its people's details (Directory_personal_details8).
''' </summary>
Public Class Church_Directory_08
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Directory_personal_details8)
    End Sub
End Class
