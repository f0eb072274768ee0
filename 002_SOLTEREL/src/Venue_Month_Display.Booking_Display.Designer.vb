Partial Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    Friend WithEvents Data4 As System.Windows.Forms.Label
    Friend WithEvents Data5 As System.Windows.Forms.Label
    Friend WithEvents Data6 As System.Windows.Forms.Label
    Friend WithEvents Data7 As System.Windows.Forms.Label
    Friend WithEvents Data8 As System.Windows.Forms.Label
    Friend WithEvents Data9 As System.Windows.Forms.Label
    Friend WithEvents Data10 As System.Windows.Forms.Label
    Friend WithEvents Data11 As System.Windows.Forms.Label
    Friend WithEvents Data12 As System.Windows.Forms.Label
    Friend WithEvents Data13 As System.Windows.Forms.Label
    Friend WithEvents Data14 As System.Windows.Forms.Label
    Friend WithEvents Data15 As System.Windows.Forms.Label
    Friend WithEvents Data16 As System.Windows.Forms.Label
    Friend WithEvents Data17 As System.Windows.Forms.Label
    Friend WithEvents Data18 As System.Windows.Forms.Label
    Friend WithEvents Data19 As System.Windows.Forms.Label
    Friend WithEvents Data20 As System.Windows.Forms.Label
    Friend WithEvents Data21 As System.Windows.Forms.Label
    Friend WithEvents Data22 As System.Windows.Forms.Label
    Friend WithEvents Data23 As System.Windows.Forms.Label
    Friend WithEvents Data24 As System.Windows.Forms.Label
    Friend WithEvents Data25 As System.Windows.Forms.Label
    Friend WithEvents Data26 As System.Windows.Forms.Label
    Friend WithEvents Data27 As System.Windows.Forms.Label
    Friend WithEvents Data28 As System.Windows.Forms.Label
    Friend WithEvents Data29 As System.Windows.Forms.Label
    Friend WithEvents Data30 As System.Windows.Forms.Label
    Friend WithEvents Data31 As System.Windows.Forms.Label
    Friend WithEvents Data32 As System.Windows.Forms.Label
    Friend WithEvents Data33 As System.Windows.Forms.Label
    Friend WithEvents Data34 As System.Windows.Forms.Label
    Friend WithEvents Data35 As System.Windows.Forms.Label
End Class
