''' <summary>
''' Dialog that sets shared flag pass3 to -1 or 0 from the By_enter check box on OK, or sets pass2
''' to -1 on Cancel; both buttons close the form.
''' </summary>
Public Class Pre_Flight_Order
    Private Sub Pre_Flight_Occupation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the instance cannot be shown again, so each showing needs a new
        ' one.
        Me.Dispose()

    End Sub
    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Occupation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        Me.Close()
        If By_enter.Checked = True Then
            pass3 = -1
        Else
            pass3 = 0
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub By_enter_CheckedChanged(sender As Object, e As EventArgs) Handles By_enter.CheckedChanged

    End Sub
End Class
