''' <summary>
''' Portrait directory: each family with its portrait details in two halves (Portrait_details11b, Portrait_details11c).
''' </summary>
Public Class Portrait_Directory_13
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Portrait_details11b, Function() New Portrait_details11c)
    End Sub
End Class
