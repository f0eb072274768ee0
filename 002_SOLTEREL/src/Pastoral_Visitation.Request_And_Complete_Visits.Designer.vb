Partial Class Pastoral_Visitation
    Inherits System.Windows.Forms.Form

End Class
