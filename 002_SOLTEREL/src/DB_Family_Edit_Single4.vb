''' <summary>
''' Keeps one editable copy of a family-database query in the module-level DataSet Dtset_S_E4, under
''' the table name "QRY_1", and lets callers read, change, add and delete its rows before writing
''' them back. OpenSE4 loads the rows through Get_Family_DB_Single_Edit_Table4, which also sets
''' dataAdapterE4 and MaxRowSE4. The View, Edit, row-building and delete methods then work only in
''' memory, and only SaveSE4 pushes the changes through dataAdapterE4 and runs the cloud update.
''' Call OpenSE4 before every other method.
''' </summary>
Module DB_Family_Edit_Single4

    Public Sub OpenSE4(ByVal Table_Name As String)
        If Wifi_Active = True Then
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If
        If Connection_test = True Then Run_Connection_test()
        Dtset_S_E4 = Get_Family_DB_Single_Edit_Table4(Table_Name, "QRY_1")
        ' The builder attaches to dataAdapterE4 and generates the INSERT, UPDATE and DELETE
        ' commands that SaveSE4's Update call needs, so the adapter must stay alive after loading.
        Dim REBAF_Se4 As New OleDb.OleDbCommandBuilder(dataAdapterE4)
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    Public Function Get_Family_DB_Single_Edit_Table4(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim Msg As String = ""
        Dim X As Integer
        Dim dsEditbox_Table As New DataSet

        Try
            ' Anything not starting with an upper-case "SELECT" is treated as a table name, so
            ' "People" becomes "SELECT * FROM People;".
            If Not Microsoft.VisualBasic.Left(Sql1, 6) = "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            dataAdapterE4 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE4.Fill(dsEditbox_Table, Ds_name)
            X = dsEditbox_Table.Tables(Ds_name).Rows.Count
            ' MaxRowSE4 holds the last valid row index: 5 rows give 4, and an empty result gives
            ' -1.
            MaxRowSE4 = X - 1
            Return dsEditbox_Table
        Catch myerror As Exception
            '/// Global Error Handler
            Save_SQL_Error(Sql1, "OpenSE4")
            Msg = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Call err("Get Family DB Edit Table", myerror, Msg, 0)
            Return dsEditbox_Table
        End Try
    End Function
    Public Function ViewSE4(ByVal Column_Name As String, ByVal Row_position As Integer)


        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E4)
        End If

        ' A "NAME" column is built by Given_Name instead of being read directly. Any other value
        ' whose MNS form is empty comes back as Nothing.
        If Len(MNS(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    ' A date is returned as text in Forced_Date_Format. If the conversion throws,
                    ' the raw stored value is returned below.
                    If IsDate(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        Return CDate(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception

                End Try
            End If
            Return Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

    Public Sub Test_String_For_Being_Empty_SE4(ByRef NewData As Object)
        If Developer_Edition = False Then On Error GoTo SkipType1
        ' A Nothing or zero-length value becomes DBNull.Value, so the column is stored as database
        ' null. Outside the developer edition, any error jumps to the end and leaves NewData
        ' unchanged.
        If Len(NewData) = 0 Then
            NewData = DBNull.Value
        End If

        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
SkipType1:
    End Sub


    Public Sub EditSE4(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        ' NewData is passed ByVal here, so the ByRef cleanup changes only this local copy, which
        ' is then written to the row.
        Test_String_For_Being_Empty_SE4(NewData)
        Dtset_S_E4.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub

    Public Sub SaveSE4()
        If Wifi_Active = True Then
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If

        ' With Ignore_DB_Errors set, a failed update is swallowed and the cloud update still runs.
        If Ignore_DB_Errors = True Then
            Try
                dataAdapterE4.Update(Dtset_S_E4, "QRY_1")
            Catch myerror As Exception
                If Developer_Edition = True Then
                    MsgBox("An error occurred in the data save area SaveSe4 while in developer edition mode.", MsgBoxStyle.Information, Pc)
                End If
            End Try
        Else
            ' Here an update error propagates, so the cloud update below is not reached. The
            ' connection is closed before the error is passed on.
            Try
                dataAdapterE4.Update(Dtset_S_E4, "QRY_1")
            Catch
                If Wifi_Active = True Then Close_Family_Database()
                Throw
            End Try
        End If
        Cloud_Main_Db_Update()
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    Public Sub AddRowSE4()
        ' Build a new row in three steps: AddRowSE4, then RowDataSE4 once for each column, then
        ' UpdateRowSE4. Nothing reaches the database until SaveSE4.
        SE_dsNewRow4 = Dtset_S_E4.Tables("QRY_1").NewRow() 'Creates a row variable you can use to add a new record to (in this case). '
    End Sub
    Public Sub RowDataSE4(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE4(NewData)
        SE_dsNewRow4(Column_Name) = NewData ' Adds the new record to the row variable.
    End Sub
    Public Sub UpdateRowSE4()
        Dtset_S_E4.Tables("QRY_1").Rows.Add(SE_dsNewRow4) ' Adds the new record back into the original table
    End Sub

    Public Sub DeleteRowSE4(ByVal Row_Position As Integer)
        Dtset_S_E4.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub
    Public Sub DeleteAllRowsSE4()

        ' Rows added since the last load are removed outright by Delete, so the loop runs
        ' backwards to keep the remaining indexes valid.
        For p As Integer = Dtset_S_E4.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E4.Tables("Qry_1").Rows(p).Delete()
        Next
    End Sub

    Public Function RowStateSE4(ByVal Row As Integer) As Integer
        ' Returns the DataRowState as a number: 1 Detached, 2 Unchanged, 4 Added, 8 Deleted, 16
        ' Modified.
        Return Dtset_S_E4.Tables("Qry_1").Rows(Row).RowState
    End Function

End Module
