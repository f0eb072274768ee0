' Fills each detail section with the family's phone, email, mobile and fax for pass1. Flags loaded
' once at report start decide which of these lines stay visible.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class ChildSafe_Build_family_details

    ''' <summary>
    ''' Zero hides a field: index 2 gates phone, 3 gates email, and 4 gates both mobile and fax.
    ''' </summary>
    Dim active_areas(16) As Integer

    Dim Family_Phone, Family_email, Family_mobile, Family_Fax As String

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        ' The label is added only when a fax number exists, so an empty fax prints nothing rather
        ' than a bare "Fax: ".
        If Len(Family_Fax) > 0 Then
            f_fax.Text = "Fax: " & Family_Fax
        Else
            f_fax.Text = ""
        End If
        ' Blanking runs after the fields are filled, so a zero flag overrides any retrieved value.
        If active_areas(2) = 0 Then F_Phone.Text = ""
        If active_areas(3) = 0 Then F_email.Text = ""
        If active_areas(4) = 0 Then f_mobile.Text = ""
        If active_areas(4) = 0 Then f_fax.Text = ""
    End Sub

    Private Sub Directory_family_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    End Sub

    Private Sub Directory_family_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Retrieve_Build_Report_Personal_Details(active_areas)

        Setup_Sub_Report(Me)
    End Sub
End Class
