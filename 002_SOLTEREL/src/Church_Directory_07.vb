''' <summary>
''' Church directory: each family with its family details and its people's details (Directory_family_details, Directory_personal_details5).
''' </summary>
Public Class Church_Directory_07
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, Function() New Directory_family_details, Function() New Directory_personal_details5)
    End Sub
End Class
