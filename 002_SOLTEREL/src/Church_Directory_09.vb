''' <summary>
''' Church directory: each family with its name and address and its people's details (Directory_Name_address, Directory_personal_details6).
''' </summary>
Public Class Church_Directory_09
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Directory_Name_address, Function() New Directory_personal_details6)
        Names_In_Sub_Report = {Adult_name, children_Name}
    End Sub
End Class
