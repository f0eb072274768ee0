' Loads one table or query into the shared DataSet Dtset_S_E2 under the name QRY_1 through the
' shared adapter dataAdapterE2, lets forms read and change its rows in memory, and writes the
' changes back with the adapter. OpenSE2 must run first, since it sets both the adapter and the
' DataSet. New rows need AddRowSE2, RowDataSE2 and UpdateRowSE2 in that order, and nothing reaches
' the database until SaveSE2. When Wifi_Active is -1 the connection is opened only for the load or
' save and closed afterwards.
Imports System.Data.OleDb
Module DB_Family_Edit_Single2

    Public Sub OpenSE2(Table_Name As String)
        ' The Else belongs to the inner If: with no network the sub exits, otherwise the database
        ' is opened.
        If Wifi_Active = -1 Then If network_available() = 0 Then Exit Sub Else Call Open_Family_Database()
        If Connection_test = -1 Then Call Run_Connection_test()
        Dtset_S_E2 = Get_Family_DB_Single_Edit_Table2(Table_Name)
        ' The builder hooks into the adapter so Update in SaveSE2 can generate insert, update and
        ' delete commands from the SELECT.
        Dim builder As OleDbCommandBuilder = New OleDbCommandBuilder(dataAdapterE2)
        If Wifi_Active = -1 Then Call Close_Family_Database()
    End Sub

    Public Function Get_Family_DB_Single_Edit_Table2(ByVal Sql1 As String, Optional Ds_name As String = "QRY_1") As DataSet
        Dim Txt As String
        Get_Family_DB_Single_Edit_Table2 = New DataSet
        Try
            ' A bare table name, e.g. Members, becomes SELECT * FROM Members;.
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE2 = New OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE2.Fill(Get_Family_DB_Single_Edit_Table2, Ds_name)
            ' MaxRowSE2 is the last row index, -1 for an empty result; on error an empty DataSet
            ' is returned.
            MaxRowSE2 = Get_Family_DB_Single_Edit_Table2.Tables(Ds_name).Rows.Count() - 1
        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenSE2")
            Txt = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Call err("Get Family DB Edit Table", ex, Txt, 0)
        End Try
    End Function
    Function ViewSE2(Column_Name As String, Row_position As Integer)
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E2)
        End If
        ' Empty values return Nothing; dates are reformatted only when two-digit years are set.
        If Len(MNS(Dtset_S_E2.Tables("QRY_1").Rows(Row_position)(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(Dtset_S_E2.Tables("QRY_1").Rows(Row_position)(Column_Name)) Then Return CDate(Dtset_S_E2.Tables("QRY_1").Rows(Row_position)(Column_Name)).ToString(Forced_Date_Format)
                Catch ex As Exception

                End Try
            End If
            Return Dtset_S_E2.Tables("QRY_1").Rows(Row_position)(Column_Name)
        Else
            Return Nothing
        End If
    End Function

    Public Sub Test_String_For_Being_Empty_SE2(ByRef NewData)
        If Developer_Edition = 0 Then On Error Resume Next
        ' Empty input becomes DBNull so the column is stored as null.
        If Len(NewData) = 0 Then NewData = System.DBNull.Value
        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then NewData = Nothing
        End If
    End Sub
    Sub EditSE2(Column_Name As String, Row_position As Integer, NewData As Object)
        Test_String_For_Being_Empty_SE2(NewData)
        Dtset_S_E2.Tables("Qry_1").Rows(Row_position)(Column_Name) = NewData
    End Sub

    Public Sub SaveSE2()
        If Wifi_Active = -1 Then If network_available() = 0 Then Exit Sub Else Call Open_Family_Database()
        ' With Ignore_DB_Errors = -1 a failed save is swallowed and the cloud update still runs;
        ' otherwise the connection is closed and the error rethrown.
        If Ignore_DB_Errors = -1 Then
            Try
                dataAdapterE2.Update(Dtset_S_E2, "QRY_1")
            Catch ex As Exception
                If Developer_Edition = -1 Then MsgBox("An error occurred in the data save area SaveSe2 while in developer edition mode.", vbInformation, Pc)
            End Try
        Else
            Try
                dataAdapterE2.Update(Dtset_S_E2, "QRY_1")
            Catch
                If Wifi_Active = -1 Then Call Close_Family_Database()
                Throw
            End Try
        End If
        Call Cloud_Main_Db_Update()
        If Wifi_Active = -1 Then Call Close_Family_Database()
    End Sub

    Sub AddRowSE2()
        SE_dsNewRow2 = Dtset_S_E2.Tables("QRY_1").NewRow()
    End Sub

    Sub RowDataSE2(Column_Name As String, NewData As Object)
        Test_String_For_Being_Empty_SE2(NewData)
        SE_dsNewRow2(Column_Name) = NewData
    End Sub

    Sub UpdateRowSE2()
        Dtset_S_E2.Tables("QRY_1").Rows.Add(SE_dsNewRow2)
    End Sub

    Sub DeleteRowSE2(Row_Position As Integer)
        Dtset_S_E2.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    Sub DeleteAllRowsSE2()
        ' Runs backwards because deleting an Added row removes it from the collection.
        For i = Dtset_S_E2.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E2.Tables("Qry_1").Rows(i).Delete()
        Next
    End Sub

    Function RowStateSE2(Row As Integer) As Integer
        RowStateSE2 = Dtset_S_E2.Tables("Qry_1").Rows(Row).RowState
    End Function
End Module
