' The portrait object of a custom report (Objects(pass1)): its silhouette, whether its own portrait
' settings are forced, and whether people without a portrait are left out. OK stores them and marks
' the report changed.
Public Class Custom_Properties_Portrait
    Dim pos As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Custom_Properties_Portrait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pos = pass1
        Silouette.SelectedIndex = Math.Max(0, Math.Min(9, Objects(pos).Portrait_Silouette))
        Force_Settings.Checked = Objects(pos).Portrait_Force_settings <> 0
        No_Portrait_No_Print.Checked = Objects(pos).Portrait_No_Portrait_No_print <> 0
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Objects(pos).Portrait_Silouette = Silouette.SelectedIndex
        Objects(pos).Portrait_Force_settings = CInt(Force_Settings.Checked)
        Objects(pos).Portrait_No_Portrait_No_print = CInt(No_Portrait_No_Print.Checked)
        Custom_Change = -1
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
