Partial Class Registry_Find
    Inherits System.Windows.Forms.Form

End Class
