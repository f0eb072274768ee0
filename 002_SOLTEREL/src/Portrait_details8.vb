''' <summary>
''' Report that fills family contact fields for each detail row. At report start it runs
''' Setup_Sub_Report and attaches a new Portrait_details8b as its subreport. On each detail Format
''' it fetches the address and family contacts for pass1 into the class fields, then copies them to
''' the text boxes.
''' </summary>
Public Class Portrait_details8
    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String


    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Report_Address.Retrieve_Address_in_one_object(pass1, Address)
        Report_Address.Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone
        F_email.Text = Family_email

        f_mobile.Text = Family_mobile

        ' Len returns 0 for both an empty and a Nothing string, so a missing fax blanks the field
        ' instead of showing a bare "Fax: " label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If


    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Setup_Sub_Report(Me)
        SubReport1.Report = New Portrait_details8b

    End Sub
End Class
