''' <summary>
''' Directory booklet: each family with its details and its people's details (Booklet_Details, Booklet_personal_details2).
''' </summary>
Public Class Booklet_03
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Booklet_Details, Function() New Booklet_personal_details2)
        Names_In_Sub_Report = {Adult_name, children_Name}
    End Sub
End Class
