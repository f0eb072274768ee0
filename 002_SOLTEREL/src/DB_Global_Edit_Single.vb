''' <summary>
''' Loads one table from the global database into Dtset_Global for editing, following the same read,
''' edit, add, delete and save pattern as the family edit routines but over Global_adoconnection.
''' OpenGSE builds dataAdapter_Global with a command builder, and SaveGSE reopens the database and
''' updates through that adapter. OpenGSV also replaces Dtset_Global and dataAdapter_Global, so
''' pending edits must be saved before it runs.
''' </summary>
Module DB_Global_Edit_Single

    Sub OpenGSE(Table_Name As String)


        Open_Global_DataBase()

        Dtset_Global = Get_Global_DB_Single_Edit_Table(Table_Name, "QRY_1")
        ' The builder stays attached to dataAdapter_Global after cb leaves scope and supplies the
        ' commands for SaveGSE's Update.
        Dim cb As New OleDb.OleDbCommandBuilder(dataAdapter_Global)

        ' The connection is closed directly and then again through Close_Global_Data_Base.
        Global_adoconnection.Close()

        Close_Global_Data_Base()

    End Sub
    Sub DeleteAllRowsGSE()
        ' Going backwards keeps the indices still to be visited valid when an added row is removed
        ' outright.
        For icounter As Integer = Dtset_Global.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_Global.Tables("Qry_1").Rows(icounter).Delete()

        Next
    End Sub
    Function Get_Global_DB_Single_Edit_Table(Sql1 As String, Ds_name As String) As DataSet
        '"""" Table read routines
        Dim ds As New DataSet
        Try
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            dataAdapter_Global = New OleDb.OleDbDataAdapter(Sql1, Global_adoconnection)
            dataAdapter_Global.Fill(ds, Ds_name)
            ' Holds the index of the last row, so an empty table gives -1. On failure it keeps its
            ' previous value.
            MaxrowsGSE = ds.Tables(Ds_name).Rows.Count - 1
            Return (ds)
        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenGSE")
            Dim st1 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Global DB single Edit Table", ex, st1, 0)
            Return ds
        End Try
    End Function
    Function ViewGSE(Column_Name As String, Row_position As Integer) 'As string


        If Len(MNS$(Dtset_Global.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then

            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_Global.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        Return (CDate(Dtset_Global.Tables("QRY_1").Rows(Row_position).Item(Column_Name))).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception

                End Try

            End If
            Return Dtset_Global.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function
    Sub Test_Global_String_For_Being_Empty_SE(ByRef NewData)
        If Developer_Edition = False Then
            On Error Resume Next
        End If
        ' Nothing or an empty string becomes DBNull.Value. Errors are suppressed only outside the
        ' developer edition.
        If Len(NewData) = 0 Then NewData = System.DBNull.Value
        ' If the string is empty pass on as a "null" value
        If TypeOf NewData Is System.String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub
    Sub EditGSE(Column_Name As String, Row_Position As Integer, Newdata As Object)

        Test_Global_String_For_Being_Empty_SE(Newdata)

        ' "Qry_1" resolves to the "QRY_1" table, and the change is held in memory until SaveGSE.
        Dtset_Global.Tables("Qry_1").Rows(Row_Position).Item(Column_Name) = Newdata
    End Sub

    Sub SaveGSE()

        Open_Global_DataBase()
        ' If Update throws, the database is still closed, but the cloud update below does not
        ' run.
        Try
            dataAdapter_Global.Update(Dtset_Global, "QRY_1")
        Finally
            Close_Global_Data_Base()
        End Try

        Call Cloud_Global_Db_Update()

    End Sub
    Sub AddRowGSE()
        ' This shares SE_dsNewRow with AddRowSE, so a global add sequence must not be mixed with a
        ' family one.
        SE_dsNewRow = Dtset_Global.Tables("QRY_1").NewRow()
    End Sub
    Sub RowDataGSE(Column_Name As String, New_Data As Object)
        ' Values go in as given; unlike RowDataSE, this does not turn empty strings into DBNull.
        SE_dsNewRow(Column_Name) = New_Data
    End Sub
    Sub UpdateRowGSE()
        Dtset_Global.Tables("QRY_1").Rows.Add(SE_dsNewRow)
    End Sub
    Sub DeleteRowGSE(Row_Position As Integer)
        ' Rows loaded from the database stay in place, marked Deleted, until SaveGSE.
        Dtset_Global.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

End Module
