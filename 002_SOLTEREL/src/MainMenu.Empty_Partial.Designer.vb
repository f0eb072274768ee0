Partial Class MainMenu
    Inherits System.Windows.Forms.Form

End Class
