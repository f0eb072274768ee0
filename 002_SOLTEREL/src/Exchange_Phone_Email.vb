''' <summary>
''' Exchange report: each family with its phones and emails (Booklet_Family_contact) (report 146).
''' </summary>
Public Class Exchange_Phone_Email
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Booklet_Family_contact)
    End Sub
End Class
