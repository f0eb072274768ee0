''' <summary>
''' The test button of the main SMS window: Global_SMS_Test's dialog (the mobile number offered from PassA, handed
''' back in PassA), read the way its caller reads it: pass1 is -1 when the test is to be sent and 0
''' when the dialog was cancelled or closed.
''' </summary>
Public Class Sms_Test
    Inherits Global_SMS_Test

    Private Sub Sms_Test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Global_SMS_Test sets pass1 to 0 on Send; anything else counts as cancelled.
        pass1 = -1
    End Sub

    Private Sub Sms_Test_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        pass1 = If(pass1 = 0, -1, 0)
    End Sub
End Class
