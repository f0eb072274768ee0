''' <summary>
''' Writes the visitation team and email values held in memory to Visitation_position.dat in
''' local_setting_path, team on the first line and email on the second, replacing any earlier copy.
''' Any failure is swallowed silently, so callers get no sign that the file was not written.
''' </summary>
Module Visitation

    '============================================================================================
    '
    'THIS SAVES THE VISITATION TEAM AND EMAIL TEAM IN MEMORY to the HARDDISK VISITATION_POSITION.DAT FILE
    '
    '============================================================================================
    Public Sub Visitation_Send_Email_Create_File()

        Try
            Dim fname As String
            fname = local_setting_path & "Visitation_position.dat"

            Try
                ' A failed delete is ignored, because the StreamWriter below overwrites an
                ' existing file anyway.
                If IO.File.Exists(fname) Then IO.File.Delete(fname)
            Catch ex As Exception

            End Try

            Dim fileWriter As System.IO.StreamWriter
            ' Opening the writer sits outside the inner Try, so a failure here falls to the outer
            ' handler and nothing is written.
            fileWriter = New System.IO.StreamWriter(fname)

            Try
                fileWriter.WriteLine(Visit_team_load_memory)
                fileWriter.WriteLine(Visit_email_load_memory)
                fileWriter.Close()
                fileWriter.Dispose()

            Catch ex As Exception
                ' Closing again after a failed write releases the file handle so the file is not
                ' left locked.
                Try
                    fileWriter.Close()
                    fileWriter.Dispose()
                Catch ex1 As Exception

                End Try
            End Try

        Catch ex As Exception
        End Try

    End Sub


End Module
