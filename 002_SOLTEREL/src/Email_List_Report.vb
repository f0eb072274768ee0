''' <summary>
''' The selected people, a family a row, with the email lists each person is on (Email_list_sub, over the list table Retrieve_Email_list reads).
''' </summary>
Public Class Email_List_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {14}, Function() If(Find_email_exist(), New Email_list_sub, Nothing))
    End Sub
End Class
