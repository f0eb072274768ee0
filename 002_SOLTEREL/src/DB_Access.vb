Module DB_Access

    ''' <summary>
    ''' Tbl_id needs an entry for every non-empty Tbl slot, because it names the table that the slot
    ''' fills in the dataset.
    ''' </summary>
    Public Sub Report_DB(ByVal Tbl() As String, ByVal Tbl_id() As String)
        Dim Y, xx, RowCount As Integer
        Dim sql As String
        Dim f As Integer
        Dim MyDataSetV As DataSet
        Dim dbmessage As String
        ' Checks that the Wifi Network is available then it opens the Family Database
        If Wifi_Active = True Then
            ' With no network, nothing is loaded and DtsetMV0 keeps its earlier contents.
            If network_available() = False Then
                Exit Sub
            Else
                Open_Family_Database()
            End If
        End If
        If Connection_test = True Then
            Run_Connection_test()
        End If
        ' Start
        Y = UBound(Tbl)
        ReDim MaxRowMV(Y)
        f = 0
        MyDataSetV = New DataSet
        ' Loops through the tbls to open
        For RowCount = 0 To Y
            ' Checks if the tbl is to be used
            If Len(Tbl(RowCount)) > 0 Then
                f = -1
                sql = Tbl(RowCount)
                ' A plain table or query name is wrapped as SELECT * FROM name. The check is
                ' case-sensitive, so only upper-case SELECT text runs as given.
                If Left(sql, 6) <> "SELECT" Then
                    sql = "SELECT * FROM " & sql & ";"
                End If
                dataAdapterV = New OleDb.OleDbDataAdapter(sql, adoconnection)
                dataAdapterV.Fill(MyDataSetV, Tbl_id(RowCount))
                MaxRowMV(RowCount) = MyDataSetV.Tables(Tbl_id(RowCount)).Rows.Count - 1
                dataAdapterV.Dispose()
            End If
        Next RowCount
        ' f becomes -1 (True) once any name was non-empty. An all-empty list leaves DtsetMV0
        ' unchanged.
        If f = True Then
            DtsetMV0 = MyDataSetV
        End If
        ' Checks if the WIFI connection was used then closes it.
        If Wifi_Active = True Then
            Close_Family_Database()
        End If
    End Sub

End Module
