''' <summary>
''' Portrait directory: each family with its people's portraits and names (Portrait_Details11).
''' </summary>
Public Class Portrait_details_11
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Portrait_Details11)
    End Sub
End Class
