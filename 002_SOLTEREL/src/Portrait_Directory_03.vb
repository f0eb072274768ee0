''' <summary>
''' Portrait directory: each family with its portrait details (Portrait_details3).
''' </summary>
Public Class Portrait_Directory_03
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Portrait_details3)
        Names_In_Sub_Report = {surname, Adult_name, children_Name}
    End Sub
End Class
