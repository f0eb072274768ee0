''' <summary>
''' The selected people, a family a row, with each person's relationships (Retrieve_Relationship over the relationship tables).
''' </summary>
Public Class Relationship_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {9, 10})
    End Sub

    Protected Overrides Sub Fill_Row()
        Details.Text = Person_Lines(AddressOf Retrieve_Relationship)
    End Sub
End Class
