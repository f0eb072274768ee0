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

    ''' <summary>Writes one change of the family Cloud_Family_ID for the cloud host: the file Cloud_File_Family
    ''' names (area Cloud_Area) with the header line the other family files carry (time, area, family, stamp)
    ''' and the record. Only when the cloud is active.</summary>
    Public Sub Create_Cloud_Data_Family_File(ByVal Stamp As String, ByVal Data As String)
        If Cloud_Active <> -1 Then Exit Sub
        Try
            Using writer As New IO.StreamWriter(Cloud_File_Family())
                writer.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Stamp)
                writer.WriteLine(Data)
            End Using
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    ''' <summary>The same for one person of the family, in the file Cloud_File_Individual names.</summary>
    Public Sub Create_Cloud_Data_Individual_File(ByVal Stamp As String, ByVal Data As String, ByVal person_id As Integer)
        If Cloud_Active <> -1 Then Exit Sub
        Try
            Using writer As New IO.StreamWriter(Cloud_File_Individual(person_id))
                writer.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & person_id & "," & Stamp)
                writer.WriteLine(Data)
            End Using
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
End Module
