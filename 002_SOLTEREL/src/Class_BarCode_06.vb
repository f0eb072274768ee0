''' <summary>
''' Class room bar codes 6 (1587, 1599): two across, compact rows (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_06
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(2, 0.68!)
    End Sub
End Class
