Imports SOLTEREL.Common_Scaling

''' <summary>
''' Shows a person's rostered duties when no reminder email can be sent to them.
''' </summary>
Public Class Email_Details2

    Private Sub SMS_Reminder_Details_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()
        ' Ensures the form uses Automatic DPI setting	
        Scale_Mode_Auto_Set(Me) ' Set the form's Scale Mode property.
        ' This call is required by the Windows Form Designer.	
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) ' Reset the form's scale mode.
    End Sub


    Private Sub SMS_Reminder_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Name_label.Text = Startup_Shutdown.PassA

        ' Each semicolon-separated duty in PassB becomes one list entry; an empty PassB or a
        ' trailing semicolon still adds a blank entry.
        Dim array_1() As String = Startup_Shutdown.PassB.Split(";"c)

        For i As Integer = 0 To UBound(array_1)
            duty_List.Items.Add(array_1(i))
        Next

    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
