' Report section that, each time its detail band is formatted, asks Report_Address for the address
' and the family contact values keyed by pass1, then writes phone, email, mobile and fax into its
' text boxes.
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export


Public Class EC1_Family_Details
    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String


    Private pos As Integer = -1

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Report_Address.Retrieve_Address_in_one_object(pass1, Address)

        Report_Address.Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile


        ' Len returns zero for Nothing as well as for an empty string, so a missing fax clears the
        ' box instead of showing a bare label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If

    End Sub

    Private Sub Portrait_details8b_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
End Class
