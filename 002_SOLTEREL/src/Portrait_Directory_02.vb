''' <summary>
''' Portrait directory: each family with its family photo (Family_Photo_Sub).
''' </summary>
Public Class Portrait_Directory_02
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Family_Photo_Sub)
    End Sub
End Class
