''' <summary>
''' Asset images (1418), as Assets_3_Column_Portrait.
''' </summary>
Public Class Assets_Image_Report
    Inherits Assets_3_Column_Portrait
End Class
