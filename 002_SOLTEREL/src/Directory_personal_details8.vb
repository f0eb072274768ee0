' Feeds a sub-report one row per person in the shared Startup_Shutdown arrays, and pos keeps the
' array index between FetchData calls.
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class Directory_personal_details8

    Dim pos As Integer = -1

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_personal_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        eArgs.EOF = False
        ' People whose retrieved details are empty get no row, so the loop moves on until an entry
        ' yields text.
        Do
            pos += 1
            If pos > UBound(Startup_Shutdown.Report_person_id) Then
                eArgs.EOF = True
                ' Resetting pos to -1 lets a later run of the report start again from the first
                ' entry.
                pos = -1
                Exit Sub
            End If
            Retrieve_Personal_Details_in_one_object(Startup_Shutdown.Report_person_id(pos), Startup_Shutdown.Report_Given_Position(pos), Details)
        Loop While Len(Details.Text) = 0
        P_Name.Text = Startup_Shutdown.Report_Given_Name(pos)
    End Sub

    Private Sub Directory_personal_details8_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
    End Sub

End Class
