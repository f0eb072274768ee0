Imports System.Windows.Forms

Public Class Error_Full
    Private Sub Error_Full_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is freed however it closes, so each error needs a new instance.
        Me.Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Error_Full_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This keeps the error window above all other windows until it closes.
        Me.TopMost = True

    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
