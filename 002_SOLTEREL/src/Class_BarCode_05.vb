''' <summary>
''' Class room bar codes 5 (1586, 1598): one across, compact rows (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_05
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(1, 0.68!)
    End Sub
End Class
