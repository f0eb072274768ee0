''' <summary>
''' Subreport that fills adult name, children's names and family contact labels from PassB, PassC
''' and lookups given pass1.
''' </summary>
Public Class Exchange_Booklet_Details

    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String



    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Retrieve_Address_in_one_object(pass1, Address)
        Adult_name.Text = PassB

        ' Adds a space after each comma, so "Ann,Tom" shows as "Ann, Tom".
        PassC = Replace(PassC, ",", ", ")
        children_Name.Text = PassC

        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' Len counts Nothing as zero, so a missing fax blanks the label too.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""

        End If

    End Sub

    Private Sub Booklet_Portrait_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)

    End Sub
End Class
