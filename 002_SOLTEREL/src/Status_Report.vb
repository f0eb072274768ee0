''' <summary>
''' The selected people, a family a row, with each person's statuses (Retrieve_Status over the status table).
''' </summary>
Public Class Status_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {5})
    End Sub

    Protected Overrides Sub Fill_Row()
        Details.Text = Person_Lines(AddressOf Retrieve_Status)
    End Sub
End Class
