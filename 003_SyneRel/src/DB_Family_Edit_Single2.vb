Imports System.Data.OleDb

Module DB_Family_Edit_Single2
    ''' <summary>
    ''' Used To Open A Table Or Query
    ''' </summary>
    ''' <param name="Table_Name">These are 3 parts which include: 
    ''' 1. The table/query name
    ''' 2. The sort condtions
    ''' 3. The selction criteria 
    '''    for example: OpenSE2( "Tbl_Parent order by family_id WHERE [First]=John" would open the table Tbl_Parent and sort it by family_id and select only the records where the first name field is equal to john
    '''    for example: OpenSE2( "Tbl_Parent order by family_id" would open the table Tbl_Parent and sort it by family_id with all records
    ''' </param>
    ''' <remarks></remarks>
    Public Sub OpenSE2(ByVal Table_Name As String)
        ' The builder binds to the adapter just created, so SaveSE2 can generate insert, update
        ' and delete commands. It has to follow the call that replaces dataAdapterE2.
        Dtset_S_E2 = Get_Family_DB_Single_Edit_Table2(Table_Name, "QRY_1")
        Dim family_edit_builder As New OleDb.OleDbCommandBuilder(dataAdapterE2)
    End Sub


    ''' <summary>
    ''' This Is The Main DateSet Focal Point For The Singe Edit Edit Family DataBase Functionality
    ''' </summary>
    ''' <param name="Sql1"></param>
    ''' <param name="Ds_name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Get_Family_DB_Single_Edit_Table2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet

        Dim Ds_temp As New DataSet
        Try
            ' The check is case-sensitive, and anything not starting with uppercase SELECT is
            ' wrapped. For example, "Tbl_Parent" becomes "SELECT * FROM Tbl_Parent;".
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE2 = New OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE2.Fill(Ds_temp, Ds_name)
            ' This is the last row index: 3 rows give 2, and an empty result gives -1. Callers
            ' loop 0 To MaxRowSE2.
            MaxRowSE2 = Ds_temp.Tables(Ds_name).Rows.Count - 1
            Return Ds_temp
        Catch ex As Exception
            Error_Record(78, ex)
            Save_SQL_Error(Sql1, "OpenSE2")
            Dim do_an_msg_error As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -" & Chr(39) & Sql1 & Chr(39)
            Call err("Get Family DB Edit Table", ex, do_an_msg_error, 0)
            ' On failure the returned DataSet has no QRY_1 table, and MaxRowSE2 keeps its previous
            ' value.
            Return Ds_temp
        End Try
    End Function

    ''' <summary>
    ''' Starts From Zero
    ''' </summary>
    ''' <param name="Column_Name"></param>
    ''' <param name="Row_position"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ViewSE2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        ' "Name" in any letter case is built by Given_Name instead of being read from a column.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E2)
        End If
        ' Values whose MNS text is empty come back as Nothing, not DBNull.
        If Len(MNS(Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' With two-digit years set, date values are returned as strings in Forced_Date_Format.
            ' If the conversion fails, the raw value is returned.
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                        Return CDate(Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch
                End Try
            End If
            Return Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' if the variable length = 0 then it is replacced by dbnull
    ''' </summary>
    ''' <param name="NewData"></param>
    ''' <remarks></remarks>
    Public Sub Test_String_For_Being_Empty_SE2(ByRef NewData As Object)
        If Developer_Edition = 0 Then On Error Resume Next
        ' Nothing and empty strings become DBNull, so the column is saved as null.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        If TypeOf NewData Is String Then If String.IsNullOrEmpty(NewData) = True Then NewData = Nothing
    End Sub

    ''' <summary>
    ''' starts from zero
    ''' </summary>
    ''' <param name="Column_Name"></param>
    ''' <param name="Row_position"></param>
    ''' <param name="NewData"></param>
    ''' <remarks></remarks>
    Public Sub EditSE2(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE2(NewData)
        ' DataSet table lookup ignores case here, so "Qry_1" and "QRY_1" refer to the same table.
        Dtset_S_E2.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub


    Public Sub SaveSE2()

        Dim exc As Integer

        If exc = -1 Then
            Try
                ' Writes every pending row change back to the database using the builder's
                ' commands.
                dataAdapterE2.Update(Dtset_S_E2, "QRY_1")
            Catch ex As Exception
                If Developer_Edition = -1 Then
                    MsgBox("An error occurred in the data save area SaveSe2 while in developer edition mode.", vbInformation, Pc)
                End If
            End Try
        Else
            dataAdapterE2.Update(Dtset_S_E2, "QRY_1")
        End If
    End Sub



    Public Sub AddRowSE2()
        ' The new row stays detached until UpdateRowSE2 adds it. The order is AddRowSE2, then
        ' RowDataSE2 per column, then UpdateRowSE2.
        SE_dsNewRow2 = Dtset_S_E2.Tables("QRY_1").NewRow
    End Sub


    Public Sub RowDataSE2(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE2(NewData)
        SE_dsNewRow2(Column_Name) = NewData
    End Sub


    Public Sub UpdateRowSE2()
        Dtset_S_E2.Tables("QRY_1").Rows.Add(SE_dsNewRow2)
    End Sub


    Public Sub DeleteRowSE2(ByVal Row_Position As Integer)
        ' A row loaded from the database stays in the table marked Deleted until SaveSE2, so its
        ' position does not shift.
        Dtset_S_E2.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub


    Public Sub DeleteAllRowsSE2()
        For J = Dtset_S_E2.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E2.Tables("Qry_1").Rows(J).Delete()
        Next
    End Sub


    Public Function RowStateSE2(ByVal Row As Integer) As Integer
        ' Returns the DataRowState value, for example Unchanged = 2, Added = 4, Deleted = 8,
        ' Modified = 16.
        Return Dtset_S_E2.Tables("Qry_1").Rows(Row).RowState
    End Function

End Module
