''' <summary>
''' Portrait booklet: each family with its portrait and details (EC2_Portrait, EC2_Sub1_Launch).
''' </summary>
Public Class Portrait_Booklet_05
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New EC2_Portrait, Function() New EC2_Sub1_Launch)
    End Sub
End Class
