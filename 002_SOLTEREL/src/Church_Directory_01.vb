''' <summary>
''' Church directory: each family with its name and address (Directory_Name_address).
''' </summary>
Public Class Church_Directory_01
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Directory_Name_address)
        Names_In_Sub_Report = {Adult_name, children_Name}
    End Sub
End Class
