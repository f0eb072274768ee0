''' <summary>
''' Fills the family contact text each time the detail section formats, using address and contact
''' values retrieved for pass1 into class-level fields.
''' </summary>
Public Class EC2_Family_Details

    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Retrieve_Address_in_one_object(pass1, Address)

        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' Len gives 0 for both Nothing and an empty string, so either case clears the fax text
        ' instead of showing a bare prefix.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If

    End Sub

    Dim pos As Integer = -1

    Private Sub Portrait_details8b_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
End Class
