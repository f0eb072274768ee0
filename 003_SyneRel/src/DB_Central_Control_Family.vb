' Opens the shared family OLE DB connection, closes it, and patches two single bytes of the
' database file around each open. Decrypt_Database writes one pair of characters at byte positions
' 66 and 82 just before the connection opens. Crypt_Database writes another pair right after it
' opens. Callers open through Open_Database, which keeps that order, rather than calling
' Adoconnection.Open directly.
Imports System.Data.OleDb

Module DB_Central_Control_Family

    Public Sub Open_Database(Optional ByRef test As Integer = 0)
        Try
            Adoconnection = New OleDbConnection
            Adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database " & "Password=" & db_password & ";Data Source=" & DB_name_path
            Try
                Decrypt_Database()
                Adoconnection.Open()
                ' If Open throws, this line is not reached, and the file keeps the bytes that
                ' Decrypt_Database wrote.
                Crypt_Database()
            Catch ex As Exception
                ' Passing test as 77 turns any open failure into a quiet return with test set to
                ' -1, so a caller can probe the connection without a message or a shutdown.
                If test = 77 Then
                    test = -1
                    Exit Sub
                End If
                ' A wrong-password failure ends the whole process with End after the message; any
                ' other failure goes to err.
                If InStr(UCase(ex.Message), "NOT A VALID PASSWORD") > 0 Then
                    MsgBox("Pastoral Care was unable to establish a connection with the database because of a security issue." & Carriage_R_D & "The program is now going to shut down so you can restart it again to establish the correct connection. If after restarting it a second time the program fails then reboot this computer and start Pastoral Care again.", MsgBoxStyle.Information, PC)
                    End
                End If
                Dim User_message As String = "Pastoral Care was unable to successfully startup in the Open Database area. This could have occurred because of a unknown change on your computer. It is suggested that you first reboot this computer then try again, if that fails then uninstall then reinstall Pastoral Care. Then download and install the latest update. Uninstalling and reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop. On the installation CD in the Documents folder is a document called Pastoral Care not starting up We suggest you read this document for more information."
                err("Family DB Startup", ex, User_message, -1)
            End Try
        Catch ex As Exception
            ' Catches failures outside the inner block, such as creating the connection, and
            ' anything that escapes err.
            Startup_Error_Catch("Open Database", ex)
        End Try
    End Sub
    Public Sub Close_Database()
        ' Errors are ignored, so closing a connection that was never opened or is already closed
        ' does nothing noticeable. DoEvents lets pending window messages run between the steps.
        On Error Resume Next
        Adoconnection.Close()
        Application.DoEvents()
        Adoconnection.Dispose()
        Application.DoEvents()
    End Sub

    Public Sub Clean_Data_Set(ByVal ds As DataSet)
        ds.Dispose()
        ds = Nothing
    End Sub

    Public Sub Decrypt_Database()
        On Error Resume Next
        ' In binary mode FilePut takes the position as a 1-based byte offset, and a one-character
        ' string writes a single byte. Because of On Error Resume Next, a locked or missing file
        ' leaves the bytes unchanged and raises no error.
        FileOpen(1, DB_name_path, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim New_byte As String = "N"
        FilePut(1, New_byte, 66)
        New_byte = "`"
        FilePut(1, New_byte, 82)
        FileClose(1)

    End Sub

    Public Sub Crypt_Database()
        On Error Resume Next
        Application.DoEvents()
        FileOpen(2, DB_name_path, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        Dim New_byte As String = "M"
        FilePut(2, New_byte, 66)
        New_byte = "'"
        FilePut(2, New_byte, 82)
        FileClose(2)
    End Sub

End Module
