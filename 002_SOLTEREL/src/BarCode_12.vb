''' <summary>
''' Bar code reader test (30): BarCode_01's bar codes with the names under them, to scan and check against
''' the printed names.
''' </summary>
Public Class BarCode_12
    Inherits BarCode_01
End Class
