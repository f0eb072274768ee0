Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

End Class
