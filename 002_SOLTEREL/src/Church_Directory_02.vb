''' <summary>
''' Church directory: each family with its family details (Directory_family_details).
''' </summary>
Public Class Church_Directory_02
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Directory_family_details)
    End Sub
End Class
