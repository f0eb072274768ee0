''' <summary>
''' Gives editable access to one query on the global database, held in Dtset_Global2 under the table
''' name "QRY_1". OpenGSE2 fills it through dataAdapter_Global2 and attaches a command builder, and
''' the edit, add-row and delete methods then change rows in memory. SaveGSE2 writes the changes
''' back and then runs the cloud update. Dtset_Global2 and dataAdapter_Global2 are shared with
''' DB_Global2_View_Single, whose OpenGSV2 replaces both and disposes the adapter, so OpenGSE2 must
''' be the most recent load before SaveGSE2.
''' </summary>
Module DB_Global2_Edit_Single


    Public Sub OpenGSE2(ByVal Table_Name As String)

        Open_Global_DataBase()
        Dtset_Global2 = Get_Global_DB_Single_Edit_Table2(Table_Name, "QRY_1")
        Dim rebuild_Cmb
        ' The builder registers with dataAdapter_Global2 so that SaveGSE2's Update can generate
        ' its INSERT, UPDATE and DELETE commands.
        rebuild_Cmb = New OleDb.OleDbCommandBuilder(dataAdapter_Global2)
        Global_adoconnection.Close()
        Close_Global_Data_Base()

    End Sub
    Public Sub DeleteAllRowsGSE2()
        ' Deleting backwards keeps indexes valid when newly added rows are removed outright
        ' instead of being marked deleted.
        For p As Integer = Dtset_Global2.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_Global2.Tables("Qry_1").Rows(p).Delete()
        Next
    End Sub


    Public Function Get_Global_DB_Single_Edit_Table2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim Msg As String = ""
        Dim X As Integer
        Dim dsEditbox_Table As New DataSet
        Try

            ' A bare table name such as "Settings" becomes "SELECT * FROM Settings;".
            If Not Microsoft.VisualBasic.Left(Sql1, 6) = "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            dataAdapter_Global2 = New OleDb.OleDbDataAdapter(Sql1, Global_adoconnection)
            dataAdapter_Global2.Fill(dsEditbox_Table, Ds_name)

            X = dsEditbox_Table.Tables(Ds_name).Rows.Count
            ' MaxrowsGSE2 is Rows.Count minus 1, so no rows give -1.
            MaxrowsGSE2 = X - 1

            Return dsEditbox_Table
        Catch myerror As Exception
            '/// Global Error Handler
            Save_SQL_Error(Sql1, "OpenGSE")
            Msg = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Call err("Get Global DB single Edit2 Table", myerror, Msg, 0)
            Return dsEditbox_Table
        End Try
    End Function


    Public Function ViewGSE2(ByVal Column_Name As String, ByVal Row As Integer)
        ' An empty value returns Nothing. Dates are returned as Forced_Date_Format text when
        ' two-digit years are on, and a failed conversion returns the raw value.
        If Len(MNS(Dtset_Global2.Tables("QRY_1").Rows(Row).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_Global2.Tables("QRY_1").Rows(Row).Item(Column_Name)) Then
                        Return CDate(Dtset_Global2.Tables("QRY_1").Rows(Row).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception
                    'Do nothing here
                End Try
            End If
            Return Dtset_Global2.Tables("QRY_1").Rows(Row).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

    Public Sub Test_Global_String_For_Being_Empty_SE2(ByRef NewData As Object)
        If Developer_Edition = False Then On Error GoTo SkipType1
        ' Nothing or a zero-length value becomes DBNull.Value. Outside the developer edition,
        ' errors skip to the end and leave the value as it was.
        If Len(NewData) = 0 Then
            NewData = DBNull.Value
        End If

        If TypeOf NewData Is String Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
SkipType1:
    End Sub


    Public Sub EditGSE2(ByVal Column_Name As String, ByVal Row_Position As Integer, ByVal Newdata As Object)
        Test_Global_String_For_Being_Empty_SE2(Newdata)
        Dtset_Global2.Tables("Qry_1").Rows(Row_Position).Item(Column_Name) = Newdata 'save Record modification for that row 
    End Sub

    Public Sub SaveGSE2()
        ' Finally closes the database even when Update throws, and in that case the cloud update
        ' is skipped because the error propagates.
        Open_Global_DataBase()

        Try
            dataAdapter_Global2.Update(Dtset_Global2, "QRY_1")
        Finally
            Close_Global_Data_Base()
        End Try
        Cloud_Global_Db_Update()
    End Sub

    Public Sub AddRowGSE2()
        ' Build a new row in three steps: AddRowGSE2, then RowDataGSE2 for each column, then
        ' UpdateRowGSE2.
        SE_dsNewRow = Dtset_Global2.Tables("QRY_1").NewRow() 'Creates a row variable you can use to add a new record to (in this case). '
    End Sub

    Public Sub RowDataGSE2(ByVal Column_Name As String, ByVal New_Data As Object)

        ' Unlike EditGSE2, the value is stored as given, with no conversion of empty values to
        ' DBNull.
        SE_dsNewRow(Column_Name) = New_Data ' Adds the new record to the row variable.
    End Sub

    Public Sub UpdateRowGSE2()

        Dtset_Global2.Tables("QRY_1").Rows.Add(SE_dsNewRow) ' Adds the new record back into the original table
    End Sub

    Public Sub DeleteRowGSE2(ByVal Row_Position As Integer)
        Dtset_Global2.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

End Module
