''' <summary>
''' Library asset bar codes (1017), as Library_BarCode_4_Report.
''' </summary>
Public Class Library_BarCode_5_Report
    Inherits Library_BarCode_4_Report
End Class
