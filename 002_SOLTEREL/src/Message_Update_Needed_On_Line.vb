''' <summary>
''' Asked when the church office has a newer database and its Cloud Host is On-Line. pass1 comes
''' back True (-1) when the user chooses to restart and load it, False (0) otherwise.
''' </summary>
Public Class Message_Update_Needed_On_Line

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Message_Update_Needed_On_Line_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = False
    End Sub

    Private Sub Btn_Yes_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Yes.Click
        pass1 = True
        Me.Close()
    End Sub

    Private Sub Btn_No_Click(sender As System.Object, e As System.EventArgs) Handles Btn_No.Click
        pass1 = False
        Me.Close()
    End Sub

    Private Sub Message_Update_Needed_On_Line_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
