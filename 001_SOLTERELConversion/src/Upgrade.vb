''' <summary>
''' Supports the database conversion with three groups of routines. Two probes check whether the new
''' or old database file can be opened for writing. A set of helpers loads a single query into
''' NEW_Dtset_S_E through New_DB and reads field values from it or from Dtset_S_V. The remaining
''' routines overwrite single characters at fixed byte positions in a database file. The probes and
''' the byte-writing routines share VB file numbers 1 and 2, so each closes its handle before
''' returning.
''' </summary>
Module Upgrade

    Private field_string As String

    Public Function Test_if_new_active() As Integer
        On Error GoTo err_Renamed

        ' The program's own connection is closed first so that its lock does not make the probe
        ' fail.
        Close_Database()

        ' A missing file counts as available and returns -1.
        If Not IO.File.Exists(To_path & Data_Base) Then Return -1

        ' Releases file number 1 in case an earlier routine left it open.
        FileClose(1)
        FileOpen(1, To_path & Data_Base, OpenMode.Binary, OpenAccess.Write)
        FileClose(1)
        Return -1

' When the open fails, for example because another process holds the file, the function exits with
' its default result of 0.
err_Renamed:
40:     Resume exit_point
exit_point:
45:     Exit Function
    End Function


    Public Function Test_if_old_active() As Integer
        On Error GoTo err_Renamed
        Close_Database()
        If Not IO.File.Exists(From_path & Data_Base_Old) Then Return -1

        FileOpen(1, From_path & Data_Base_Old, OpenMode.Binary, OpenAccess.Write)
        FileClose(1)
        Return -1

err_Renamed:
41:     Resume exit_point
exit_point:
42:     Exit Function
    End Function

    Public Function OLDSV1(column_name As String, Row_position As Integer) As Object
        Upgrade_Null_Field = 0
        ' A value whose MNS form has zero length is returned as an empty string, and
        ' Upgrade_Null_Field is set to -1 so callers can tell it apart from real data.
        If Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name))) > 0 Then
            Return Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name)
        Else
            Upgrade_Null_Field = -1
            Return ""
        End If
    End Function


    Public Function NEWSE1(column_name As String, Row_position As Integer) As Object
        If Len(MNS(NEW_Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name))) > 0 Then
            NEWSE1 = NEW_Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name)
        Else
            NEWSE1 = ""
        End If
    End Function
    Public Sub NEWSE_load(sql As String)
        NEW_Dtset_S_E = NEWGet_Single_Edit(sql, "QRY_1")
    End Sub
    Public Function NEWGet_Single_Edit(Sql1 As String, Ds_name As String) As DataSet
        On Error GoTo err_Renamed
        Dim ds As DataSet
        ds = New DataSet
        ' Text that does not begin with uppercase SELECT is treated as a table name, so Members
        ' becomes SELECT * FROM Members;.
        If Left(Sql1, 6) <> "SELECT" Then
            Sql1 = "SELECT * FROM " & Sql1 & ";"
        End If

        ' New_DB must already be open or assigned before this call.
        NEWdataAdapterE = New OleDb.OleDbDataAdapter(Sql1, New_DB)
        NEWdataAdapterE.Fill(ds, Ds_name)
        ' Stores the last row index, so three rows give 2 and no rows give -1.
        MaxRows_S_E = ds.Tables(Ds_name).Rows.Count - 1
        Single_Assigned_to_dataAdapter = Ds_name
        Return ds

' On failure the SQL is shown to the user, and the dataset is still returned, empty or only partly
' filled, so callers always receive a DataSet.
err_Renamed:
        Resume show_error
show_error:
10:     MsgBox("An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occured was -" & vbCr & vbCr & "'" & Sql1 & "'", MsgBoxStyle.Information, Pc)
        Return ds
    End Function
    Public Sub Decrypt_Old_Database(pth As String)
        ' This procedure removes the "Encryption" of a read only file so that it is no longer "Encrypted" and encride only by the passsword for reading data
        On Error Resume Next
        ' Errors are ignored, so a missing or locked file leaves the file unchanged without any
        ' message.
        FileOpen(1, pth, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared, 3)
        Dim char_field As String
        char_field = "N"
        ' Writes one character at byte position 66 and another at position 82; the other routines
        ' below write to the same two positions.
        FilePut(1, char_field, 66)
        char_field = "`"
        FilePut(1, char_field, 82)
        FileClose(1)
    End Sub
    Public Sub Decrypt_New_Database(pth As String)
        ' This procedure removes the "Encryption" of a read only file so that it is no longer "Encrypted" and encride only by the passsword for reading data
        On Error Resume Next
        ' Unlike Decrypt_Old_Database, this call passes -1 as the record length.
        FileOpen(1, pth, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared, -1)
        Dim char_field As String
        char_field = "N"
        FilePut(1, char_field, 66)
        char_field = "`"
        FilePut(1, char_field, 82)
        FileClose(1)
    End Sub
    Public Sub Crypt_OLD_Database(pth As String)
        On Error Resume Next
        Application.DoEvents()
        ' Uses file number 2 rather than 1, after DoEvents lets pending window messages run.
        FileOpen(2, pth, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared, -1)
        Dim char_field As String
        ' Writes different characters from the Decrypt routines at the same two positions.
        char_field = "M"
        FilePut(2, char_field, 66)
        char_field = "'"
        FilePut(2, char_field, 82)
        FileClose(2)
    End Sub

End Module
