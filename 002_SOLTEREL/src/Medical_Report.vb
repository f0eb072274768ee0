''' <summary>
''' The selected people, a family a row, with their medical notes (Medical_sub).
''' </summary>
Public Class Medical_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {8}, Function() If(Find_medical_exist(), New Medical_sub, Nothing))
    End Sub
End Class
