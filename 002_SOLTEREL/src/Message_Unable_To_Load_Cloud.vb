''' <summary>
''' A dialog shown when cloud data cannot load. It expands or collapses its details the same way the
''' registration message does, and tells the caller how it was closed through the shared pass1 flag.
''' </summary>
Public Class Message_Unable_To_Load_Cloud

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Message_Time_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Message_Time_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub btn_more_Click(sender As Object, e As EventArgs) Handles btn_more.Click
        ' The button text holds the state, and the height switches between 207 when collapsed and
        ' 465 when expanded.
        If btn_more.Text = "More Info" Then
            Me.Height = 465
            btn_more.Text = "Less Info"
            btn_more.Image = My.Resources.Less_info
        Else
            Me.Height = 207
            btn_more.Text = "More Info"
            btn_more.Image = My.Resources.More_Info
        End If
    End Sub

    Private Sub Btn_Try_Again_Click(sender As Object, e As EventArgs) Handles Btn_Try_Again.Click
        ' Only Try Again sets pass1 to -1; closing through Btn_Close leaves it unchanged.
        pass1 = -1
        Me.Close()
    End Sub
End Class
