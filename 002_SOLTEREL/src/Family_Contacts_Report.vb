''' <summary>
''' The selected people, a family a row, with their family contacts (Family_Contacts_Sub).
''' </summary>
Public Class Family_Contacts_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {16}, Function() If(Find_Other_Contact_exist(), New Family_Contacts_Sub, Nothing))
    End Sub
End Class
