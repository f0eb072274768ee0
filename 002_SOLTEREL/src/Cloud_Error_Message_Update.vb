' Shows an error form that fades in when loaded and fades out when closed with its button or
' Ctrl+Z. One timer drives both fades, and unload_window picks the direction. When
' Disable_splash_transition is nonzero, both fades are skipped.
Option Strict On
Option Explicit On
Public Class Cloud_Error_Message_Update
    Dim unload_window As Integer
    Public Sub New()
        ' Scaling mode is set before the designer builds the controls, and the rescale step runs
        ' afterwards so that it sees the finished layout.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cloud_Error_Message_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Cloud_Error_Message_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Ctrl+Z arrives as character code 26. It also sets the shared pass1 to -1 before starting
        ' the same fade-out as the close button.
        If Asc(e.KeyChar) = 26 Then 'Ctrl + Z was pressed
            pass1 = -1
            unload_window = -1
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub Cloud_Error_Message_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
        On Error Resume Next

        If Disable_splash_transition = 0 Then
            Me.Opacity = 0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        unload_window = -1
        Timer1.Enabled = True
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If unload_window = -1 Then
            ' Each tick removes 0.05 opacity. From full opacity, about 20 ticks of 17 ms, roughly
            ' 340 ms, pass before the form closes at zero.
            Me.Opacity -= 0.05
            If Disable_splash_transition = 0 Then
                Timer1.Interval = 17
            Else
                Me.Close()
            End If
            If Me.Opacity <= 0 Then Me.Close()
        Else
            If Disable_splash_transition = 0 Then
                ' The fade-in mirrors the fade-out, adding 0.05 per tick from 0 and stopping the
                ' timer at 1. With transitions disabled, a tick does nothing until closing is
                ' requested.
                Me.Opacity += 0.05
                If Me.Opacity >= 1 Then Timer1.Enabled = False
            End If

        End If
    End Sub
End Class
