Module DB_Family_Edit_Single

    ''' <summary>
    ''' Creating the builder attaches insert, update and delete commands to the current
    ''' dataAdapterE. SaveSE's Update depends on them.
    ''' </summary>
    Public Sub OpenSE(ByVal Table_Name As String)
        'Opens a familly table allowing it to be edited by vba not adodc methods
        Dtset_S_E = Get_Family_DB_Single_Edit_Table(Table_Name, "QRY_1")
        Dim L_builder1 As New OleDb.OleDbCommandBuilder(dataAdapterE)
    End Sub

    Public Function Get_Family_DB_Single_Edit_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        'Returns a dataset of a familly table
        Dim L_Dataset As New DataSet
        Try
            ' The check is case-sensitive, and a bare name T becomes "SELECT * FROM T;".
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE.Fill(L_Dataset, Ds_name)
            ' This is the last valid row index, so an empty table gives -1.
            MaxRowSE = L_Dataset.Tables(Ds_name).Rows.Count - 1
            Return L_Dataset
        Catch ex As Exception
            Dim L_ErrorLocation As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", ex, L_ErrorLocation, 0)
            ' On failure MaxRowSE keeps its earlier value, and the returned dataset may lack a
            ' QRY_1 table.
            Return L_Dataset
        End Try
    End Function

    Public Function ViewSE(ByVal Column_Name As String, ByVal Row_position As Integer)
        'Returns the value of a particular cell of a familly table
        If Len(MNS(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            Return Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

    Public Sub Test_String_For_Being_Empty_SE(ByRef NewData As Object)
        Dim L_Local_Error_Code As Integer
        'make sure that null strings or zero length strings do not go into the database as these can cause
        'problems with sql instructions
        If L_Local_Error_Code = 0 Then On Error Resume Next
        ' Nothing and empty strings are stored as DBNull.Value.
        If Len(NewData) = 0 Then
            NewData = DBNull.Value
        End If
        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub

    Public Sub EditSE(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object) 'the new data to be preplaced into the database
        'Position tells the sub the row count to read.
        Test_String_For_Being_Empty_SE(NewData)
        ' Table lookup by name ignores case here, so Qry_1 finds QRY_1. The change stays in memory
        ' until SaveSE.
        Dtset_S_E.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub

    Public Sub SaveSE()
        Dim Production_Mode As Integer
        Dim Development_Mode As Integer
        If Production_Mode = -1 Then
            Try
                dataAdapterE.Update(Dtset_S_E, "QRY_1")
            Catch ex As Exception
                If Development_Mode = -1 Then MsgBox("An error occurred in the data save area SaveSe while in developer edition mode.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Pc)
            End Try
        Else
            dataAdapterE.Update(Dtset_S_E, "QRY_1")
        End If
    End Sub

    ''' <summary>
    ''' A new row takes AddRowSE, then RowDataSE for each column, then UpdateRowSE, then SaveSE.
    ''' Until UpdateRowSE the row is detached from the table.
    ''' </summary>
    Public Sub AddRowSE()
        SE_dsNewRow = Dtset_S_E.Tables("QRY_1").NewRow()
    End Sub

    Public Sub RowDataSE(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE(NewData)
        SE_dsNewRow.Item(Column_Name) = NewData
    End Sub

    Public Sub UpdateRowSE()
        Dtset_S_E.Tables("QRY_1").Rows.Add(SE_dsNewRow)
    End Sub

    Public Sub DeleteRowSE(ByVal Row_Position As Integer)
        'Deletes a row from a table, but this does not change the database until you call the savese, sub routine
        Dtset_S_E.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    Public Sub DeleteAllRowsSE()
        For L_counter = Dtset_S_E.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E.Tables("Qry_1").Rows(L_counter).Delete()
        Next
    End Sub

    Public Function RowStateSE(ByVal [Row] As Integer) As Integer
        'Returns the state of a row after a change has been made to a dataset, or 8 if the row cannot be read
        Try
            ' DataRowState values are 1 Detached, 2 Unchanged, 4 Added, 8 Deleted and 16 Modified,
            ' so the error value 8 matches Deleted.
            Return CInt(Dtset_S_E.Tables("Qry_1").Rows([Row]).RowState)
        Catch ex As Exception
            Return 8
        End Try
    End Function


End Module
