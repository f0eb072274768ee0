''' <summary>
''' Opens the global Jet database once at startup to confirm it can be reached, then closes it
''' again. The caller learns of a failure through didnt_start_up being set to -1, or, when the
''' password is rejected, because the program ends. Decrypt_Global_Database overwrites two single
''' positions in the database file just before the connection opens. Crypt_Global_Database writes
''' other characters at the same two positions straight after, so the file is altered only around
''' the Open call. Close_Global_Database closes and disposes the shared connection object.
''' </summary>
Module DB_Central_Control_Global

    Public Sub Open_Global_Database_first_Time()
        Try
            'open global db

            Global_adoconnection = New OleDb.OleDbConnection
            ' The connection string is built from db_password and the path formed by Global_Path
            ' and Global_DB, so these globals must already be set before this runs.
            Global_adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" + db_password + ";Data Source=" + Global_Path & Global_DB
            Try
                ' Order matters: the two positions are rewritten before Open and written back
                ' after it. If Open throws, Crypt_Global_Database is skipped, because control
                ' jumps straight to the Catch.
                Decrypt_Global_Database()
                'open connection to global db
                Global_adoconnection.Open()
                Crypt_Global_Database()

            Catch ex As Exception

                ' The message is upper-cased before the search, so any message containing that
                ' phrase, in any case, takes the shut-down path, and every other error falls to
                ' the generic report below.
                If InStr(UCase(ex.Message), "NOT A VALID PASSWORD") > 0 Then
                    ' Network = 0 picks the standalone wording; any other value adds advice about
                    ' permissions on the network folder.
                    If Network = 0 Then
                        MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", vbInformation, pc)
                    Else
                        MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "This problem has occurred on some users systems who do not have FULL permissions to the Pastoral Care network folder on their network, please check you do have FULL permissions set for your Windows login." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", vbInformation, pc)
                    End If

                    End
                    Exit Sub
                Else
                    Dim something As String
                    something = "Pastoral Care was unable to successfully startup in the Open Global Database area. This could have occurred because of a unknown change on your computer. It is suggested that you first reboot this computer then try again, if that fails then uninstall then reinstall Pastoral Care. Then download and install the latest update. Uninstalling and reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop. On the installation CD in the Documents folder is a document called Pastoral Care not starting up We suggest you read this document for more information."
                    ' The generic failure is reported without ending the program, and
                    ' didnt_start_up is marked so startup can react to it afterwards.
                    err("Global DB Startup", ex, something, -1)
                    didnt_start_up = -1
                End If
            End Try

            'close global db
            Global_adoconnection.Close()

        Catch ex As Exception
            ' The outer handler catches failures outside the Open attempt, such as creating the
            ' connection or the final Close.
            Startup_Error_Catch("Opening Global DB", ex)
            didnt_start_up = -1
            Exit Sub
        End Try
    End Sub
    Public Sub Decrypt_Global_Database()

        ' Errors are ignored, so if the file cannot be opened for writing, nothing is changed and
        ' no error reaches the caller.
        On Error Resume Next

        Application.DoEvents()
        ' Binary mode with shared write access, and FilePut's third argument is a 1-based byte
        ' position, so each key is written at position 66 or 82 of the file.
        FileOpen(1, Global_Path & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim key As String
        'decrypt definition file.
        key = "N"
        FilePut(1, key, 66)
        key = "`"
        FilePut(1, key, 82)
        FileClose(1)

    End Sub

    Public Sub Crypt_Global_Database()
        On Error Resume Next
        Application.DoEvents()

        ' Uses file number 2 and writes different characters at the same positions 66 and 82,
        ' putting back what Decrypt_Global_Database replaced.
        FileOpen(2, Global_Path & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim key As String

        key = "M"
        FilePut(2, key, 66)
        key = "'"
        FilePut(2, key, 82)
        FileClose(2)
    End Sub
    Public Sub Close_Global_Database()
        ' Errors are ignored, so calling this when the connection is already closed, or was never
        ' created, raises nothing.
        On Error Resume Next
        Global_adoconnection.Close()
        Application.DoEvents()
        Global_adoconnection.Dispose()
        Application.DoEvents()
    End Sub

End Module
