''' <summary>
''' A form that fades in when it loads and fades out when its button is clicked, with one timer
''' driving both fades. The unload_window flag, set by the click handler, tells each tick which
''' direction to fade. When Disable_splash_transition is nonzero, the fade-in is skipped and the
''' next tick after a click closes the form.
''' </summary>
Public Class MultiUser_Licence

    Dim unload_window As Integer

    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        unload_window = True
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Fading out lowers opacity by 0.05 per tick, so from 1 it takes 20 ticks of 17 ms (about
        ' 340 ms) to close; with transitions disabled it closes on the first tick.
        If unload_window = True Then
            Me.Opacity -= 0.05
            If Disable_splash_transition = 0 Then
                Timer1.Interval = 17
            Else
                Me.Close()
            End If
            If Me.Opacity <= 0 Then
                Me.Close()
            End If
            Exit Sub
        End If

        ' Fading in stops the timer once opacity reaches 1, so ticks end until the button is
        ' clicked.
        If Disable_splash_transition = 0 Then
            Me.Opacity += 0.05
            If Me.Opacity >= 1 Then
                Timer1.Enabled = False
            End If
        End If
    End Sub

    Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub MultiUser_Licence_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' With transitions enabled, the form starts fully transparent so the timer can fade it in.
        If Disable_splash_transition = 0 Then
            Me.Opacity = 0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
    Private Sub MultiUser_Licence_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
