' Fills one detail section of an ActiveReports subreport. ReportStart passes the report to
' Setup_Sub_Report, then each Format of Detail1 looks up address and family contact values for
' pass1 and copies them, with PassA to PassC, into text boxes.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Public Class Portrait_details4
    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Report_Address.Retrieve_Address_in_one_object(pass1, Address)

        Report_Address.Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)

        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        surname.Text = PassA
        Adult_name.Text = PassB
        children_Name.Text = PassC
        ' Len returns 0 for Nothing, so a missing fax leaves the box blank, the same as an empty
        ' one, rather than showing a bare "Fax: " label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""

        End If


    End Sub

    Private Sub Portrait_details4_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)

    End Sub
End Class
