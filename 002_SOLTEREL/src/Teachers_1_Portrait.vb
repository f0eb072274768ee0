Imports GrapeCity.ActiveReports

''' <summary>
''' The photo of the teacher on Master_Table's row Class_Room_Report_Position, printed beside
''' that row in Teachers_Detail_Report and A_Teacher_Student_Report.
''' It has no data source, so its Detail prints once a run.
''' </summary>
Public Class Teachers_1_Portrait

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim pos As Integer = Class_Room_Report_Position
        Dim Path As String
        Portrait.Image = Nothing
        ' Teachers' photos are under their person id, as Class_Teachers_Portrait_1 finds them.
        Path = Portrait_Path & Master_Table.Rows(pos).Item("Person_Id") & ".jpg"
        If System.IO.File.Exists(Path) Then
            ' A copy, so that the photo's file is not held open while the report keeps it.
            Using bmImage As New Bitmap(Path)
                Portrait.Image = New Bitmap(bmImage)
            End Using
        End If
    End Sub

End Class
