''' <summary>
''' Loads one table or query into the shared dataset Dtset_S_E3 under the name "QRY_1", lets callers
''' read, change, add and delete its rows, then writes the changes back to the family database.
''' OpenSE3 must run first: it fills the dataset through dataAdapterE3 and attaches an
''' OleDbCommandBuilder, so that the later Update in SaveSE3 can build insert, update and delete
''' commands from the select. New rows follow AddRowSE3, then RowDataSE3 for each column, then
''' UpdateRowSE3, and all edits only reach the database when SaveSE3 runs. When Wifi_Active is -1
''' the database is opened and closed around each load and save, and both are skipped when no
''' network is found.
''' </summary>
Module DB_Family_Edit_Single3

    Public Sub OpenSE3(Table_Name As String)

        If Wifi_Active = -1 Then
            ' With no network the sub returns and Dtset_S_E3 keeps whatever it held before.
            If network_available() = 0 Then Exit Sub
            Open_Family_Database()
        End If

        If Connection_test = -1 Then
            Run_Connection_test()
        End If

        Dtset_S_E3 = Get_Family_DB_Single_Edit_Table3(Table_Name, "QRY_1")
        Dim cb As New OleDb.OleDbCommandBuilder(dataAdapterE3)

        If Wifi_Active = -1 Then Close_Family_Database()

    End Sub

    Public Function Get_Family_DB_Single_Edit_Table3(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet

        Dim Restore2 As String
        Dim Family_DataSet As New DataSet()

        Try

            ' The comparison is case-sensitive; any text that does not begin with "SELECT" is
            ' taken as a table name, e.g. "People" becomes "SELECT * FROM People;".
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE3 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE3.Fill(Family_DataSet, Ds_name)
            ' Holds the last row index, so an empty result gives -1.
            MaxRowSE3 = Family_DataSet.Tables(Ds_name).Rows.Count - 1
            Get_Family_DB_Single_Edit_Table3 = Family_DataSet

        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenSE3")
            Restore2 = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", ex, Restore2, 0)
            ' On failure the returned dataset has no "QRY_1" table, and MaxRowSE3 keeps its
            ' earlier value.
            Get_Family_DB_Single_Edit_Table3 = Family_DataSet
        End Try
    End Function

    Public Function ViewSE3(Column_Name As String, Row_position As Integer)

        If UCase(Column_Name) = "NAME" Then
            ViewSE3 = Given_Name("QRY_1", Row_position, Dtset_S_E3)
        Else
            ' A date value is formatted with Forced_Date_Format only when the two-digit year
            ' option is on; any conversion error falls through to the raw value, and an empty
            ' value gives Nothing.
            If Len(MNS(Dtset_S_E3.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
                If Year_Date_Format_In_Two_Digits Then
                    Try
                        If IsDate(Dtset_S_E3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                            ViewSE3 = CDate(Dtset_S_E3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                            Exit Function
                        End If
                    Catch ex As Exception

                    End Try
                End If
                ViewSE3 = Dtset_S_E3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Else
                ViewSE3 = Nothing
            End If
        End If
    End Function

    Public Sub Test_String_For_Being_Empty_SE3(ByRef NewData)

        'Turn String.Empty in dataset to DBNULL
        On Error Resume Next

        ' Nothing and empty strings become DBNull.Value, so the column is stored as null rather
        ' than as an empty string.
        If Len(NewData) = 0 Then NewData = DBNull.Value

        If TypeOf NewData Is String Then If String.IsNullOrEmpty(NewData) Then NewData = Nothing
    End Sub

    Public Sub EditSE3(Column_Name As String, Row_position As Integer, NewData As Object)
        Test_String_For_Being_Empty_SE3(NewData)
        ' "Qry_1" finds the "QRY_1" table because DataSet table lookup ignores case when only one
        ' table matches.
        Dtset_S_E3.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub

    Public Sub SaveSE3()

        If Wifi_Active = -1 Then
            If network_available() = 0 Then Exit Sub
            Open_Family_Database()
        End If

        ' When errors are ignored, a failed update still goes on to the cloud update; otherwise
        ' the database is closed and the error rethrown, which skips the cloud update.
        If Ignore_DB_Errors = -1 Then
            Try
                dataAdapterE3.Update(Dtset_S_E3, "QRY_1")
            Catch ex As Exception
                If Developer_Edition = -1 Then MsgBox("An error occurred in the data save area SaveSe3 while in developer edition mode.", MsgBoxStyle.Information, Pc)
            End Try
        Else
            Try
                dataAdapterE3.Update(Dtset_S_E3, "QRY_1")
            Catch
                If Wifi_Active = -1 Then Close_Family_Database()
                Throw
            End Try
        End If

        Cloud_Main_Db_Update() 'Cloud data is updated after either a single or grid edit

        If Wifi_Active = -1 Then Close_Family_Database()
    End Sub
    Public Sub AddRowSE3()
        'Used to create the line that will contain the data to be saved
        SE_dsNewRow3 = Dtset_S_E3.Tables("QRY_1").NewRow()
    End Sub

    Public Sub RowDataSE3(Column_Name As String, NewData As Object)
        Test_String_For_Being_Empty_SE3(NewData)
        ' Writes to the row made by the last AddRowSE3; the row is not part of the table until
        ' UpdateRowSE3 adds it.
        SE_dsNewRow3(Column_Name) = NewData
    End Sub

    Public Sub UpdateRowSE3()
        'Add line to dataset table
        Dtset_S_E3.Tables("QRY_1").Rows.Add(SE_dsNewRow3)
    End Sub

    Public Sub DeleteRowSE3(Row_Position As Integer)
        ' The row is only marked deleted and is removed from the database by SaveSE3; a row added
        ' since the last save is removed from the table at once.
        Dtset_S_E3.Tables("Qry_1").Rows(Row_Position).Delete()

    End Sub


    Public Sub DeleteAllRowsSE3()
        ' Runs backwards because deleting an added row removes it from the collection and shifts
        ' the indexes after it.
        For n = Dtset_S_E3.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E3.Tables("Qry_1").Rows(n).Delete()
        Next
    End Sub

    Public Function RowStateSE3(Row As Integer) As Integer
        ' Returns the DataRowState value, e.g. 2 Unchanged, 4 Added, 8 Deleted, 16 Modified.
        RowStateSE3 = Dtset_S_E3.Tables("Qry_1").Rows(Row).RowState
    End Function


End Module
