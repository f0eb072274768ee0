' SMS to one person: PassA the mobile number, PassB the given name, PassC the surname.
Public Class Pickup_Individual_Sms
    Inherits Bulk_Pickup_Sms
    Dim number, given, surname As String

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        number = PassA
        given = PassB
        surname = PassC
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Hide_Class_Choice()
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Send_Sms_Grid.Rows.Clear() : Send_Sms_Grid.Rows.Add(True, "", surname & " " & given, number, given, surname, 0)
    End Sub
End Class
