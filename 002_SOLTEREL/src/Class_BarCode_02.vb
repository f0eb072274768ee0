''' <summary>
''' Class room bar codes 2 (1583, 1595): one across, shorter rows (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_02
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(1, 0.75!)
    End Sub
End Class
