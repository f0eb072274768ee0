''' <summary>
''' The selected people, a family a row, with the SMS lists each person is on (Retrieve_Sms_list).
''' </summary>
Public Class Sms_List_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {13})
    End Sub

    Protected Overrides Sub Fill_Row()
        Details.Text = Person_Lines(AddressOf Retrieve_Sms_list)
    End Sub
End Class
