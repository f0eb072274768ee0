''' <summary>
''' Names report with the children on the same line as the adults (145): Names_Report's family rows, the
''' children's names following the adults'.
''' </summary>
Public Class Exchange_Names_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {})
    End Sub

    Protected Overrides Sub Fill_Row()
        If Len(children_Name.Text) > 0 Then Adult_name.Text = Adult_name.Text & ", " & children_Name.Text
        children_Name.Text = ""
    End Sub
End Class
