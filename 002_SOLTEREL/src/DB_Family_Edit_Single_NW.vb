''' <summary>
''' Every routine here works on one shared dataset, adapter and pending row, so only one table can
''' be open through this module at a time.
''' </summary>
Module DB_Family_Edit_Single_NW
    '***************************************
    '* This module is intended for SE tables with Name as the first field and Sort Order as the second
    '* The three letters 'SE_' will appear at the start of every item.
    '* 'SE_' represents 'Single Edit'
    '* In the module, some of the subs/functions may be missing. Only the required ones will be present.
    ' When moving subs and functions from the module to your program you can automatically identify and create
    '   corrsponding subs and function entries using the Modules 'Create Db Controls' button.
    'This module is for the three sets of data needed to maintain a single edit  table
    'One for the control, one for the view and one for the edit
    'Each set requires Open, View, Edit, New Row, Save & Close.
    ' Following this is Delete all rows and updare with current row
    ' In Single Edit tables the table starts with an empty row
    '**************************************


    'Not all functions will be present


    Sub OpenSE_NW(ByVal Table_Name As String)
        ' When Wifi mode is on and the network is down, this exits before loading, so Dtset_S_E_NW
        ' keeps whatever table was loaded before.
        If Wifi_Active = True Then
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If
        If Connection_test = True Then Run_Connection_test()
        Dtset_S_E_NW = Get_Family_DB_Single_Edit_Table_NW(Table_Name, "QRY_1")
        Dim dbla As OleDb.OleDbCommandBuilder
        ' The command builder attaches to the adapter and generates the insert, update and delete
        ' commands that SaveSE_NW relies on; the table needs a primary key or unique column for
        ' this.
        dbla = New OleDb.OleDbCommandBuilder(dataAdapterE_NW)
    End Sub

    Function Get_Family_DB_Single_Edit_Table_NW(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim strSQLError As String
        Get_Family_DB_Single_Edit_Table_NW = New DataSet
        Try
            ' A bare table name is wrapped, so "People" becomes "SELECT * FROM People;".
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE_NW = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE_NW.Fill(Get_Family_DB_Single_Edit_Table_NW, Ds_name)
            ' This is the last row index, so an empty table gives -1. If the fill fails, it keeps
            ' its previous value.
            MaxRowSE_NW = Get_Family_DB_Single_Edit_Table_NW.Tables(Ds_name).Rows.Count - 1
        Catch Exception As Exception
            Save_SQL_Error(Sql1, "OpenSE_NW")
            strSQLError = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database " &
           "is stored on a server it is suggested that you reboot your server. " &
           "The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", Exception, strSQLError, 0)
        End Try
    End Function


    Function ViewSE_NW(ByVal Column_Name As String, ByVal Row_position As Integer)
        If UCase(Column_Name) = "NAME" Then
            ViewSE_NW = Given_Name("QRY_1", Row_position, Dtset_S_E_NW)
        ElseIf Len(MNS(Dtset_S_E_NW.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' Dates are reformatted only when the two-digit year setting is on. A value that fails
            ' conversion falls through to the raw value below.
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(Dtset_S_E_NW.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        ViewSE_NW = CDate(Dtset_S_E_NW.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        Exit Function
                    End If
                Catch Exception As Exception
                End Try
            End If
            ViewSE_NW = Dtset_S_E_NW.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            ViewSE_NW = Nothing
        End If
    End Function

    Sub Test_String_For_Being_Empty_SE_NW(ByRef NewData As Object)
        ' Outside developer editions, errors here are skipped and NewData passes through
        ' unchanged.
        If Developer_Edition = False Then On Error Resume Next
        ' Empty input is stored as a database null rather than an empty string.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub

    Sub EditSE_NW(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE_NW(NewData)
        ' This only changes the in-memory row; nothing reaches the database until SaveSE_NW.
        Dtset_S_E_NW.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub

    Sub SaveSE_NW()
        If Developer_Edition = False Then On Error Resume Next
        ' Outside developer editions, an update error is reported and the count and cloud update
        ' are not run.
        dataAdapterE_NW.Update(Dtset_S_E_NW, "QRY_1")
        If Microsoft.VisualBasic.Information.Err.Number <> 0 Then
            err("SaveSE_NW", Microsoft.VisualBasic.Information.Err.GetException(), "An error occurred while trying to save changes to your database.", 0)
            Exit Sub
        End If
        MaxRowSE_NW = Dtset_S_E_NW.Tables("QRY_1").Rows.Count - 1
        Cloud_Module.Cloud_Main_Db_Update()
    End Sub

    Sub AddRowSE_NW()
        ' The new row stays detached until UpdateRowSE_NW adds it. Calling this again replaces any
        ' pending row that was not added.
        SE_dsNewRow_NW = Dtset_S_E_NW.Tables("QRY_1").NewRow()
    End Sub

    Sub RowDataSE_NW(ByVal Column_Name As String, ByVal NewData As Object) 'Adds data to the row. - Row identified by you immediately before you right any data to a row
        Test_String_For_Being_Empty_SE_NW(NewData)
        ' AddRowSE_NW must run first, or there is no pending row to write to.
        SE_dsNewRow_NW.Item(Column_Name) = NewData
    End Sub

    Sub UpdateRowSE_NW() 'Adds the row to the database
        Dtset_S_E_NW.Tables("QRY_1").Rows.Add(SE_dsNewRow_NW)
    End Sub

    Sub DeleteRowSE_NW(ByVal Row_Position As Integer) 'This deletes the current row in the data set.  To delete from the database, you must then run the save command
        ' Rows loaded from the database are only marked Deleted. Rows added since the last save
        ' are removed outright.
        Dtset_S_E_NW.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    Sub DeleteAllRowsSE_NW()
        ' Marked rows keep their positions, and SaveSE_NW is what removes them from the database.
        For i As Integer = Dtset_S_E_NW.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E_NW.Tables("Qry_1").Rows(i).Delete()
        Next
    End Sub

    Function RowStateSE_NW(ByVal Row As Integer) As Integer
        Try
            RowStateSE_NW = Dtset_S_E_NW.Tables("Qry_1").Rows(Row).RowState  'This identifies the Row state at a given row (Eg were rows added or edited? If so, no delete all rows should be used)
        Catch ex As Exception
            ' Any failure, including an index past the last row, is reported as deleted.
            RowStateSE_NW = 8 'Deleted
        End Try
    End Function

    Sub Close_NW()
        ' The database is closed only in Wifi mode, matching where OpenSE_NW opened it.
        If Wifi_Active = True Then
            Close_Family_Database()
        End If
    End Sub

End Module
