''' <summary>
''' Library borrowers, 3 across: a person a row (1023+3).
''' </summary>
Public Class Library_Person_Format_3
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 3, New Integer() {})
    End Sub
End Class
