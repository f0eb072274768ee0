''' <summary>
''' Class room bar codes 10, Personal ID# (1592, 1604): three across, with the id printed under the name (Class_BarCode_01's layout).
''' </summary>
Public Class Class_BarCode_10
    Inherits Class_BarCode_01

    Public Sub New()
        MyBase.New(3, 1.14!)
        Show_Id = True
    End Sub
End Class
