''' <summary>
''' Read-only counterpart of the edit module: SV_load fills the shared Dtset_S_V with table QRY_1,
''' and SV1 and SV1L read its cells by column name and row index. Get_Single_View attaches no
''' command builder, so the adapter kept in dataAdapterV is used here only to fill.
''' </summary>
Module DataSet_S_V

    Public Function SV1(ByVal column_name As String, ByVal Row_position As Integer)


        If Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name))) > 0 Then
            SV1 = Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name)
        Else
            SV1 = ""
        End If
    End Function
    ''' <summary>
    ''' Returns "" for a null or empty cell, otherwise the first character of the value converted to
    ''' a string.
    ''' </summary>
    Public Function SV1L(ByVal column_name As String, ByVal Row_position As Integer)


        If Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name))) = 0 Then
            SV1L = ""
        Else
            SV1L = Left(CStr(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name)), 1)
        End If
    End Function
    Public Sub SV_load(sql As String)
        Dtset_S_V = Get_Single_View(sql, "QRY_1")
    End Sub

    Public Function Get_Single_View(Sql1 As String, Ds_name As String) As DataSet

        On Error GoTo 10

        Dim wksingleviewdataset As New DataSet

        If Left(Sql1, 6) <> "SELECT" Then

            Sql1 = "SELECT * FROM " & Sql1 & ";"

        End If

        dataAdapterV = New OleDb.OleDbDataAdapter(Sql1, adoconnection)

        dataAdapterV.Fill(wksingleviewdataset, Ds_name)

        ' Maxrows_S_V is the last row index, -1 when the query returns no rows, and it is left as
        ' it was when an error jumps to label 10.
        Maxrows_S_V = wksingleviewdataset.Tables(Ds_name).Rows.Count - 1


        ' Returning here keeps a successful call from falling through into the error message
        ' below.
        Return wksingleviewdataset

10:
        MsgBox("An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occured was -" & vbCr & vbCr & "'" & Sql1 & "'", MsgBoxStyle.Information, pc)

        Get_Single_View = wksingleviewdataset

    End Function

End Module
