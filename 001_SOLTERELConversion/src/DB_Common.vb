''' <summary>
''' Compacts the Access file at Church_Path &amp; Data_Base and keeps a copy from before compaction
''' in one of five rotating Backup folders. Compact_Data_Base first asks Find_Compact_Backup_Path
''' for a folder, which also stores it in Upgrade_DB_Path. It then copies the live file to
''' Pre_Compact.pas, compacts it through DAO into Compact.pas and copies that result back over the
''' live file.
''' </summary>
Module DB_Common

    Public Function Find_Compact_Backup_Path() As String

        Dim backup_filepath As String


        Dim backup_t(5) As Date
        Dim counter As Integer = 1

        Do
            backup_filepath = Church_Path & "Backup" & Trim(Str(counter)) & "\"

            ' The first folder without a Pre_Compact.pas is used: if Backup1 and Backup2 hold one
            ' and Backup3 does not, Backup3\ is returned.
            If IO.File.Exists(backup_filepath & "Pre_Compact.pas") = False Then
                Upgrade_DB_Path = backup_filepath
                Return backup_filepath
            End If

            backup_t(counter) = IO.File.GetLastWriteTime(backup_filepath)

            counter += 1


        Loop Until counter > 5

        ' All five folders are in use, so the one with the oldest last-write time is reused; a tie
        ' keeps the lowest number.
        Dim new_p As Integer = 1
        For counter1 As Integer = 1 To 5
            If backup_t(counter1) < backup_t(new_p) Then new_p = counter1
        Next

        backup_filepath = Church_Path & "Backup" & Trim(Str(new_p)) & "\"
        Upgrade_DB_Path = backup_filepath


        Return backup_filepath

    End Function
    Public Function Compact_Data_Base() As Integer

        Dim Backup_file_path As String
        Backup_file_path = Find_Compact_Backup_Path()


        Dim bpath As String = Backup_file_path + "Compact.pas"
        Dim bpath_pre As String = Backup_file_path + "Pre_Compact.pas"

        Dim wdatabase As String

        If IO.File.Exists(bpath_pre) Then IO.File.Delete(bpath_pre)
        ' This copy sits outside the Try, so a failure here propagates to the caller instead of
        ' returning 0.
        IO.File.Copy(Church_Path & Data_Base, bpath_pre)

        If IO.File.Exists(bpath) Then IO.File.Delete(bpath)

        Try

            ' The shared connection is closed so the file can be compacted, and nothing here
            ' reopens it.
            adoconnection.Close()

            wdatabase = Church_Path & Data_Base

            Dim wkdatabase2 As String = bpath

            Dim JE As DAO.DBEngine

            JE = New DAO.DBEngine

            If IO.File.Exists(wdatabase) Then
                JE.CompactDatabase(wdatabase, wkdatabase2, , , ";Pwd=" & Db_password)
            End If


            ' The live file is replaced only when compaction produced an output file; the function
            ' returns -1 on success and 0 on any exception.
            If IO.File.Exists(wkdatabase2) Then
                IO.File.Delete(wdatabase)
                IO.File.Copy(wkdatabase2, wdatabase)
            End If


            Compact_Data_Base = -1


        Catch ex As Exception

            Compact_Data_Base = 0
            Exit Function

        End Try

    End Function
End Module
