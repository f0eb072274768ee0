''' <summary>
''' Loads one table or query from the family database into Dtset_S_E and lets callers read, change,
''' add and delete rows of its "QRY_1" table in memory; SaveSE writes those changes back. OpenSE
''' must run first, because it sets dataAdapterE and attaches a command builder to it, and SaveSE
''' calls Update through that same adapter. A new row is built by AddRowSE, then RowDataSE for each
''' column, then UpdateRowSE, all working on SE_dsNewRow. When Wifi_Active is -1, OpenSE and SaveSE
''' each open the family database first and close it afterwards, and each returns without loading or
''' saving if no network is available.
''' </summary>
Module DB_Family_Edit_Single

    Sub OpenSE(Table_Name As String)

        If Network = -1 Then
            ' On a network setup, a table name containing "LOCK" in any case sets
            ' Locking_Network_Files. Only SaveSE clears it, and it stays set even if the network
            ' check below exits early.
            If InStr(UCase(Table_Name), "LOCK") > 0 Then
                Locking_Network_Files = -1
            End If
        End If

        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' open the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            If Common_Networking.network_available() = 0 Then Exit Sub
            Open_Family_Database()
        End If

        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' if the database connection steelse test for the family database is switched on we 
        ' test it here.
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Connection_test = -1 Then
            DB_Central_Control_Family.Run_Connection_test()
        End If
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' Start accessing the database table
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        Dtset_S_E = Get_Family_DB_Single_Edit_Table(Table_Name, "QRY_1")
        ' The builder stays attached to dataAdapterE after cb leaves scope and generates the
        ' INSERT, UPDATE and DELETE commands that SaveSE's Update needs.
        Dim cb As New OleDb.OleDbCommandBuilder(dataAdapterE)
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' close the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            Close_Family_Database()
        End If

    End Sub
    Function Get_Family_DB_Single_Edit_Table(Sql1 As String, Ds_name As String) As DataSet
        '"""" Table read routines
        Dim ds As New DataSet
        Try
            ' A bare name such as "Persons" becomes "SELECT * FROM Persons;", while a full query
            ' starting with SELECT is used unchanged.
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            ' dataAdapterE is kept at module level because SaveSE updates through it.
            dataAdapterE = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE.Fill(ds, Ds_name)
            ' Holds the index of the last row, so 5 rows give 4 and an empty table gives -1. On
            ' failure it keeps its previous value.
            MaxRowSE = ds.Tables(Ds_name).Rows.Count - 1
            Return (ds)
        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenSE")
            Dim st1 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", ex, st1, 0)
            ' The returned DataSet has no "QRY_1" table, so the row readers below fail until a
            ' later load succeeds.
            Return ds
        End Try
    End Function
    Function ViewSE(Column_Name As String, Row_position As Integer) 'As string
        ' "NAME" in any case is built by Given_Name from the loaded row rather than read as a
        ' column.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E)
        End If

        If Len(MNS$(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' A non-empty date value is returned as text in Forced_Date_Format. If that conversion
            ' throws, the raw field value below is returned instead.
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        Return (CDate(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))).ToString(Forced_Date_Format)

                    End If
                Catch ex As Exception
                End Try
            End If

            Return Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            ' Empty values come back as Nothing, not as DBNull or an empty string.
            Return Nothing
        End If
    End Function

    Sub Test_String_For_Being_Empty_SE(ByRef NewData)
        If Developer_Edition = False Then
            ' Errors are suppressed only outside the developer edition.
            On Error Resume Next
        End If


        ' Nothing or an empty string becomes DBNull.Value, so the column is stored as a database
        ' null.
        If Len(NewData) = 0 Then NewData = System.DBNull.Value
        ' If the string is empty pass on as a "null" value
        If TypeOf NewData Is System.String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If

    End Sub
    Sub EditSE(Column_Name As String, Row_position As Integer, NewData As Object)
        Test_String_For_Being_Empty_SE(NewData)


        ' The change stays in memory with the row marked Modified until SaveSE writes it. "Qry_1"
        ' finds the same table as "QRY_1" because DataSet table lookup ignores case.
        Dtset_S_E.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData

    End Sub
    Sub SaveSE()

        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' open the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            If Common_Networking.network_available() = 0 Then Exit Sub
            Open_Family_Database()
        End If
        If Ignore_DB_Errors = True Then
            Try
                ' Update sends each Added, Modified and Deleted row of "QRY_1" and, on success,
                ' marks them Unchanged.
                dataAdapterE.Update(Dtset_S_E, "QRY_1")

            Catch exc As Exception

                If Developer_Edition = -1 Then
                    MsgBox("An error occurred in the data save area SaveSe while in developer edition mode.", MsgBoxStyle.Information, Pc)
                End If
            End Try
        Else
            ' Without Ignore_DB_Errors its failures reach the caller, after the connection is
            ' closed.
            Try
                dataAdapterE.Update(Dtset_S_E, "QRY_1")
            Catch
                If Wifi_Active = -1 Then Close_Family_Database()
                Throw
            End Try
        End If

        ' The cloud update runs even when the save above failed and its error was ignored.
        Call Cloud_Main_Db_Update()
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' close the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            Close_Family_Database()
        End If
        ' Clears the flag set by OpenSE. The early network exit and the rethrow path leave it set.
        Locking_Network_Files = 0

    End Sub
    Sub AddRowSE()

        ' The new row stays detached until UpdateRowSE adds it. AddRowGSE also uses SE_dsNewRow,
        ' so the family and global add sequences must not be interleaved.
        SE_dsNewRow = Dtset_S_E.Tables("QRY_1").NewRow()

    End Sub
    Sub RowDataSE(Column_Name As String, NewData As Object)

        Test_String_For_Being_Empty_SE(NewData)

        SE_dsNewRow(Column_Name) = NewData
    End Sub
    Sub UpdateRowSE()
        ' The row is added with state Added, so the next SaveSE inserts it. MaxRowSE is not
        ' raised.
        Dtset_S_E.Tables("QRY_1").Rows.Add(SE_dsNewRow)

    End Sub
    Sub DeleteRowSE(Row_Position As Integer)

        ' A loaded row is only marked Deleted and keeps its index until SaveSE. A row added since
        ' the load is removed at once, which shifts later rows down.
        Dtset_S_E.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub
    Sub DeleteAllRowsSE()


        ' Walking down from the last index means a row removed outright never shifts an index
        ' still to be visited; for example, 3 rows are deleted at 2, then 1, then 0.
        For icounter As Integer = Dtset_S_E.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E.Tables("Qry_1").Rows(icounter).Delete()

        Next

    End Sub
    Function RowStateSE(Row As Integer) As Integer
        Try
            ' The value is the DataRowState number: 2 for Unchanged, 4 for Added, 8 for Deleted
            ' and 16 for Modified.
            Return Dtset_S_E.Tables("Qry_1").Rows(Row).RowState
        Catch ex As Exception
            ' An index past the end also throws, so it reads the same as a deleted row.
            Return 8 'return a row state that indicates a deleted row
        End Try

    End Function

End Module
