' Reads a table from the global database into Dtset_Global as QRY_1 for display only. OpenGSV
' writes the open-state bytes, opens the connection, fills the set and closes it. It restores the
' bytes in a Finally block, so the file is reset even when the fill fails.
Imports System.Data.OleDb

Module DB_Global_View_Single
    Public Sub OpenGSV(ByVal Table_Name As String)
        Decrypt_Global_Database()
        Try
            ' Opens directly rather than through Open_Global_DataBase, so a connection that is
            ' already open makes Open throw here.
            Global_adoconnection.Open()
            Dtset_Global = Get_Global_DB_Single_View_Table(Table_Name, "QRY_1")
        Finally
            Global_adoconnection.Close()
            Crypt_Global_Database()
        End Try
    End Sub
    Public Function Get_Global_DB_Single_View_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim dsx As New DataSet
        Dim MaxV As Integer
        Try
            If Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            ' Table name and sort order must be provided or the result set is read only
            Dataadapter_global = New OleDbDataAdapter(Sql1, Global_adoconnection)
            Dataadapter_global.Fill(dsx, Ds_name)
            MaxV = dsx.Tables(Ds_name).Rows.Count - 1
            ' The adapter is disposed once the fill is done, so this data set cannot be saved. It
            ' also replaces the shared Dataadapter_global that SaveGSE uses.
            Dataadapter_global.Dispose()
            Return dsx
        Catch ex As Exception
            Save_SQL_Error(Sql1, "ViewGSV")
            Dim User_message As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Global DB Single View Table", ex, User_message, 0)
            Return dsx
        End Try
    End Function


    ''' <summary>
    ''' Returns Nothing for DBNull or empty text, and dates as Forced_Date_Format text when the
    ''' two-digit year option is on; otherwise it returns the stored value.
    ''' </summary>
    Public Function ViewGSV(ByVal Column_Name As String, ByVal Row_Position As Integer)
        If Len(MNS(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)) = True Then
                        Return CDate(Dtset_Global.Tables("QRY_1").Rows(Row_Position).Item(Column_Name)).ToString(Forced_Date_Format)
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
