Partial Class Registry_Church
    Inherits System.Windows.Forms.Form

    Friend WithEvents Groom_suburb As System.Windows.Forms.ComboBox
    Friend WithEvents Groom_postcode As System.Windows.Forms.TextBox
    Friend WithEvents Groom_Street2 As System.Windows.Forms.TextBox
    Friend WithEvents Groom_Street1 As System.Windows.Forms.TextBox
    Friend WithEvents Marriage_date As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Groom_Birthdate As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btn_Groom_Link As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Groom_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Marriage_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Groom_Given As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Witness2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Witness1 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Cetificate As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Funeral_PasseAway_date As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Directors As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Relationship_Surname As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Relationship_Given As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Notes As System.Windows.Forms.TextBox
    Friend WithEvents funeral_Relationship_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Relationship_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Relationship_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Funeral_suburb_add As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
End Class
