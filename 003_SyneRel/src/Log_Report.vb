Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem


Module Log_Report


    Public Sub Create_Log_Report()
        ' Takes logs and stores in the upload to Drop Box for logging to the office

        Pause_Events_while_Zipping = True
        Try

        Dim di As New IO.DirectoryInfo(Drop_Box_Upload_folder) ' outgoing folder
        ' The Inf list is read before the update folder is cleared. Each Inf file in the upload
        ' folder gets one archive of the whole update folder.
        Dim diar1 As FileInfo() = di.GetFiles("*.Inf")
        Dim dra As FileInfo

        'Clear the update folder
        RemoveFiles(Update_Info_Folder, "*.*")

        ' ============================================================================
        ' Log File - only used if data has been changed
        ' ============================================================================
        If File.Exists(local_setting_path & "Cloud_Host_log.dat") = True Then

            ' File.Copy does not overwrite, so this relies on the update folder being cleared
            ' above. With no handler here, a missing Log_Pos file ends the whole sub.
            File.Copy(local_setting_path & "Cloud_Host_Log_Pos.dat", Update_Info_Folder & "Cloud_Host_Log_Pos.dat")
            File.Copy(local_setting_path & "Cloud_Host_log.dat", Update_Info_Folder & "Cloud_Host_log.dat")

            'store the conflict report in text format in the log file but no conflict zip file
            Create_Conflict_Report()

            ' ============================================================================
            ' Log Report finished and copied to Drop Box upload
            ' ============================================================================
            For Each dra In diar1
                Try
                    ' Left1 receives the name length minus 3, and Xrt is appended. For a
                    ' 10-character name, 7 is passed.
                    Dim zipped_Log_Report As String = Left1(dra.Name, Len(dra.Name) - 3) & "Xrt"
                    Dim zipped_ok As Integer = Zip_up_folder(Update_Info_Folder, Drop_Box_Upload_folder & zipped_Log_Report)

                    Try
                        ' A failed delete is ignored so the remaining Inf files are still
                        ' processed.
                        If zipped_ok <> 0 Then File.Delete(Drop_Box_Upload_folder & dra.Name)
                    Catch ex As Exception
                    End Try

                Catch ex As Exception
                End Try
            Next

            ' This is also reset in the Finally block below, which covers every exit from this
            ' sub.
            Pause_Events_while_Zipping = False
        End If

        Finally
            Pause_Events_while_Zipping = False
        End Try

    End Sub

    Dim WithEvents m_zipEvents As New ZipEvents
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' This keeps the window responsive while the archive is written.
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Writes one line per file in the conflict folder, oldest first.
    ''' </summary>
    Public Sub Create_Conflict_Report()
        'Create a report for deleted records
        Dim lastId As String = ""
        Dim lastDate As String = ""
        Dim Idate As String
        Dim IID As String
        Dim ChurchId As Integer
        Dim PreviousKey As Integer
        Dim saw_it As Boolean

        Dim sw As New System.IO.StreamWriter(Update_Info_Folder & "Conflict.dat")
        Try
            Dim di1 As IO.DirectoryInfo = New IO.DirectoryInfo(Update_Conflict_Folder)
            Dim aryFi1 As IO.FileInfo() = di1.GetFiles()
            Dim fi1 As IO.FileInfo
            For Each fi1 In aryFi1.OrderBy(Function(x) x.CreationTime)

                Idate = Date_short_AND_Time(fi1.CreationTime)
                IID = fi1.Name
                lastDate = ""
                ' This reads backwards from before the last four characters up to the last
                ' underscore. For example, "1_x_457.dat" gives "457". A name with no underscore
                ' reaches y = 0, where Mid throws and the outer Catch ends the report.
                For y = Len(IID) - 4 To 0 Step -1
                    If Mid(IID, y, 1) = "_" Then
                        Exit For
                    End If
                    lastDate = Mid(fi1.Name, y, 1) & lastDate
                Next y
                ' Val returns 0 when there are no leading digits.
                Surname_Id = Val(lastDate)
                ' Only the first character is the church number, so churches above 9 cannot be
                ' told apart.
                ChurchId = CInt(Left1(fi1.Name, 1))
                ' The database is reopened on every change of church, not once per church. A
                ' church number of 0 never opens one.
                If ChurchId <> PreviousKey Then
                    If PreviousKey > 0 Then
                        ' close the old database
                        DB_Central_Control_Family.Close_Database()
                    End If

                    DB_name_path = Data_Folder & "Church" & ChurchId & "\" & Family_DB

                    PreviousKey = ChurchId
                    DB_Central_Control_Family.Open_Database(0)
                End If

                'find the name attached to this family ID
                Update_Common_Control.Get_Family_Names(lastId)

                saw_it = True
                sw.WriteLine(lastId & "," & Idate)
            Next fi1

            DB_Central_Control_Family.Close_Database()
            PreviousKey = 0
            sw.Close()
            sw.Dispose()

            ' With an empty conflict folder the report file is removed, so no empty report is
            ' zipped.
            If saw_it = False Then
                If File.Exists(Update_Info_Folder & "Conflict.dat") = True Then File.Delete(Update_Info_Folder & "Conflict.dat")
            End If

        Catch ex As Exception
            sw.Dispose()
            If PreviousKey > 0 Then DB_Central_Control_Family.Close_Database()
        End Try

    End Sub

    ''' <summary>
    ''' The Integer result is -1 for True and 0 for False.
    ''' </summary>
    Public Function Zip_up_folder(ByVal fl_source As String, ByVal fl_output As String) As Integer

        Application.DoEvents()

        Dim zip_file As New DiskFile(fl_output)
        With zip_file ' Create the archive 
            ' An existing archive is reused, and files are added into it.
            If .Exists = False Then
                .Create()
            End If

            ' Set some parameters when creating the zip

            '----------- Set zip commands -----------------
            Dim zip_archive As New ZipArchive(zip_file)
            With zip_archive ' header and footer for all
                .AllowSpanning = False
                .DefaultEncryptionPassword = "<ZIP_PASSWORD>" ' set password
                ' Zip the files.
                ' Create a DiskFolder object from the source folder path 

                With New DiskFolder(fl_source)
                    Dim userstate, includeSubFolders As Object
                    userstate = "*.*"
                    includeSubFolders = False
                    Try

                        ' The True argument replaces entries of the same name already in the
                        ' archive.
                        .CopyFilesTo(m_zipEvents, "Zipping", zip_archive, includeSubFolders, True, userstate)

                    Catch ex As Exception
                        Return False
                    End Try

                    Return True
                End With
            End With
        End With

    End Function

End Module
