' Manages one OleDb connection to a Jet database and reads query results into a shared DataSet.
' Open_Database builds the connection from db_password and DB_Path, calls Decrypt_Database to
' write single characters at two fixed positions of the file, and only then opens it;
' Close_Database must follow when the caller is done. OpenSV fills dtset_s_v under the table name
' "QRY_1" and sets MaxRowSV, and ViewSV then reads cells from that table by column and row,
' turning empty and DBNull values into Nothing. Open_Database and Get_Family_DB_Single_Edit_Table
' report errors through err instead of throwing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Module Email_Edit_Names_DB
 
    Public Sub Open_Database()
        Dim i As Integer
        Try
            adoconnection = New OleDb.OleDbConnection
            adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & db_password & ";Data Source=" & DB_Path 'creates the connection to the database

            Try
                ' The file is changed before Open is called, so the change is on disk before Jet
                ' reads it.
                Decrypt_Database()
                adoconnection.Open() 'opens the connection to the database
                If i = -1 Then
                    adoconnection.Close()
                End If
            Catch ex As Exception
                Dim t, Error_Location As String
                t = "Pastoral Care was unable to successfully open the Database'."
                ' A failed open is reported here and the sub returns with adoconnection created
                ' but closed; the caller is not told.
                err("Email Queue Program", ex, t, -1)


                Exit Sub


            End Try
            '==========================================================================
        Catch ex As Exception
            ' Only errors outside the inner Try, such as those raised while building the
            ' connection, reach this handler.
            Startup_Error_Catch("Email Queue Open Database", ex)
        End Try
    End Sub
    Public Sub Decrypt_Database()
        ' Any failing step, such as the file being locked, is passed over silently, so the open
        ' still goes ahead.
        On Error Resume Next
        System.Windows.Forms.Application.DoEvents()
        ' In Binary mode, the position given to FilePut is an absolute 1-based byte position in
        ' the file.
        FileOpen(1, DB_Path, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared, -1)
        Dim A As String = "N"
        FilePut(1, A, 66, False)
        A = "`"
        FilePut(1, A, 82, False)
        FileClose(1)
    End Sub
    Public Sub Crypt_Database()
        On Error Resume Next
        System.Windows.Forms.Application.DoEvents()
        ' This uses the same positions as Decrypt_Database but writes different characters, so the
        ' two subs switch the file between two states.
        FileOpen(2, DB_Path, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared, -1)
        Dim A As String = "M"
        FilePut(2, A, 66, False)
        A = "'"
        FilePut(2, A, 82, False)
        FileClose(2)
    End Sub
    Public Sub Startup_Error_Catch(ByVal area_it_came_from As String, ByVal ex As Exception)
        Dim t As String
        t = "An error occurred while attempting to access the database from the email 'Queue' program"
        err(area_it_came_from, ex, t, 0)
    End Sub
    Public Sub Close_Database()
        ' Errors are ignored, so closing a connection that is already closed, or was never
        ' created, does not raise.
        On Error Resume Next
        adoconnection.Close()
        System.Windows.Forms.Application.DoEvents()
        GC.Collect()
    End Sub
    Public Sub OpenSV(ByVal Table_Name As String)

        ' Whatever is passed here, the result lands in the table "QRY_1" of dtset_s_v, replacing
        ' what the previous call loaded.
        dtset_s_v = Get_Family_DB_Single_Edit_Table(Table_Name, "QRY_1")
    End Sub
    Public Function Get_Family_DB_Single_Edit_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim dtset1 As New DataSet
        Dim cmd1 As Object

        Try
            ' check if an SQL statement was passed to sql1 if not assume it is a table name
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            cmd1 = New OleDb.OleDbDataAdapter(Sql1, adoconnection) ' use the ds name so to allow more than 1 SQl command
            cmd1.Fill(dtset1, Ds_name)

            ' MaxRowSV is the last valid row index, -1 for an empty result, and is the upper bound
            ' callers loop to.
            MaxRowSV = (dtset1.Tables(Ds_name).Rows.Count - 1)

            cmd1.Dispose()
            GC.Collect()
            Return dtset1
        Catch ex As Exception
            Dim t, Error_Location As String
            t = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"

            err("Main conversion Launch", ex, t, 0)
            ' On failure, the DataSet comes back without a table named Ds_name.
            Return dtset1
        End Try

    End Function

    ''' <summary>
    ''' No return type is declared, so the raw field value is returned as Object; requests for the
    ''' Name column are routed through Given_Name.
    ''' </summary>
    Public Function ViewSV(ByVal Column_Name As String, ByVal Row_position As Integer)
        'this function only reads and does not write

        '---------------------------------------------------------------------
        If UCase(Column_Name) = "NAME" Then ' alert its the name column

            Return Given_Name("QRY_1", Row_position, dtset_s_v)
        End If
        '---------------------------------------------------------------------

        If Len(MNS(dtset_s_v.Tables("QRY_1").Rows(Row_position)(Column_Name))) > 0 Then
            Return dtset_s_v.Tables("QRY_1").Rows(Row_position)(Column_Name)
        Else

            Return Nothing
        End If


    End Function
    ''' <summary>
    ''' The preferred name is used only when it is non-empty and the hidden flag is 0; otherwise the
    ''' Name column is returned.
    ''' </summary>
    Public Function Given_Name(ByVal Table_Name As String, ByVal pos As Integer, ByVal dts As DataSet) As String
        Dim Locked As Integer

        Locked = CInt(dts.Tables(Table_Name).Rows(pos)("Preferred_Name_hidden"))

        If Len(MNS(dts.Tables(Table_Name).Rows(pos)("preferred_name"))) > 0 And Locked = 0 Then
            Return dts.Tables(Table_Name).Rows(pos)("preferred_name")
        Else
            Return dts.Tables(Table_Name).Rows(pos)("Name")
        End If
    End Function
    Public Function MNS(ByVal s As Object) As String
        ' DBNull becomes an empty string, and any other value is converted to String on return, so
        ' Len can be applied to any field.
        If IsDBNull(s) Then
            Return String.Empty
        Else
            Return s
        End If
    End Function

End Module
