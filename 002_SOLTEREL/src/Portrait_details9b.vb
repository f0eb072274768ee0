''' <summary>
''' Feeds an unbound subreport one row per entry of the shared Report_person_id array, skipping
''' people whose retrieved Details text is empty.
''' </summary>
Public Class Portrait_details9b
    ''' <summary>
    ''' pos persists between FetchData calls and returns to -1 at end of data, so a later run
    ''' restarts at index 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim personId, givenPosition As Integer
        eArgs.EOF = False
        ' Advances until a person yields non-empty details, so empty entries produce no row.
        Do
            pos = pos + 1
            ' For example, with three ids, pos reaching 3 ends the data.
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If

            personId = Report_person_id(pos)
            givenPosition = Report_Given_Position(pos)
            Retrieve_Personal_Details_in_one_object(personId, givenPosition, Details)

        Loop Until Len(Details.Text) > 0
        P_Name.Text = Report_Given_Name(pos)
    End Sub

    Private Sub Portrait_details9b_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

    End Sub

End Class
