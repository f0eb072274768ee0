' A dialog form whose only action closes it; closing also disposes it, and the constructor wraps
' designer setup between two scaling calls.
Imports System.Windows.Forms

Public Class Directory_Startup_Booklet

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Me.Close()

    End Sub

    Private Sub Directory_Startup_Booklet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()

    End Sub

    Public Sub New()
        ' Runs before InitializeComponent builds the controls, with a matching call after it; keep
        ' this order.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Directory_Startup_Booklet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
