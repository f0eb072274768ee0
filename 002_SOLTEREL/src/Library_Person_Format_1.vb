''' <summary>
''' Library borrowers' bar code report 1, one across (1024): the person bar codes of BarCode_01 (name and
''' the person's id bar code).
''' </summary>
Public Class Library_Person_Format_1
    Inherits BarCode_01
End Class
