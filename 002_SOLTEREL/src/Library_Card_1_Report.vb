''' <summary>
''' Library card: the borrower's name with the person bar code, as BarCode_01 (1021).
''' </summary>
Public Class Library_Card_1_Report
    Inherits BarCode_01
End Class
