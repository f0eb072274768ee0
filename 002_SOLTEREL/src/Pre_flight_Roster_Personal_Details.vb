''' <summary>
''' Shows a person's name from PassA and lists their duties from PassB, which is split on
''' semicolons. The caller must set both before the form is shown.
''' </summary>
Public Class Pre_flight_Roster_Personal_Details
    Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub SMS_Reminder_Details_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Private Sub SMS_Reminder_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Name_label.Text = PassA
        Dim msg As String = Me.Text
        Dim NameAdd() As String
        ' Split always returns at least one element, so an empty PassB adds one blank line to the
        ' list.
        NameAdd = PassB.Split(";")
        For looper = 0 To UBound(NameAdd)
            duty_List.Items.Add(NameAdd(looper))
        Next
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
