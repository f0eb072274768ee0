''' <summary>
''' Loads several tables into one DataSet, DtsetMV0, where each table is reached by its position in
''' Tbl.
''' </summary>
Module DB_Family_View_Multiple

    Sub OpenMV(Tbl() As String)
        '"""" OpenrV calls the get Family DB Single view table routine
        '"""" The Open routine opens the database and manages the associated pointer errors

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
        '    Start accessing the database table
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        Dim MaxRow As Integer = UBound(Tbl)
        ' MaxRowMV gets the same upper bound as Tbl. Entry i is the last row index of table i, or
        ' -1 when that table is empty.
        ReDim MaxRowMV(MaxRow)

        Dim ST1 As String
        Dim ds As New DataSet
        For Counter As Integer = 0 To MaxRow
            ST1 = Tbl(Counter)
            If Microsoft.VisualBasic.Left(ST1, 6) <> "SELECT" Then
                ST1 = "SELECT * FROM " & ST1 & ";"
            End If
            ' There is no error handling in this loop. A failing query raises to the caller before
            ' the Wifi close below runs.
            dataAdapterV = New OleDb.OleDbDataAdapter(ST1, adoconnection)
            ' The integer is passed as the table name, so table i is named with its number, e.g.
            ' "2". Reading by position still matches, because each Fill appends one new table.
            dataAdapterV.Fill(ds, Counter)
            MaxRowMV(Counter) = ds.Tables(Counter).Rows.Count - 1
            dataAdapterV.Dispose()
        Next Counter
        ' DtsetMV0 is replaced only after every table has loaded.
        DtsetMV0 = ds
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' close the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            Close_Family_Database()
        End If

    End Sub
    Function Mulitple_View_Row(Table_number As Integer, sql As String)
        ' The filter uses DataTable.Select expression syntax, not SQL. The result is an array of
        ' rows.
        Return (DtsetMV0.Tables(Table_number).Select(sql))
    End Function
    Function Get_Family_DB_Multiple_View_Table(Sql1 As String, Ds_name As String, pos As Integer) As DataSet
        '"""" Table read routines
        Dim ds As New DataSet
        Try

            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            dataAdapterV = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV.Fill(ds, Ds_name)
            ' pos must lie within the bounds that OpenMV gave MaxRowMV.
            MaxRowMV(pos) = ds.Tables(Ds_name).Rows.Count - 1
            dataAdapterV.Dispose()
            Return (ds)
        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenMV")
            Dim st1 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Main conversion Launch", ex, st1, 0)
            Return ds
        End Try


    End Function

End Module
