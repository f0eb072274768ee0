''' <summary>
''' Each detail row calls Retrieve_Address_in_one_object with pass1 and Address, then puts PassB and
''' PassC in the adult and children name fields; report start runs Setup_Sub_Report first.
''' </summary>
Public Class Booklet_Details

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Retrieve_Address_in_one_object(pass1, Address)
        Adult_name.Text = PassB
        children_Name.Text = PassC
    End Sub

    Private Sub Booklet_Portrait_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
