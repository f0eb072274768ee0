''' <summary>
''' Portrait booklet: each family with its portrait details and booklet details (Exchange_Portrait_details, Booklet_Details).
''' </summary>
Public Class Portrait_Booklet_06
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Exchange_Portrait_details, Function() New Booklet_Details)
        Names_In_Sub_Report = {Adult_name, children_Name}
    End Sub
End Class
