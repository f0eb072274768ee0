''' <summary>
''' Keeps one editable copy of a query result in module state and writes changes back through the
''' same OleDb adapter. OpenSE_NW2 loads rows into the QRY_1 table of Dtset_S_E_NW2; the view, edit
''' and row methods then change only that in-memory copy. A new row takes AddRowSE_NW2, then
''' RowDataSE_NW2 for each column, then UpdateRowSE_NW2. Nothing reaches the database until
''' SaveSE_NW2.
''' </summary>
Module DB_Family_Edit_Single_NW2

    Public Sub OpenSE_NW2(ByVal Table_Name As String)
        Dtset_S_E_NW2 = Get_Family_DB_Single_Edit_Table_NW2(Table_Name, "QRY_1")

        ' The command builder attaches itself to dataAdapterE_NW2 so that Update in SaveSE_NW2 can
        ' generate insert, update and delete commands from the SELECT; without it, saving changed
        ' rows fails.
        Dim ocb As New OleDb.OleDbCommandBuilder(dataAdapterE_NW2)
    End Sub

    Public Function Get_Family_DB_Single_Edit_Table_NW2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim DtSet As New DataSet
        Dim mnuErr As String

        Try
            ' A bare table name is wrapped, so "tbl_people" becomes "SELECT * FROM tbl_people;".
            If Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            ' The adapter is kept in module state because SaveSE_NW2 must update through the same
            ' adapter that filled the data.
            dataAdapterE_NW2 = New OleDb.OleDbDataAdapter(Sql1, Adoconnection)
            dataAdapterE_NW2.Fill(DtSet, Ds_name)
            Dim Max As Integer = DtSet.Tables(Ds_name).Rows.Count - 1
            Return DtSet
        Catch ex As Exception
            ' On failure the returned DataSet may have no QRY_1 table, so later lookups of that
            ' table in this module will fail.
            Save_SQL_Error(Sql1, "OpenSE_NW2")
            mnuErr = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", ex, mnuErr, 0)
            Return DtSet
        End Try

    End Function

    Public Function ViewSE_NW2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        ' NAME is matched case-insensitively and answered by Given_Name rather than read from the
        ' column directly.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E_NW2)
        End If
        If Len(MNS(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position)(Column_Name))) > 0 Then
            ' Non-empty date values are reformatted with Forced_Date_Format; if conversion throws,
            ' the raw value is returned below.
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position)(Column_Name)) = True Then
                        Return (CDate(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position)(Column_Name))).ToString(Forced_Date_Format)
                    End If
                Catch

                End Try
            End If
            Return Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position)(Column_Name)
        End If
        Return Nothing
    End Function

    Public Sub Test_String_For_Being_Empty_SE_NW2(ByRef NewData As Object)
        If Developer_Edition = 0 Then On Error Resume Next
        ' Empty strings and Nothing become DBNull, so the column is stored as database NULL;
        ' NewData is ByRef, so the caller's variable changes.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        Dim String_Test As String
        If TypeOf NewData Is String Then
            String_Test = NewData
            If String.IsNullOrEmpty(String_Test) = True Then
                NewData = Nothing
            End If
        End If
    End Sub

    Public Sub EditSE_NW2(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE_NW2(NewData)
        ' "Qry_1" reaches the QRY_1 table because DataTableCollection falls back to a
        ' case-insensitive name match.
        Dtset_S_E_NW2.Tables("Qry_1").Rows(Row_position)(Column_Name) = NewData
    End Sub

    Public Sub SaveSE_NW2()
        ' Outside the developer edition, a save error is reported and Cloud_Main_Db_Update is
        ' not run.
        If Developer_Edition = 0 Then On Error Resume Next
        dataAdapterE_NW2.Update(Dtset_S_E_NW2, "QRY_1")
        If Microsoft.VisualBasic.Information.Err.Number <> 0 Then
            err("SaveSE_NW2", Microsoft.VisualBasic.Information.Err.GetException(), "An error occurred while trying to save changes to your database.", 0)
            Exit Sub
        End If
        Dim ctrow As Integer = Dtset_S_E_NW2.Tables("QRY_1").Rows.Count - 1
        Cloud_Main_Db_Update()
    End Sub

    Public Sub AddRowSE_NW2()
        ' The row stays detached in SE_dsNewRow_NW2 until UpdateRowSE_NW2; RowDataSE_NW2 before
        ' this call writes to an earlier row or to Nothing.
        SE_dsNewRow_NW2 = Dtset_S_E_NW2.Tables("QRY_1").NewRow()
    End Sub

    Public Sub RowDataSE_NW2(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE_NW2(NewData)
        SE_dsNewRow_NW2(Column_Name) = NewData
    End Sub

    Public Sub UpdateRowSE_NW2()
        ' Adding the same row object a second time throws, because the row already belongs to the
        ' table.
        Dtset_S_E_NW2.Tables("QRY_1").Rows.Add(SE_dsNewRow_NW2)
    End Sub

    Public Sub DeleteRowSE_NW2(ByVal Row_Position As Integer)
        ' A row that was added since loading is removed at once and later indexes shift down by
        ' one; a loaded row stays in place, marked Deleted.
        Dtset_S_E_NW2.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    Public Sub DeleteAllRowsSE_NW2()
        Dim x As Integer
        ' Loaded rows are only marked Deleted and stay in Rows until SaveSE_NW2. Added rows are
        ' removed at once, so the loop runs from the last row.
        For x = Dtset_S_E_NW2.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E_NW2.Tables("Qry_1").Rows(x).Delete()
        Next x
    End Sub

    Public Function RowStateSE_NW2(ByVal Row As Integer) As Integer
        Try
            Return Dtset_S_E_NW2.Tables("Qry_1").Rows(Row).RowState
        Catch ex As Exception
            ' An index outside the table is reported as Deleted (8), so callers treat missing rows
            ' like deleted ones.
            Return DataRowState.Deleted
        End Try
    End Function

End Module
