''' <summary>
''' Loads one query result into the shared Dtset_S_E as table QRY_1, lets callers read and change
''' its cells by column name and row index, and writes the changes back. Get_Single_Edit keeps its
''' adapter in dataAdapterE with an attached command builder. SaveSEa can therefore push changes
''' made through AddSE, but only after SE_load has run.
''' </summary>
Module DataSet_S_E

    Public Sub AddSE(Colm As String, pos As Integer, vl As Object)
        Dtset_S_E.Tables("Qry_1").Rows(pos).Item(Colm) = vl
    End Sub
    ''' <summary>
    ''' A null or empty cell returns "" and any other value is returned as stored; SE1L below
    ''' returns only the first character.
    ''' </summary>
    Public Function SE1(ByVal column_name As String, ByVal Row_position As Integer)

        If Len(MNS(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name))) > 0 Then
            SE1 = Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name)
        Else
            SE1 = ""
        End If
    End Function
    Public Function SE1L(ByVal column_name As String, ByVal Row_position As Integer)


        If Len(MNS(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name))) = 0 Then
            SE1L = ""
        Else

            SE1L = Left(CStr(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(column_name)), 1)
        End If

    End Function
    Public Sub SE_load(sql As String)
        Dtset_S_E = Get_Single_Edit(sql, "QRY_1")
    End Sub

    Public Function Get_Single_Edit(Sql1 As String, Ds_name As String) As DataSet

        On Error GoTo 10


        Dim wksingleviewdataset As New DataSet

        ' A bare table name is wrapped into a full query, so "Tbl_x" becomes "SELECT * FROM
        ' Tbl_x;".
        If Left(Sql1, 6) <> "SELECT" Then

            Sql1 = "SELECT * FROM " & Sql1 & ";"

        End If

        dataAdapterE = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
        Dim cmdBuilderE As New OleDb.OleDbCommandBuilder(dataAdapterE)

        dataAdapterE.Fill(wksingleviewdataset, Ds_name)

        ' This is the last valid row index, so an empty result gives -1 and loops running from 0
        ' make no passes.
        MaxRows_S_E = wksingleviewdataset.Tables(Ds_name).Rows.Count - 1

        Single_Assigned_to_dataAdapter = Ds_name

        Return wksingleviewdataset


10:
        ' On any error the SQL text is shown and whatever dataset exists so far is returned,
        ' leaving MaxRows_S_E unchanged.
        MsgBox("An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occured was -" & vbCr & vbCr & "'" & Sql1 & "'", MsgBoxStyle.Information, pc)

        Get_Single_Edit = wksingleviewdataset

    End Function
    Public Sub SaveSEa()

        dataAdapterE.Update(Dtset_S_E, "QRY_1")

    End Sub
End Module
