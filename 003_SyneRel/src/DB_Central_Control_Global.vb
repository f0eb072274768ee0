' Manages the shared global OLE DB connection and patches the same two byte positions of the
' global database file around every open, as the family module does.
' Open_Global_Database_first_Time sets the connection string and tests one open at startup, then
' closes the connection. Open_Global_DataBase reuses that configured connection for later opens.
' The edit and view modules close it again after each fill or save.
Imports System.Data.OleDb

Module DB_Central_Control_Global
    Public Sub Open_Global_Database_first_Time()
        Try
            Global_adoconnection = New OleDbConnection
            Global_adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database " & "Password=" & db_password & ";Data Source=" & Global_path & Global_DB
            Try
                Decrypt_Global_Database()
                Global_adoconnection.Open()
                Crypt_Global_Database()
            Catch ex As Exception
                ' A wrong-password failure shows the message and ends the process; other failures
                ' are passed to err.
                If InStr(UCase(ex.Message), "NOT A VALID PASSWORD") > 0 Then
                    MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", MsgBoxStyle.Information, PC)
                    End
                End If
                Dim User_message As String = "Pastoral Care was unable to successfully startup in the Open Global Database area. This could have occurred because of a unknown change on your computer. It is suggested that you first reboot this computer then try again, if that fails then uninstall then reinstall Pastoral Care. Then download and install the latest update. Uninstalling and reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop. On the installation CD in the Documents folder is a document called Pastoral Care not starting up We suggest you read this document for more information."
                err("Global DB Startup", ex, User_message, -1)
            End Try
            ' The connection object stays configured after this close. Open_Global_DataBase
            ' depends on that, since it only calls Open.
            Global_adoconnection.Close()
        Catch ex As Exception
            Startup_Error_Catch("Opening Global DB", ex)
        End Try
    End Sub
    Public Sub Decrypt_Global_Database()
        On Error Resume Next
        Application.DoEvents()
        ' Writes at 1-based byte positions 66 and 82. Errors are ignored, so the open goes ahead
        ' even if the file cannot be written.
        FileOpen(1, Global_path & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim New_byte As String = "N"
        FilePut(1, New_byte, 66)
        New_byte = "`"
        FilePut(1, New_byte, 82)
        FileClose(1)

    End Sub

    Public Sub Crypt_Global_Database()
        On Error Resume Next
        Application.DoEvents()
        FileOpen(2, Global_path & Global_DB, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim New_byte As String = "M"
        FilePut(2, New_byte, 66)

        New_byte = "'"
        FilePut(2, New_byte, 82)
        FileClose(2)

    End Sub
    Public Sub Close_Global_Database()
        On Error Resume Next
        Global_adoconnection.Close()
        Application.DoEvents()
        Global_adoconnection.Dispose()
        Application.DoEvents()
    End Sub
    Public Sub Open_Global_DataBase()

        'open the database after checking if it is already open.
TryAgainGlobal:
        On Error GoTo jmp
        ' An already open connection returns at once without touching the file bytes, so nested
        ' opens do no harm.
        If Global_adoconnection.State.ToString = "Open" Then Exit Sub
        Decrypt_Global_Database()
        Global_adoconnection.Open()
        Crypt_Global_Database()
        Exit Sub
jmp:
        ' Resume clears the pending error before the retry logic runs, which a plain GoTo would
        ' not do.
        Resume Once_Only_Check
Once_Only_Check:
        ' once_only is Static and is never reset, so only the first failure in the life of the
        ' process gets a retry. Every later failure, in this call or any later one, shows the
        ' message and ends the program.
        Static once_only As Integer

        Select Case once_only
            Case 0
                once_only = -1
                ' The retry rewrites the bytes and jumps back to the top, where On Error GoTo jmp
                ' is set again for the second attempt.
                On Error Resume Next
                Decrypt_Global_Database()
                GoTo TryAgainGlobal
            Case Else
                MsgBox("Pastoral Care has encountered a problem opening the global database and is now going to shut down. Try rebooting your computer then starting Pastoral Care again.", MsgBoxStyle.Information, PC)
                End
                Decrypt_Global_Database()
        End Select
    End Sub
    Public Sub Close_Global_Data_Base()
        On Error Resume Next
        Global_adoconnection.Close()
    End Sub

End Module
