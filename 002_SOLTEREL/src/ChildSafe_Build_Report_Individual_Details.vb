''' <summary>
''' Feeds this report one detail record per entry in Report_person_id. ReportStart prepares the
''' report and passes active_areas to a setup call; each FetchData then advances pos to the next
''' person whose details text is non-empty.
''' </summary>
Public Class ChildSafe_Build_Report_Individual_Details

    ''' <summary>
    ''' Starts at -1 so the first fetch moves to index 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim active_areas(16) As Integer

    Private Sub Directory_personal_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        eArgs.EOF = False

        Do
            pos = pos + 1

            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset so a later run starts from the first person again.
                pos = -1
                Exit Sub
            End If

            ' People whose retrieved Details text is empty are skipped by the loop.
            Call Retrieve_Personal_Details_in_one_object_For_CarePlus(Report_person_id(pos), Report_Given_Position(pos), Details, active_areas)

        Loop While Len(Details.Text) = 0

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format



    End Sub

    Private Sub Directory_personal_details5_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Call Setup_Sub_Report(Me)
        Call Retrieve_Build_Report_Personal_Details(active_areas)

    End Sub
End Class
