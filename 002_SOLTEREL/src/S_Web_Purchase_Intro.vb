Imports System.ComponentModel

Public Class S_Web_Purchase_Intro
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' The choice is passed on only through Startup_Shutdown.pass1: 1 for a purchased serial
    ''' number, 2 for waiting on one.
    ''' </summary>
    Private Sub btn_purchased_Click(sender As Object, e As EventArgs) Handles btn_purchased.Click
        ' Not Evaluation Serial Number - Purchased Serial Number
        Startup_Shutdown.pass1 = 1
        Me.Close()
    End Sub

    Private Sub S_Web_Purchase_Intro_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub S_Web_Purchase_Intro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_Evaluation_Click(sender As Object, e As EventArgs) Handles btn_Evaluation.Click
        ' 2 means still waiting for a serial number.
        Startup_Shutdown.pass1 = 2
        Me.Close()
    End Sub
End Class
