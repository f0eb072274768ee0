''' <summary>
''' Library borrowers' bar code report 3, three across (1026): the person bar codes of BarCode_04 (name and
''' the person's id bar code).
''' </summary>
Public Class Library_Person_Format_3
    Inherits BarCode_04
End Class
