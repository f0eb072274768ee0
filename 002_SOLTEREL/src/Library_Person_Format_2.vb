''' <summary>
''' Library borrowers, 2 across: a person a row (1023+2).
''' </summary>
Public Class Library_Person_Format_2
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 2, New Integer() {})
    End Sub
End Class
