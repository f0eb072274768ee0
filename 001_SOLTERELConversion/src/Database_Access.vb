''' <summary>
''' Manages the shared OleDb connection to the Jet database file at Church_Path &amp; Data_Base.
''' Open_Database has Decrypt_Database overwrite two single characters in the file and then opens
''' the connection. It then has Crypt_Database write them back whether or not the open succeeded,
''' and ends the program if it failed. Reset_DataSets clears the four shared datasets, and
''' Close_Database closes the connection while ignoring errors.
''' </summary>
Module Database_Access

    Public Sub Reset_DataSets()
        Dtset_M_E.Reset()
        Dtset_M_V.Reset()
        Dtset_S_E.Reset()
        Dtset_S_V.Reset()
    End Sub

    Public Sub Single_DB_Example()

        Dim X As Integer

        Dtset_S_V = Get_Single_View("tbl_startup", "tbl_statup")

        For X = 0 To Maxrows_S_V
            Dim telephone As String = CStr(Dtset_S_V.Tables("Table1").Rows(X)(10))
        Next

    End Sub

    Public Sub Open_Database()

        Dim drive_letter_only As String = Church_Path

        adoconnection = New OleDb.OleDbConnection

        adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";Data Source=" & Church_Path & Data_Base

        Try
            Decrypt_Database()

            adoconnection.Open()

            Crypt_Database()

        Catch ex As Exception

            ' The characters are written back before the message and End, so the file is restored
            ' even when opening fails.
            Crypt_Database()

            MsgBox("Pastoral Care was unable to connect to your database, it is recommended that you reboot this computer and or the server if your datafiles are stored on the server, if this problems still occurs then please refer to the document 'Pastoral Care Not Starting Up' in the 'documentation folder on your installation CD", MsgBoxStyle.Information, pc)

            End

        End Try

    End Sub
    Public Sub Close_Database()

        ' Errors are ignored, such as closing when adoconnection was never created.
        On Error Resume Next

        adoconnection.Close()

    End Sub
    Public Sub Clean_Data_Set(ds As DataSet)

        ds.Dispose()
        ds = Nothing

    End Sub
    Public Sub Decrypt_Database()

        ' Un encrypt all database.

        On Error Resume Next


        Dim drive_letter_only As String = Church_Path

        ' Binary-mode positions are one-based, so single characters at bytes 66 and 82 are
        ' overwritten in place; Crypt_Database writes different characters to the same two
        ' positions.
        FileOpen(1, Church_Path & Data_Base, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)

        Dim wkstring As String = "N"                                ' Unencrypt.

        FilePut(1, wkstring, 66, False)

        wkstring = "`"

        FilePut(1, wkstring, 82, False)

        FileClose(1)

    End Sub
    Public Sub Crypt_Database()

        ' Re Encrypt all database.

        On Error Resume Next

        Application.DoEvents()
        ' Uses file number 2 where Decrypt_Database uses 1, and each closes its file before
        ' returning.
        FileOpen(2, Church_Path & Data_Base, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)

        Dim wkstring As String = "M"                                'ENCRYPT.

        FilePut(2, wkstring, 66, False)

        wkstring = ChrW(39)
        FilePut(2, wkstring, 82, False)

        FileClose(2)

    End Sub
End Module
