''' <summary>
''' Reads a table from the global database into Dtset_Global for display and returns single values
''' from its "QRY_1" table, formatting dates when two-digit years are set. OpenGSV calls
''' Decrypt_Global_Database before opening the connection and Crypt_Global_Database after closing
''' it, so the read happens between the two.
''' </summary>
Module DB_Global_View_Single

    Sub OpenGSV(Table_Name As String)

        Decrypt_Global_Database()
        Global_adoconnection.Open()


        ' This replaces the Dtset_Global that the global edit routines work on.
        Dtset_Global = Get_Global_DB_Single_View_Table(Table_Name, "QRY_1")

        Global_adoconnection.Close()
        Crypt_Global_Database()

    End Sub
    Function Get_Global_DB_Single_View_Table(Sql1 As String, Ds_name As String) As DataSet
        '"""" Table read routines
        Dim ds As New DataSet
        Try
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            dataAdapter_Global = New OleDb.OleDbDataAdapter(Sql1, Global_adoconnection)
            dataAdapter_Global.Fill(ds, Ds_name)
            ' Holds the index of the last row, so 0 rows give -1. On failure it is left unchanged
            ' and an empty DataSet is returned.
            MaxrowsGSV = ds.Tables(Ds_name).Rows.Count - 1
            dataAdapter_Global.Dispose()
            Return (ds)
        Catch ex As Exception
            Save_SQL_Error(Sql1, "ViewGSV")
            Dim st1 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Global DB Single View Table", ex, st1, 0)
            Return ds
        End Try
    End Function
    Function ViewGSV(Column_Name As String, Row_Position As Integer) 'As string
        ' Empty values give Nothing. When two-digit years are set, a date comes back in
        ' Forced_Date_Format; any other value comes back raw.
        If Len(MNS$(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name))) > 0 Then


            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)) Then
                        Return (CDate(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name))).ToString(Forced_Date_Format)

                    End If
                Catch ex As Exception

                End Try


            End If

            Return Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

End Module
