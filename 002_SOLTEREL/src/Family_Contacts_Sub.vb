' Lists the other contacts and phones of the family in Report_surname_id. ReportStart collects the
' dummy keys of matching family rows into F_key. Each FetchData then looks up one key in table S
' of DtsetMV0 and fills one detail row.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Family_Contacts_Sub
    Private pos As Integer = -1
    Private F_key() As Integer

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Family_contact_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        pos = pos + 1
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            ' Reset so that the next run of this subreport starts again at index 0.
            pos = -1
            Exit Sub
        End If
        ' If no row matches, neither field is assigned for this detail.
        Dim DR As Object = DtsetMV0.Tables("S").Select("dummy_key =" & F_key(pos))
        If DR.length > 0 Then
            Other_Contact.Text = Vrow(DR(0)("contact"))
            Phone.Text = Vrow(DR(0)("phone"))
        End If
    End Sub


    Private Sub Family_Contacts_Sub_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
    Private Sub Family_Contacts_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        ' This makes an empty array with UBound -1, so a family with no rows ends at the first
        ' fetch.
        ReDim F_key(-1)
        For Each DR As Object In Family_Table_Data("S", "surname_id=" & Report_surname_id)
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(DR, "Dummy_Key")
        Next
        If All_Data_Report = True Then Label1.Visible = True
    End Sub

End Class
