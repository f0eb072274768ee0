''' <summary>
''' Class room bar codes 7 (1588, 1600): three across, compact rows (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_07
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(3, 0.68!)
    End Sub
End Class
