''' <summary>
''' Asset labels (1416), as Library_Assets_Format_1.
''' </summary>
Public Class Asset_Labell
    Inherits Library_Assets_Format_1
End Class
