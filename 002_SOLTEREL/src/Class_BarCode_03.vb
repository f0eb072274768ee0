''' <summary>
''' Class room bar codes 3 (1584, 1596): two across (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_03
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(2, 0.92!)
    End Sub
End Class
