''' <summary>
''' A dialog whose only behaviour is scaling around InitializeComponent and closing itself when
''' Btn_Close is clicked; its load and closing handlers are empty.
''' </summary>
Public Class Custom_letter_dont_print_if

    Private Sub Custom_letter_dont_print_if_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Custom_letter_dont_print_if_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

End Class
