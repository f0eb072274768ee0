''' <summary>
''' Feeds report rows by walking the person arrays through the shared index pos, one person per
''' FetchData call. People whose retrieved details text is empty are skipped. When the list runs
''' out, pos goes back to -1 for the next run.
''' </summary>
Public Class Booklet_personal_details2
    ''' <summary>
    ''' Starts at -1 so the first increment gives index 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        Do
            pos = pos + 1
            ' With an empty Report_person_id, UBound is -1, so the first check ends the data.
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset to -1 so the next run of this sub-report starts again at the first person.
                pos = -1
                Exit Sub
            End If
            Retrieve_Personal_Details_in_one_object(Report_person_id(pos), Report_Given_Position(pos), Details)
        Loop Until Len(Details.Text) <> 0
        ' The name comes from the same index as the details that were just retrieved.
        P_Name.Text = Report_Given_Name(pos)
    End Sub


    Private Sub Booklet_personal_details2_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
