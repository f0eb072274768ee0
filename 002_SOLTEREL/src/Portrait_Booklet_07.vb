''' <summary>
''' Portrait booklet: each family with its family photo and its people's details (Family_Photo_Sub, Booklet_personal_details2).
''' </summary>
Public Class Portrait_Booklet_07
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Family_Photo_Sub, Function() New Booklet_personal_details2)
    End Sub
End Class
