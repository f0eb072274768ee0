''' <summary>
''' Tells the cloud side that the church's data changed: the Cloud_Change.dat marker in the church folder,
''' written once with the time of the first change, as 001 and 003 write and read it. Only when the program
''' runs cloud-aware (Cloud_Aware = -1).
''' </summary>
Module Cloud_Create_Records_Module

    Public Sub Inform_Cloud_Aware_Has_changed()
        If Cloud_Aware <> -1 Then Exit Sub
        Try
            If Not IO.File.Exists(Church_Path & "Cloud_Change.dat") Then
                Using w As New IO.StreamWriter(Church_Path & "Cloud_Change.dat")
                    w.WriteLine(Now)
                End Using
            End If
        Catch ex As Exception
            ' A marker that cannot be written leaves the change for the next one to report.
        End Try
    End Sub
End Module
