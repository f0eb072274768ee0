''' <summary>
''' Collects two settings in a dialog: OK stores the age control's value as an Integer in pass3 and
''' the date control's value as text in PassB, while Cancel sets pass2 to -1. Both buttons then
''' close the form, and the form disposes itself as it closes. The constructor wraps
''' InitializeComponent between the two Common_Scaling calls.
''' </summary>
Public Class Pre_Flight_Analysis_Map_Density

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' CInt rounds any fraction to the nearest whole number with halves going to even, so 17.5
        ' gives 18 and 18.5 also gives 18.
        pass3 = CInt(Adult_Age_Begins_at.Value)
        PassB = CStr(Todays_Date.Value)
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click

        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Analysis_Map_Density_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Sub New()

        ' This call is required by the designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set((Me))
    End Sub

    Private Sub Pre_Flight_Analysis_Map_Density_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Adult_Age_Begins_at_ValueChanged(sender As Object, e As EventArgs) Handles Adult_Age_Begins_at.ValueChanged

    End Sub

    Private Sub Todays_Date_ValueChanged(sender As Object, e As EventArgs) Handles Todays_Date.ValueChanged

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
