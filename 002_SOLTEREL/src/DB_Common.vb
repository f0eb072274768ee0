' Database helpers: converters for values read from data sets, a display-name chooser, and
' compaction of the family and global database files. Compact_Data_Base gets a folder from
' Find_Compact_Backup_Path and keeps a pre-compaction copy there. For each database it closes the
' connection, removes the .ldb lock file and passes the file to Decrypt_Old_Database. It then
' compacts the file into that folder with DBEngine and copies the result over the original. MNS,
' MND and MNI turn DBNull into empty or zero values, so Vrow and Given_Name can test lengths
' directly.
Imports System.IO
Imports System.Windows
Imports DAO
Imports SOLTEREL.Startup_Shutdown
Module DB_Common
    ''' <summary>
    ''' Empty or DBNull values give Nothing. With Year_Date_Format_In_Two_Digits set, a value that
    ''' parses as a date is rewritten with Forced_Date_Format; anything else, or a failed
    ''' conversion, is returned unchanged.
    ''' </summary>
    Public Function Vrow(ByVal dt As Object) As Object
        If Len(MNS(dt)) > 0 Then
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(dt) Then
                        Return CDate(dt).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception
                End Try
            End If
            Return dt
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns -1 both when upgaded_primary_Db is -1, skipping the closes, and after closing both
    ''' databases; only an exception leads to the Crypt calls and a 0 result.
    ''' </summary>
    Public Function Test_if_active() As Integer
        Try
            clear_all()
            If upgaded_primary_Db = -1 Then Return -1
            Close_Database()
            Close_Global_Database()
            Application.DoEvents()
            Return -1
        Catch ex As Exception
            Crypt_Database()
            Crypt_Global_Database()
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' The row's Preferred_Name_hidden flag is cleared when Hidden_Prefer_Given is -1, and the
    ''' Unavailable_Full_name check overrides both by forcing -1. If the preferred name is shown, it
    ''' is appended as "Name (preferred)" or used alone; otherwise Name is returned, or "" if it
    ''' cannot be read.
    ''' </summary>
    Public Function Given_Name(ByVal Table_Name As String, ByVal pos As Integer, ByVal dts As DataSet) As String
        Dim Surpress_Preferred_Given As Integer
        Surpress_Preferred_Given = dts.Tables(Table_Name).Rows(pos).Item("Preferred_Name_hidden")
        If Hidden_Prefer_Given = -1 Then Surpress_Preferred_Given = 0
        If Suppress_data_check(report_ptr_c.Unavailable_Full_name) = -1 Then Surpress_Preferred_Given = -1
        If Len(MNS(dts.Tables(Table_Name).Rows(pos).Item("preferred_name"))) > 0 And Surpress_Preferred_Given = 0 Then
            If Add_preferred_Name_To_Given_Name = -1 Then
                Return dts.Tables(Table_Name).Rows(pos).Item("Name") & " (" & dts.Tables(Table_Name).Rows(pos).Item("preferred_name") & ")"
            Else
                Return dts.Tables(Table_Name).Rows(pos).Item("preferred_name")
            End If
        End If
        Try
            Return dts.Tables(Table_Name).Rows(pos).Item("Name")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function Find_Compact_Backup_Path() As String
        Dim path As String
        Dim i As Integer
        Dim dt(5) As Date

        ' Takes the first of Backup1 to Backup5 without Pre_Family_Compact.pas. If all five have
        ' one, the folder with the oldest last-write time is reused, and ties go to the lowest
        ' number because the comparison is strict.
        For i = 1 To 5
            path = Church_Path & "Backup" & Trim(Str(i)) & "\"
            If Not File.Exists(path & "Pre_Family_Compact.pas") Then

                Upgrade_DB_Path = path
                Return path
            End If
            dt(i) = File.GetLastWriteTime(path)
        Next
        Dim d As Integer
        d = 1
        For i = 1 To 5
            If dt(i) < dt(d) Then d = i
        Next
        path = Church_Path & "Backup" & Trim(Str(d)) & "\"
        Upgrade_DB_Path = path
        Return path
    End Function

    ''' <summary>
    ''' Returns -1 after both databases are processed and 0 on failure. er becomes 23 only when the
    ''' family step fails with a message other than the already-opened one.
    ''' </summary>
    Public Function Compact_Data_Base(ByRef er As Integer) As Integer
        er = 0
        Dim update_dt As String
        update_dt = Find_Compact_Backup_Path()
        Dim path As String
        Dim pth1 As String
        path = update_dt & "Family_Compact.pas"
        pth1 = update_dt & "Pre_Family_Compact.pas"
        If File.Exists(pth1) Then File.Delete(pth1)
        File.Copy(Church_Path & Family_DB, pth1)
        Crypt_OLD_Database(pth1)

        If File.Exists(path) Then File.Delete(path)

        Dim zDestDbOldFormatVersion As String
        Dim zDestDbNewFormatVersion As String
        Try

            adoconnection.Close()
            adoconnection.Dispose()
            Application.DoEvents()
            Try
                Dim ldb_f As String
                ' Replaces the last three characters with "ldb", e.g. "Data.xyz" becomes
                ' "Data.ldb"; a failed delete is ignored.
                ldb_f = Left(Family_DB, Len(Family_DB) - 3) & "ldb"
                If File.Exists(Church_Path & ldb_f) Then
                    File.Delete(Church_Path & ldb_f)
                    Application.DoEvents()
                End If
            Catch ex As Exception
            End Try
            zDestDbOldFormatVersion = Church_Path & Family_DB
            zDestDbNewFormatVersion = path
            If File.Exists(zDestDbOldFormatVersion) Then
                Dim ds_1 As New DBEngine()
                Decrypt_Old_Database(zDestDbOldFormatVersion)
                ds_1.CompactDatabase(zDestDbOldFormatVersion, zDestDbNewFormatVersion, , , ";Pwd=" & Db_password)
                Crypt_OLD_Database(zDestDbOldFormatVersion)
            End If
            ' The original is replaced only when compaction produced an output file.
            If File.Exists(zDestDbNewFormatVersion) Then
                File.Delete(zDestDbOldFormatVersion)
                File.Copy(zDestDbNewFormatVersion, zDestDbOldFormatVersion)
            End If

        Catch ex As Exception
            If InStr(ex.Message, "You attempted to open a database that is already opened") <= 0 Then
                MsgBox("Unable to Compact Database" & vbCr & vbCr & "Error message =" & ex.Message, vbInformation, Pc)
                er = 23
            End If
            Return 0
        End Try

        path = update_dt & "Global_Compact.pas"
        pth1 = update_dt & "Pre_Global_Compact.pas"
        If File.Exists(pth1) Then File.Delete(pth1)
        File.Copy(Global_Path & Global_DB, pth1)
        Crypt_OLD_Database(pth1)
        If File.Exists(path) Then File.Delete(path)

        Try
            Global_adoconnection.Close()
            Global_adoconnection.Dispose()
            Application.DoEvents()
            Try
                Dim ldb_f As String
                ldb_f = Left(Global_DB, Len(Global_DB) - 3) & "ldb"
                If File.Exists(Global_Path & ldb_f) Then
                    File.Delete(Global_Path & ldb_f)
                    Application.DoEvents()
                End If
            Catch ex As Exception
            End Try


            zDestDbOldFormatVersion = Global_Path & Global_DB
            zDestDbNewFormatVersion = path
            If File.Exists(zDestDbOldFormatVersion) Then
                Dim ds_2 As New DBEngine()
                Decrypt_Old_Database(zDestDbOldFormatVersion)
                ds_2.CompactDatabase(zDestDbOldFormatVersion, zDestDbNewFormatVersion, , , ";Pwd=" & Db_password)
            End If
            If File.Exists(zDestDbNewFormatVersion) Then
                File.Delete(zDestDbOldFormatVersion)
                File.Copy(zDestDbNewFormatVersion, zDestDbOldFormatVersion)
            End If
            Return -1
        Catch ex As Exception
            Return 0
        End Try

    End Function


    Public Function MND(ByVal o As Object) As Decimal
        ' Nothing converts to 0 for the Decimal return type, so DBNull reads as 0; MNI does the
        ' same for Integer.
        If IsDBNull(o) Then Return Nothing
        Return CDec(o)
    End Function
    Public Function MNI(ByVal i As Object) As Integer
        If IsDBNull(i) Then Return Nothing
        Return CInt(i)
    End Function
    Public Function MNS(ByVal s As Object) As String
        ' Callers can apply Len to the result without checking for DBNull first.
        If IsDBNull(s) Then Return String.Empty
        Return CStr(s)
    End Function

End Module
