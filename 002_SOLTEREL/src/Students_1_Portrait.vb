Imports GrapeCity.ActiveReports

''' <summary>
''' The photo of the student on Master_Table's row Class_Room_Report_Position, printed beside
''' that row in Students_Detail_Report and A_Students_Pickup_Report.
''' It has no data source, so its Detail prints once a run.
''' </summary>
Public Class Students_1_Portrait

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        Dim pos As Integer = Class_Room_Report_Position
        Dim Path As String
        Portrait.Image = Nothing
        ' On-line students (Mode 1) have their photo under their person id, off-line ones under
        ' "SnS_" and their student id, as Students_Portrait_1 finds them.
        If CInt(Master_Table.Rows(pos).Item("Mode")) = 1 Then
            Path = Portrait_Path & Master_Table.Rows(pos).Item("Person_Id") & ".jpg"
        Else
            Path = Portrait_Path & "SnS_" & Master_Table.Rows(pos).Item("Student_Id") & ".jpg"
        End If
        If System.IO.File.Exists(Path) Then
            ' A copy, so that the photo's file is not held open while the report keeps it.
            Using bmImage As New Bitmap(Path)
                Portrait.Image = New Bitmap(bmImage)
            End Using
        End If
    End Sub

End Class
