''' <summary>
''' A dialog that fades itself in and out and reports the pressed button through the shared pass1.
''' On load pass1 is 0, and when transitions are on the opacity starts at 0. Timer1 then adds 0.05
''' every 17 ms, so it is fully opaque after 20 ticks. Either button sets unload_window and restarts
''' Timer1, which fades the form out or closes it at once.
''' </summary>
Public Class Exit_Message
    Dim unload_window As Int32

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Assigning True to the Int32 field stores -1, so this branch runs only after a button
        ' press.
        If unload_window = -1 Then
            Opacity -= 0.05
            If Disable_splash_transition = 0 Then
                Timer1.Interval = 17
            Else
                Me.Close()
            End If

            If Opacity <= 0.0 Then
                Me.Close()
            End If
        Else
            If Disable_splash_transition = 0 Then
                Opacity += 0.05
                If Opacity >= 1.0 Then
                    ' Stopping the timer at full opacity leaves it idle until a button enables it
                    ' again.
                    Timer1.Enabled = False
                End If
            End If
        End If
    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Exit_Message_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Exit_Message_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Closing without a button press leaves 0, which Receive_Latest_data_on_Exit takes as
        ' stop.
        pass1 = 0
        On Error Resume Next
        If Disable_splash_transition = 0 Then
            Me.Opacity = 0.0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        unload_window = True
        Timer1.Enabled = True
        pass1 = 0
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        unload_window = True
        Timer1.Enabled = True
        ' Storing True gives pass1 the value -1, the only button result that lets
        ' Receive_Latest_data_on_Exit go on.
        pass1 = True
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_More.Click
        ' The caption itself holds the expanded or collapsed state.
        If btn_More.Text = "More Info" Then
            Me.Height = 482
            btn_More.Text = "Less Info"
            btn_More.Image = My.Resources.Less_info
        Else
            Me.Height = 225
            btn_More.Text = "More Info"
            btn_More.Image = My.Resources.More_Info
        End If
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
