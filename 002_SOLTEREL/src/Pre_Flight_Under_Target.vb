' Dialog that asks for a report year and one of two options and hands them back through shared
' variables. OK puts the year text in pass1 and 1 or 2 in pass2, while Cancel sets pass14 to -1.
' The year box starts at the current year and falls back to it when left below 2000.
Imports System.ComponentModel


Public Class Pre_Flight_Under_Target
    Private loaded As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As System.EventArgs) Handles Btn_ok.Click
        ' pass1 takes the box text as it stands, and pass2 is 1 when RadioButton1 is checked and 2
        ' otherwise.
        pass1 = Year_d.Text
        If RadioButton1.Checked = True Then
            pass2 = 1
        Else
            pass2 = 2
        End If
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass14 = -1
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Year_d.KeyPress
        Numbers_Only(e, 0)
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles Year_d.TextChanged

    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles Year_d.Validating
        ' Val gives 0 for blank text, so an empty box is reset too; for example 1999 becomes the
        ' current year, while 2000 is kept.
        If Val(Year_d.Text) < 2000 Then Year_d.Text = Now.Year
    End Sub


    Private Sub Pre_Flight_Visit_Stats_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' loaded is set to -1 only in Shown, so the default year is written before first display
        ' and not over a later edit.
        If loaded <> -1 Then
            ' Set default year
            Year_d.Text = Now.Year
        End If
    End Sub

    Private Sub Pre_Flight_Visit_Stats_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub
End Class
