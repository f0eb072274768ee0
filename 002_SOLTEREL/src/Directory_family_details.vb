''' <summary>
''' Subreport that, as each detail section is formatted, gets the family's phone, email, mobile and
''' fax for pass1 into private fields and copies them to text boxes; ReportStart first applies
''' Setup_Sub_Report.
''' </summary>
Public Class Directory_family_details

    Private Family_Phone As String
    Private Family_email As String
    Private Family_mobile As String
    Private Family_Fax As String

    
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' The "Fax: " label is added only when a fax value exists, so a blank value leaves the box
        ' empty rather than showing a bare label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If

    End Sub

    Private Sub Directory_family_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    End Sub

    Private Sub Directory_family_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

    End Sub
End Class
