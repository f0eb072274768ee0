''' <summary>
''' The selected people, a family a row, with their email addresses (Email_list_sub).
''' </summary>
Public Class Email_List_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {16}, Function() New Email_list_sub)
    End Sub
End Class
