''' <summary>
''' Class room bar codes 4 (1585, 1597): three across (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_04
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(3, 1.14!)
    End Sub
End Class
