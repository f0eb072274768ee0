''' <summary>
''' The selected people, a family a row, with their flexi fields (Flexi_sub).
''' </summary>
Public Class Flexi_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {12}, Function() If(Find_Flexi_exist(), New Flexi_sub, Nothing))
    End Sub
End Class
