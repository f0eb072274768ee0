' Email to one person: PassA the address, PassB the given name, PassC the surname.
Public Class Pickup_Individual_Email
    Inherits Bulk_Pickup_Email
    Dim number, given, surname As String

    ' Read when the form is made, just before it is shown.
    Public Sub New()
        MyBase.New()
        number = PassA
        given = PassB
        surname = PassC
    End Sub

    Private Sub Single_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each c As Control In {Label2, Department, All_Class, Class_Active, Name_Sort, Class_Sort, chk_Duplicates} : c.Visible = False : Next
        All_Class.Checked = True
    End Sub

    Protected Overrides Sub Load_Recipients()
        Send_Email_Grid.Rows.Clear() : Send_Email_Grid.Rows.Add(True, "", surname & " " & given, number, given, surname, 0)
    End Sub
End Class
