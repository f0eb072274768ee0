''' <summary>
''' Picks the remote support program that MainMenu downloads and starts: pass1 1 AnyDesk,
''' 2 TeamViewer QuickSupport; pass5 -1 when cancelled.
''' </summary>
Public Class Remote_Connection

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_Connect_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Connect.Click
        If Opt_AnyDesk.Checked = True Then pass1 = 1 Else pass1 = 2
        pass5 = 0
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass5 = -1
        Me.Close()
    End Sub

    Private Sub Remote_Connection_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Closing the window with its box counts as cancel.
        pass5 = -1
    End Sub

    Private Sub Remote_Connection_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
