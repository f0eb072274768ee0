' Fills each report detail with one family's address, phone, email, mobile and optional fax, plus
' the surname and names held in PassA, PassB and PassC, after the report start hands the report to
' Setup_Sub_Report.
Partial Public Class Portrait_details7
    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        Return

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Both lookups use pass1 and run on every Format event.
        Report_Address.Retrieve_Address_in_one_object(pass1, Address)
        Report_Address.Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        Surname.Text = PassA
        Adult_name.Text = PassB
        children_Name.Text = PassC

        ' Len returns 0 for Nothing as well as for an empty string, so a missing fax clears the
        ' field instead of printing a bare "Fax: " label.
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If


        Return
    End Sub

    Private Sub Portrait_details7_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
