''' <summary>
''' Hands out the next unused integer id from a chosen id table, in the global database
''' (get_Global_unique_id) or the family database (get_unique_id). Each call loads the table ordered
''' by Id_found into the shared Dtset_Unique through a fresh UniqueAdapterE, reads the last row, and
''' inserts that value plus one, retrying with higher values while the save throws. When 35 or more
''' rows were loaded, all but the newest few are deleted so the table stays small. The helpers share
''' Dtset_Unique, UniqueNewRow, UniqueAdapterE and MaxRowUnique, so a load must come first, then
''' add, fill, update and save, in that order.
''' </summary>
Module DB_Unique_ID

    ''' <summary>
    ''' Returns -1 (True) with id_found set on success and 0 (False) on failure; typ 1 and 2 choose
    ''' the label or name tag id table.
    ''' </summary>
    Public Function get_Global_unique_id(ByRef id_found As Integer, typ As Integer) As Integer
        Dim Sql As String
        Dim completed As Integer           'flag to show the record was updated into the database
        Dim mid_id As Integer          'put the new id into another field for checking
        Dim t As Integer
        ' As an Integer False is 0 and True is -1, which is why the empty-table branch's Return -1
        ' counts as success to callers testing for True.
        get_Global_unique_id = False
        Try
            '**********************
            Sql = ""
            Select Case typ
                Case 1
                    Sql = "[tbl_id_Label]"
                Case 2
                    Sql = "[tbl_id_NameTag]"
            End Select

            ' Ordering by Id_found puts the highest id in the last row, at index MaxRowUnique,
            ' which is the row read below.
            Sql = "SELECT * FROM " & Sql & " " & "ORDER BY Id_found;"
            Call Open_Global_ID_DB(Sql)

            ' MaxRowUnique is the row count minus one, so -1 means an empty table and the first id
            ' handed out is 1.
            If MaxRowUnique = -1 Then         'no records
                Unique_AddRowSE()
                Unique_RowDataSE("Id_found", 1)
                Unique_UpdateRowSE()
                Unique_global_SaveSE()
                'write a new record
                id_found = 1
                Return -1
            End If

            ' If the cell is empty Unique_ViewSE returns Nothing, which becomes 0 in the Integer,
            ' so the first candidate is 1. Example: a last row of 57 gives a first try of 58.
            mid_id = Unique_ViewSE("Id_found", MaxRowUnique)              'retrieve the record with the id of the record just written
            t = 0
            ' completed starts at 0 and becomes True (-1) only after a save returns without
            ' throwing. Each failed save bumps mid_id again, so with 57 last and two failures the
            ' id written is 60.
            While completed <> -1
                Try
                    t = t + 1
                    mid_id = mid_id + 1
                    ' Reloading before a retry discards the row left pending by the failed save,
                    ' so only the new candidate is inserted; MaxRowUnique is refreshed too, but
                    ' mid_id keeps counting from its own value.
                    If t > 1 Then
                        Call Open_Global_ID_DB(Sql)             'everytime the save process fails there will be an exception which moves the record onto the end of the file so repeat until no exception
                    End If
                    Unique_AddRowSE()
                    Unique_RowDataSE("Id_found", mid_id)
                    Unique_UpdateRowSE()
                    Unique_global_SaveSE()
                    completed = True
                Catch ex As Exception
                    ' Only after more than 2000 failed attempts is the user told and False
                    ' returned; until then failures just move on to the next id.
                    If t > 2000 Then
                        MsgBox("An error occurred while trying to find a unique ID. Please make contact to examine your data to find out what needs fixing", MsgBoxStyle.Information, Pc)
                        Return False
                    End If
                End Try
            End While
            '**************DELETE preceding Unique number entries

            If MaxRowUnique > 33 Then
                ' MaxRowUnique still counts the rows from the last load, not the new one. Example:
                ' 41 rows loaded gives 40; rows 0 to 35 are deleted, leaving rows 36 to 40 and the
                ' new id. Delete only marks a loaded row, so indices do not shift during the loop.
                Try
                    For i = 0 To MaxRowUnique - 5
                        Call Unique_DeleteRowSE(i)
                    Next
                    Call Unique_global_SaveSE()
                Catch ex As Exception
                    ' The new id is already stored, so a failed trim of old rows still returns it.
                End Try
            End If


            '**************************
            id_found = CInt(mid_id)
            Return True

        Catch ex As Exception
            ' Reached by failures outside the retry loop, such as the first-row insert or reading
            ' the last id; typ is logged so the table involved can be identified.
            Dim msg2 As String = "Global Table ID that caused the error = " & Str(typ)
            Call Error_Control.err("Obtaining Unique Global ID", ex, msg2, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same scheme as get_Global_unique_id against the family database, choosing among 91 table
    ''' codes, with network checks before and a cloud notice after; returns -1 on success and 0 on
    ''' failure.
    ''' </summary>
    Public Function get_unique_id(ByRef id_found As Integer, typ As Integer) As Integer
        Dim Sql As String
        Dim completed As Integer           'flag to show the record was updated into the database
        Dim mid_id As Integer          'put the new id into another field for checking
        Dim t As Integer
        get_unique_id = False
        Try
            '**********************
            Sql = ""
            ' With Wifi_Active set, the function returns False at once when network_available
            ' reports 0, before any table is touched; otherwise the family database is opened
            ' first.
            If Wifi_Active = True Then
                If network_available() = 0 Then get_unique_id = False : Exit Function
                Call Open_Family_Database()
            End If
            ' Run_Connection_test runs only when Connection_test is set, and always before the id
            ' table is loaded.
            If Connection_test = True Then
                Call Run_Connection_test()
            End If
            Select Case typ
                Case 1
                    Sql = "[tbl_id_surname]"
                Case 2
                    Sql = "[tbl_id_person]"
                Case 3
                    Sql = "[tbl_id_group]"
                Case 4
                    Sql = "[tbl_id_status]"
                Case 5
                    Sql = "[tbl_id_ministry]"
                Case 6
                    Sql = "[tbl_id_individual_date]"
                Case 7
                    Sql = "[tbl_id_flexi]"
                Case 8
                    Sql = "[tbl_id_family_group]"
                Case 9
                    Sql = "[tbl_id_family_date]"
                Case 10
                    Sql = "[tbl_id_title]"
                Case 11
                    Sql = "[tbl_id_occupation]"
                Case 12
                    Sql = "[tbl_id_suburb]"
                Case 13
                    Sql = "[tbl_id_security]"
                Case 14
                    Sql = "[tbl_id_roll_date]"
                Case 15
                    Sql = "[tbl_id_roll_project]"
                Case 16
                    Sql = "[tbl_id_finance_project]"
                Case 17
                    Sql = "[tbl_id_weekly_project]"
                Case 18
                    Sql = "[tbl_id_weekly_group]"
                Case 19
                    Sql = "[tbl_id_weekly_date]"
                Case 20
                    Sql = "[tbl_id_finance_date]"
                Case 21
                    Sql = "[tbl_id_fusion]"
                Case 22
                    Sql = "[tbl_id_history]"
                Case 23
                    Sql = "[tbl_id_roster_project]"
                Case 24
                    Sql = "[tbl_id_roster_duty]"
                Case 25
                    Sql = "[tbl_id_roster_dates]"
                Case 26
                    Sql = "[tbl_id_roster_duty_people]"
                Case 27
                    Sql = "[tbl_id_roster_teams]"
                Case 28
                    Sql = "[tbl_id_master_duty]"
                Case 29
                    Sql = "[tbl_id_email_history]"
                Case 30
                    Sql = "[tbl_id_print_history]"
                Case 31
                    Sql = "[tbl_id_roster_memory]"
                Case 32
                    Sql = "[tbl_id_user_id]"
                Case 33
                    Sql = "[tbl_id_careplus_compliance]"
                Case 34
                    Sql = "[tbl_id_careplus_risk]"
                Case 35
                    Sql = "[tbl_id_careplus_status]"
                Case 36
                    Sql = "[tbl_id_careplus_reviews]"
                Case 37
                    Sql = "[tbl_id_careplus_procedure]"
                Case 38
                    Sql = "[tbl_id_careplus_event]"
                Case 39
                    Sql = "[tbl_id_careplus_comment]"
                Case 40
                    Sql = "[tbl_id_careplus_incident]"
                Case 41
                    Sql = "[tbl_id_careplus_document]"
                Case 42
                    Sql = "[tbl_id_careplus_application]"
                Case 43
                    Sql = "[tbl_id_careplus_referee]"
                Case 44
                    Sql = "[tbl_id_careplus_incident]"
                Case 45
                    Sql = "[tbl_id_careplus_audit_risk]"
                Case 46
                    Sql = "[tbl_id_careplus_audit_status]"
                Case 47
                    Sql = "[tbl_id_careplus_audit_review]"
                Case 48
                    Sql = "[tbl_id_careplus_audit_incident]"
                Case 49
                    Sql = "[tbl_id_careplus_security]"
                Case 50
                    Sql = "[tbl_id_careplus_template]"
                Case 51
                    Sql = "[tbl_id_library_name]"
                Case 52
                    Sql = "[tbl_id_library_resource]"
                Case 53
                    Sql = "[tbl_id_library_catagory]"
                Case 54
                    Sql = "[tbl_id_sms_history]"
                Case 55
                    Sql = "[tbl_id_email_history_record]"
                Case 56
                    Sql = "[tbl_id_library_asset]"
                Case 57
                    Sql = "[tbl_id_list]"
                Case 58
                    Sql = "[tbl_id_library_history]"
                Case 59
                    Sql = "[tbl_id_origin]"
                Case 60
                    Sql = "[tbl_id_Allegie]"
                Case 61
                    Sql = "[tbl_id_Relationship]"
                Case 62
                    Sql = "[tbl_id_Relationship_People]"
                Case 63
                    Sql = "[tbl_id_Sort_fusion]"
                Case 64
                    Sql = "[tbl_id_Visitation_Setup]"
                Case 65
                    Sql = "[tbl_id_Roster_Group]"
                Case 66
                    Sql = "[tbl_id_Roster_PreFlight]"
                Case 67
                    Sql = "[Tbl_id_Registry_Comittment_Setup]"
                Case 68
                    Sql = "[Tbl_id_Registry_location_Setup]"
                Case 69
                    Sql = "[Tbl_id_Registry_Officiating_Setup]"
                Case 70
                    Sql = "[Tbl_id_Registry_Sponsor_Setup]"
                Case 71
                    Sql = "[Tbl_id_Registry_Director_Setup]"
                Case 72
                    Sql = "[Tbl_id_Registry_Interment_Setup]"
                Case 73
                    Sql = "[Tbl_id_Registry_Commitment_Record]"
                Case 74
                    Sql = "[Tbl_id_Registry_Marriage_Record]"
                Case 75
                    Sql = "[Tbl_id_Registry_Funeral_Record]"
                Case 76
                    Sql = "[tbl_id_Venue_project]"
                Case 77
                    Sql = "[tbl_id_Venue_room]"
                Case 78
                    Sql = "[tbl_id_Venue_event]"
                Case 79
                    Sql = "[tbl_id_Venue_administrator]"
                Case 80
                    Sql = "[tbl_id_Venue_Booking]"
                Case 81
                    Sql = "[Tbl_id_Asset_Category_Setup]"
                Case 82
                    Sql = "[Tbl_id_Asset_Status_Setup]"
                Case 83
                    Sql = "[Tbl_id_Asset_Location_Setup]"
                Case 84
                    Sql = "[Tbl_id_Asset]"
                Case 85
                    Sql = "[Tbl_id_Asset_Stocktake_Date]"
                Case 86
                    Sql = "[Tbl_id_Sign_Department]"
                Case 87
                    Sql = "[Tbl_id_Sign_Class]"
                Case 88
                    Sql = "[Tbl_id_Sign_Student]"
                Case 89
                    Sql = "[Tbl_id_Sign_Adult]"
                Case 90
                    Sql = "[Tbl_id_Sign_Date]"
                Case 91
                    Sql = "[Tbl_id_Sign_Teacher]"

            End Select



            Sql = "SELECT * FROM " & Sql & " " & "ORDER BY Id_found;"
            ' Unlike the global path, Open_ID_DB neither opens nor closes a connection, and
            ' Unique_SaveSE writes on adoconnection as it stands.
            Call Open_ID_DB(Sql)

            If MaxRowUnique = -1 Then         'no records
                Call Unique_AddRowSE()
                Call Unique_RowDataSE("Id_found", 1)
                Call Unique_UpdateRowSE()
                Call Unique_SaveSE()
                'write a new record
                id_found = 1
                Return -1
            End If


            ' Same rule as the global version: the highest stored id plus one, or 1 when the cell
            ' is empty.
            mid_id = Unique_ViewSE("Id_found", MaxRowUnique)              'retrieve the record with the id of the record just written
            t = 0
            ' Each throwing Unique_SaveSE moves to the next higher id, giving up after more than
            ' 2000 tries.
            While completed <> -1
                Try
                    t = t + 1
                    mid_id = mid_id + 1
                    If t > 1 Then
                        Call Open_ID_DB(Sql)             'everytime the save process fails there will be an exception which moves the record onto the end of the file so repeat until no exception
                    End If
                    Call Unique_AddRowSE()
                    Call Unique_RowDataSE("Id_found", mid_id)
                    Call Unique_UpdateRowSE()
                    Call Unique_SaveSE()
                    completed = True
                Catch ex As Exception
                    If t > 2000 Then
                        MsgBox("An error occurred while trying to find a unique ID. Please make contact to examine your data to find out what needs fixing", MsgBoxStyle.Information, Pc)
                        Return False
                    End If
                End Try
            End While
            ' The cloud notice goes out only after a save succeeded and before old rows are
            ' trimmed, and it carries the table code, not the new id.
            If Cloud_Active = True Then
                Call Monitor_Cloud_New_ID_Happened(typ)
            End If
            '**************DELETE preceding Unique number entries

            If MaxRowUnique > 33 Then
                ' Same trim as the global version: with MaxRowUnique 40, rows 0 to 35 are marked
                ' deleted and one save removes them.
                Try
                    For i = 0 To MaxRowUnique - 5
                        Call Unique_DeleteRowSE(i)
                    Next
                    Call Unique_SaveSE()
                Catch ex As Exception
                    ' The new id is already stored, so a failed trim of old rows still returns it.
                End Try
            End If


            '**************************
            id_found = CInt(mid_id)
            Return True

        Catch ex As Exception
            ' typ is logged so the table behind the failure can be identified.
            Dim msg2 As String = "Table ID that caused the error = " & Str(typ)
            Call Error_Control.err("Obtaining Unique ID", ex, msg2, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the global id table into Dtset_Unique and attaches a command builder to
    ''' UniqueAdapterE; the builder generates the insert and delete commands that the later Update
    ''' relies on, so it is needed before any save even though the variable is local. The global
    ''' connection is closed here and reopened by Unique_global_SaveSE.
    ''' </summary>
    Public Sub Open_Global_ID_DB(table_Name As String)        'Get/Update Database Functions
        Call Open_Global_DataBase()
        Dtset_Unique = Get_Unique_Global_Table(table_Name, "QRY_1")
        Dim Builder As New OleDb.OleDbCommandBuilder(UniqueAdapterE)               ' Query/Update the DB

        Call Close_Global_Data_Base()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Replaces the shared UniqueAdapterE on every call and sets MaxRowUnique to the row count
    ''' minus one. A string not starting with SELECT is taken as a bare table name. On failure the
    ''' error is reported, an empty DataSet comes back and MaxRowUnique keeps its previous value.
    ''' </summary>
    Public Function Get_Unique_Global_Table(Sql1 As String, Ds_name As String) As DataSet           'Gets the table and return the dataset of all records retrieved
        Get_Unique_Global_Table = New DataSet
        Try
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            UniqueAdapterE = New OleDb.OleDbDataAdapter(Sql1, Global_adoconnection)
            UniqueAdapterE.Fill(Get_Unique_Global_Table, Ds_name)
            MaxRowUnique = Get_Unique_Global_Table.Tables(Ds_name).Rows.Count - 1
        Catch ex As Exception
            Dim msg2 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Error_Control.err("Get Family DB Edit Table", ex, msg2, 0)
        End Try
        Exit Function
    End Function
    ''' <summary>
    ''' Family-database counterpart of Open_Global_ID_DB with the same command builder step; opening
    ''' and closing the connection is left to the caller.
    ''' </summary>
    Public Sub Open_ID_DB(table_Name As String)        'Get/Update Database Functions

        Dtset_Unique = Get_Unique_Table(table_Name, "QRY_1")
        Dim Builder As New OleDb.OleDbCommandBuilder(UniqueAdapterE)               ' Query/Update the DB


        Exit Sub
    End Sub
    ''' <summary>
    ''' Same as Get_Unique_Global_Table but filled through adoconnection.
    ''' </summary>
    Public Function Get_Unique_Table(Sql1 As String, Ds_name As String) As DataSet           'Gets the table and return the dataset of all records retrieved
        Get_Unique_Table = New DataSet
        Try
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            UniqueAdapterE = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            UniqueAdapterE.Fill(Get_Unique_Table, Ds_name)
            MaxRowUnique = Get_Unique_Table.Tables(Ds_name).Rows.Count - 1
        Catch ex As Exception
            Dim msg2 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Error_Control.err("Get Family DB Edit Table", ex, msg2, 0)
        End Try
        Exit Function
    End Function
    ''' <summary>
    ''' NewRow gives a detached row with the table's columns; it joins the table only when
    ''' Unique_UpdateRowSE adds it, so the calls run add, fill, update, then save.
    ''' </summary>
    Public Sub Unique_AddRowSE()      'Start a new row
        UniqueNewRow = Dtset_Unique.Tables("QRY_1").NewRow
    End Sub
    Public Sub Unique_RowDataSE(Column_Name As String, NewData As Object)
        UniqueNewRow.Item(Column_Name) = NewData
    End Sub
    Public Sub Unique_UpdateRowSE()     'Update Row from standard editing screen
        Dtset_Unique.Tables("QRY_1").Rows.Add(UniqueNewRow)
    End Sub

    ''' <summary>
    ''' Delete marks a loaded row for removal at the next Update instead of taking it out, so later
    ''' positions stay valid. "Qry_1" finds QRY_1 because table name lookup ignores case when only
    ''' one name matches.
    ''' </summary>
    Public Sub Unique_DeleteRowSE(Row_Position As Integer)
        Dtset_Unique.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub

    ''' <summary>
    ''' Opens the global connection for the write and closes it in Finally, so a throwing Update
    ''' still reaches the retry loop with the connection closed.
    ''' </summary>
    Public Sub Unique_global_SaveSE()
        Call Open_Global_DataBase()
        Try
            UniqueAdapterE.Update(Dtset_Unique, "QRY_1")
        Finally
            Call Close_Global_Data_Base()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the pending rows on UniqueAdapterE's own connection with no open or close around the
    ''' call.
    ''' </summary>
    Public Sub Unique_SaveSE()
        UniqueAdapterE.Update(Dtset_Unique, "QRY_1")
    End Sub

    ''' <summary>
    ''' Returns the cell value when MNS of it has a non-zero length, otherwise Nothing.
    ''' </summary>
    Public Function Unique_ViewSE(Column_Name As String, Row_position As Integer) As Object
        If Len(MNS(Dtset_Unique.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            Unique_ViewSE = Dtset_Unique.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Unique_ViewSE = Nothing
        End If
    End Function

End Module
