''' <summary>
''' Person bar codes laid out by the saved label format that Name_Tag_Id picks, as BarCode_10.
''' </summary>
Public Class BarCode_08
    Inherits BarCode_10
End Class
