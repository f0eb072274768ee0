Imports GrapeCity.ActiveReports

''' <summary>
''' The photo of the pickup adult on Master_Table's row Class_Room_Report_Position, printed beside
''' that row in Pickup_Detail_Report and A_Pickup_Student_Report.
''' It has no data source, so its Detail prints once a run.
''' </summary>
Public Class Pickup_1_Portrait

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim pos As Integer = Class_Room_Report_Position
        Dim Path As String
        Portrait.Image = Nothing
        ' Mode 1 photos are under the person id, the others under "SnP_" and the adult id, as
        ' Pickup_Portrait_2 finds them.
        If CInt(Master_Table.Rows(pos).Item("Mode")) = Enums.State.Pickup Then
            Path = Portrait_Path & Master_Table.Rows(pos).Item("Person_Id") & ".jpg"
        Else
            Path = Portrait_Path & "SnP_" & Master_Table.Rows(pos).Item("adult_Id") & ".jpg"
        End If
        If System.IO.File.Exists(Path) Then
            ' A copy, so that the photo's file is not held open while the report keeps it.
            Using bmImage As New Bitmap(Path)
                Portrait.Image = New Bitmap(bmImage)
            End Using
        End If
    End Sub

End Class
