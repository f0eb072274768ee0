''' <summary>
''' Fills a report's detail section with one family's names and contact details: each Format pass
''' fetches the address and contact strings through Report_Address into the class fields, then
''' copies them into the text controls.
''' </summary>
Public Class Portrait_details5
    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Report_Address.Retrieve_Address_in_one_object(pass1, Address)
        Report_Address.Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        Surname.Text = PassA
        Adult_name.Text = PassB
        children_Name.Text = PassC
        ' Len returns 0 for Nothing as well as for an empty string, so both leave the fax label
        ' blank rather than showing a bare "Fax: " prefix.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If


    End Sub

    Private Sub Portrait_details5_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
