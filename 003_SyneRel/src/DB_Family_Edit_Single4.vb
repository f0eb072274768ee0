Imports System.Data.OleDb

Module DB_Family_Edit_Single4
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
    Public Sub OpenSE4(ByVal Table_Name As String)
        ' The builder supplies the insert, update and delete commands that SaveSE4 relies on.
        Dtset_S_E4 = Get_Family_DB_Single_Edit_Table4(Table_Name, "QRY_1")
        Dim family_edit_builder As New OleDb.OleDbCommandBuilder(dataAdapterE4)
    End Sub


    ''' <summary>
    ''' This Is The Main DateSet Focal Point For The Singe Edit Edit Family DataBase Functionality
    ''' </summary>
    ''' <param name="Sql1"></param>
    ''' <param name="Ds_name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function Get_Family_DB_Single_Edit_Table4(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet

        Dim Ds_temp As New DataSet
        Try
            ' The check is case-sensitive. "Tbl_Parent" becomes "SELECT * FROM Tbl_Parent;".
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterE4 = New OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterE4.Fill(Ds_temp, Ds_name)
            ' This is the last row index, and -1 for an empty result.
            MaxRowSE4 = Ds_temp.Tables(Ds_name).Rows.Count - 1
            Return Ds_temp
        Catch ex As Exception
            Save_SQL_Error(Sql1, "OpenSE4")
            Dim do_an_msg_error As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -" & Chr(39) & Sql1 & Chr(39)
            Call err("Get Family DB Edit Table", ex, do_an_msg_error, 0)
            ' On failure there is no QRY_1 table in the result, and MaxRowSE4 keeps its old value.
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
    Public Function ViewSE4(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        ' "Name" in any letter case is built by Given_Name, not read from a column.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E4)
        End If
        ' Values whose MNS text is empty return Nothing. With two-digit years, dates are returned
        ' as Forced_Date_Format strings.
        If Len(MNS(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits Then
                Try
                    If IsDate(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                        Return CDate(Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch
                End Try
            End If
            Return Dtset_S_E4.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' if the variable length = 0 then it is replacced by dbnull
    ''' </summary>
    ''' <param name="NewData"></param>
    ''' <remarks></remarks>
    Public Sub Test_String_For_Being_Empty_SE4(ByRef NewData As Object)
        If Developer_Edition = 0 Then On Error Resume Next
        ' Nothing and empty strings become DBNull so the field is stored as null.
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
    Public Sub EditSE4(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE4(NewData)
        ' Table lookup ignores case, so "Qry_1" matches "QRY_1".
        Dtset_S_E4.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData
    End Sub


    Public Sub SaveSE4()
        dataAdapterE4.Update(Dtset_S_E4, "QRY_1")
    End Sub


    Public Sub AddRowSE4()
        ' The row is detached until UpdateRowSE4 adds it. Set its columns with RowDataSE4 in
        ' between.
        SE_dsNewRow4 = Dtset_S_E4.Tables("QRY_1").NewRow
    End Sub


    Public Sub RowDataSE4(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE4(NewData)
        SE_dsNewRow4(Column_Name) = NewData
    End Sub


    Public Sub UpdateRowSE4()
        Dtset_S_E4.Tables("QRY_1").Rows.Add(SE_dsNewRow4)
    End Sub


    Public Sub DeleteRowSE4(ByVal Row_Position As Integer)
        ' The row is only marked Deleted. The database removal happens at SaveSE4.
        Dtset_S_E4.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub


    Public Sub DeleteAllRowsSE4()
        For J = Dtset_S_E4.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E4.Tables("Qry_1").Rows(J).Delete()
        Next
    End Sub


    Public Function RowStateSE4(ByVal Row As Integer) As Integer
        ' Returns the DataRowState value as an integer, for example Added = 4.
        Return Dtset_S_E4.Tables("Qry_1").Rows(Row).RowState
    End Function

End Module
