''' <summary>
''' Keeps up to twenty database tables loaded side by side in memory, each in a numbered slot made
''' of a DataSet (DtsetME0 to DtsetME19), an OleDbDataAdapter (dataAdapter0 to dataAdapter19) and a
''' max-row entry. The DataTable inside each DataSet is named after its slot number as text. OpenME
''' or OpenME_Specific fill the slots through Get_Family_DB_Multiple_Edit_Table and attach a command
''' builder to each adapter. ViewME, EditME, DeleteRowME and DeleteAllRowsME then read and change
''' rows in memory only, and nothing reaches the database until SaveME or SaveAllME runs the
''' matching adapter's Update. New rows pass through AddRowME, then RowDataME once per column, then
''' UpdateRowME, which share ME_dsNewRow and Current_Adding_Row, and OpenME, OpenME_Specific, SaveME
''' and SaveAllME each check the network and open and close the database when Wifi_Active is set.
''' </summary>
Module DB_Family_Edit_Multiple

    ''' <summary>
    ''' Loads one slot per entry of tbl, so tbl(0) fills slot 0, tbl(1) slot 1 and so on, and each
    ''' entry may be a table name or a full SELECT statement. Entries past index 19 match no Case
    ''' and are not loaded.
    ''' </summary>
    Public Sub OpenME(tbl() As String)
        ' With Wifi_Active set and no network the routine returns before MaxRowME is resized or
        ' any slot is touched, so the slots keep their previous contents.
        If Wifi_Active = True Then If network_available() = False Then Exit Sub
        If Wifi_Active = True Then Open_Family_Database()

        If Connection_test = True Then Run_Connection_test()

        ' For a three-item tbl UBound is 2, so MaxRowME gets indexes 0 to 2; ReDim without
        ' Preserve also resets every entry to 0 before the loop fills them.
        Dim Utbl As Integer = UBound(tbl)
        ReDim MaxRowME(Utbl)
        Dim Count As Integer

        Dim Table_to_Open As String
        Dim Table_position As String

        For Count = 0 To Utbl
            Table_to_Open = tbl(Count)
            ' Str puts a leading space before a non-negative number, so Trim is needed: Str(3) is
            ' " 3" and the table is named "3", the same text the other routines rebuild to find
            ' it.
            Table_position = Trim(Str(Count)) 'Get the table location in numerical sequence format
            Select Case Count
                Case 0
                    ' The assignment replaces the slot's previous DataSet, so rows edited but not
                    ' yet saved in it are lost; SaveME or SaveAllME must run first to keep them.
                    DtsetME0 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    ' The builder is only a local, but constructing it registers it with the
                    ' adapter, which lets the later Update calls generate INSERT, UPDATE and
                    ' DELETE commands from the SELECT; UPDATE and DELETE generation needs the
                    ' SELECT to return a primary key or unique column. It must come after the line
                    ' above, because that call replaces the adapter in this slot.
                    Dim MeCommandBuilder0 As New OleDb.OleDbCommandBuilder(dataAdapter0)
                Case 1
                    DtsetME1 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder1 As New OleDb.OleDbCommandBuilder(dataAdapter1)
                Case 2
                    DtsetME2 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder2 As New OleDb.OleDbCommandBuilder(dataAdapter2)
                Case 3
                    DtsetME3 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder3 As New OleDb.OleDbCommandBuilder(dataAdapter3)
                Case 4
                    DtsetME4 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder4 As New OleDb.OleDbCommandBuilder(dataAdapter4)
                Case 5
                    DtsetME5 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder5 As New OleDb.OleDbCommandBuilder(dataAdapter5)
                Case 6
                    DtsetME6 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder6 As New OleDb.OleDbCommandBuilder(dataAdapter6)
                Case 7
                    DtsetME7 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder7 As New OleDb.OleDbCommandBuilder(dataAdapter7)
                Case 8
                    DtsetME8 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder8 As New OleDb.OleDbCommandBuilder(dataAdapter8)
                Case 9
                    DtsetME9 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder9 As New OleDb.OleDbCommandBuilder(dataAdapter9)
                Case 10
                    DtsetME10 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder10 As New OleDb.OleDbCommandBuilder(dataAdapter10)
                Case 11
                    DtsetME11 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder11 As New OleDb.OleDbCommandBuilder(dataAdapter11)
                Case 12
                    DtsetME12 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder12 As New OleDb.OleDbCommandBuilder(dataAdapter12)
                Case 13
                    DtsetME13 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder13 As New OleDb.OleDbCommandBuilder(dataAdapter13)
                Case 14
                    DtsetME14 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder14 As New OleDb.OleDbCommandBuilder(dataAdapter14)
                Case 15
                    DtsetME15 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder15 As New OleDb.OleDbCommandBuilder(dataAdapter15)
                Case 16
                    DtsetME16 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder16 As New OleDb.OleDbCommandBuilder(dataAdapter16)
                Case 17
                    DtsetME17 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder17 As New OleDb.OleDbCommandBuilder(dataAdapter17)
                Case 18
                    DtsetME18 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder18 As New OleDb.OleDbCommandBuilder(dataAdapter18)
                Case 19
                    DtsetME19 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                    Dim MeCommandBuilder19 As New OleDb.OleDbCommandBuilder(dataAdapter19)
            End Select
        Next
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    ''' <summary>
    ''' Reloads the single slot table_pos from tbl and leaves the other slots and MaxRowME alone;
    ''' the row count goes to MaxRowME_Specific(table_pos), which must already be large enough
    ''' because nothing here resizes it. A table_pos outside 0 to 19 loads nothing.
    ''' </summary>
    Public Sub OpenME_Specific(tbl As String, table_pos As Integer, Rowmax_type As Integer)
        If Wifi_Active = True Then If network_available() = False Then Exit Sub
        If Wifi_Active = True Then Open_Family_Database()

        If Connection_test = True Then Run_Connection_test()

        Dim Count As Integer = table_pos

        ' Rowmax_type goes into the shared flag that Get_Family_DB_Multiple_Edit_Table compares
        ' with True to choose MaxRowME_Specific over MaxRowME; the flag is set back to False after
        ' the load so later OpenME calls record into MaxRowME again.
        specific_table_active = Rowmax_type

        Dim Table_to_Open As String = tbl
        Dim Table_position As String = Trim(Str(table_pos)) 'Get the table location in numerical sequence format
        Select Case table_pos
            Case 0
                DtsetME0 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder0 As New OleDb.OleDbCommandBuilder(dataAdapter0)
            Case 1
                DtsetME1 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder1 As New OleDb.OleDbCommandBuilder(dataAdapter1)
            Case 2
                DtsetME2 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder2 As New OleDb.OleDbCommandBuilder(dataAdapter2)
            Case 3
                DtsetME3 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder3 As New OleDb.OleDbCommandBuilder(dataAdapter3)
            Case 4
                DtsetME4 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder4 As New OleDb.OleDbCommandBuilder(dataAdapter4)
            Case 5
                DtsetME5 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder5 As New OleDb.OleDbCommandBuilder(dataAdapter5)
            Case 6
                DtsetME6 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder6 As New OleDb.OleDbCommandBuilder(dataAdapter6)
            Case 7
                DtsetME7 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder7 As New OleDb.OleDbCommandBuilder(dataAdapter7)
            Case 8
                DtsetME8 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder8 As New OleDb.OleDbCommandBuilder(dataAdapter8)
            Case 9
                DtsetME9 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder9 As New OleDb.OleDbCommandBuilder(dataAdapter9)
            Case 10
                DtsetME10 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder10 As New OleDb.OleDbCommandBuilder(dataAdapter10)
            Case 11
                DtsetME11 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder11 As New OleDb.OleDbCommandBuilder(dataAdapter11)
            Case 12
                DtsetME12 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder12 As New OleDb.OleDbCommandBuilder(dataAdapter12)
            Case 13
                DtsetME13 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder13 As New OleDb.OleDbCommandBuilder(dataAdapter13)
            Case 14
                DtsetME14 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder14 As New OleDb.OleDbCommandBuilder(dataAdapter14)
            Case 15
                DtsetME15 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder15 As New OleDb.OleDbCommandBuilder(dataAdapter15)
            Case 16
                DtsetME16 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder16 As New OleDb.OleDbCommandBuilder(dataAdapter16)
            Case 17
                DtsetME17 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder17 As New OleDb.OleDbCommandBuilder(dataAdapter17)
            Case 18
                DtsetME18 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder18 As New OleDb.OleDbCommandBuilder(dataAdapter18)
            Case 19
                DtsetME19 = Get_Family_DB_Multiple_Edit_Table(Table_to_Open, Table_position, Count)
                Dim MeCommandBuilder19 As New OleDb.OleDbCommandBuilder(dataAdapter19)
        End Select
        specific_table_active = False
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    ''' <summary>
    ''' Fills a new DataSet from Sql1 through the adapter slot chosen by pos, names the resulting
    ''' DataTable Ds_name and records the table's highest row index. The adapter is kept in the
    ''' shared dataAdapterN field, not returned, because SaveME and SaveAllME reuse it with its
    ''' SELECT to write changes back. On any failure the SQL is logged, err is called, the max-row
    ''' entry is left as it was, and the DataSet is still returned with no table or only what was
    ''' read before the failure.
    ''' </summary>
    Public Function Get_Family_DB_Multiple_Edit_Table(Sql1 As String, Ds_name As String, pos As Integer) As DataSet
        Dim Ds As DataSet = New DataSet
        Dim ErrorString As String

        Try
            ' For example "Events" becomes "SELECT * FROM Events;" while "SELECT Id FROM Events"
            ' passes unchanged; only the first six characters are tested, so a statement with a
            ' leading space is wrapped again as if it were a table name.
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";" 'Checks the validity of the SQL request. If not up to scratch it automatically tries to fix the SQL request. Always try and use a asterisk SQL request as it is much more efficient.

            Select Case pos
                Case 0
                    ' The adapter field is replaced before Fill, so even if Fill throws, this slot
                    ' holds the new adapter and not the one from the previous load.
                    dataAdapter0 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter0.Fill(Ds, Ds_name)
                Case 1
                    dataAdapter1 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter1.Fill(Ds, Ds_name)
                Case 2
                    dataAdapter2 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter2.Fill(Ds, Ds_name)
                Case 3
                    dataAdapter3 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter3.Fill(Ds, Ds_name)
                Case 4
                    dataAdapter4 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter4.Fill(Ds, Ds_name)
                Case 5
                    dataAdapter5 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter5.Fill(Ds, Ds_name)
                Case 6
                    dataAdapter6 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter6.Fill(Ds, Ds_name)
                Case 7
                    dataAdapter7 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter7.Fill(Ds, Ds_name)
                Case 8
                    dataAdapter8 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter8.Fill(Ds, Ds_name)
                Case 9
                    dataAdapter9 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter9.Fill(Ds, Ds_name)
                Case 10
                    dataAdapter10 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter10.Fill(Ds, Ds_name)
                Case 11
                    dataAdapter11 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter11.Fill(Ds, Ds_name)
                Case 12
                    dataAdapter12 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter12.Fill(Ds, Ds_name)
                Case 13
                    dataAdapter13 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter13.Fill(Ds, Ds_name)
                Case 14
                    dataAdapter14 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter14.Fill(Ds, Ds_name)
                Case 15
                    dataAdapter15 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter15.Fill(Ds, Ds_name)
                Case 16
                    dataAdapter16 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter16.Fill(Ds, Ds_name)
                Case 17
                    dataAdapter17 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter17.Fill(Ds, Ds_name)
                Case 18
                    dataAdapter18 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter18.Fill(Ds, Ds_name)
                Case 19
                    dataAdapter19 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
                    dataAdapter19.Fill(Ds, Ds_name)
            End Select
            ' The stored value is the last valid row index, Rows.Count - 1: 5 rows give 4 and an
            ' empty table gives -1, so a loop from 0 to this value runs no iterations for an empty
            ' table.
            If specific_table_active = True Then
                MaxRowME_Specific(pos) = Ds.Tables(Ds_name).Rows.Count - 1
            Else
                MaxRowME(pos) = Ds.Tables(Ds_name).Rows.Count - 1
            End If


            Get_Family_DB_Multiple_Edit_Table = Ds

        Catch ex As Exception
            ' The SQL logged here is the text after the SELECT wrapping above, that is, the
            ' statement the adapter actually ran.
            Save_SQL_Error(Sql1, "OpenME")
            ErrorString = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Get Family DB Edit Table", ex, ErrorString, False)
            Return Ds 'Return empty Dataset
        End Try
    End Function

    ''' <summary>
    ''' Recomputes MaxRowME_Specific(pos) from the rows now in the slot's DataTable, for use after
    ''' rows are added or removed in memory. Rows.Count includes rows marked Deleted until Update
    ''' accepts the changes, so deleting a loaded row leaves the value unchanged, while a row added
    ''' through UpdateRowME raises it by one. A pos outside 0 to 19 changes nothing.
    ''' </summary>
    Public Sub Reset_Specific_DB_Max(pos As Integer)
        Select Case pos
            Case 0 : MaxRowME_Specific(pos) = DtsetME0.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 1 : MaxRowME_Specific(pos) = DtsetME1.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 2 : MaxRowME_Specific(pos) = DtsetME2.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 3 : MaxRowME_Specific(pos) = DtsetME3.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 4 : MaxRowME_Specific(pos) = DtsetME4.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 5 : MaxRowME_Specific(pos) = DtsetME5.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 6 : MaxRowME_Specific(pos) = DtsetME6.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 7 : MaxRowME_Specific(pos) = DtsetME7.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 8 : MaxRowME_Specific(pos) = DtsetME8.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 9 : MaxRowME_Specific(pos) = DtsetME9.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 10 : MaxRowME_Specific(pos) = DtsetME10.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 11 : MaxRowME_Specific(pos) = DtsetME11.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 12 : MaxRowME_Specific(pos) = DtsetME12.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 13 : MaxRowME_Specific(pos) = DtsetME13.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 14 : MaxRowME_Specific(pos) = DtsetME14.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 15 : MaxRowME_Specific(pos) = DtsetME15.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 16 : MaxRowME_Specific(pos) = DtsetME16.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 17 : MaxRowME_Specific(pos) = DtsetME17.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 18 : MaxRowME_Specific(pos) = DtsetME18.Tables(Trim(Str(pos))).Rows.Count - 1
            Case 19 : MaxRowME_Specific(pos) = DtsetME19.Tables(Trim(Str(pos))).Rows.Count - 1
        End Select
    End Sub

    ''' <summary>
    ''' Returns one cell from row Row_position of slot Table_id, shaped by Data_Found; a Table_id
    ''' outside 0 to 19 yields Nothing. Row_position indexes the Rows collection directly, so it
    ''' counts rows marked Deleted and rows added in memory but not yet saved.
    ''' </summary>
    Public Function ViewME(Column_Name As String, Row_position As Integer, Table_id As Integer) As Object

        Dim Table_To_Load As String = Trim(Str(Table_id))
        Select Case Table_id
            ' The slot must have been loaded, since for any column other than NAME Data_Found
            ' reads Tables from the DataSet passed here.
            Case 0 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME0)
            Case 1 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME1)
            Case 2 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME2)
            Case 3 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME3)
            Case 4 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME4)
            Case 5 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME5)
            Case 6 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME6)
            Case 7 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME7)
            Case 8 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME8)
            Case 9 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME9)
            Case 10 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME10)
            Case 11 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME11)
            Case 12 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME12)
            Case 13 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME13)
            Case 14 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME14)
            Case 15 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME15)
            Case 16 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME16)
            Case 17 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME17)
            Case 18 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME18)
            Case 19 : ViewME = Data_Found(Column_Name, Row_position, Table_To_Load, DtsetME19)
            Case Else : ViewME = Nothing
        End Select
    End Function

    ''' <summary>
    ''' A column named NAME in any letter case is handed to DB_Common.Given_Name instead of being
    ''' read; a cell for which MNS gives a zero-length result comes back as Nothing; any other cell
    ''' is returned as stored unless the date formatting below applies. Reading a cell of a row
    ''' marked Deleted raises an exception from the DataRow that is not caught here, so callers
    ''' should check RowStateME first.
    ''' </summary>
    Public Function Data_Found(Column_Name As String, Row_position As Integer, Table_To_Load As String, Dtst As DataSet) As Object
        If UCase(Column_Name) = "NAME" Then
            Data_Found = DB_Common.Given_Name(Table_To_Load, Row_position, Dtst)
        ElseIf Len(MNS(Dtst.Tables(Table_To_Load).Rows(Row_position).Item(Column_Name))) > 0 Then
            ' When two-digit years are in force, any value IsDate accepts, whether a Date or text
            ' that parses as one, is returned as a string in Forced_Date_Format instead of its
            ' stored type.
            If Year_Date_Format_In_Two_Digits = True Then
                ' An exception from the test or the conversion is swallowed, and the value falls
                ' through to the unformatted return below.
                Try
                    If IsDate(Dtst.Tables(Table_To_Load).Rows(Row_position).Item(Column_Name)) = True Then
                        Data_Found = CDate(Dtst.Tables(Table_To_Load).Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        ' Exit Function keeps the formatted string from being overwritten by the
                        ' raw value assigned after this block.
                        Exit Function
                    End If
                Catch ex As Exception
                End Try
            End If
            Data_Found = Dtst.Tables(Table_To_Load).Rows(Row_position).Item(Column_Name)
        Else
            Data_Found = Nothing
        End If
    End Function

    ''' <summary>
    ''' Nothing and the empty string both have Len 0 and become DBNull.Value, so the database gets
    ''' NULL rather than empty text. Non-string values are measured by their storage size, so a
    ''' boxed Integer 0 has Len 4 and a Date has Len 8, and neither counts as empty. Outside
    ''' Developer_Edition, errors here are skipped by On Error Resume Next.
    ''' </summary>
    Public Sub Test_String_For_Being_Empty_ME(ByRef NewData As Object)
        If Developer_Edition = False Then On Error Resume Next
        If Len(NewData) = 0 Then
            NewData = System.DBNull.Value
        End If
        If TypeName(NewData) = "String" Then
            If String.IsNullOrEmpty(NewData) Then
                NewData = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes NewData into one cell of slot table_id in memory only; an Unchanged row becomes
    ''' Modified and stays so until SaveME or SaveAllME sends it. NewData is ByVal, so the DBNull
    ''' normalization changes only this routine's copy, not the caller's variable.
    ''' </summary>
    Public Sub EditME(Column_Name As String, Row_position As Integer, NewData As Object, table_id As Integer)
        Dim table_to_edit As String = Trim(Str(table_id))
        Test_String_For_Being_Empty_ME(NewData)
        Select Case table_id
            Case 0 : DtsetME0.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 1 : DtsetME1.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 2 : DtsetME2.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 3 : DtsetME3.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 4 : DtsetME4.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 5 : DtsetME5.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 6 : DtsetME6.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 7 : DtsetME7.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 8 : DtsetME8.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 9 : DtsetME9.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 10 : DtsetME10.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 11 : DtsetME11.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 12 : DtsetME12.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 13 : DtsetME13.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 14 : DtsetME14.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 15 : DtsetME15.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 16 : DtsetME16.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 17 : DtsetME17.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 18 : DtsetME18.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
            Case 19 : DtsetME19.Tables(table_to_edit).Rows(Row_position).Item(Column_Name) = NewData
        End Select
    End Sub

    ''' <summary>
    ''' Update walks the slot's DataTable and, through the command builder attached at load time,
    ''' issues an INSERT for each Added row, an UPDATE for each Modified row and a DELETE for each
    ''' Deleted row, then accepts the changes, so Deleted rows leave Rows and the indexes of later
    ''' rows shift down.
    ''' </summary>
    Public Sub SaveME(table_id As Integer) 'This out puts changes from DS (Dataset) in RAM to Database off disk
        If Wifi_Active = True Then If network_available() = False Then Exit Sub
        If Wifi_Active = True Then Open_Family_Database()

        Dim table_to_edit As String = Trim(Str(table_id))

        ' Try with Finally and no Catch: after a failed Update the connection is still closed, but
        ' the exception reaches the caller and Cloud_Main_Db_Update is skipped.
        Try
        Select Case table_id
            Case 0 : dataAdapter0.Update(DtsetME0, table_to_edit)
            Case 1 : dataAdapter1.Update(DtsetME1, table_to_edit)
            Case 2 : dataAdapter2.Update(DtsetME2, table_to_edit)
            Case 3 : dataAdapter3.Update(DtsetME3, table_to_edit)
            Case 4 : dataAdapter4.Update(DtsetME4, table_to_edit)
            Case 5 : dataAdapter5.Update(DtsetME5, table_to_edit)
            Case 6 : dataAdapter6.Update(DtsetME6, table_to_edit)
            Case 7 : dataAdapter7.Update(DtsetME7, table_to_edit)
            Case 8 : dataAdapter8.Update(DtsetME8, table_to_edit)
            Case 9 : dataAdapter9.Update(DtsetME9, table_to_edit)
            Case 10 : dataAdapter10.Update(DtsetME10, table_to_edit)
            Case 11 : dataAdapter11.Update(DtsetME11, table_to_edit)
            Case 12 : dataAdapter12.Update(DtsetME12, table_to_edit)
            Case 13 : dataAdapter13.Update(DtsetME13, table_to_edit)
            Case 14 : dataAdapter14.Update(DtsetME14, table_to_edit)
            Case 15 : dataAdapter15.Update(DtsetME15, table_to_edit)
            Case 16 : dataAdapter16.Update(DtsetME16, table_to_edit)
            Case 17 : dataAdapter17.Update(DtsetME17, table_to_edit)
            Case 18 : dataAdapter18.Update(DtsetME18, table_to_edit)
            Case 19 : dataAdapter19.Update(DtsetME19, table_to_edit)
        End Select
        ' Runs only after the Select returned without error, including when table_id matched no
        ' Case and nothing was written.
        Cloud_Main_Db_Update()
        Finally
            If Wifi_Active = True Then Close_Family_Database()
        End Try
    End Sub

    ''' <summary>
    ''' NewRow builds a row with the table's columns and defaults but does not put it in the table;
    ''' the row and the slot number are kept in shared fields for RowDataME and UpdateRowME. Only
    ''' one pending row exists at a time, so calling AddRowME again before UpdateRowME drops the
    ''' earlier pending row.
    ''' </summary>
    Public Sub AddRowME(table_id As Integer)
        Dim Table_to_edit As String = Trim(Str(table_id))
        Select Case table_id
            Case 0 : ME_dsNewRow = DtsetME0.Tables(Table_to_edit).NewRow
            Case 1 : ME_dsNewRow = DtsetME1.Tables(Table_to_edit).NewRow
            Case 2 : ME_dsNewRow = DtsetME2.Tables(Table_to_edit).NewRow
            Case 3 : ME_dsNewRow = DtsetME3.Tables(Table_to_edit).NewRow
            Case 4 : ME_dsNewRow = DtsetME4.Tables(Table_to_edit).NewRow
            Case 5 : ME_dsNewRow = DtsetME5.Tables(Table_to_edit).NewRow
            Case 6 : ME_dsNewRow = DtsetME6.Tables(Table_to_edit).NewRow
            Case 7 : ME_dsNewRow = DtsetME7.Tables(Table_to_edit).NewRow
            Case 8 : ME_dsNewRow = DtsetME8.Tables(Table_to_edit).NewRow
            Case 9 : ME_dsNewRow = DtsetME9.Tables(Table_to_edit).NewRow
            Case 10 : ME_dsNewRow = DtsetME10.Tables(Table_to_edit).NewRow
            Case 11 : ME_dsNewRow = DtsetME11.Tables(Table_to_edit).NewRow
            Case 12 : ME_dsNewRow = DtsetME12.Tables(Table_to_edit).NewRow
            Case 13 : ME_dsNewRow = DtsetME13.Tables(Table_to_edit).NewRow
            Case 14 : ME_dsNewRow = DtsetME14.Tables(Table_to_edit).NewRow
            Case 15 : ME_dsNewRow = DtsetME15.Tables(Table_to_edit).NewRow
            Case 16 : ME_dsNewRow = DtsetME16.Tables(Table_to_edit).NewRow
            Case 17 : ME_dsNewRow = DtsetME17.Tables(Table_to_edit).NewRow
            Case 18 : ME_dsNewRow = DtsetME18.Tables(Table_to_edit).NewRow
            Case 19 : ME_dsNewRow = DtsetME19.Tables(Table_to_edit).NewRow
        End Select

        Current_Adding_Row = table_id
    End Sub

    ''' <summary>
    ''' Sets one column of the row prepared by AddRowME after the same empty-to-DBNull normalization
    ''' EditME uses. It must follow AddRowME, since ME_dsNewRow is otherwise Nothing or the row from
    ''' an earlier add, and a column name the table lacks raises an exception.
    ''' </summary>
    Public Sub RowDataME(Column_Name As String, NewData As Object)
        Test_String_For_Being_Empty_ME(NewData)
        ME_dsNewRow.Item(Column_Name) = NewData
    End Sub

    ''' <summary>
    ''' Appends the pending row to the slot recorded by AddRowME, where it is marked Added and sits
    ''' at the end of Rows, so its index equals the row count before the call: with 4 rows it
    ''' becomes row 4. MaxRowME and MaxRowME_Specific are not changed here. Adding the same row
    ''' twice raises an exception, so each new row needs its own AddRowME.
    ''' </summary>
    Public Sub UpdateRowME()
        Dim Table_to_edit As String = Trim(Str(Current_Adding_Row))
        Select Case Current_Adding_Row
            Case 0 : DtsetME0.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 1 : DtsetME1.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 2 : DtsetME2.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 3 : DtsetME3.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 4 : DtsetME4.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 5 : DtsetME5.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 6 : DtsetME6.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 7 : DtsetME7.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 8 : DtsetME8.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 9 : DtsetME9.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 10 : DtsetME10.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 11 : DtsetME11.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 12 : DtsetME12.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 13 : DtsetME13.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 14 : DtsetME14.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 15 : DtsetME15.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 16 : DtsetME16.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 17 : DtsetME17.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 18 : DtsetME18.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
            Case 19 : DtsetME19.Tables(Table_to_edit).Rows.Add(ME_dsNewRow)
        End Select
    End Sub

    ''' <summary>
    ''' A row loaded from the database stays in Rows with state Deleted until saved, so the indexes
    ''' of later rows do not move; a row added since the last save is removed at once, which shifts
    ''' every later row down by one.
    ''' </summary>
    Public Sub DeleteRowME(Row_Position As Integer, table_id As Integer)
        Dim Table_to_edit As String = Trim(Str(table_id))
        Select Case table_id
            Case 0 : DtsetME0.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 1 : DtsetME1.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 2 : DtsetME2.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 3 : DtsetME3.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 4 : DtsetME4.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 5 : DtsetME5.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 6 : DtsetME6.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 7 : DtsetME7.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 8 : DtsetME8.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 9 : DtsetME9.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 10 : DtsetME10.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 11 : DtsetME11.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 12 : DtsetME12.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 13 : DtsetME13.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 14 : DtsetME14.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 15 : DtsetME15.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 16 : DtsetME16.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 17 : DtsetME17.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 18 : DtsetME18.Tables(Table_to_edit).Rows(Row_Position).Delete()
            Case 19 : DtsetME19.Tables(Table_to_edit).Rows(Row_Position).Delete()
        End Select
    End Sub

    ''' <summary>
    ''' Empties slot table_id in memory through DeleteAll; the database rows go only when the slot
    ''' is saved.
    ''' </summary>
    Public Sub DeleteAllRowsME(table_id As Integer)
        Dim Table_to_edit As String = Trim(Str(table_id))
        Select Case table_id
            Case 0 : DeleteAll(DtsetME0, Table_to_edit)
            Case 1 : DeleteAll(DtsetME1, Table_to_edit)
            Case 2 : DeleteAll(DtsetME2, Table_to_edit)
            Case 3 : DeleteAll(DtsetME3, Table_to_edit)
            Case 4 : DeleteAll(DtsetME4, Table_to_edit)
            Case 5 : DeleteAll(DtsetME5, Table_to_edit)
            Case 6 : DeleteAll(DtsetME6, Table_to_edit)
            Case 7 : DeleteAll(DtsetME7, Table_to_edit)
            Case 8 : DeleteAll(DtsetME8, Table_to_edit)
            Case 9 : DeleteAll(DtsetME9, Table_to_edit)
            Case 10 : DeleteAll(DtsetME10, Table_to_edit)
            Case 11 : DeleteAll(DtsetME11, Table_to_edit)
            Case 12 : DeleteAll(DtsetME12, Table_to_edit)
            Case 13 : DeleteAll(DtsetME13, Table_to_edit)
            Case 14 : DeleteAll(DtsetME14, Table_to_edit)
            Case 15 : DeleteAll(DtsetME15, Table_to_edit)
            Case 16 : DeleteAll(DtsetME16, Table_to_edit)
            Case 17 : DeleteAll(DtsetME17, Table_to_edit)
            Case 18 : DeleteAll(DtsetME18, Table_to_edit)
            Case 19 : DeleteAll(DtsetME19, Table_to_edit)
        End Select
    End Sub

    Public Sub DeleteAll(dts As DataSet, Table_To_Load As String) 'This is a trap for a crash when the Dtset version deletes the current database. Instead it will use a loop to empty the data
        Dim Count As Integer 'Loop Integer
        ' Delete removes unsaved rows outright and shortens the collection, so the loop runs
        ' backwards: with 3 rows it deletes index 2, then 1, then 0, and no removal moves a row
        ' the loop has yet to reach.
        For Count = dts.Tables(Table_To_Load).Rows.Count - 1 To 0 Step -1
            dts.Tables(Table_To_Load).Rows(Count).Delete()
        Next
    End Sub

    ''' <summary>
    ''' Sends the changes of slots 0 to UBound(MaxRowME), that is, the slots the last OpenME loaded;
    ''' if MaxRowME was never sized, Last_Table stays 0 and only slot 0 is saved. An exception from
    ''' any Update is not caught here: it ends the loop, leaves later slots unsaved and skips the
    ''' close below.
    ''' </summary>
    Public Sub SaveAllME()
        Dim Last_Table As Integer
        If MaxRowME IsNot Nothing Then Last_Table = UBound(MaxRowME)
        If Wifi_Active = True Then If network_available() = False Then Exit Sub
        If Wifi_Active = True Then Open_Family_Database()

        Dim Count As Integer
        For Count = 0 To Last_Table
            Dim table_to_edit As String = Trim(Str(Count))
            Select Case Count
                Case 0 : dataAdapter0.Update(DtsetME0, table_to_edit)
                Case 1 : dataAdapter1.Update(DtsetME1, table_to_edit)
                Case 2 : dataAdapter2.Update(DtsetME2, table_to_edit)
                Case 3 : dataAdapter3.Update(DtsetME3, table_to_edit)
                Case 4 : dataAdapter4.Update(DtsetME4, table_to_edit)
                Case 5 : dataAdapter5.Update(DtsetME5, table_to_edit)
                Case 6 : dataAdapter6.Update(DtsetME6, table_to_edit)
                Case 7 : dataAdapter7.Update(DtsetME7, table_to_edit)
                Case 8 : dataAdapter8.Update(DtsetME8, table_to_edit)
                Case 9 : dataAdapter9.Update(DtsetME9, table_to_edit)
                Case 10 : dataAdapter10.Update(DtsetME10, table_to_edit)
                Case 11 : dataAdapter11.Update(DtsetME11, table_to_edit)
                Case 12 : dataAdapter12.Update(DtsetME12, table_to_edit)
                Case 13 : dataAdapter13.Update(DtsetME13, table_to_edit)
                Case 14 : dataAdapter14.Update(DtsetME14, table_to_edit)
                Case 15 : dataAdapter15.Update(DtsetME15, table_to_edit)
                Case 16 : dataAdapter16.Update(DtsetME16, table_to_edit)
                Case 17 : dataAdapter17.Update(DtsetME17, table_to_edit)
                Case 18 : dataAdapter18.Update(DtsetME18, table_to_edit)
                Case 19 : dataAdapter19.Update(DtsetME19, table_to_edit)
            End Select
        Next
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    ''' <summary>
    ''' Returns the DataRowState of one row as its Integer value: 1 Detached, 2 Unchanged, 4 Added,
    ''' 8 Deleted, 16 Modified. Any exception, such as a row index past the end, an unloaded slot or
    ''' a missing table, also returns 8, so a failed lookup reads the same as a Deleted row. A
    ''' table_id outside 0 to 19 matches no Case and returns 0.
    ''' </summary>
    Public Function RowStateME(table_id As Integer, Row As Integer) As Integer
        Try
            Select Case table_id
                ' The table names are literals here, but they match the Trim(Str(n)) names OpenME
                ' gives each slot.
                Case 0 : RowStateME = DtsetME0.Tables("0").Rows(Row).RowState
                Case 1 : RowStateME = DtsetME1.Tables("1").Rows(Row).RowState
                Case 2 : RowStateME = DtsetME2.Tables("2").Rows(Row).RowState
                Case 3 : RowStateME = DtsetME3.Tables("3").Rows(Row).RowState
                Case 4 : RowStateME = DtsetME4.Tables("4").Rows(Row).RowState
                Case 5 : RowStateME = DtsetME5.Tables("5").Rows(Row).RowState
                Case 6 : RowStateME = DtsetME6.Tables("6").Rows(Row).RowState
                Case 7 : RowStateME = DtsetME7.Tables("7").Rows(Row).RowState
                Case 8 : RowStateME = DtsetME8.Tables("8").Rows(Row).RowState
                Case 9 : RowStateME = DtsetME9.Tables("9").Rows(Row).RowState
                Case 10 : RowStateME = DtsetME10.Tables("10").Rows(Row).RowState
                Case 11 : RowStateME = DtsetME11.Tables("11").Rows(Row).RowState
                Case 12 : RowStateME = DtsetME12.Tables("12").Rows(Row).RowState
                Case 13 : RowStateME = DtsetME13.Tables("13").Rows(Row).RowState
                Case 14 : RowStateME = DtsetME14.Tables("14").Rows(Row).RowState
                Case 15 : RowStateME = DtsetME15.Tables("15").Rows(Row).RowState
                Case 16 : RowStateME = DtsetME16.Tables("16").Rows(Row).RowState
                Case 17 : RowStateME = DtsetME17.Tables("17").Rows(Row).RowState
                Case 18 : RowStateME = DtsetME18.Tables("18").Rows(Row).RowState
                Case 19 : RowStateME = DtsetME19.Tables("19").Rows(Row).RowState
            End Select
        Catch
            RowStateME = 8
        End Try
    End Function

End Module
