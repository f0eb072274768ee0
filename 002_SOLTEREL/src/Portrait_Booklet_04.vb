''' <summary>
''' Portrait booklet: each family with its portrait and details (EC1_Portrait, EC1_Sub1_Launch).
''' </summary>
Public Class Portrait_Booklet_04
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New EC1_Portrait, Function() New EC1_Sub1_Launch)
    End Sub
End Class
