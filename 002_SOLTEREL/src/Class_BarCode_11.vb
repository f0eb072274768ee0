''' <summary>
''' Class room bar codes laid out by the saved label format that Name_Tag_Id picks, as Class_BarCode_08 and _09.
''' </summary>
Public Class Class_BarCode_11
    Inherits Class_BarCode_08
End Class
