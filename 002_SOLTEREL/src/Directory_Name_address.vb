''' <summary>
''' Subreport that, as each detail section is formatted, passes pass1 and Address to
''' Retrieve_Address_in_one_object, then shows PassB and PassC as names; ReportStart first applies
''' Setup_Sub_Report.
''' </summary>
Public Class Directory_Name_address


   Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

      Retrieve_Address_in_one_object(pass1, Address)


      Adult_name.Text = PassB
      children_Name.Text = PassC

   End Sub

   Private Sub Directory_Name_address_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
      Setup_Sub_Report(Me)
   End Sub
End Class
