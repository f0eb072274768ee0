''' <summary>
''' Displays Notice.dat as rich text on an A4 page layout, with a button to print it.
''' </summary>
Public Class Notice

    Private Sub Notice_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Notice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The unit is set first so that the numbers below are read as millimetres: a 210 by 297
        ' page with 10 mm margins on every side.
        memo.PageUnit = TXTextControl.MeasuringUnit.Millimeter
        memo.PageMargins.Left = 10
        memo.PageMargins.Right = 10
        memo.PageMargins.Bottom = 10
        memo.PageMargins.Top = 10
        memo.PageSize.Width = 210
        memo.PageSize.Height = 297

        Me.Icon = Main_Menu.Icon
        Dim file1 As String
        file1 = Data_path & "Notice.dat"
        ' When Notice.dat is missing, the memo stays empty and the form still opens.
        If IO.File.Exists(file1) Then
            memo.Load(file1, TXTextControl.StreamType.RichTextFormat)
        End If
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub


    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click
        memo.Print("Pastoral Care Document")
    End Sub
End Class
