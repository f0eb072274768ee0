''' <summary>
''' Directory booklet: each family with its contacts and its people's details (Booklet_Family_contact, Booklet_personal_details2).
''' </summary>
Public Class Booklet_02
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Booklet_Family_contact, Function() New Booklet_personal_details2)
    End Sub
End Class
