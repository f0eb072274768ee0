''' <summary>
''' Class room bar code reader test (1593, 1605): one a row, to scan and check against the printed names (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_11
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(1, 0.97!)
    End Sub
End Class
