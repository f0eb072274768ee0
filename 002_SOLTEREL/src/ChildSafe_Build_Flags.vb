' Subreport that shows up to three labelled values for one person (risk, status and review), each
' gated by its own flag and read from tables CR1, CR2 and CR3 in DtsetMV0. FetchData uses the
' shared pos counter to supply a single detail row, which Detail1_Format fills.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class ChildSafe_Build_Flags
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Blanking all six boxes first keeps each label and value empty when its flag is off or no
        ' row matches.
        Risk_label.Text = ""
        Risk_out.Text = ""
        Status_Label.Text = ""
        status_out.Text = ""
        Review_label.Text = ""
        review_out.Text = ""
        If pass6 = -1 Then
            Dim rows As Object
            ' The filter is built by concatenation, so Report_person_id(0) = 42 gives
            ' "person_id=42"; only the first matching row is shown.
            rows = DtsetMV0.Tables("CR1").Select("person_id=" & Report_person_id(0))
            If rows.length > 0 Then
                Dim temp As String
                temp = Vrow(rows(0)("risk"))

                Risk_label.Text = "Risk Rating :"
                Risk_out.Text = temp
            End If
        End If
        If pass7 = -1 Then
            Dim rows As Object
            rows = DtsetMV0.Tables("CR2").Select("person_id=" & Report_person_id(0))
            If rows.length > 0 Then

                Dim temp As String
                temp = Vrow(rows(0)("status"))

                    Status_Label.Text = "Current Status :"
                    status_out.Text = temp
                End If
        End If
        If pass8 = -1 Then


            Dim rows As Object
            rows = DtsetMV0.Tables("CR3").Select("person_id=" & Report_person_id(0))
            If rows.length > 0 Then

                Dim temp As String
                temp = Vrow(rows(0)("reviews"))

                Review_label.Text = "Review :"
                review_out.Text = temp
            End If
        End If
    End Sub

    Private Sub CarePlus_Build_Flags_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Same one-row pattern: from -1, pos becomes 0 for the row, then 1 to end the data, then
        ' back to -1.
        pos += 1
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub CarePlus_Build_Flags_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
