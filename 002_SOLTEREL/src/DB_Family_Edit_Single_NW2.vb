''' <summary>
''' This uses its own dataset, adapter and pending row, so a table can be open here while another is
''' open in DB_Family_Edit_Single_NW.
''' </summary>
Module DB_Family_Edit_Single_NW2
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


    Sub OpenSE_NW2(ByVal Table_Name As String)
        ' If the network is unavailable in Wifi mode, nothing is loaded and Dtset_S_E_NW2 still
        ' holds the previous table.
        If Wifi_Active = True Then
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If
        If Connection_test = True Then Run_Connection_test()
        Dtset_S_E_NW2 = Get_Family_DB_Single_Edit_Table_NW2(Table_Name, "QRY_1")
        Dim dbla As OleDb.OleDbCommandBuilder
        ' The builder generates the commands used by dataAdapterE_NW2.Update in SaveSE_NW2. This
        ' needs a primary key or unique column in the table.
        dbla = New OleDb.OleDbCommandBuilder(dataAdapterE_NW2)
    End Sub

    Function Get_Family_DB_Single_Edit_Table_NW2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim strSQLError As String
        Get_Family_DB_Single_Edit_Table_NW2 = New DataSet
        Try
            ' Anything not starting with SELECT is treated as a table name, e.g. "Events" becomes
            ' "SELECT * FROM Events;".
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE_NW2 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE_NW2.Fill(Get_Family_DB_Single_Edit_Table_NW2, Ds_name)
            ' An empty table gives -1. When the fill fails, MaxRowSE_NW2 is left unchanged.
            MaxRowSE_NW2 = Get_Family_DB_Single_Edit_Table_NW2.Tables(Ds_name).Rows.Count - 1
        Catch Exception As Exception
            Save_SQL_Error(Sql1, "OpenSE_NW2")
            strSQLError = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database " &
           "is stored on a server it is suggested that you reboot your server. " &
           "The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", Exception, strSQLError, 0)
        End Try
    End Function


    Function ViewSE_NW2(ByVal Column_Name As String, ByVal Row_position As Integer)
        If UCase(Column_Name) = "NAME" Then
            ViewSE_NW2 = Given_Name("QRY_1", Row_position, Dtset_S_E_NW2)
        ElseIf Len(MNS(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' Dates are reformatted only under the two-digit year setting. Conversion errors fall
            ' back to the raw value below.
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        ViewSE_NW2 = CDate(Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        Exit Function
                    End If
                Catch Exception As Exception
                End Try
            End If
            ViewSE_NW2 = Dtset_S_E_NW2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            ViewSE_NW2 = Nothing
        End If
    End Function

    Sub Test_String_For_Being_Empty_SE_NW2(ByRef NewData As Object)
        If Developer_Edition = False Then On Error Resume Next
        ' Empty input becomes a database null, not an empty string.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub

    Sub EditSE_NW2(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE_NW2(NewData)
        Dtset_S_E_NW2.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub

    Sub SaveSE_NW2()
        If Developer_Edition = False Then On Error Resume Next
        ' Outside developer editions, an update error is reported and the count and cloud update
        ' are not run.
        dataAdapterE_NW2.Update(Dtset_S_E_NW2, "QRY_1")
        If Microsoft.VisualBasic.Information.Err.Number <> 0 Then
            err("SaveSE_NW2", Microsoft.VisualBasic.Information.Err.GetException(), "An error occurred while trying to save changes to your database.", 0)
            Exit Sub
        End If
        MaxRowSE_NW2 = Dtset_S_E_NW2.Tables("QRY_1").Rows.Count - 1
        Cloud_Module.Cloud_Main_Db_Update()
    End Sub

    Sub AddRowSE_NW2()
        ' Only one pending row is held, and it stays outside the table until UpdateRowSE_NW2.
        SE_dsNewRow_NW2 = Dtset_S_E_NW2.Tables("QRY_1").NewRow()
    End Sub

    Sub RowDataSE_NW2(ByVal Column_Name As String, ByVal NewData As Object) 'Adds data to the row. - Row identified by you immediately before you right any data to a row
        Test_String_For_Being_Empty_SE_NW2(NewData)
        SE_dsNewRow_NW2.Item(Column_Name) = NewData
    End Sub

    Sub UpdateRowSE_NW2() 'Adds the row to the database
        Dtset_S_E_NW2.Tables("QRY_1").Rows.Add(SE_dsNewRow_NW2)
    End Sub

    Sub DeleteRowSE_NW2(ByVal Row_Position As Integer) 'This deletes the current row in the data set.  To delete from the database, you must then run the save command
        ' Saved rows are only marked Deleted until SaveSE_NW2. Unsaved new rows disappear
        ' immediately.
        Dtset_S_E_NW2.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    Sub DeleteAllRowsSE_NW2()
        For i As Integer = Dtset_S_E_NW2.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E_NW2.Tables("Qry_1").Rows(i).Delete()
        Next
    End Sub

    Function RowStateSE_NW2(ByVal Row As Integer) As Integer
        Try
            RowStateSE_NW2 = Dtset_S_E_NW2.Tables("Qry_1").Rows(Row).RowState  'This identifies the Row state at a given row (Eg were rows added or edited? If so, no delete all rows should be used)
        Catch ex As Exception
            ' An index past the last row also reports as deleted.
            RowStateSE_NW2 = 8 'Deleted
        End Try
    End Function

    Sub Close_NW2()
        ' Closing only happens in Wifi mode, where OpenSE_NW2 opened the database.
        If Wifi_Active = True Then
            Close_Family_Database()
        End If
    End Sub

End Module
