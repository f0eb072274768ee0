' Converts an older Jet database by copying its rows into a fresh copy of the master database,
' then carries the surrounding resource folders across, all run from this form once it is shown.
' Shown queues upgrade_now, which calls Test_if_new_active and Test_if_old_active, then
' Backup_File, Prepare_Database_for_Conversion and Upgrade_DataBase. Upgrade_DataBase reads the
' old table names (find_Table_Names), orders them parents-first (order_tables) and copies rows
' column by column (Duplicate_Database), with these steps sharing the ordering arrays through
' class fields. An exception or an unreadable table list leads to Put_Back_old_DB, which may
' restore the Compact copy and then ends the process. Load writes lock.dat in Church_Path, and
' FormClosed and Put_Back_old_DB both delete it.
Option Explicit On

Imports SOLTEREL_Conversion.Startup_Shutdown
Imports System.Data.OleDb
Imports System.IO
Public Class Upgrade_DB
    Dim com As New OleDbCommand
    Dim Old_DB As OleDbConnection

    Dim con As OleDbConnection
    Public dataAdapterOld As OleDbDataAdapter
    Public dataAdapterNew As OleDbDataAdapter
    Public Old_Dataset As New DataSet
    Public New_Dataset As New DataSet
    ''' <summary>
    ''' Prepare_Database_for_Conversion sets this to -1, and Put_Back_old_DB copies the Compact file
    ''' back over Church_Path's database only when it is -1. A failure before preparation therefore
    ''' leaves the files where they are.
    ''' </summary>
    Dim file_transfer As Integer
    ''' <summary>
    ''' Holds the old database's user table names in schema order, filled from index 0 by
    ''' find_Table_Names, with room for at most 401 names. order_tables blanks each entry it places,
    ''' so only the leftovers are appended after the known tables.
    ''' </summary>
    Dim Table_Collect(400) As String
    ''' <summary>
    ''' Holds the preferred copy order written by order_tables. Slots it does not assign stay
    ''' Nothing and never match a collected name.
    ''' </summary>
    Dim Table_Order(400) As String
    Dim Table_Done(400) As Integer
    ''' <summary>
    ''' Holds the merged order that Duplicate_Database walks: known tables first in Table_Order
    ''' sequence, spelled as the old database spells them, then any remaining old tables. Empty
    ''' slots are skipped, and tables to be dropped are blanked in place.
    ''' </summary>
    Dim Final_Table_Order(400) As Object
    Dim Fields(100) As String
    ''' <summary>
    ''' Is 0 until the first Shown event and -1 after it, so the upgrade is queued only once.
    ''' </summary>
    Dim Loaded As Integer
    ''' <summary>
    ''' Holds the backup slot path chosen by Backup_File. Prepare_Database_for_Conversion copies it
    ''' back into Church_Path when the master file is missing.
    ''' </summary>
    Dim Original_DB As String

    ''' <summary>
    ''' Holds upper-case TBL_STARTUP column names, filled by order_tables. Their values are not
    ''' written when TBL_STARTUP takes the overwrite path in Duplicate_Database.
    ''' </summary>
    Dim Reject_Tbl_Startup_Columns() As String

    ''' <summary>
    ''' Returns -1 after a full copy and 0 when the old table list cannot be read. The early Exit
    ''' Function leaves the implicit result at its default of 0, which upgrade_now treats as failure
    ''' and answers by restoring the old files.
    ''' </summary>
    Public Function Upgrade_DataBase() As Integer
        If find_Table_Names() = 0 Then

            Exit Function
        End If


        ' order_tables consumes the names just gathered in Table_Collect and builds
        ' Final_Table_Order, which Duplicate_Database reads, so these three calls must stay in
        ' this order.
        order_tables()

        Duplicate_Database()
        Upgrade_DataBase = -1
    End Function
    ''' <summary>
    ''' Looks up Final_Table_Order(pos) in Tables_Not_to_Add_records_To, ignoring case, and returns
    ''' 0 when the table is listed and -1 otherwise. Duplicate_Database appends new rows only on -1;
    ''' a listed table has its values written into a row the new database already holds.
    ''' </summary>
    Public Function search_single_table(ByVal pos As Integer) As Integer
        For x = 0 To UBound(Tables_Not_to_Add_records_To)
            If UCase(Final_Table_Order(pos)) = UCase(Tables_Not_to_Add_records_To(x)) Then
                search_single_table = 0
                Exit Function
            End If
        Next
        search_single_table = -1
    End Function
    ''' <summary>
    ''' Opens the old file on the shared adoconnection and the new file on New_DB, then copies each
    ''' table in Final_Table_Order. For each table, the column names come from the old schema,
    ''' SV_load reads the old rows, NEWSE_load loads the new table into QRY_1 of NEW_Dtset_S_E, and
    ''' a single NEWdataAdapterE.Update writes the result. For editions below 12 it then fills the
    ''' people mirror and adds missing stub rows. Finally it runs the cloud step at most once and
    ''' closes both connections.
    ''' </summary>
    Public Sub Duplicate_Database()

        Dim i As Integer
        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim Counter3 As Integer


        Dim total_tables As Integer
        Dim present_table_number As Integer

        Dim duplicate_Flg As Integer
        Dim statment As String
        'This is where the new Database is Created
        Close_Database()
        adoconnection = New OleDbConnection
        ' The old file lives under Upgrade_DB_Path, which Prepare_Database_for_Conversion pointed
        ' at From_path. Every connection in this class is opened between a Decrypt_ call and a
        ' Crypt_OLD_Database call on the same file.
        adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Upgrade_DB_Path & Data_Base_Old & ";"
        Decrypt_Old_Database(Upgrade_DB_Path & Data_Base_Old)


        adoconnection.Open()
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)

        New_DB = New OleDbConnection
        ' The target is the master copy that Prepare_Database_for_Conversion laid down at To_path.
        New_DB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & To_path & Data_Base
        Decrypt_New_Database(To_path & Data_Base)
        New_DB.Open()

        Crypt_OLD_Database(To_path & Data_Base)
        Counter2 = 0

        'First get number of tables that we are interested transferring from
        'table collection
        For Counter1 = 0 To UBound(Final_Table_Order)
            If Len(Final_Table_Order(Counter1)) > 0 Then
                Counter2 = Counter2 + 1
            End If
        Next
        total_tables = Counter2
        Progress.Maximum = Counter2
        'Stores each different table within the old DataBase
        Counter2 = 0
        For Counter1 = 0 To UBound(Final_Table_Order)
            ' Editions below 12 skip these tables entirely; blanking a slot makes the Len test
            ' below pass over it.
            If edition_converted < 12 Then
                If UCase(Final_Table_Order(Counter1)) = "TBL_SECURITY" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_SECURITY_ARCHIVE" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_EMAIL_HISTORY" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_SMS_HISTORY" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_FUSION_GROUP" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_FUSION_RECORDS" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_ID_FUSION" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_ID_SMS_HISTORY" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_ID_EMAIL_HISTORY_RECORD" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_ROSTER_GRID_FOOTER" Then
                    Final_Table_Order(Counter1) = ""
                End If
                If UCase(Final_Table_Order(Counter1)) = "TBL_ROSTER_OUTPUT_SETUP" Then
                    Final_Table_Order(Counter1) = ""
                End If
            End If
            ' This table is dropped for every edition.
            If UCase(Final_Table_Order(Counter1)) = "TBL_SECURITY_BACKDOOR" Then
                Final_Table_Order(Counter1) = ""
            End If

            If Len(Final_Table_Order(Counter1)) > 0 Then
                Counter2 = Counter2 + 1
                Progress.Value = Counter2
                Updating.Refresh()
                Application.DoEvents()
                ' Setup main table
                present_table_number = Counter1
                i = 0
                duplicate_Flg = 0
                ' A fresh 151-slot array is made for each table and shadows the class-level
                ' Fields, so no names carry over from the previous table. getAllColumnNames fills
                ' it contiguously from index 0.
                Dim Fields(150) As String
                getAllColumnNames(Final_Table_Order(Counter1), Fields)
                i = 0
                ' Leaves i equal to the number of column names. The copy loop runs xx from 0 to i,
                ' so its last pass lands on the first empty slot, which the Len test skips. For
                ' example, 12 columns give i = 12 and passes 0 to 12, with slot 12 empty.
                For Counter4 = 0 To UBound(Fields)
                    Updating.Refresh()
                    Application.DoEvents()
                    If Len(Fields(Counter4)) > 0 Then
                        i = i + 1
                    End If
                Next

                ' SV_load supplies the old rows read through OLDSV1 and Maxrows_S_V, and
                ' NEWSE_load puts the same-named table of the new file into QRY_1.
                SV_load(Final_Table_Order(Counter1))

                NEWSE_load(Final_Table_Order(Counter1))
                'This is not currently setup to create the database, but does open the databases.

                Dim NEWcmdBuilder As New OleDbCommandBuilder(NEWdataAdapterE)
                ' yy indexes the old rows from 0 to Maxrows_S_V inclusive, and one new row is
                ' prepared for each.
                For yy = 0 To Maxrows_S_V


                    'Slot details into new array
                    Current_Table.Text = "Step" & Str(Counter1) & " of " & Str(total_tables) & ", Section" & Str(yy) & " of" & Str(Maxrows_S_V)
                    Dim newrow As DataRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow
                    ' For editions below 12, new personal-details rows get Gender preset to 0;
                    ' these rows reach the table only on the append path.
                    If UCase(Final_Table_Order(present_table_number)) = "TBL_PERSONAL_DETAILS" Then
                        If edition_converted < 12 Then
                            newrow.Item("Gender") = 0
                        End If
                    End If
                    Application.DoEvents()
                    ' duplicate_Flg is 0 at the start of each table and, once set to -1, stays -1
                    ' for that table. -1 selects the append path and 0 the overwrite path.
                    If search_single_table(present_table_number) = -1 Then
                        duplicate_Flg = -1

                    End If
                    For xx = 0 To i
                        If Len(Fields(xx)) > 0 Then
                            'Note UCase the new DB is Case sensative so all fieldnames are in upper case
                            'Old Db will not accept changes to a record unless it is removed first
                            If UCase(Fields(xx)) <> "DUMMY_KEY" And UCase(Fields(xx)) <> "AREA 42" Then
                                Updating.Refresh()
                                Application.DoEvents()
                                Dim iData = OLDSV1(Fields(xx), yy)
                                ' When Upgrade_Null_Field is nonzero the value is not written, so
                                ' the new column keeps what the new row or table already holds.
                                If Upgrade_Null_Field <> 0 Then
                                Else
                                    If duplicate_Flg = 0 Then
                                        Dim Logical_Startup As Integer = 0
                                        ' For TBL_STARTUP, columns listed in
                                        ' Reject_Tbl_Startup_Columns keep the new database's
                                        ' values. The first match sets Logical_Startup to -1 and
                                        ' stops the scan.
                                        If UCase(Final_Table_Order(present_table_number)) = "TBL_STARTUP" Then
                                            statment = UCase(Fields(xx))
                                            For xx1 = 0 To UBound(Reject_Tbl_Startup_Columns)
                                                If statment = Reject_Tbl_Startup_Columns(xx1) Then
                                                    Logical_Startup = -1
                                                    Exit For
                                                End If
                                            Next

                                        End If
                                        If Logical_Startup = 0 Then
                                            ' On the overwrite path the value lands in an existing
                                            ' QRY_1 row, the one at index Counter3, which stays 0
                                            ' in this method.
                                            NEW_Dtset_S_E.Tables("QRY_1").Rows(Counter3).Item((Fields(xx))) = iData
                                        End If
                                    Else
                                        Dim iUpdate As String = ""
                                        ' On the append path these column names get "1" appended
                                        ' to match the new schema. For example, an old Date column
                                        ' is written to Date1 and Password to Password1, while all
                                        ' other names map unchanged.
                                        Select Case UCase(Fields(xx))
                                            Case "TIME"
                                                iUpdate = "1"
                                            Case "GROUP"
                                                iUpdate = "1"
                                            Case "POSITION"
                                                iUpdate = "1"
                                            Case "COUNT"
                                                iUpdate = "1"
                                            Case "PASSWORD"
                                                iUpdate = "1"
                                            Case "PROCEDURE"
                                                iUpdate = "1"
                                            Case "DAY"
                                                iUpdate = "1"
                                            Case "DATE"
                                                iUpdate = "1"
                                        End Select
                                        newrow.Item(Fields(xx) & iUpdate) = iData
                                        Dim NEWstatment As String = Fields(xx)
                                    End If
                                End If
                            End If
                        End If

                    Next
                    Application.DoEvents()
                    ' Only the append path adds the prepared row; on the overwrite path newrow is
                    ' discarded.
                    If duplicate_Flg = -1 Then
                        NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(newrow)

                    End If
                Next
                ' One Update per table sends every added or changed QRY_1 row through the command
                ' builder's statements.
                NEWdataAdapterE.Update(NEW_Dtset_S_E, "QRY_1")
            End If
        Next
        ' For editions below 12, Tbl_People_Mirror is filled from Tbl_People, copying only
        ' Person_ID and Surname_id for each old row, with an Update after each add.
        If edition_converted < 12 Then
            SV_load("Tbl_People")
            NEWSE_load("Tbl_People_Mirror")
            Dim NEWcmdBuilder As New OleDbCommandBuilder(NEWdataAdapterE)
            For yy = 0 To Maxrows_S_V

                Dim newrow As DataRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow
                Dim iperson_id = OLDSV1("Person_ID", yy)
                Dim isurname_id = OLDSV1("Surname_id", yy)
                newrow.Item("Person_id") = iperson_id
                newrow.Item("Surname_id") = isurname_id

                NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(newrow)
                NEWdataAdapterE.Update(NEW_Dtset_S_E, "Qry_1")
            Next
        End If
        Progress.Style = ProgressBarStyle.Marquee
        Current_Table.Text = "Analysing Data"
        Current_Table.Refresh()
        Application.DoEvents()
        'This code checks the file to make sure nothing is missing that it should have
        If edition_converted < 12 Then
            If edition_converted < 12 Then
                SV_load("Tbl_People")
                For yy = 0 To Maxrows_S_V
                    Dim PID As Integer = OLDSV1("Person_id", yy)
                    Dim SID As Integer = OLDSV1("surname_id", yy)
                    ' NEWSE_load takes a full SELECT here rather than a table name. Trim removes
                    ' the leading space that Str gives a positive number, so 42 becomes "42"
                    ' rather than " 42".
                    NEWSE_load("SELECT * FROM [tbl_personal_details] WHERE [person_id]= " & Trim(Str(PID)) & ";")
                    If MaxRows_S_E = -1 Then
                        Dim NEWcmdBuilder As New OleDbCommandBuilder(NEWdataAdapterE)
                        Dim newrow As DataRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow
                        newrow.Item("Person_id") = PID
                        NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(newrow)
                        NEWdataAdapterE.Update(NEW_Dtset_S_E, "Qry_1")
                    End If
                    NEWSE_load("SELECT * FROM [tbl_address] WHERE [surname_id]=" & Trim(Str(SID)) & ";")
                    If MaxRows_S_E = -1 Then
                        Dim NEWcmdBuilder As New OleDbCommandBuilder(NEWdataAdapterE)
                        Dim newrow As DataRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow
                        newrow.Item("Surname_id") = SID
                        NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(newrow)
                        NEWdataAdapterE.Update(NEW_Dtset_S_E, "Qry_1")
                    End If
                Next
            End If
        End If
        ' completed_cloud_process makes Upgrade_to_PC13_Cloud_improvments run at most once per
        ' process. The shared adoconnection is first pointed away from the old file and at the new
        ' one.
        If completed_cloud_process = 0 Then

            completed_cloud_process = -1
            adoconnection.Close()
            adoconnection = New OleDbConnection
            adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & To_path & Data_Base
            Decrypt_New_Database(To_path & Data_Base)

            adoconnection.Open()
            Upgrade_to_PC13_Cloud_improvments()
        End If
        ' From here on, errors while closing or crypting are passed over so that every cleanup
        ' step still runs.
        On Error Resume Next
        adoconnection.Close()
        adoconnection.Dispose()

        New_DB.Close()
        New_DB.Dispose()
        Application.DoEvents()
        ' Both files are crypted again now that no connection holds them.
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)
        Crypt_OLD_Database(To_path & Data_Base)

        ' When Database_Upgrading is 1, Crypt_Database is also called.
        If Database_Upgrading = 1 Then
            Crypt_Database()
        End If

    End Sub
    Private Sub Upgrade_DB_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub

    ''' <summary>
    ''' Runs the conversion in a fixed order: checks that both databases are free, Backup_File,
    ''' Prepare_Database_for_Conversion, clearing the target resource folders, Upgrade_DataBase,
    ''' copying resource folders, writing Loaded.dat and closing the form. Backup_File must come
    ''' before preparation because it sets Original_DB. Any exception, and a 0 from
    ''' Upgrade_DataBase, leads to Put_Back_old_DB, which ends the process.
    ''' </summary>
    Public Sub upgrade_now()
        Try
            ' End terminates the whole process at once.
            If Test_if_new_active() = 0 Then
                MsgBox("Unable to upgrade data files because another user currently has access to the database in this new version of Pastoral Care or you have just run this Conversion program in which case close the program and open it again to do another conversion. Please make sure all users are not running Pastoral Care on their computers before attempting to convert the data files.", vbInformation, Pc)
                End
            End If
            If Test_if_old_active() = 0 Then
                MsgBox("Unable to upgrade data files because another user currently has access to the old database files that you are wanting to upgrade. Please make sure all users are not running Pastoral Care on their computers before attempting to convert the data files.", vbInformation, Pc)
                End
            End If
            Backup_File()
            Prepare_Database_for_Conversion()
            ' Target resource folders are emptied first, so the copies below do not mix with files
            ' already at the new location.
            If Database_Upgrading = 1 Then
                ' remove any other resources out of the database
                RemoveFiles(To_path & "Nbook\", "*.FLL")
                RemoveFiles(To_path & "Portrait\", "*.JPG")
                RemoveFiles(To_path & "Email_History\", "*.*")
                RemoveFiles(To_path & "SMS_History\", "*.*")
                RemoveFiles(To_path & "Roster_History\", "*.*")
            End If
            Application.DoEvents()
            'Duplicate transfers all of the information from the old dB to the new
            'To make room for change in Database for a competing database was added or taken away
            'from current Database, then all that is needed is to add or delete the field
            'involved from within the fields collection for each relevent Table's count
            Dim Upgrade_Db_Finished As Integer = Upgrade_DataBase()
            ' A result of 0 means the old table list could not be read.
            If Upgrade_Db_Finished = 0 Then
                Put_Back_old_DB("Error in Upgrade_Database sub")
                Exit Sub
            End If
            If Database_Upgrading = 1 Then
                Try ' this code is needed just in case another person is already using the database if they are only looking then they are have already downloaded the dictionary file onto their PC
                    If edition_converted > 12 Then
                        Try
                            If File.Exists(local_setting_path & "Dictionary\User_Dictionary.txd") Then
                                FileCopy(local_setting_path & "Dictionary\User_Dictionary.txd", local_setting_path & "Dictionary\User_Dictionary.txd")
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    ' Moves notebooks, portraits and history files from the old database folder to
                    ' To_path.
                    Copy_Notes_Photos()

                Catch ex As Exception


                End Try
                ' Editions below 12 also register each referenced audio file in the global
                ' database; later editions only copy the .wav files.
                If edition_converted < 12 Then
                    copy_pre_version_12_audio()
                Else

                    Dim audio_copied As Integer = CopyFiles(Base_From_path & "\Audio", Base_to_path & "\Audio", "*.wav") 'copy over any audio notes
                    ' A Cloud_Change.dat marker holding the current time is written to each copied
                    ' folder when extra_resources is -1, and an existing marker is never
                    ' overwritten.
                    If extra_resources = -1 Then
                        If Not File.Exists(Base_to_path & "\Audio\Cloud_Change.dat") Then
                            Dim swr8 As StreamWriter
                            swr8 = File.CreateText(Base_to_path & "\Audio\Cloud_Change.dat")
                            swr8.WriteLine(Now)
                            swr8.Close()
                            swr8.Dispose()
                        End If
                    End If
                End If

                ' CopyFiles takes a source folder, a target folder and a file pattern. Custom gets
                ' two passes, one for *.CsD and one for *.CsR.
                Dim CarePlus_copied As Integer = CopyFiles(Base_From_path & "\CarePlus", Base_to_path & "\CarePlus", "*.*")
                Dim SMS_copied As Integer = CopyFiles(Base_From_path & "\SMS", Base_to_path & "\SMS", "*.Src")
                Dim Email_copied As Integer = CopyFiles(Base_From_path & "\Email", Base_to_path & "\Email", "*.Erc")
                Dim Letter_copied As Integer = CopyFiles(Base_From_path & "\Letter", Base_to_path & "\Letter", "*.CsL")
                If extra_resources = -1 Then
                    If Not File.Exists(Base_to_path & "\Letter\Cloud_Change.dat") Then
                        Dim swr8 As StreamWriter
                        swr8 = File.CreateText(Base_to_path & "\Letter\Cloud_Change.dat")
                        swr8.WriteLine(Now)
                        swr8.Close()
                        swr8.Dispose()
                    End If
                End If
                Dim Custom_DLL_copied As Integer = CopyFiles(Base_From_path & "\Custom", Base_to_path & "\Custom", "*.CsD")
                Dim Extra_Resources_Copy As Integer
                If extra_resources = -1 Then
                    Extra_Resources_Copy = -1
                End If
                Dim Custom_Form_copied As Integer = CopyFiles(Base_From_path & "\Custom", Base_to_path & "\Custom", "*.CsR")
                If extra_resources = -1 Or Extra_Resources_Copy = -1 Then
                    If Not File.Exists(Base_to_path & "\Custom\Cloud_Change.dat") Then
                        Dim swr8 As StreamWriter
                        swr8 = File.CreateText(Base_to_path & "\Custom\Cloud_Change.dat")
                        swr8.WriteLine(Now)
                        swr8.Close()
                        swr8.Dispose()
                    End If
                End If
                ' File.Copy without the overwrite flag throws when the target exists, so any
                ' existing copy is deleted first. Failures here are ignored so the rest of the
                ' upgrade can continue.
                Try
                    If File.Exists(Base_From_path & "\Global\Message_board.Glb") Then
                        If File.Exists(Base_to_path & "\Global\Message_board.Glb") Then
                            File.Delete(Base_to_path & "\Global\Message_board.Glb")
                        End If
                        File.Copy(Base_From_path & "\Global\Message_board.Glb", Base_to_path & "\Global\Message_board.Glb")
                    End If

                    If File.Exists(Base_From_path & "\Global\Scribble_Pad.dat") Then
                        If File.Exists(Base_to_path & "\Global\Scribble_Pad.dat") Then
                            File.Delete(Base_to_path & "\Global\Scribble_Pad.dat")
                        End If
                        File.Copy(Base_From_path & "\Global\Scribble_Pad.dat", Base_to_path & "\Global\Scribble_Pad.dat") 'copy over Scribble Pad from version 5
                    End If
                Catch ex As Exception

                End Try

                ' Loaded.dat in Church_Path records that a database was loaded, and it is written
                ' only if it is absent.
                Dim LoadedPath As String = Church_Path & "Loaded.dat"
                If Not File.Exists(LoadedPath) Then
                    Dim sw As StreamWriter
                    sw = File.CreateText(LoadedPath)
                    sw.Write("DataBase Loaded")
                    sw.Close()
                    sw.Dispose()
                End If

            End If


            ' Closing the form raises FormClosed, which removes lock.dat and disposes the form.
            Close()
        Catch ex As Exception
            ' The message and stack trace are passed to the restore dialog.
            Dim Description As String = ex.Message & vbCr & vbCr & ex.StackTrace
            Put_Back_old_DB(Description)
        End Try
    End Sub
    ''' <summary>
    ''' For editions below 12, copies each old .wav file that some tbl_address row names in
    ''' audio_note. It also registers the file in tbl_audio_note of the global database, unless a
    ''' row with the same file_name is already there. The old file is opened on adoconnection and
    ''' the global file on New_DB. On Error Resume Next makes any failing step fall through to the
    ''' next one.
    ''' </summary>
    Public Sub copy_pre_version_12_audio()
        On Error Resume Next
        'This routine copies over the audio notes
        'since the program is not yet fully set up to copy the audio notes 
        'this subroutine is quick fix but very specific since audio notes are now
        'obsolete
        ' ok let's now open the important databases
        adoconnection = New OleDbConnection
        adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Upgrade_DB_Path & Data_Base_Old & ";"
        Decrypt_Old_Database(Upgrade_DB_Path & Data_Base_Old)

        adoconnection.Open()
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)

        New_DB = New OleDbConnection
        ' Here New_DB points at the global database, not the converted one.
        New_DB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Global_path & Global_DB
        Decrypt_New_Database(Global_path & Global_DB)
        New_DB.Open()

        Crypt_OLD_Database(Global_path & Global_DB)
        ' tbl_audio_note from the global file is loaded once into QRY_1, and the duplicate check
        ' below scans it.
        NEWSE_load("tbl_audio_note")
        Dim NEWcmdBuilder As New OleDbCommandBuilder(NEWdataAdapterE)
        Dim d As New DirectoryInfo(Base_From_path & "\Audio\")
        Dim Files As FileInfo()
        Dim File_name As String
        Dim cloud_change As Integer
        Dim audio_exist As Integer
        Dim holding_audio As String
        Files = d.GetFiles("*.wav")
        Dim F As FileInfo
        Dim recs_copied As Integer = 0
        For Each F In Files
            File_name = F.ToString
            'Does the file exist in Tbl_audio more than once?
            SV_load("tbl_address")
            For yy = 0 To Startup_Shutdown.Maxrows_S_V
                Application.DoEvents()
                ' Matches the bare file name without regard to case, so Smith.WAV matches an
                ' audio_note of smith.wav. Only the first matching address row is acted on,
                ' because both branches below leave the loop.
                If UCase(File_name) = UCase(DataSet_S_V.SV1("audio_note", yy)) Then
                    ' Any earlier copy in the target folder is replaced.
                    If File.Exists(Base_to_path & "\Audio\" & File_name) Then
                        File.Delete(Base_to_path & "\Audio\" & File_name)
                    End If
                    File.Copy(Base_From_path & "\Audio\" & File_name, Base_to_path & "\Audio\" & File_name)
                    recs_copied = recs_copied + 1
                    cloud_change = -1
                    audio_exist = 0
                    ' search for any identical audio note files
                    For zz = 0 To Startup_Shutdown.MaxRows_S_E
                        holding_audio = Upgrade.NEWSE1("file_name", zz)

                        If UCase(holding_audio) = UCase(File_name) Then
                            audio_exist = -1
                            Exit For
                        End If
                    Next


                    ' A new entry gets a description built from the file name, such as "Smith.WAV
                    ' Audio Note from Previous Version".
                    If audio_exist = 0 Then
                        ' Now store the path and file name of audio note within database
                        Dim newrow As DataRow = Startup_Shutdown.NEW_Dtset_S_E.Tables("QRY_1").NewRow
                        newrow.Item("description") = File_name & " Audio Note from Previous Version"
                        newrow.Item("file_name") = File_name
                        Startup_Shutdown.NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(newrow)
                        Startup_Shutdown.NEWdataAdapterE.Update(Startup_Shutdown.NEW_Dtset_S_E, "Qry_1")
                        Exit For
                    Else
                        Exit For
                    End If

                End If
            Next

        Next
        adoconnection.Close()
        adoconnection.Dispose()

        ' The marker is written only if at least one audio file was copied.
        If cloud_change = -1 Then
            If Not File.Exists(Base_to_path & "\Audio\Cloud_Change.dat") Then
                Dim swr8 As StreamWriter
                swr8 = File.CreateText(Base_to_path & "\Audio\Cloud_Change.dat")
                swr8.WriteLine(Now)
                swr8.Close()
                swr8.Dispose()
            End If
        End If

        New_DB.Close()
        New_DB.Dispose()
        Crypt_OLD_Database(Global_path & Global_DB)
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Handles failure for upgrade_now. It closes both connections and restores Church_Path's
    ''' database from its Compact copy when preparation has run and the copy exists. It then
    ''' re-crypts the old file, shows msg, removes lock.dat and ends the process. On Error Resume
    ''' Next lets every step run even if a connection was never opened.
    ''' </summary>
    Public Sub Put_Back_old_DB(ByVal msg As String)
        On Error Resume Next
        New_DB.Close()
        New_DB.Dispose()
        adoconnection.Close()
        adoconnection.Dispose()

        If File.Exists(Church_Path & "Compact\" & Data_Base) Then
            If file_transfer = -1 Then
                If File.Exists(Church_Path & Data_Base) Then
                    File.Delete(Church_Path & Data_Base)

                End If
                File.Copy(Church_Path & "compact\" & Data_Base, Church_Path & Data_Base)

            End If
        End If
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)

        MsgBox("An error occurred during the conversion, the program has restored your old data files back to their original location." & vbCr & vbCr & "For further information as to What to do Next please refer to the document Unable To Upgrade Database found in the documents folder of the installation CD or by pressing the Windows 'Start' button then 'All Programs' then 'Documentation'" & vbCr & vbCr & "The actual error message was..." & vbCr & vbCr & msg, vbInformation + vbOKOnly, Pc)
        If File.Exists(Church_Path & "lock.dat") Then
            File.Delete(Church_Path & "lock.dat")
        End If
        End
    End Sub

    ''' <summary>
    ''' When Database_Upgrading is 1, copies resource folders from Upgrade_DB_Path to To_path by
    ''' file pattern. Notebook .fll files and .jpg portraits each get a Cloud_Change.dat marker when
    ''' extra_resources is -1. Email and SMS history are copied only for editions above 11, and
    ''' roster history takes both .sms and .phs files.
    ''' </summary>
    Public Sub Copy_Notes_Photos()
        If Database_Upgrading = 1 Then
            Dim nb As Integer = CopyFiles(Upgrade_DB_Path & "Nbook", To_path & "\Nbook", "*.fll")
            If extra_resources = -1 Then
                If Not File.Exists(To_path & "\Nbook\Cloud_Change.dat") Then
                    Dim swr7 As StreamWriter
                    swr7 = File.CreateText(To_path & "\Nbook\Cloud_Change.dat")
                    swr7.WriteLine(Now)
                    swr7.Close()
                    swr7.Dispose()
                End If
            End If

            Dim pp As Integer = CopyFiles(Upgrade_DB_Path & "Portrait", To_path & "\Portrait", "*.jpg")
            If extra_resources = -1 Then
                If Not File.Exists(To_path & "\Portrait\Cloud_Change.dat") Then
                    Dim swr7 As StreamWriter
                    swr7 = File.CreateText(To_path & "\Portrait\Cloud_Change.dat")
                    swr7.WriteLine(Now)
                    swr7.Close()
                    swr7.Dispose()
                End If
            End If
            If edition_converted > 11 Then
                Dim pp1 As Integer = CopyFiles(Upgrade_DB_Path & "Email_history", To_path & "\Email_History", "*.eml")
                Dim pp2 As Integer = CopyFiles(Upgrade_DB_Path & "SMS_History", To_path & "\SMS_History", "*.sms")
            End If
            Dim pp3 As Integer = CopyFiles(Upgrade_DB_Path & "Roster_History", To_path & "\Roster_History", "*.sms")
            Dim pp4 As Integer = CopyFiles(Upgrade_DB_Path & "Roster_History", To_path & "\Roster_History", "*.phs")
        End If
    End Sub


    ''' <summary>
    ''' Reads the old database's table list through the OLE DB schema and stores each user table
    ''' name in Table_Collect from index 0. Returns -1 on success and 0 when opening or reading
    ''' fails, which makes Upgrade_DataBase stop.
    ''' </summary>
    Public Function find_Table_Names() As Integer
        ' Prepares data collection so that it is in logic order
        Decrypt_Old_Database(Upgrade_DB_Path & Data_Base_Old)
        Dim cs1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Upgrade_DB_Path & Data_Base_Old & ";"
        Dim Schema As DataTable
        Dim old_dbConnection As New OleDbConnection(cs1)

        Try
            old_dbConnection.Open()
            Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)
            ' Four Nothing restrictions return every table. The TABLE_TYPE test keeps only user
            ' tables, dropping system tables and views, and MSysCompactError is excluded by name.
            Schema = old_dbConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, Nothing})
            Dim Counter2 As Integer = 0
            For i = 0 To Schema.Rows.Count - 1
                If Schema.Rows(i)("TABLE_TYPE").ToString = "TABLE" AndAlso _
                Schema.Rows(i)("TABLE_NAME").ToString <> "MSysCompactError" Then
                    Table_Collect(Counter2) = (Schema.Rows(i)("TABLE_NAME").ToString)
                    Counter2 = Counter2 + 1
                End If
            Next
            old_dbConnection.Close()
            old_dbConnection.Dispose()
            find_Table_Names = -1
        Catch ex As Exception
            old_dbConnection.Close()
            old_dbConnection.Dispose()
            find_Table_Names = 0
        End Try
    End Function
    ''' <summary>
    ''' Must run after Backup_File, because it replaces the file at To_path with a fresh master copy
    ''' and the current file then survives only in the backup slot. Upgrade_DB_Path is pointed at
    ''' From_path, which every later open of the old database uses.
    ''' </summary>
    Public Sub Prepare_Database_for_Conversion()
        'This routine prepares the database for conversion by making a duplicate database from the master database in the root path

        file_transfer = -1
        'Bring the master database into the compact  directory
        Upgrade_DB_Path = From_path
        ' File.Copy without overwrite fails if the target exists, so any existing file is removed
        ' first.
        If Dir(To_path & Data_Base, FileAttribute.Normal) <> "" Then
            File.Delete(To_path & Data_Base)

        End If
        ' Without a master copy, the backup made by Backup_File is put back in Church_Path and the
        ' process ends.
        If File.Exists(root_path & "master\" & Data_Base) = False Then
            File.Copy(Original_DB, Church_Path & Data_Base)
            MsgBox("Unable to access the master database file because it has been deleted from your system, please reload " & Pc & " again from the installation CD to recover the master database file.", MsgBoxStyle.Information, Pc)
            End
        End If


        File.Copy(root_path & "master\" & Data_Base, To_path & Data_Base)
        ' The global database is created from the master only when it is absent, so an existing
        ' one is kept.
        If File.Exists(Global_path & Global_DB) = False Then
            File.Copy(root_path & "master\" & Global_DB, Global_path & Global_DB)
        End If
    End Sub
    ''' <summary>
    ''' Copies the current database at To_path, under the name Pre_DB_Upgrade, into one of the slots
    ''' Backup1 to Backup5 under Church_Path. The first slot without that file is used; when all
    ''' five exist, the one with the oldest last-write time is replaced. For example, if all five
    ''' exist and slot 3 was written earliest, Counter2 ends at 3. The chosen path becomes
    ''' Original_DB.
    ''' </summary>
    Public Sub Backup_File()

        On Error Resume Next
        '    Backup copy of original file held in case of corruption by bug
        '    keeps 5 levels
        Dim backup_path As String
        Dim Counter2 As Integer
        ' Index 0 is unused; the slots are 1 to 5.
        Dim file_date(5) As Date

        For Counter1 As Integer = 1 To 5
            backup_path = Church_Path & "Backup" & Trim(Str(Counter1)) & "\" & Pre_DB_Upgrade
            If File.Exists(backup_path) Then

                file_date(Counter1) = File.GetLastWriteTime(backup_path)
            Else
                ' The first free slot is taken as is: backup_path already names it, so the
                ' oldest-slot search is skipped.
                GoTo 60

            End If
        Next
        Counter2 = 1
        For Counter1 = 1 To 5
            If file_date(Counter1) < file_date(Counter2) Then
                Counter2 = Counter1
            End If

        Next
        backup_path = Church_Path & "Backup" & Trim(Str(Counter2)) & "\" & Pre_DB_Upgrade
60:
        If File.Exists(To_path & Data_Base) Then

            If File.Exists(backup_path) Then
                File.Delete(backup_path)

            End If
            File.Copy(To_path & Data_Base, backup_path)
        End If

        Original_DB = backup_path
        Crypt_OLD_Database(backup_path)


    End Sub

    Private Sub Upgrade_DB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If File.Exists(Church_Path & "lock.dat") Then
            File.Delete(Church_Path & "lock.dat")
        End If
        Dispose()
    End Sub

    Private Sub Upgrade_DB_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

    End Sub

    ''' <summary>
    ''' The scaling calls must surround InitializeComponent, one before the designer builds the
    ''' controls and the rescale after.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Writes lock.dat in Church_Path while the form is open; FormClosed and Put_Back_old_DB delete
    ''' it.
    ''' </summary>
    Private Sub Upgrade_DB_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Lock_W As StreamWriter

        ' with older versions of vb.net there was a race condition between the memory buffers and the file system to the point that the lock file was kept within the memorty buffers At that point in time in vb.net there was no imediate file system guarentee of data delivery to the file system
        Lock_W = File.CreateText(Church_Path & "lock.dat")
        Lock_W.Write("Lock")
        Lock_W.Close()
        Lock_W.Dispose()

    End Sub
    ''' <summary>
    ''' Builds Final_Table_Order from Table_Collect: names listed in Table_Order come first in that
    ''' order, compared without regard to case, then every unlisted old table in schema order. It
    ''' also fills Reject_Tbl_Startup_Columns. For example, with old tables tbl_people, Extra and
    ''' tbl_surname during a full upgrade, the result is tbl_surname, tbl_people, Extra, keeping the
    ''' old spellings.
    ''' </summary>
    Public Sub order_tables()
        'This routine orders the database by the order of the tables to prevent the error message Child rows exist.
        If Database_Upgrading = 1 Then
            Table_Order(0) = "TBL_STARTUP"                          'This is in here so that if users have to go to the backup of the data this will be the fist row so easy to find
            Table_Order(1) = "Tbl_surname"
            Table_Order(2) = "Tbl_people"
            Table_Order(3) = "Tbl_people_Mirror"
            Table_Order(4) = "Tbl_family_date_setup"
            Table_Order(5) = "Tbl_family_group_setup"
            Table_Order(6) = "Tbl_flexi_setup"
            Table_Order(7) = "Tbl_group_setup"
            Table_Order(8) = "Tbl_individual_date_setup"
            Table_Order(9) = "Tbl_ministry_setup"
            Table_Order(10) = "Tbl_occupation_setup"
            Table_Order(11) = "Tbl_status_setup"
            Table_Order(12) = "Tbl_suburb_setup"
            Table_Order(13) = "Tbl_suburb"
            Table_Order(14) = "Tbl_Roll_project"
            Table_Order(15) = "Tbl_Roll_setup"
            Table_Order(16) = "Tbl_Roll_Date"
            Table_Order(17) = "Tbl_finance_project"
            Table_Order(18) = "Tbl_finance_date"
            Table_Order(19) = "Tbl_weekly_project"
            Table_Order(20) = "Tbl_weekly_group"
            Table_Order(21) = "Tbl_weekly_date"
            Table_Order(22) = "Tbl_roster_project"
            Table_Order(23) = "Tbl_roster_master_duty"
            Table_Order(24) = "Tbl_roster_date"
            Table_Order(25) = "Tbl_roster_duty"
            Table_Order(26) = "Tbl_roster_team"
            Table_Order(27) = "Tbl_roster_people"
            Table_Order(28) = "Tbl_roster_team_setup"
            Table_Order(29) = "Tbl_roster_build"
            Table_Order(30) = "Tbl_roster_duty_dont_do"
            Table_Order(31) = "Tbl_roster_memory"
            Table_Order(32) = "Tbl_roster_memory_list"
            Table_Order(33) = "Tbl_careplus_compliance"
            Table_Order(34) = "tbl_careplus_store_active_people"
            Table_Order(35) = "Tbl_careplus_risk"
            Table_Order(36) = "Tbl_careplus_status"
            Table_Order(37) = "Tbl_careplus_reviews"
            Table_Order(38) = "Tbl_careplus_procedure"
            Table_Order(39) = "Tbl_careplus_event"
            Table_Order(40) = "Tbl_careplus_comment"
            Table_Order(41) = "Tbl_careplus_incident"
            Table_Order(42) = "tbl_Careplus_incident_records"
            Table_Order(43) = "tbl_Careplus_application_records"
            Table_Order(44) = "tbl_Careplus_referee_records"
            Table_Order(45) = "tbl_careplus_template"
            Table_Order(46) = "tbl_careplus_flat_template"
            Table_Order(47) = "tbl_careplus_export_template"
            Table_Order(48) = "tbl_library_name"
            Table_Order(49) = "tbl_library_resource"
            Table_Order(50) = "tbl_library_catagory"
            Table_Order(51) = "tbl_library_asset"
            Table_Order(52) = "tbl_library_history"
            Table_Order(53) = "tbl_library_loan"
            Table_Order(54) = "tbl_library_on_hold"
            Table_Order(55) = "tbl_library_asset_catagory"
            Table_Order(56) = "tbl_list_name"
            Table_Order(57) = "tbl_list_groups"
            Table_Order(58) = "tbl_library_duplicate"
            Table_Order(59) = "tbl_relationship_setup"
            Table_Order(60) = "tbl_realtionship"
            Table_Order(61) = "tbl_realtionship_people"
            Table_Order(62) = "tbl_medical_setup"
            Table_Order(63) = "tbl_medical"
            Table_Order(64) = "tbl_visitation_setup"
            Table_Order(65) = "tbl_visitation_Team_Members"
            Table_Order(66) = "tbl_visitation_Request"
            Table_Order(67) = "Tbl_Registry_Commitment_Table"
            Table_Order(68) = "Tbl_Registry_Marriage_Table"
            Table_Order(69) = "Tbl_Registry_Funeral_Table"
            Table_Order(70) = "Tbl_Registry_Family_Link"
            Table_Order(71) = "Tbl_Venue_project_Setup"
            Table_Order(72) = "Tbl_Venue_Room_Setup"
            Table_Order(73) = "Tbl_Venue_Event_Setup"
            Table_Order(74) = "Tbl_Venue_Administrator_Setup"
            Table_Order(75) = "Tbl_Venue_Booking"
            Table_Order(76) = "Tbl_Venue_Booking_Details"
            Table_Order(77) = "Tbl_Venue_Booking_Room"
            Table_Order(78) = "Tbl_Venue_Booking_Administrator"
            Table_Order(79) = "Tbl_Venue_Booking_Exclusion"
            Table_Order(80) = "Tbl_Asset_Category_Setup"
            Table_Order(81) = "Tbl_Asset_Status_Setup"
            Table_Order(82) = "Tbl_Asset_Location_Setup"
            Table_Order(83) = "Tbl_Asset"
            Table_Order(84) = "Tbl_Asset_Compliance"
            Table_Order(85) = "Tbl_Asset_Stock_Date"
            Table_Order(86) = "Tbl_Sign_Department"
            Table_Order(87) = "Tbl_Sign_Class"
            Table_Order(88) = "Tbl_Sign_Student_Online"
            Table_Order(89) = "Tbl_Sign_Parent_Online"
            Table_Order(90) = "Tbl_Sign_Student_Offline"
            Table_Order(91) = "Tbl_Sign_Parent_Offline"
            Table_Order(92) = "Tbl_Sign_Date"
            Table_Order(93) = "Tbl_Sign_Teacher"
        Else
            Table_Order(0) = "TBL_STARTUP"
            Table_Order(1) = "Tbl_Label_Master_List"
            Table_Order(2) = "Tbl_Label_Data"
            Table_Order(3) = "Tbl_tag_Master_List"
            Table_Order(4) = "Tbl_tag_Data"
        End If
        ReDim Reject_Tbl_Startup_Columns(14)
        Reject_Tbl_Startup_Columns(0) = "VERSION"
        Reject_Tbl_Startup_Columns(1) = "FOLLOW_UP"
        Reject_Tbl_Startup_Columns(2) = "BOOKED_OUT_CODE"
        Reject_Tbl_Startup_Columns(3) = "BOOKED_OUT_PERSONS_NAME"
        Reject_Tbl_Startup_Columns(4) = "SCHEDULE1_ACTIVE"
        Reject_Tbl_Startup_Columns(5) = "SCHEDULE1_COMPLIANCE"
        Reject_Tbl_Startup_Columns(6) = "SCHEDULE1_EVENT"
        Reject_Tbl_Startup_Columns(7) = "SCHEDULE1_DAYS"
        Reject_Tbl_Startup_Columns(8) = "SCHEDULE1_TYPE"
        Reject_Tbl_Startup_Columns(9) = "SCHEDULE2_ACTIVE"
        Reject_Tbl_Startup_Columns(10) = "SCHEDULE2_COMPLIANCE"
        Reject_Tbl_Startup_Columns(11) = "SCHEDULE2_EVENT"
        Reject_Tbl_Startup_Columns(12) = "SCHEDULE2_DAYS"
        Reject_Tbl_Startup_Columns(13) = "SCHEDULE2_TYPE"
        Reject_Tbl_Startup_Columns(14) = "COMPACTING_TOTAL"
        Dim Counter1 As Integer
        Dim Counter2 As Integer
        Dim Counter3 As Integer
        Counter3 = 0
        ' Each placed name is blanked in Table_Collect, so a name is placed only once even if
        ' Table_Order listed it twice.
        For Counter1 = 0 To UBound(Table_Order)

            For Counter2 = 0 To UBound(Table_Collect)
                If Len(Table_Collect(Counter2)) > 0 Then
                    If UCase(Table_Order(Counter1)) = UCase(Table_Collect(Counter2)) Then
                        Final_Table_Order(Counter3) = Table_Collect(Counter2)
                        Counter3 = Counter3 + 1
                        Table_Collect(Counter2) = ""
                    End If
                End If
            Next
        Next
        ' Whatever is left in Table_Collect is appended after the known tables in its original
        ' order.
        For Counter2 = 0 To UBound(Table_Collect)
            If Len(Table_Collect(Counter2)) > 0 Then
                Final_Table_Order(Counter3) = Table_Collect(Counter2)
                Counter3 = Counter3 + 1
            End If

        Next
    End Sub

    ''' <summary>
    ''' Fills Column_Name from index 0 with the old table's column names from the OLE DB Columns
    ''' schema, restricted by table name in the third restriction slot. The fourth field of each
    ''' schema row is the column name. The caller's array needs a slot for every column, and slots
    ''' past the last column are left as they were.
    ''' </summary>
    Public Sub getAllColumnNames(ByVal tblname As String, _
                             ByRef Column_Name() As String)

        Dim myAdoConnection As OleDbConnection
        Dim myAdoCommand As New OleDbCommand


        Decrypt_New_Database(Upgrade_DB_Path & Data_Base_Old)
        Dim cs1 = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";" & "Data Source=" & Upgrade_DB_Path & Data_Base_Old & ";"
        myAdoConnection = New OleDbConnection(cs1)

        myAdoConnection.Open()
        myAdoCommand.Connection = myAdoConnection
        Crypt_OLD_Database(Upgrade_DB_Path & Data_Base_Old)
        Dim dt As DataTable = myAdoConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Columns, _
                                                        New Object() {Nothing, Nothing, tblname, Nothing})

        For r As Integer = 0 To dt.Rows.Count - 1

            Column_Name(r) = dt.Rows(r).Item(3).ToString

        Next

        myAdoConnection.Close()
        myAdoConnection.Dispose()
        dt.Dispose()
        myAdoCommand.Dispose()


    End Sub
    Private Sub Upgrade_DB_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Try
            If Loaded = 0 Then
                Loaded = -1
                ' Queued, so that it runs once ShowDialog's loop is going: upgrade_now ends with Close, which FormClosed's Dispose
                ' follows, and Mono raises Shown before that loop starts and then fails on the disposed form.
                BeginInvoke(New MethodInvoker(AddressOf upgrade_now))
            End If
        Catch ex As Exception
            ' Only a failure while queuing lands here and is reported through Error_Control.err;
            ' the upgrade itself reports its failures through Put_Back_old_DB.
            Dim Description As String = "It is suggested that you reboot your computer and try again. If this fails contact Pastoral Care via its web site and we will at no cost convert your database. The problem could have been caused by some corrupted data within your Database."
            Error_Control.err("Main conversion Launch", ex, Description, 0)
        End Try
    End Sub

    Private Sub Current_Table_Click(sender As Object, e As EventArgs) Handles Current_Table.Click

    End Sub

    Private Sub Updating_Click(sender As Object, e As EventArgs) Handles Updating.Click

    End Sub
End Class
