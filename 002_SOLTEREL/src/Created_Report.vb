''' <summary>
''' The selected families with the date each family record was created (the surname table's Created).
''' </summary>
Public Class Created_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {20})
    End Sub

    Protected Overrides Sub Fill_Row()
        Details.Text = Family_Lines("A", "Created")
    End Sub
End Class
