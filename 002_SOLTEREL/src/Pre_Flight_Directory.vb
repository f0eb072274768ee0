''' <summary>
''' Passes two checkbox choices to the rest of the program through shared variables. OK and Cancel
''' both just close the form, so FormClosing saves Res and Post as -1 (checked) or 0 in pass13 and
''' pass14 either way. Cancel also sets pass2 to -1.
''' </summary>
Public Class Pre_Flight_Directory

    Private Sub Directory_options_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Res.Checked = True Then
            pass13 = -1
        Else
            pass13 = 0
        End If


        If Post.Checked = True Then
            pass14 = -1
        Else
            pass14 = 0
        End If

    End Sub

    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Directory_options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pre_Flight_Address_active = -1
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click

        ' Callers can tell Cancel apart only through pass2, because the checkbox values are still
        ' saved on close.
        pass2 = -1
        Me.Close()
    End Sub


    Private Sub Res_CheckedChanged(sender As Object, e As EventArgs) Handles Res.CheckedChanged

        ' Label1 is greyed out whenever Res is unchecked.
        If Res.Checked = True Then
            Me.Label1.Enabled = True

        Else
            Me.Label1.Enabled = False
        End If
    End Sub
End Class
