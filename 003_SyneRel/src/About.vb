''' <summary>
''' Shows the edition date, read from the running executable's file timestamp, and the product
''' version, then fades the window in and out with one timer. The unload_window flag sets the
''' timer's direction: while it is False each tick raises opacity, and once the close button sets it
''' each tick lowers opacity until the window closes. Server sessions turn transparency off and skip
''' the fade, and Windows XP shows the window at full opacity at once.
''' </summary>
Public Class About
    Dim unload_window As Integer
    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub About_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' If reading the executable's timestamp fails, that label is skipped and setup carries on
        ' with the version label.
        On Error Resume Next
        Dim windowsFilePath As String
        windowsFilePath = Application.ExecutablePath
        Edition.Text = "Edition Released: " & FileSystem.FileDateTime(windowsFilePath)
        label_version.Text = "Version: " & Application.ProductVersion
        ' The timer is not started here, so the window appears fully opaque and closes on the
        ' first tick after the button is clicked.
        If Server_Session_Active = True Then
            Me.AllowTransparency = False
        ElseIf Windows_XP_Active = True Then
            Timer1.Interval = 1
            Timer1.Start()
        Else
            ' Starting from 0 and adding 0.05 every 17 ms reaches full opacity after 20 ticks,
            ' about 340 ms.
            Me.Opacity = 0.0
            Timer1.Interval = 17
            Timer1.Start()
        End If

    End Sub

    Private Sub btn_button_Click(sender As System.Object, e As System.EventArgs) Handles btn_button.Click
        unload_window = True
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next
        If unload_window = True Then
            If Server_Session_Active = True Then
                Me.Close()
            ElseIf Windows_XP_Active = True Then
                Me.Close()
            Else
                ' Fading out mirrors the fade-in: 20 steps of 0.05 from 1.0, and the <= test
                ' closes the window once opacity reaches zero.
                Me.Opacity = Me.Opacity - 0.05
                Timer1.Interval = 17
                If Me.Opacity <= 0 Then
                    Me.Close()
                End If
            End If
        Else
            If Windows_XP_Active = True Then
                Me.Opacity = 1
                Me.Show()
            Else
                Me.Opacity = Me.Opacity + 0.05
                If Me.Opacity >= 1 Then
                    ' Stops the fade-in; the close button turns the timer on again for the
                    ' fade-out.
                    Timer1.Enabled = False
                End If
            End If
        End If

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub label_version_Click(sender As System.Object, e As System.EventArgs) Handles label_version.Click

    End Sub
    Private Sub About_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
