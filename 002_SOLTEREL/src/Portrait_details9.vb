''' <summary>
''' Builds the family contact block of a portrait report and attaches a Portrait_details9b instance
''' as its subreport when the report starts. On each detail Format, Retrieve_family_contact fills
''' the four contact fields for pass1, and they are copied into the text boxes.
''' </summary>
Public Class Portrait_details9
    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' Only a non-empty fax gets the "Fax: " label, so a missing fax leaves the box blank
        ' instead of showing a bare label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If

    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

        SubReport1.Report = New Portrait_details9b
    End Sub

End Class
