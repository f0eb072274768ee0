''' <summary>
''' Loads a global-database query for reading into Dtset_Global2 under the table name "QRY_1".
''' OpenGSV2 decrypts the database, opens the connection, fills the table, closes the connection and
''' encrypts it again. Because the loader catches every error itself, a failed query still reaches
''' the re-encryption step. ViewGSV2 reads values from the same shared DataSet that
''' DB_Global2_Edit_Single uses.
''' </summary>
Module DB_Global2_View_Single


    Public Sub OpenGSV2(ByVal Table_Name As String)

        Decrypt_Global_Database()
        Global_adoconnection.Open() 'Opens the connection
        Dtset_Global2 = Get_Global_DB_Single_View_Table2(Table_Name, "QRY_1")
        Global_adoconnection.Close() 'Closes the connection
        Crypt_Global_Database()

    End Sub

    Public Function Get_Global_DB_Single_View_Table2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim Msg As String = ""
        Dim X As Integer
        Dim dsEditbox_Table As New DataSet
        Try

            If Not Microsoft.VisualBasic.Left(Sql1, 6) = "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            dataAdapter_Global2 = New OleDb.OleDbDataAdapter(Sql1, Global_adoconnection)
            dataAdapter_Global2.Fill(dsEditbox_Table, Ds_name)

            X = dsEditbox_Table.Tables(Ds_name).Rows.Count
            ' MaxrowsGSV2 is the last valid index, or -1 when the query fails or returns nothing.
            MaxrowsGSV2 = X - 1
            ' This disposes the shared dataAdapter_Global2, so any pending save must go through a
            ' fresh OpenGSE2.
            dataAdapter_Global2.Dispose()
            Return dsEditbox_Table
        Catch myerror As Exception
            '/// Global Error Handler
            MaxrowsGSV2 = -1
            Save_SQL_Error(Sql1, "ViewGSV")
            Msg = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Call err("Get Global DB Single View2 Table", myerror, Msg, 0)
            Return dsEditbox_Table
        End Try
    End Function

    Public Function ViewGSV2(ByVal Column_Name As String, ByVal Row_Position As Integer)

        ' An empty value returns Nothing. When two-digit years are on, a date is returned as
        ' Forced_Date_Format text.
        If Len(MNS(Dtset_Global2.Tables("QRY_1").Rows(Row_Position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_Global2.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)) Then
                        Return CDate(Dtset_Global2.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception
                    'Do nothing
                End Try
            End If
            Return Dtset_Global2.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

End Module
