''' <summary>
''' Library card, two across: the borrower's name with the person bar code, as BarCode_03 (1022).
''' </summary>
Public Class Library_Card_2_Report
    Inherits BarCode_03
End Class
