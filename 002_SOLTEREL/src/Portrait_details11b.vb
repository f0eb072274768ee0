' On each detail format, the report looks up the address and the family contact values for pass1
' and shows the family phone in F_Phone.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Portrait_details11b

    ''' <summary>
    ''' Filled by Retrieve_family_contact during each detail format and kept as fields between
    ''' bands.
    ''' </summary>
    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Retrieve_Address_in_one_object(pass1, Address)
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
    End Sub

    Private Sub Portrait_details5_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Sub_Report(Me)

    End Sub
End Class
