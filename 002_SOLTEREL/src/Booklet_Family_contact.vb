''' <summary>
''' Each detail row fills the class-level fields with pass1's phone, email, mobile and fax through
''' Retrieve_family_contact, then copies them onto the report controls.
''' </summary>
Public Class Booklet_Family_contact
    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' Len gives 0 for an empty or Nothing string, so a missing fax leaves the field blank
        ' rather than showing a bare "Fax:" label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " + Family_Fax
        Else
            f_fax.Text = ""
        End If
    End Sub

    Private Sub Booklet_Family_contact_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
