' Offers two ways out: closing only this dialog, or, after a Yes/No confirmation, ending the whole
' program.
Imports VB = Microsoft.VisualBasic
Public Class Wi_Fi_Error

    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click
        Me.Close()
    End Sub

    Private Sub btn_Shutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Shutdown.Click
        Dim pass As Integer
        pass = MsgBox("The 'Forced Shutdown' option will close down Pastoral Care." & vbCr & vbCr & "Do you wish to Continue with the shutdown?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
        ' End stops the entire application at once, skipping normal form closing, and runs only on
        ' Yes; any other answer leaves the dialog open.
        If pass = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Wi_Fi_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
