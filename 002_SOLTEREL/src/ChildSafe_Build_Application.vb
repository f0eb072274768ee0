' Prints at most one detail record for the first entry of Startup_Shutdown.Report_person_id, with
' a fresh ChildSafe_Build_Application_sub set as SubReport1 at ReportStart.
Imports GrapeCity.ActiveReports

Public Class ChildSafe_Build_Application
    Dim pos As Integer = -1
    Dim ReportSubReport1 As ChildSafe_Build_Application_sub = Nothing
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub CarePlus_Build_Procedure_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData

        SubReport1.Visible = False
        Do
            pos += 1
            ' The first fetch sets pos to 0; any later pass, including a retry when CR8 has no
            ' rows for the person, ends the data with SubReport1 hidden and resets pos.
            If pos > 0 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            eArgs.EOF = False
        Loop Until Startup_Shutdown.DtsetMV0.Tables("CR8").Select("person_id=" & Startup_Shutdown.Report_person_id(0)).length > 0
        SubReport1.Visible = True

    End Sub

    Private Sub CarePlus_Build_Procedure_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ReportSubReport1 = New ChildSafe_Build_Application_sub
        SubReport1.Report = ReportSubReport1
    End Sub
End Class
