''' <summary>
''' Asks for a count of 2, 4 or 8 and hands it back through the shared pass1 value, with -1 meaning
''' cancelled.
''' </summary>
Public Class quantity_per_page

    Private Sub quantity_per_page_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me) '*<CLASS>
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me) '*<CLASS>
    End Sub

    Private Sub quantity_per_page_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles Btn_ok.Click
        ' The checks run in order, so A8 wins if several are checked. If none is checked, pass1
        ' keeps its previous value.
        If A2.Checked Then pass1 = 2
        If A4.Checked Then pass1 = 4
        If A8.Checked Then pass1 = 8
        Me.Close()
    End Sub
End Class
