' Upgrades a Jet database file in place and is run once for the family database
' (Database_Upgrading = 1) and once for the global one (2). The Shown handler picks the file, path
' and table rules for that run, then queues upgrade_now. upgrade_now backs up the live file, moves
' it to the compact folder and puts a fresh copy of the master file at the live path. It then runs
' Upgrade_DataBase: find_Table_Names reads the old table list, order_tables sorts it into
' Final_Table_Order, and Duplicate_Database copies the old rows into the new file. Any failure
' goes to Put_Back_old_DB, which copies the compact file back, removes the lock files and ends the
' program.
Imports System.Data.OleDb
Imports System.IO
Public Class Upgrade_DB

    Dim Old_DB As OleDb.OleDbConnection
    Dim com As New OleDb.OleDbCommand
    Dim con As OleDb.OleDbConnection
    Public dataAdapterOld As OleDbDataAdapter
    Public dataAdapterNew As OleDbDataAdapter
    Public Old_Dataset, New_Dataset As New DataSet
    ''' <summary>
    ''' Set to -1 by Prepare_Database_for_Conversion right after the live file is copied into the
    ''' compact folder. Put_Back_old_DB copies that file back only when this flag is -1, so a
    ''' failure before the copy leaves the live path alone.
    ''' </summary>
    Dim file_transfer As Integer
    ''' <summary>
    ''' Names of the user tables in the old file, packed from index 0 by find_Table_Names.
    ''' order_tables blanks each entry it moves, so any name still present afterwards is one that
    ''' Table_Order does not list. There are 401 slots (0 to 400); a 402nd table raises an error
    ''' inside find_Table_Names' Try, which then returns 0.
    ''' </summary>
    Dim Table_Collect(400) As String
    ''' <summary>
    ''' Preferred copy order filled by order_tables. Unused slots stay Nothing, which UCase turns
    ''' into an empty string, so they never match a non-empty collected name.
    ''' </summary>
    Dim Table_Order(400) As String
    Dim Table_Done(400) As Integer
    ''' <summary>
    ''' Result of order_tables: the listed tables first, in Table_Order order, then any others in
    ''' schema order. Duplicate_Database skips empty slots both when counting and when copying.
    ''' </summary>
    Dim Final_Table_Order(400)
    ''' <summary>
    ''' Duplicate_Database declares its own 151-slot Fields array, which hides this one inside that
    ''' method.
    ''' </summary>
    Dim Fields(100) As String
    ''' <summary>
    ''' Set to -1 on the first Shown event, so the upgrade is queued only once even if the form is
    ''' shown again.
    ''' </summary>
    Dim Loaded As Integer
    ''' <summary>
    ''' File name used inside each of the Backup1 to Backup5 folders by Backup_File.
    ''' Upgrade_DB_Shown sets a different name for the family run and the global run.
    ''' </summary>
    Dim Pre_DB_Upgrade As String
    ''' <summary>
    ''' Tables whose old rows are not appended. search_single_table returns 0 for them, and
    ''' Duplicate_Database then writes old values into an existing row instead of adding rows.
    ''' Upgrade_DB_Shown resizes and fills it.
    ''' </summary>
    Dim Tables_Not_to_Add_records_To(1) As String
    ''' <summary>
    ''' Upper-case names of TBL_STARTUP columns whose old values are not copied, so the new file
    ''' keeps its own values there. Each field name is upper-cased before it is compared with this
    ''' list.
    ''' </summary>
    Dim Reject_Tbl_Startup_Columns() As String
    'This form does the database upgrade in stages and the same form is called twice
    'The first time the family database is upgraded and the second time the Global database is upgraded
    Private Sub Upgrade_DB_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
    End Sub
    ''' <summary>
    ''' Returns 0 when the old table list cannot be read, and upgrade_now then restores the old
    ''' file. Otherwise it orders the tables, copies the data and returns -1. Exceptions raised
    ''' during the copy are not caught here and reach upgrade_now's handler.
    ''' </summary>
    Function Upgrade_DataBase() As Integer
        ' Calls find_Table_Names to see if there are upgradable tables to work on
        If find_Table_Names() = 0 Then
            Upgrade_DataBase = 0
            Exit Function
        End If
        order_tables()
        Duplicate_Database()
        Upgrade_DataBase = -1
    End Function
    ''' <summary>
    ''' Copies every table in Final_Table_Order from the old compact file (Upgrade_DB_Path) into the
    ''' master copy at the live path. It uses the shared adoconnection and New_DB connections. Each
    ''' file is decrypted just before its connection opens, and Crypt_OLD_Database is called right
    ''' after the open, so the file is not left decrypted on disk during the copy.
    ''' </summary>
    Sub Duplicate_Database()
        '-----------------------------------------------------------------------------------------------
        adoconnection.Close()                                               'To set up the old database.
        ' adoconnection is shared state. It is rebuilt here so it points at the old compact copy
        ' rather than at whatever it last opened.
        adoconnection = New OleDbConnection
        adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & db_password & ";Data Source=" & Upgrade_DB_Path & ";"
        Decrypt_Old_Database(Upgrade_DB_Path)
        adoconnection.Open()
        Crypt_OLD_Database(Upgrade_DB_Path)
        '-----------------------------------------------------------------------------------------------------------
        'This line sets up the new base.                                    Start.
        New_DB = New OleDbConnection
        New_DB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & db_password & ";Data Source=" & Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade
        Decrypt_New_Database(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
        New_DB.Open()                                                       'To set up the new database.
        Crypt_OLD_Database(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
        '-------------------------------------------------------------------------------------------------
        '---------------  Work out the progress bar --------------------------------------------------------
        Dim counter, count_ute, row_count, desired_field, convert As Integer
        Dim found_it As Integer
        Dim tblnam, cur_row, reject_pos, Working_Out_Max_Steps, cur_row_x As Integer
        count_ute = 0
        ' This first pass only counts the filled slots to size the progress bar. For example, 12
        ' names give Progress.Maximum = 12, and the second pass moves the bar from 1 to 12.
        For counter = 0 To UBound(Final_Table_Order)
            If Len(Final_Table_Order(counter)) > 0 Then
                count_ute = count_ute + 1
            End If
        Next counter
        Working_Out_Max_Steps = count_ute
        Progress.Maximum = count_ute
        count_ute = 0
        For counter = 0 To UBound(Final_Table_Order)
            If Len(Final_Table_Order(counter)) > 0 Then
                If Developer_Edition = -1 Then
                    Label2.Text = Final_Table_Order(counter)
                End If
                count_ute = count_ute + 1
                Progress.Value = count_ute
                Updating.Refresh()
                Application.DoEvents()
                found_it = 0
                ' A fresh array for each table, so names left over from a wider earlier table
                ' cannot remain. A table with more than 151 columns makes getAllColumnNames raise
                ' an out-of-range error, which ends the upgrade through upgrade_now's handler.
                Dim Fields(150) As String
                getAllColumnNames(Final_Table_Order(counter), Fields)
                ' ------------------------Get Field name------------------------------------------------
                row_count = 0
                For desired_field = 0 To UBound(Fields)
                    Updating.Refresh()
                    Application.DoEvents()
                    If Len(Fields(desired_field)) > 0 Then
                        row_count = row_count + 1
                    End If
                Next desired_field
                OpenSV(Final_Table_Order(counter))
                NEWSE_load(Final_Table_Order(counter))
                ' The command builder derives insert and update commands from NEWdataAdapterE's
                ' select command; the Update call after the row loop needs them.
                Dim cmb_e As New OleDbCommandBuilder(NEWdataAdapterE)
                ' tblnam runs from 0 to MaxRowSV inclusive. The label shows counter, the 0-based
                ' slot index, so the first table reads as Step 0, and Str adds a leading space to
                ' each number.
                For tblnam = 0 To MaxRowSV
                    Current_Table.Text = "Step" & Str(counter) & " of " & Str(Working_Out_Max_Steps) & ", Section" & Str(tblnam) & " of" & Str(MaxRowSV)
                    ' A new row is built on every pass, but it is added to QRY_1 only when
                    ' found_it is -1.
                    Dim Newrow_E As DataRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow()
                    Application.DoEvents()
                    ' The result depends only on counter, so found_it has the same value on every
                    ' pass for one table: -1 means append the old rows, 0 means the table is in
                    ' Tables_Not_to_Add_records_To.
                    If search_single_table(counter) = -1 Then
                        found_it = -1
                    End If
                    Application.DoEvents()
                    For cur_row = 0 To row_count
                        If Len(Fields(cur_row)) > 0 Then
                            ' DUMMY_KEY columns are never copied, so the new file supplies its own
                            ' values for them.
                            If UCase(Fields(cur_row)) <> "DUMMY_KEY" Then
                                Updating.Refresh()
                                Application.DoEvents()
                                Dim temp_old
                                temp_old = OLDSV1(Fields(cur_row), tblnam)
                                ' A value is copied only when Upgrade_Null_Field is 0 after the
                                ' OLDSV1 call. Otherwise the target column keeps the value it
                                ' already has.
                                If Upgrade_Null_Field = 0 Then
                                    ' For excluded tables, old values go into an existing QRY_1
                                    ' row instead of a new one. For TBL_STARTUP, the columns in
                                    ' Reject_Tbl_Startup_Columns keep the master file's values.
                                    If found_it = 0 Then
                                        convert = 0
                                        If UCase(Final_Table_Order(counter)) = "TBL_STARTUP" Then
                                            Dim tx1 As String
                                            tx1 = UCase(Fields(cur_row))
                                            For reject_pos = 0 To UBound(Reject_Tbl_Startup_Columns)
                                                If tx1 = Reject_Tbl_Startup_Columns(reject_pos) Then
                                                    convert = -1
                                                    Exit For
                                                End If
                                            Next reject_pos
                                        End If
                                        If convert = 0 Then
                                            ' cur_row_x is never assigned in this method, so it
                                            ' stays at 0 and every section writes into the first
                                            ' row of QRY_1; a later section overwrites an earlier
                                            ' one column by column.
                                            NEW_Dtset_S_E.Tables("QRY_1").Rows(cur_row_x)(Fields(cur_row)) = temp_old
                                        End If
                                    Else
                                        Newrow_E(Fields(cur_row)) = temp_old
                                    End If
                                End If
                            End If
                        End If
                    Next cur_row
                    If found_it = -1 Then
                        NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(Newrow_E)
                    End If
                Next tblnam
                ' All rows built for this table are sent in one Update. A constraint or type error
                ' raised here propagates out to upgrade_now.
                NEWdataAdapterE.Update(NEW_Dtset_S_E, "Qry_1")
            End If
        Next counter
        ' From here on errors are skipped, so both connections are closed and the old file is
        ' re-encrypted even if one close fails.
        On Error Resume Next
        adoconnection.Close()
        adoconnection.Dispose()
        New_DB.Close()
        New_DB.Dispose()
        Application.DoEvents()
        Crypt_OLD_Database(Upgrade_DB_Path)
        Current_Table.Text = ""
    End Sub
    ''' <summary>
    ''' Returns 0 when Final_Table_Order(pos) matches a name in Tables_Not_to_Add_records_To,
    ''' ignoring case (for example TBL_STARTUP against "TBL_Startup"). It returns -1 otherwise,
    ''' including for an empty name.
    ''' </summary>
    Function search_single_table(ByVal pos As Integer) As Integer
        Dim jx As Integer
        For jx = 0 To UBound(Tables_Not_to_Add_records_To)
            If UCase(Final_Table_Order(pos)) = UCase(Tables_Not_to_Add_records_To(jx)) Then
                search_single_table = 0
                Exit Function
            End If
        Next
        search_single_table = -1
    End Function
    ''' <summary>
    ''' Runs the whole upgrade in this order: lock check, backup, swap in the master file, copy the
    ''' data, reopen. Every failure path goes to Put_Back_old_DB, which ends the program; on success
    ''' the form closes.
    ''' </summary>
    Sub upgrade_now()
        Dim sql As String
        Try
            ' If Test_if_active returns 0, the program ends at once, before any file is touched.
            If Test_if_active() = 0 Then
                Me.Focus()
                MsgBox("Unable to upgrade data files because another user is currently using Pastoral Care. Please make sure all users are not running Pastoral Care on their computers before attempting the upgrade." & vbCr & vbCr & "Pastoral Care is now going to shut down." _
                       , MsgBoxStyle.Information, Pc)
                End
            End If
60:
            ' The backup must come first, because Prepare_Database_for_Conversion deletes the live
            ' file.
            Backup_File()
            Prepare_Database_for_Conversion()
            If Upgrade_DataBase() = 0 Then
                Put_Back_old_DB("Error in Upgrade_Database sub")
                Exit Sub
            End If
            ' didnt_start_up is reset before each open, so a -1 afterwards can only come from that
            ' call.
            didnt_start_up = 0
            Open_Database()
            If didnt_start_up = -1 Then
                Put_Back_old_DB("Database couldn't open in the Open_Database sub")
                Exit Sub
            End If
            ' For the global run the global database must also open, and a failure there rolls
            ' back too.
            If Database_Upgrading = 2 Then
                didnt_start_up = 0
                Open_Global_Database_first_Time()
                If didnt_start_up = -1 Then
                    Put_Back_old_DB("Global Database couldn't open in  Open_Global_Database_first_Time sub")
                    Exit Sub
                End If
            End If
            ' Re-encrypts the old compact file at Upgrade_DB_Path before success is reported.
            Crypt_OLD_Database(Upgrade_DB_Path)
            Updating.Visible = False
            If Database_Upgrading = 1 Then
                Me.Focus()
                MsgBox("Your Family Database has been successfully upgraded", MsgBoxStyle.Information, Pc)
            End If
            If Database_Upgrading = 2 Then
                Me.Focus()
                MsgBox("Your Global Database has been successfully upgraded", MsgBoxStyle.Information, Pc)
            End If
            ' Closing raises FormClosed, which deletes both lock files and disposes the form.
            MyBase.Close()
        Catch ex As System.Exception
            ' The exception text and stack trace become the message that Put_Back_old_DB shows.
            sql = ex.Message & vbCr & vbCr & ex.StackTrace
            Put_Back_old_DB(sql)
        End Try
    End Sub
    ''' <summary>
    ''' Rolls back the upgrade. If this run copied the live file into the compact folder and that
    ''' copy still exists, it replaces whatever is at the live path. The method then encrypts both
    ''' files, shows msg, deletes the lock files and ends the program. Outside the developer
    ''' edition, errors along the way are skipped so the restore keeps going.
    ''' </summary>
    Sub Put_Back_old_DB(ByVal msg As String)
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        New_DB.Close()
        New_DB.Dispose()
        End_Program()
        ' Both tests are needed: the compact copy must exist and must be the one made by this run;
        ' otherwise the live path is left as it is.
        If File.Exists(Church_Path & "Compact\" & Data_Base_To_Upgrade) Then
            If file_transfer = -1 Then
                If File.Exists(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade) Then
                    File.Delete(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
                End If
                File.Copy(Church_Path & "compact\" & Data_Base_To_Upgrade, Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
            End If
        End If
        Crypt_OLD_Database(Upgrade_DB_Path)
        Crypt_Database()
        Me.Focus()
        MsgBox("An error occurred during the upgrade, the program has restored your old data files back to their original location." & vbCr & vbCr &
               "For further information as to what to do next please refer to the document Unable To Upgrade Database found by running the Pastoral Care Resource program found on your Windows desktop'" & vbCr & vbCr &
               "The actual error message was..." _
                & vbCr & vbCr & msg, MsgBoxStyle.Information, Pc)
        ' The lock files are removed here as well, because End stops the program without running
        ' the form's closing handlers.
        If File.Exists(Church_Path & "lock.dat") Then
            File.Delete(Church_Path & "lock.dat")
        End If
        Dim filetox As String
        filetox = Global_Path & "Lock.dat"
        If File.Exists(filetox) Then
            File.Delete(filetox)
        End If
        End
    End Sub
    ''' <summary>
    ''' Reads the old compact file's table list into Table_Collect. Only rows whose TABLE_TYPE is
    ''' "TABLE" are kept, which drops views and system tables, and MSysCompactError is dropped by
    ''' name. Returns -1 on success and 0 if opening or reading fails.
    ''' </summary>
    Function find_Table_Names() As Integer
        'This sub reads the table collection from the database and the table collection is a list of
        'Tables in the database
        'The list is in a large data table call schema as it is holding a lot of data about the table (Database).
        'I am only interested in the schema table "TABLE NAME" as this contains the table (database) names.
        'The data is cycled through reading all the rows in data table Schema and stored into a string array
        Decrypt_Old_Database(Upgrade_DB_Path)
        Dim connstring As String
        connstring = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & db_password & ";Data Source=" & Upgrade_DB_Path & ";"
        Dim objConn As OleDbConnection = New OleDbConnection(connstring)
        Dim objSchema As DataTable
        Try
            objConn.Open()
            'get system tables
            objSchema = objConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, Nothing})
            'Flesh out the table, eliminating unwanted shema rows
            Dim ia As Integer
            ' ix packs the names from index 0 with no gaps.
            Dim ix As Integer = 0
            For ia = 0 To objSchema.Rows.Count - 1
                If objSchema.Rows(ia)("TABLE_TYPE").ToString = "TABLE" Then
                    If objSchema.Rows(ia)("TABLE_NAME").ToString <> "MSysCompactError" Then
                        Table_Collect(ix) = objSchema.Rows(ia)("TABLE_NAME").ToString
                        ix = ix + 1
                    End If
                End If
            Next
            objConn.Close()
            objConn.Dispose()
            find_Table_Names = -1
        Catch ex As System.Exception
            objConn.Close()
            objConn.Dispose()
            find_Table_Names = 0
        End Try
    End Function
    ''' <summary>
    ''' Afterwards, the old live file exists only as Church_Path compact\name, Upgrade_DB_Path
    ''' points at it, and the live path holds a fresh copy of the master file. If the live file
    ''' cannot be deleted, or the master file is missing, the program ends after removing the lock
    ''' files.
    ''' </summary>
    Sub Prepare_Database_for_Conversion()
        'This copies a fresh version of the database from the master directory to the data directory
        'And gets the database ready to start updating
        If File.Exists(Data_Base_To_Upgrade_Path & "compact\" & Data_Base_To_Upgrade) Then
            File.Delete(Data_Base_To_Upgrade_Path & "compact\" & Data_Base_To_Upgrade)
        End If
        ' The copy is made before the delete below, and file_transfer is set right after it, so
        ' Put_Back_old_DB knows a restorable copy exists.
        FileCopy(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade, Church_Path & "compact\" & Data_Base_To_Upgrade)
        file_transfer = -1
        Upgrade_DB_Path = Church_Path & "compact\" & Data_Base_To_Upgrade
        ' Dir returns an empty string when the file is missing, so the delete is tried only when
        ' the live file is present.
        If Dir(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade) <> "" Then
            Try
                File.Delete(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
            Catch ex As System.Exception
                Me.Focus()
                MsgBox("Unable to access the master database file as another user is using it on the system or you have the Cloud Host program operating." & Carriage_R_D & "If all users are off the system and the Cloud Host program is shut down then please reboot this computer and try again." _
                        , MsgBoxStyle.Information, Pc)
                If File.Exists(Global_Path & "Lock.dat") Then
                    File.Delete(Global_Path & "Lock.dat")
                End If
                If File.Exists(Church_Path & "lock.Dat") Then
                    File.Delete(Church_Path & "lock.Dat")
                End If
                End
                Exit Sub
            End Try
        End If
        ' If the master file is missing, the old data is copied back to the live path first, so
        ' the program ends with the original file in place.
        If Not (File.Exists(root_path & "Master\" & Data_Base_To_Upgrade)) Then
            File.Copy(Church_Path & "compact\" & Data_Base_To_Upgrade, Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
            Me.Focus()
            MsgBox("Unable to access the master database file because it has been deleted from your system, please reload " & Pc & " again from the installation CD to recover the master database file." _
                   , MsgBoxStyle.Information, Pc)
            If File.Exists(Global_Path & "Lock.dat") Then
                File.Delete(Global_Path & "Lock.dat")
            End If
            If File.Exists(Church_Path & "lock.Dat") Then
                File.Delete(Church_Path & "lock.Dat")
            End If
            End
        End If
        ' The live path now holds the master schema, into which Duplicate_Database copies the old
        ' rows.
        File.Copy(root_path & "Master\" & Data_Base_To_Upgrade, Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade)
    End Sub
    ''' <summary>
    ''' Copies the live file into one of five rotating slots, Backup1 to Backup5 under Church_Path,
    ''' using the name in Pre_DB_Upgrade. The first missing slot is used; if all five exist, the one
    ''' with the earliest last-write time is overwritten. Outside the developer edition, errors are
    ''' skipped.
    ''' </summary>
    Sub Backup_File()
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        Dim filetox As String
        Dim dates(5) As Date
        Dim present_pos, backup_loop As Integer
        ' A missing slot jumps straight to the copy, with filetox already naming that slot. For
        ' example, if Backup1 and Backup2 exist and Backup3 does not, Backup3 receives the copy.
        For backup_loop = 1 To 5
            filetox = Church_Path & "Backup" & Trim(Str(backup_loop)) & "\" & Pre_DB_Upgrade
            If File.Exists(filetox) Then
                dates(backup_loop) = File.GetLastWriteTime(filetox)
            Else
                GoTo 60
            End If
        Next backup_loop
        ' dates(0) is not used. The search starts at slot 1 and replaces the choice only for a
        ' strictly earlier time, so if slots 2 and 4 share the oldest time, slot 2 is reused.
        present_pos = 1
        For backup_loop = 1 To 5
            If dates(backup_loop) < dates(present_pos) Then
                present_pos = backup_loop
            End If
        Next backup_loop
        filetox = Church_Path & "Backup" & Trim(Str(present_pos)) & "\" & Pre_DB_Upgrade
60:
        If File.Exists(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade) Then
            If File.Exists(filetox) Then
                File.Delete(filetox)
            End If
            File.Copy(Data_Base_To_Upgrade_Path & Data_Base_To_Upgrade, filetox)
        End If
        ' Crypt_OLD_Database is applied to the backup file once it has been copied.
        Crypt_OLD_Database(filetox)
    End Sub
    Private Sub Upgrade_DB_ContextMenuStripChanged(sender As Object, e As System.EventArgs) Handles Me.ContextMenuStripChanged
    End Sub
    ''' <summary>
    ''' Deletes both lock files that Upgrade_DB_Load created, then disposes the form.
    ''' </summary>
    Private Sub Upgrade_DB_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inform_Cloud_Aware_Has_changed()
        If File.Exists(Church_Path & "lock.dat") Then
            File.Delete(Church_Path & "lock.dat")
        End If
        Dim filetox As String
        filetox = Global_Path & "Lock.dat"
        If File.Exists(filetox) Then
            File.Delete(filetox)
        End If
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after
    ''' it, so the two calls wrap the designer layout.
    ''' </summary>
    Sub New()
        ' Use common scaling instructions
        Call Scale_Mode_Auto_Set(Me)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Restore Scale ratios
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Creates lock.dat in Church_Path and in Global_Path when absent, each holding the text "Lock
    ''' Created". An existing file is left as it is. Put_Back_old_DB, FormClosed and the failure
    ''' paths in Prepare_Database_for_Conversion delete these files again.
    ''' </summary>
    Private Sub Upgrade_DB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '=========================================================================================
        '========================================================================================= Test To see if a program is running   ===========
        '=========================================================================================
        Dim filetox As String
        filetox = Church_Path & "lock.dat"
        If Not File.Exists(filetox) Then
            Dim SW As StreamWriter
            SW = New StreamWriter(filetox)
            SW.Write("Lock Created")
            SW.Close()
            SW.Dispose()
        End If
        filetox = Global_Path & "lock.dat"
        If Not File.Exists(filetox) Then
            Dim SW As StreamWriter
            SW = New StreamWriter(filetox)
            SW.Write("Lock Created")
            SW.Close()
            SW.Dispose()
        End If
        '=========================================================================================
        '========================================================================================= Test To see if a program is running   ===========
        '=========================================================================================
    End Sub
    ''' <summary>
    ''' Fills Table_Order for the current run, with 94 names for the family run and 5 for the global
    ''' run, and sets the 14 rejected TBL_STARTUP columns. It then merges Table_Order with
    ''' Table_Collect into Final_Table_Order.
    ''' </summary>
    Sub order_tables()
        'just take the table collect off the old system files and make sure that the process
        'moves preloaded tables first  then copy in the ones not preloaded and apply the modifications made by
        'Pastoral Care.
        'There are two versions created, one for the Global databases and the other for the Family Databases
        Dim trojan, spider As Integer
        If Database_Upgrading = 1 Then
            Table_Order(0) = "TBL_STARTUP"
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
            '
            Table_Order(14) = "Tbl_Roll_project"
            Table_Order(15) = "Tbl_Roll_setup"
            Table_Order(16) = "Tbl_Roll_Date"
            '
            Table_Order(17) = "Tbl_finance_project"
            Table_Order(18) = "Tbl_finance_date"
            '
            Table_Order(19) = "Tbl_weekly_project"
            Table_Order(20) = "Tbl_weekly_group"
            Table_Order(21) = "Tbl_weekly_date"
            '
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
            '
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
            'End Care_Plus
            'Library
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
            'End Library
            'Relationship
            Table_Order(59) = "tbl_relationship_setup"
            Table_Order(60) = "tbl_realtionship"
            Table_Order(61) = "tbl_realtionship_people"
            'End Relationship
            'Medical
            Table_Order(62) = "tbl_medical_setup"
            Table_Order(63) = "tbl_medical"
            'End Medical
            'Visitation
            Table_Order(64) = "tbl_visitation_setup"
            Table_Order(65) = "tbl_visitation_Team_Members"
            Table_Order(66) = "tbl_visitation_Request"
            'End Visitation
            'Registry
            Table_Order(67) = "Tbl_Registry_Commitment_Table"
            Table_Order(68) = "Tbl_Registry_Marriage_Table"
            Table_Order(69) = "Tbl_Registry_Funeral_Table"
            Table_Order(70) = "Tbl_Registry_Family_Link"
            'End Registry
            'Venue 
            Table_Order(71) = "Tbl_Venue_project_Setup"
            Table_Order(72) = "Tbl_Venue_Room_Setup"
            Table_Order(73) = "Tbl_Venue_Event_Setup"
            Table_Order(74) = "Tbl_Venue_Administrator_Setup"
            Table_Order(75) = "Tbl_Venue_Booking"
            Table_Order(76) = "Tbl_Venue_Booking_Details"
            Table_Order(77) = "Tbl_Venue_Booking_Room"
            Table_Order(78) = "Tbl_Venue_Booking_Administrator"
            Table_Order(79) = "Tbl_Venue_Booking_Exclusion"
            'End Venue
            'Asset
            Table_Order(80) = "Tbl_Asset_Category_Setup"
            Table_Order(81) = "Tbl_Asset_Status_Setup"
            Table_Order(82) = "Tbl_Asset_Location_Setup"
            Table_Order(83) = "Tbl_Asset"
            Table_Order(84) = "Tbl_Asset_Compliance"
            Table_Order(85) = "Tbl_Asset_Stock_Date"
            'End Asset
            'Sign In
            Table_Order(86) = "Tbl_Sign_Department"
            Table_Order(87) = "Tbl_Sign_Class"
            Table_Order(88) = "Tbl_Sign_Student_Online"
            Table_Order(89) = "Tbl_Sign_Parent_Online"
            Table_Order(90) = "Tbl_Sign_Student_Offline"
            Table_Order(91) = "Tbl_Sign_Parent_Offline"
            Table_Order(92) = "Tbl_Sign_Date"
            Table_Order(93) = "Tbl_Sign_Teacher"
            'End Sign In
        End If
        If Database_Upgrading = 2 Then
            Table_Order(0) = "TBL_STARTUP"
            Table_Order(1) = "Tbl_Label_Master_List"
            Table_Order(2) = "Tbl_Label_Data"
            Table_Order(3) = "Tbl_tag_Master_List"
            Table_Order(4) = "Tbl_tag_Data"
        End If
        ReDim Reject_Tbl_Startup_Columns(13)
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
        'This routine loops through and selects the tables that exist in both the database
        'and the list of tables that can be updated built above
        'It then builds a new list called Final_Table_Order which orders the tables in the correct
        'table order and only includes tables that both exist in the database and are in the upgradable
        'list. This keeps the update process tailored to what uses and needs.
        Dim table_count As Integer
        ' Matching ignores case, and each matched name is blanked in Table_Collect so it appears
        ' only once. For example, with Table_Collect {Tbl_People, Extra, TBL_STARTUP}, TBL_STARTUP
        ' goes to slot 0, Tbl_People to slot 1, and the next loop puts Extra in slot 2. Names keep
        ' the spelling used in the database.
        For trojan = 0 To UBound(Table_Order)
            For spider = 0 To UBound(Table_Collect)
                If Len(Table_Collect(spider)) > 0 Then
                    If UCase(Table_Order(trojan)) = UCase(Table_Collect(spider)) Then
                        Final_Table_Order(table_count) = Table_Collect(spider)
                        table_count = table_count + 1
                        Table_Collect(spider) = ""
                    End If
                End If
            Next spider
        Next trojan
        ' Tables that Table_Order does not list follow the listed ones, in schema order.
        For trojan = 0 To UBound(Table_Collect)
            If Len(Table_Collect(trojan)) > 0 Then
                Final_Table_Order(table_count) = Table_Collect(trojan)
                table_count = table_count + 1
            End If
        Next trojan
    End Sub
    ''' <summary>
    ''' Fills Column_Name from index 0 with the column names of tblname in the old compact file,
    ''' using its own connection. Column 3 of the OLE DB Columns schema rowset is COLUMN_NAME. Slots
    ''' past the table's last column are left as they were.
    ''' </summary>
    Sub getAllColumnNames(tblname As String, ByRef Column_Name() As String)
        Dim ConnectionString As Object
        Dim iTable, jTable As Integer
        Dim obj As New OleDbCommand
        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & db_password & ";Data Source=" & Upgrade_DB_Path & ";"
        Dim objConn As New OleDbConnection(ConnectionString)
        objConn.Open()
        obj.Connection = objConn
        ' The third restriction limits the rows to tblname; the catalog, schema and column
        ' restrictions are Nothing.
        Dim tblSchema As DataTable = objConn.GetOleDbSchemaTable(OleDbSchemaGuid.Columns,
                                        New Object() {Nothing, Nothing, tblname, Nothing})
        For iTable = 0 To (tblSchema.Rows.Count - 1)
            Column_Name(iTable) = tblSchema.Rows(iTable)(3).ToString
        Next
        objConn.Close()
        objConn.Dispose()
        tblSchema.Dispose()
        obj.Dispose()
    End Sub
    Private Sub Upgrade_DB_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        If Loaded = 0 Then
            Loaded = -1
            ' Settings for each run type. The family run uses Family_DB in Church_Path and appends
            ' rows to every table except TBL_Startup. The global run uses Global_DB in Global_Path
            ' and excludes four tables. upgrade_now reads all of these values, so they must be set
            ' before it is queued.
            If Database_Upgrading = 1 Then
                Step_Label.Text = "Now Upgrading your Family DataBase"
                ReDim Tables_Not_to_Add_records_To(0)
                'This array is the list of tables that do not take any records  from the old database
                'The new database comes prepopulated with data and does not need the old data
                Tables_Not_to_Add_records_To(0) = "TBL_Startup"
                Data_Base_To_Upgrade = Family_DB
                Data_Base_To_Upgrade_Path = Church_Path
                Pre_DB_Upgrade = "Pre_Family_DB_Upgrade.pas"
            End If
            If Database_Upgrading = 2 Then
                Step_Label.Text = "Now Upgrading your Global DataBase"
                ReDim Tables_Not_to_Add_records_To(3)
                'This array is the list of tables that do not take any records  from the old database
                'The new database comes prepopulated with data and does not need the old data
                Tables_Not_to_Add_records_To(0) = "TBL_Startup"
                Tables_Not_to_Add_records_To(1) = "Church_DB_Names"
                Tables_Not_to_Add_records_To(2) = "Tbl_sms_setup"
                Tables_Not_to_Add_records_To(3) = "Tbl_email_setup"
                Data_Base_To_Upgrade = Global_DB
                Data_Base_To_Upgrade_Path = Global_Path
                Pre_DB_Upgrade = "Pre_Global_DB_Upgrade.pas"
            End If
            ' Also called in FormClosed, so it runs at both the start and the end of each run.
            Inform_Cloud_Aware_Has_changed()
            ' Queued, so that it runs once ShowDialog's loop is going: upgrade_now ends with Close, which FormClosed's
            ' Dispose follows, and Mono fails a dialog disposed in Shown.
            BeginInvoke(New MethodInvoker(AddressOf upgrade_now))
        End If
    End Sub
    Private Sub Current_Table_Click(sender As Object, e As EventArgs) Handles Current_Table.Click

    End Sub
End Class
