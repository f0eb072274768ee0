''' <summary>
''' Fills the report's detail section with phone, email, mobile and fax text on each format, after
''' calling Report_Address.Retrieve_Address_in_one_object, and hands the report to
''' Report_Setup.Setup_Sub_Report at start.
''' </summary>
Public Class Portrait_details10c
    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Call Report_Address.Retrieve_Address_in_one_object(pass1, Address)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' Len gives 0 for both an empty string and Nothing, so the "Fax: " label only appears with
        ' a value and the field is otherwise blanked.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If
    End Sub

    Private Sub Portrait_details10c_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Sub_Report(Me)
    End Sub

End Class
