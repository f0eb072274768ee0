Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Private WithEvents visitation_list As DataGridView
End Class
