''' <summary>
''' Dialog that returns the user's choice through shared variables. OK sets pass3 to 1 when
''' Groom_map is checked and to 2 otherwise, Cancel sets pass4 to -1, and both buttons close the
''' form.
''' </summary>
Public Class Registry_Marriage_Map
    ''' <summary>
    ''' The scaling mode is set before the designer creates the controls, and the rescale is applied
    ''' after they exist.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Registry_Marriage_Map_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub Registry_Marriage_Map_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Groom_map.Checked = True Then
            pass3 = 1
        Else
            pass3 = 2
        End If
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass4 = -1
        Me.Close()
    End Sub
End Class
