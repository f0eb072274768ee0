''' <summary>
''' Modal-style choice dialog: each button stores the user's answer in the shared
''' Startup_Shutdown.pass1 (-1 or 0) before closing, so the caller reads that field afterwards.
''' </summary>
Public Class Editor_Import_Splash
    Private Sub Editor_Import_Splash_FormClosing(sender As Object, e As FormClosingEventArgs)
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Scaling calls bracket InitializeComponent, one before the designer layout and one after
        ' it.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Editor_Import_Splash_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' -1 marks this button's choice; btn_continue stores 0 instead.
        Startup_Shutdown.pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_continue_Click(sender As Object, e As EventArgs) Handles btn_continue.Click
        Startup_Shutdown.pass1 = 0
        Me.Close()
    End Sub
End Class
