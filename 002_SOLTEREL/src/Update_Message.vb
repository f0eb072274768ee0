''' <summary>
''' Shows an update message dialog that closes from its Close button and disposes itself whenever it
''' closes. The constructor calls Scale_Mode_Auto_Set before InitializeComponent and
''' Scale_Mode_Rescale_Set after it, so the scaling calls bracket control creation. The More Info
''' button switches the form between 268 and 374 pixels high, using its own caption to tell which
''' state is showing.
''' </summary>
Public Class Update_Message
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Message_Time_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me) 'Scaling

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me) 'Scaling
    End Sub

    Private Sub Message_Time_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub btn_more_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_more.Click
        If btn_more.Text = "More Info" Then
            Me.Height = 374
            btn_more.Text = "Less Info"
            btn_more.Image = My.Resources.Resources.Less_info
        Else
            Me.Height = 268
            btn_more.Text = "More Info"
            btn_more.Image = My.Resources.Resources.More_Info
        End If
    End Sub
End Class
