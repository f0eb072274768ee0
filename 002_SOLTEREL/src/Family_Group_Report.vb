''' <summary>
''' The selected families with their family groups (Retrieve_Family_Group).
''' </summary>
Public Class Family_Group_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {15})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim dat As String = ""
        Retrieve_Family_Group(dat)
        Details.Text = dat
    End Sub
End Class
