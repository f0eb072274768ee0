''' <summary>
''' The year of the visitation statistics: pass1 the year (from 2000, else this year); Cancel sets
''' pass14 = -1. Pre_Flight_Under_Target is this dialog with a choice of list added.
''' </summary>
Public Class Pre_Flight_Visit_Stats
    Private loaded As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        pass1 = If(Val(Year_d.Text) < 2000, Now.Year, CInt(Val(Year_d.Text)))
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Me.Close()
    End Sub

    Private Sub Year_d_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Year_d.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub Pre_Flight_Visit_Stats_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If loaded <> -1 Then Year_d.Text = Now.Year
    End Sub

    Private Sub Pre_Flight_Visit_Stats_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub
End Class
