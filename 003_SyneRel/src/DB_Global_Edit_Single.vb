' Loads a table from the global database into Dtset_Global as QRY_1, edits it in memory and writes
' changes back through Dataadapter_global. OpenGSE and SaveGSE each open the global connection
' only for their own step and close it afterwards, so edits between them happen with the
' connection closed. OpenGSV in the view module also replaces Dtset_Global and Dataadapter_global.
' SaveGSE therefore needs OpenGSE to be the more recent of the two calls.
Imports System.Data.OleDb

Module DB_Global_Edit_Single
    Public Sub OpenGSE(ByVal Table_Name As String)
        Open_Global_DataBase()
        Dtset_Global = Get_Global_DB_Single_Edit_Table(Table_Name, "QRY_1")
        ' The command builder gives the adapter its insert, update and delete commands. These run
        ' on Global_adoconnection, which is why SaveGSE reopens it.
        Dim MyF As New OleDbCommandBuilder(Dataadapter_global)
        Global_adoconnection.Close()
        Close_Global_Data_Base()
    End Sub
    Public Sub DeleteAllRowsGSE()
        Dim i As Integer
        ' Delete only marks loaded rows, which are removed at the next Update. Added rows are
        ' removed at once, so the loop runs from the last row.
        For i = Dtset_Global.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_Global.Tables("Qry_1").Rows(i).Delete()
        Next i
    End Sub
    Public Function Get_Global_DB_Single_Edit_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim dsx As New DataSet
        Try
            If Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            ' Table name and sort order must be provided or the result set is read only
            Dataadapter_global = New OleDbDataAdapter(Sql1, Global_adoconnection)
            Dataadapter_global.Fill(dsx, Ds_name)
            ' Highest row index; -1 when nothing was returned.
            MaxrowsGSE = dsx.Tables(Ds_name).Rows.Count - 1
            Return dsx
        Catch ex As Exception
            ' On failure the query is logged and reported, and dsx is still returned. It may lack
            ' a QRY_1 table, so later lookups by that name can fail.
            Save_SQL_Error(Sql1, "OpenGSE")
            Dim User_message As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Global DB single Edit Table", ex, User_message, 0)
            Return dsx
        End Try
    End Function


    Public Function ViewGSE(ByVal Column_Name As String, ByVal Row As Integer)
        Dim Row_Position As Integer = Row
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
    Public Sub Test_Global_String_For_Being_Empty_SE(ByRef NewData As Object)
        If Developer_Edition = False Then On Error Resume Next
        ' Nothing or empty text becomes DBNull.Value so the column is saved as null; outside the
        ' developer edition errors leave the value as given.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        If TypeOf (NewData) Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub
    Public Sub EditGSE(ByVal Column_Name As String, ByVal Row_Position As Integer, ByVal Newdata As Object)
        Test_Global_String_For_Being_Empty_SE(Newdata)
        Dtset_Global.Tables("Qry_1").Rows(Row_Position).Item(Column_Name) = Newdata
    End Sub
    Public Sub SaveGSE()
        Open_Global_DataBase()
        'while open do the following
        Try
            ' Finally closes the connection even when Update throws, and the exception still
            ' reaches the caller.
            Dataadapter_global.Update(Dtset_Global, "QRY_1")
        Finally
            Close_Global_Data_Base()
        End Try
    End Sub
    Public Sub AddRowGSE()
        ' Shares SE_dsNewRow with the family edit module, so a family add must not begin between
        ' AddRowGSE and UpdateRowGSE.
        SE_dsNewRow = Dtset_Global.Tables("QRY_1").NewRow
    End Sub
    Public Sub RowDataGSE(ByVal Column_Name As String, ByVal New_Data As Object)
        ' Values go in as given; unlike EditGSE, empty text is not turned into DBNull.
        SE_dsNewRow.Item(Column_Name) = New_Data
    End Sub
    Public Sub UpdateRowGSE()
        Dtset_Global.Tables("QRY_1").Rows.Add(SE_dsNewRow)
    End Sub
    Public Sub DeleteRowGSE(ByVal Row_Position As Integer)
        Dtset_Global.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub
End Module
