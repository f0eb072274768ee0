''' <summary>
''' Person bar codes laid out by the saved label format that Name_Tag_Id picks, as BarCode_10.
''' </summary>
Public Class BarCode_07
    Inherits BarCode_10
End Class
