Public Class SMS_Reminder_Details2
    Private Sub SMS_Reminder_Details_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()

    End Sub

    Sub New()
        'to handle scaling on different screens automatically
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub SMS_Reminder_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Name_label.Text = PassA
        Dim a, b As Integer
        Dim MyStr() As String
        ' Each ;-separated part becomes one list line; an empty PassB still adds one blank line,
        ' and a trailing ; adds a blank last line.
        MyStr = PassB.Split(";")
        a = 0
        b = UBound(MyStr)
        ' UBound gives the last index, so <= includes it.
        Do While a <= b
            duty_List.Items.Add(MyStr(a))
            a = a + 1
        Loop

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
