' Produces one detail record that hosts an incident sub-report. The sub-report is shown only when
' table CR10 has rows for the first reported person.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class ChildSafe_Build_Incident
    Dim pos As Integer = -1
    Dim ReportSubReport1 As ChildSafe_Build_Incident_sub = Nothing

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format


    End Sub

    ''' <summary>
    ''' On the first call pos goes from -1 to 0, giving one record. If no CR10 row matches, the next
    ''' pass takes pos to 1, which ends the data with SubReport1 hidden. The following call also
    ''' reaches 1 and ends it, and resetting pos to -1 lets a rerun start over.
    ''' </summary>
    Private Sub CarePlus_Build_Procedure_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        SubReport1.Visible = False

        Do
            pos += 1
            If pos > 0 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If
        Loop Until DtsetMV0.Tables("CR10").Select("person_id=" & Report_person_id(0)).length > 0

        SubReport1.Visible = True

    End Sub

    Private Sub CarePlus_Build_Procedure_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' A new sub-report instance is attached at report start, before FetchData can show it.
        ReportSubReport1 = New ChildSafe_Build_Incident_sub
        Me.SubReport1.Report = ReportSubReport1

    End Sub

End Class
