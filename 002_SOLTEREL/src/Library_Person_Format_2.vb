''' <summary>
''' Library borrowers' bar code report 2, two across (1025): the person bar codes of BarCode_03 (name and
''' the person's id bar code).
''' </summary>
Public Class Library_Person_Format_2
    Inherits BarCode_03
End Class
