''' <summary>
''' Child report that emits one row per person in the parallel Startup_Shutdown arrays, filling
''' Details through Report_Personal_Details and the name label from the same index; people whose
''' details come back empty are skipped.
''' </summary>
Public Class Portrait_details10b

    ''' <summary>
    ''' Index into those arrays, -1 meaning before the first entry.
    ''' </summary>
    Private pos As Integer = -1


    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Directory_personal_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        'find all fields in this custom group 
        eArgs.EOF = False
        Do
            pos = pos + 1
            If pos > UBound(Startup_Shutdown.Report_person_id) Then
                eArgs.EOF = True 'stop
                ' Without this reset, a second run would start past the end and stop at once.
                pos = -1 'reset for second run
                Exit Sub
            End If


            Dim r_p_id As Integer = Startup_Shutdown.Report_person_id(pos)
            Dim r_gp As Integer = Startup_Shutdown.Report_Given_Position(pos)

            Report_Personal_Details.Retrieve_Personal_Details_in_one_object(r_p_id, r_gp, Me.Details)

        Loop Until Len(Details.Text) > 0 'keep reading until we get a item name

        P_Name.Text = Startup_Shutdown.Report_Given_Name(pos)

    End Sub

    Private Sub Portrait_details10b_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Sub_Report(Me)
    End Sub
End Class
