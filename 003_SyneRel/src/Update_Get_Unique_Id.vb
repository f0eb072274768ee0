' Allocates the next unused numeric id for one of many id-tracking tables and stores it in that
' table, so the same id is not handed out twice. get_unique_id turns a type number into a table
' name, loads that table's rows sorted by Id_found through Open_ID_DB and Get_Unique_Table, reads
' the highest value and inserts the next one through the Unique_* row helpers. All helpers share
' module-level state: dtSet_Unique with its "QRY_1" table, UniqueAdapterE, UniqueNewRow and
' MaxRowUnique. A table must therefore be opened before any row is added, viewed, deleted or
' saved. The global variants do the same work against the global connection and open and close it
' around each access.
Imports System.Data.OleDb

Module Update_Get_Unique_Id
    ''' <summary>
    ''' Returns -1 on success, with the new id written to id_found, or 0 on failure. typ selects the
    ''' table, from 1 to 91.
    ''' </summary>
    Public Function get_unique_id(ByRef id_found As Integer, ByVal typ As Integer) As Integer
        Try
            Dim err_source As String = ""
            Dim max As Integer = 0


            Do
                get_unique_id = 0
                ' refresh the pc7 database

                err_source = ""
                ' A typ outside 1 to 91 leaves err_source empty, so the query built below names no
                ' table.
                Select Case typ


                    Case 1
                        err_source = "[tbl_id_surname]"
                    Case 2
                        err_source = "[tbl_id_person]"
                    Case 3
                        err_source = "[tbl_id_group]"
                    Case 4
                        err_source = "[tbl_id_status]"
                    Case 5
                        err_source = "[tbl_id_ministry]"
                    Case 6
                        err_source = "[tbl_id_individual_date]"
                    Case 7
                        err_source = "[tbl_id_flexi]"
                    Case 8
                        err_source = "[tbl_id_family_group]"
                    Case 9
                        err_source = "[tbl_id_family_date]"
                    Case 10
                        err_source = "[tbl_id_title]"
                    Case 11
                        err_source = "[tbl_id_occupation]"
                    Case 12
                        err_source = "[tbl_id_suburb]"
                    Case 13
                        err_source = "[tbl_id_security]"
                    Case 14
                        err_source = "[tbl_id_roll_date]"
                    Case 15
                        err_source = "[tbl_id_roll_project]"
                    Case 16
                        err_source = "[tbl_id_finance_project]"
                    Case 17
                        err_source = "[tbl_id_weekly_project]"
                    Case 18
                        err_source = "[tbl_id_weekly_group]"
                    Case 19
                        err_source = "[tbl_id_weekly_date]"
                    Case 20
                        err_source = "[tbl_id_finance_date]"
                    Case 21
                        err_source = "[tbl_id_fusion]"
                    Case 22
                        err_source = "[tbl_id_history]"
                    Case 23
                        err_source = "[tbl_id_roster_project]"
                    Case 24
                        err_source = "[tbl_id_roster_duty]"
                    Case 25
                        err_source = "[tbl_id_roster_dates]"
                    Case 26
                        err_source = "[tbl_id_roster_duty_people]"
                    Case 27
                        err_source = "[tbl_id_roster_teams]"
                    Case 28
                        err_source = "[tbl_id_master_duty]"
                    Case 29
                        err_source = "[tbl_id_email_history]"
                    Case 30
                        err_source = "[tbl_id_print_history]"
                    Case 31
                        err_source = "[tbl_id_roster_memory]"
                    Case 32
                        err_source = "[tbl_id_user_id]"
                    Case 33
                        err_source = "[tbl_id_careplus_compliance]"
                    Case 34
                        err_source = "[tbl_id_careplus_risk]"
                    Case 35
                        err_source = "[tbl_id_careplus_status]"
                    Case 36
                        err_source = "[tbl_id_careplus_reviews]"
                    Case 37
                        err_source = "[tbl_id_careplus_procedure]"
                    Case 38
                        err_source = "[tbl_id_careplus_event]"
                    Case 39
                        err_source = "[tbl_id_careplus_comment]"
                    Case 40
                        err_source = "[tbl_id_careplus_incident]"
                    Case 41
                        err_source = "[tbl_id_careplus_document]"
                    Case 42
                        err_source = "[tbl_id_careplus_application]"
                    Case 43
                        err_source = "[tbl_id_careplus_referee]"
                    Case 44
                        err_source = "[tbl_id_careplus_incident]"
                    Case 45
                        err_source = "[tbl_id_careplus_audit_risk]"
                    Case 46
                        err_source = "[tbl_id_careplus_audit_status]"
                    Case 47
                        err_source = "[tbl_id_careplus_audit_review]"
                    Case 48
                        err_source = "[tbl_id_careplus_audit_incident]"
                    Case 49
                        err_source = "[tbl_id_careplus_security]"
                    Case 50
                        err_source = "[tbl_id_careplus_template]"
                    Case 51
                        err_source = "[tbl_id_library_name]"
                    Case 52
                        err_source = "[tbl_id_library_resource]"
                    Case 53
                        err_source = "[tbl_id_library_catagory]"
                    Case 54
                        err_source = "[tbl_id_sms_history]"
                    Case 55
                        err_source = "[tbl_id_email_history_record]"
                    Case 56
                        err_source = "[tbl_id_library_asset]"
                    Case 57
                        err_source = "[tbl_id_list]"
                    Case 58
                        err_source = "[tbl_id_library_history]"
                    Case 59
                        err_source = "[tbl_id_origin]"
                    Case 60
                        err_source = "[tbl_id_Allegie]"
                    Case 61
                        err_source = "[tbl_id_Relationship]"
                    Case 62
                        err_source = "[tbl_id_Relationship_People]"
                    Case 63
                        err_source = "[tbl_id_Sort_fusion]"
                    Case 64
                        err_source = "[tbl_id_Visitation_Setup]"
                    Case 65
                        err_source = "[tbl_id_Roster_Group]"
                    Case 66
                        err_source = "[tbl_id_Roster_PreFlight]"
                    Case 67
                        err_source = "[Tbl_id_Registry_Comittment_Setup]"
                    Case 68
                        err_source = "[Tbl_id_Registry_location_Setup]"
                    Case 69
                        err_source = "[Tbl_id_Registry_Officiating_Setup]"
                    Case 70
                        err_source = "[Tbl_id_Registry_Sponsor_Setup]"
                    Case 71
                        err_source = "[Tbl_id_Registry_Director_Setup]"
                    Case 72
                        err_source = "[Tbl_id_Registry_Interment_Setup]"
                    Case 73
                        err_source = "[Tbl_id_Registry_Commitment_Record]"
                    Case 74
                        err_source = "[Tbl_id_Registry_Marriage_Record]"
                    Case 75
                        err_source = "[Tbl_id_Registry_Funeral_Record]"
                    Case 76
                        err_source = "[tbl_id_Venue_project]"
                    Case 77
                        err_source = "[tbl_id_Venue_room]"
                    Case 78
                        err_source = "[tbl_id_Venue_event]"
                    Case 79
                        err_source = "[tbl_id_Venue_administrator]"
                    Case 80
                        err_source = "[tbl_id_Venue_Booking]"
                    Case 81
                        err_source = "[Tbl_id_Asset_Category_Setup]"
                    Case 82
                        err_source = "[Tbl_id_Asset_Status_Setup]"
                    Case 83
                        err_source = "[Tbl_id_Asset_Location_Setup]"
                    Case 84
                        err_source = "[Tbl_id_Asset]"
                    Case 85
                        err_source = "[Tbl_id_Asset_Stocktake_Date]"
                    Case 86
                        err_source = "[Tbl_id_Sign_Department]"
                    Case 87
                        err_source = "[Tbl_id_Sign_Class]"
                    Case 88
                        err_source = "[Tbl_id_Sign_Student]"
                    Case 89
                        err_source = "[Tbl_id_Sign_Adult]"
                    Case 90
                        err_source = "[Tbl_id_Sign_Date]"
                    Case 91
                        err_source = "[Tbl_id_Sign_Teacher]"

                End Select
                ' ORDER BY Id_found puts the largest id in the last row, which is the row read
                ' below as the current maximum.
                err_source = "SELECT * FROM " & err_source & " ORDER BY Id_found;"
                ' Open_ID_DB refreshes dtSet_Unique and UniqueAdapterE and sets MaxRowUnique to
                ' the row count minus one.
                Open_ID_DB(err_source)

                ' An empty table gives MaxRowUnique = -1. The first id issued is then 1, and it is
                ' saved straight away without the retry loop.
                If MaxRowUnique = -1 Then  ' this is used when the unique file is empty
                    Unique_AddRowSE()
                    Unique_RowDataSE("Id_found", 1)
                    Unique_UpdateRowSE()
                    Unique_SaveSE()
                    id_found = 1
                    Return -1
                Else
                    ' When the last row's Id_found is blank, Unique_ViewSE returns Nothing, which
                    ' becomes 0 in an Integer, so the next id issued is 1.
                    max = Unique_ViewSE("Id_found", MaxRowUnique)
                End If
                Dim count As Integer = 0
                ' Each pass tries max + 1. If the insert or the save throws, for example because
                ' that id already exists, the next pass tries the following number.
                Do Until get_unique_id = -1
                    Try
                        count = count + 1
                        max = max + 1

                        ' From the second attempt on, the table is reloaded so the dataset and
                        ' adapter drop the failed row and pick up rows written meanwhile. This
                        ' also resets MaxRowUnique.
                        If count > 1 Then

                            Open_ID_DB(err_source)

                        End If
                        ' The new row goes through the required sequence: create the detached row,
                        ' fill it, attach it to QRY_1, then push it through the adapter.
                        Unique_AddRowSE()
                        Unique_RowDataSE("Id_found", max)
                        Unique_UpdateRowSE()
                        Unique_SaveSE()
                        ' get_unique_id doubles as the loop flag. Setting it to -1 ends the loop,
                        ' and it is also the success value returned.
                        get_unique_id = -1

                    Catch ex As Exception
                        Error_Record(26, ex)
                        ' After more than 2000 failed attempts the user is told and 0 is returned,
                        ' which callers treat as failure.
                        If count > 2000 Then

                            MsgBox("An error occurred while trying to find a unique ID. Please make contact to examine your data to find out what needs fixing", MsgBoxStyle.Information, Pc)
                            Return 0
                        End If
                    End Try
                Loop
                ' Trims the table once it held more than 34 rows before this insert. Only the
                ' newest rows are kept, because only the highest id matters for the next
                ' allocation.
                If MaxRowUnique > 33 Then
                    Try
                    ' MaxRowUnique is the index of the last pre-existing row. Deleting indexes 0
                    ' to MaxRowUnique - 5 keeps five old rows plus the new one. For example,
                    ' MaxRowUnique = 40 means 41 rows were loaded, rows 0 to 35 are deleted and
                    ' rows 36 to 40 remain. Rows already saved are only marked Deleted, so the
                    ' indexes do not shift during the loop.
                    For y = 0 To MaxRowUnique - 5
                        Unique_DeleteRowSE(y)
                    Next y


                    ' Sends the pending deletions to the database through the adapter's generated
                    ' delete command.
                    Unique_SaveSE()
                    Catch ex As Exception
                        ' The new id is already stored, so a failed trim of old rows still returns it.
                    End Try


                End If
                ' The id returned is the last number tried, the one whose insert succeeded.
                id_found = max
                Return -1
            Loop
        Catch ex As Exception
            Error_Record(27, ex)

            ' Adds the type number to the error text so the table that failed can be identified.
            Dim err_message As String = "Table ID that caused the error = " & Str(typ)

            err("Obtaining Unique ID", ex, err_message, 0)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Works like Open_ID_DB, but on the global database. The connection is opened only while the
    ''' table is filled and is closed again afterwards.
    ''' </summary>
    Public Sub Open_Global_ID_DB(ByVal table_Name As String)


        ' this table will recieve an allocation of a unique ID that is not already in use and write it to the [ID_table] of table name
        Open_Global_DataBase()

        ' Leaves the rows in dtSet_Unique and the adapter in UniqueAdapterE for the Unique_*
        ' helpers. Saving must go through Unique_global_SaveSE, which reopens the connection.
        dtSet_Unique = Get_Unique_Global_Table(table_Name, "QRY_1")

        ' *******  AUTOINCREAMENT OF THE TABLE UNIQUE TO ALLOW INSERTS  *********
        Dim DevExpBuilder As New OleDbCommandBuilder(UniqueAdapterE)

        ' The loaded dataset stays usable after closing, because the DataSet holds its own copy of
        ' the rows.
        Close_Global_Data_Base()
    End Sub
    ''' <summary>
    ''' Fills a new DataSet from the global connection and sets MaxRowUnique to the index of its
    ''' last row, which is -1 when the table is empty.
    ''' </summary>
    Public Function Get_Unique_Global_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim catch_err_message As String

        Dim DsTemp4 As New DataSet ' temporary store used to update the family edit table dataset
        Try

            ' in some cases there are SQl calls that are constant in code. This line allows both opions so just the table name or a sql call can be used
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                ' The check is case-sensitive, so a query written as "select ..." would also be
                ' wrapped as if it were a table name.
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            ' The adapter is kept at module level, because the command builder and the later saves
            ' rely on this same instance.
            UniqueAdapterE = New OleDbDataAdapter(Sql1, Global_adoconnection)  ' make contact with the database and the table that will be used
            UniqueAdapterE.Fill(DsTemp4, Ds_name)  ' put the data pull into the dataset

            MaxRowUnique = DsTemp4.Tables(Ds_name).Rows.Count - 1
            Return DsTemp4

        Catch ex As Exception
            Error_Record(28, ex)

            catch_err_message = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'" ' 1st msgbox

            err("Get Family DB Edit Table", ex, catch_err_message, 0)

            ' On failure the returned DataSet has no "QRY_1" table, and MaxRowUnique keeps
            ' whatever value it had before.
            Return DsTemp4
        End Try
    End Function
    ''' <summary>
    ''' Loads an id table from the main connection into dtSet_Unique and attaches a command builder
    ''' to UniqueAdapterE. The builder generates the insert and delete commands that Unique_SaveSE
    ''' uses, which works only when the query returns the table's key.
    ''' </summary>
    Public Sub Open_ID_DB(ByVal table_Name As String)


        ' this table will recieve an allocation of a unique ID

        dtSet_Unique = Get_Unique_Table(table_Name, "QRY_1")

        ' *******  AUTOINCREAMENT OF THE TABLE UNIQUE TO ALLOW INSERTS  *********
        Dim DevExpBuilder As New OleDbCommandBuilder(UniqueAdapterE)

    End Sub
    ''' <summary>
    ''' This is the main-connection counterpart of Get_Unique_Global_Table. It is called by
    ''' Open_ID_DB.
    ''' </summary>
    Public Function Get_Unique_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim catch_err_message As String

        Dim DsTemp4 As New DataSet ' temporary store used to update the family edit table dataset
        Try

            ' in some cases there are SQl calls that are constant in code. This line allows both opions so just the table name or a sql call can be used
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            UniqueAdapterE = New OleDbDataAdapter(Sql1, adoconnection)  ' make contact with the database and the table that will be used
            UniqueAdapterE.Fill(DsTemp4, Ds_name)  ' put the data pull into the dataset

            ' Count minus one gives the index of the last row, or -1 when the table is empty.
            ' get_unique_id relies on that -1.
            MaxRowUnique = DsTemp4.Tables(Ds_name).Rows.Count - 1
            Return DsTemp4

        Catch ex As Exception
            Error_Record(29, ex)

            catch_err_message = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'" ' 1st msgbox

            err("Get Family DB Edit Table", ex, catch_err_message, 0)

            Return DsTemp4
        End Try
    End Function
    ''' <summary>
    ''' Creates a row with the schema of QRY_1 but does not attach it. Unique_UpdateRowSE must
    ''' follow, or the row is never saved.
    ''' </summary>
    Public Sub Unique_AddRowSE()
        ' add a row to the table
        UniqueNewRow = dtSet_Unique.Tables("QRY_1").NewRow
    End Sub
    ''' <summary>
    ''' Writes a value into the row last created by Unique_AddRowSE. Calling it before any row
    ''' exists fails, because UniqueNewRow is still unset.
    ''' </summary>
    Public Sub Unique_RowDataSE(ByVal Column_Name As String, ByVal NewData As Object)
        ' This command adds data to the newly created row
        UniqueNewRow(Column_Name) = NewData
    End Sub
    ''' <summary>
    ''' Attaches the pending row to QRY_1 so the next adapter update inserts it.
    ''' </summary>
    Public Sub Unique_UpdateRowSE()

        ' this command sends the data to the table/dataset
        dtSet_Unique.Tables("QRY_1").Rows.Add(UniqueNewRow)
    End Sub
    ''' <summary>
    ''' "Qry_1" finds the same table as "QRY_1", since table name lookup ignores case when only one
    ''' name matches.
    ''' </summary>
    Public Sub Unique_DeleteRowSE(ByVal Row_Position As Integer)

        ' this deletes a record at  row position
        dtSet_Unique.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub
    ''' <summary>
    ''' Opens the global connection only for the update and closes it in Finally, even when the
    ''' update throws.
    ''' </summary>
    Public Sub Unique_global_SaveSE()

        Open_Global_DataBase()


        Try
            UniqueAdapterE.Update(dtSet_Unique, "QRY_1")
        Finally
            Close_Global_Data_Base()
        End Try
    End Sub
    ''' <summary>
    ''' Writes all pending inserts and deletions in QRY_1 to the database through UniqueAdapterE,
    ''' using the connection the adapter was built with.
    ''' </summary>
    Public Sub Unique_SaveSE()

        UniqueAdapterE.Update(dtSet_Unique, "QRY_1")

    End Sub
    Public Function Unique_ViewSE(ByVal Column_Name As String, ByVal Row_position As Integer) As Object


        ' Returns the stored value only when its MNS text form is non-empty. Otherwise it returns
        ' Nothing.
        If Len(MNS(dtSet_Unique.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            Unique_ViewSE = dtSet_Unique.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Unique_ViewSE = Nothing
        End If

    End Function
End Module
