Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Private WithEvents Email_List As System.Windows.Forms.DataGridView

End Class
