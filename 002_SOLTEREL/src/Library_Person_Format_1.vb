''' <summary>
''' Library borrowers, 1 across: a person a row (1023+1).
''' </summary>
Public Class Library_Person_Format_1
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
    End Sub
End Class
