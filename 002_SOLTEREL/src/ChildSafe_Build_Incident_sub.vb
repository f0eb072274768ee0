Imports GrapeCity.ActiveReports

''' <summary>
''' The incidents recorded for the person of ChildSafe_Build_Incident (Report_person_id(0)), one
''' record each, from table CR10 (qry_Careplus_incident_report_data), in the manner of
''' ChildSafe_Build_Application_sub for applications. The status is the incident type's name
''' from table CR11 (tbl_careplus_incident) where it is loaded.
''' </summary>
Public Class ChildSafe_Build_Incident_sub
    Dim pos As Integer = -1
    Dim Incident_Rows() As DataRow

    Private Sub CarePlus_Build_Incident_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Sub_Report(Me)
        Incident_Rows = DtsetMV0.Tables("CR10").Select("person_id=" & Report_person_id(0))
        pos = -1
    End Sub

    Private Sub CarePlus_Build_Incident_sub_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        If pos > UBound(Incident_Rows) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        Dim Row As DataRow = Incident_Rows(pos)
        Incident_Number.Text = "Incident #" & (pos + 1)
        Incident_Date.Text = Trim(Date_Short_Time(Vrow(Row.Item("Incident_date"))) & " " & Vrow(Row.Item("incident_time")))
        Incident_Status.Text = ""
        If DtsetMV0.Tables.Contains("CR11") Then
            For Each Status_Row As DataRow In DtsetMV0.Tables("CR11").Select("incident_id=" & Val(Vrow(Row.Item("incident_status"))))
                Incident_Status.Text = Vrow(Status_Row.Item("Incident"))
            Next
        End If
        Incident_Reported.Text = Vrow(Row.Item("incident_reported"))
        People_Involved.Text = Vrow(Row.Item("People_involved"))
        Recorded_By.Text = Vrow(Row.Item("recorded_by"))
        Incident_Conclusion.Text = Vrow(Row.Item("Conclusion"))
        ' A caption prints only beside a value.
        status_label.Visible = Len(Incident_Status.Text) > 0
        reported_label.Visible = Len(Incident_Reported.Text) > 0
        people_label.Visible = Len(People_Involved.Text) > 0
        recorded_label.Visible = Len(Recorded_By.Text) > 0
        conclusion_label.Visible = Len(Incident_Conclusion.Text) > 0
    End Sub

End Class
