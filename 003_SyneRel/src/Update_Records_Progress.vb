' Shows a progress form that, once displayed, applies queued cloud changes to local data and then
' closes itself. The Shown handler waits for any zipping pause to end and loads the cloud record
' list. For each record it opens that record's database, unpacks the update file and applies it by
' update type, writing a log line for types below 4. It then runs the file-based updaters in a
' fixed order. Each updater turns queued deletion markers and replacement zips into local files.
' All of them reuse the file_names list and append their results to Process_Records at the shared
' Process_postion index.
Imports System.IO

Public Class Update_Records_Progress

    ''' <summary>
    ''' Releases the busy cursor set at the start of the Shown handler, then disposes the form so
    ''' the instance is not reused after it closes.
    ''' </summary>
    Private Sub Update_Records_Progress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Common_All.CursorFree()

        Me.Dispose()

        'form closing
    End Sub

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent, so the rescale step runs only after the
    ''' designer has created the controls.
    ''' </summary>
    Sub New()
        ' This call must be at the beginning of the New procedure.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' This call must be at the end of the New procedure.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call below
    End Sub

    Private Sub Update_Records_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A state of 1 starts the form minimised, and the Shown handler makes it topmost when the
        ' state is 0, so any other value leaves the window as the designer set it.
        If Main_Host_Window_State = 1 Then
            'minimise screen
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' Does all the update work in one pass on the UI thread. It waits, applies database records,
    ''' closes the database if anything was applied, runs the eight file updaters, pauses briefly
    ''' and disposes. Application.DoEvents in the waits keeps the form responsive.
    ''' </summary>
    Private Sub Update_Records_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'look for individual changes since last run identified by files
        Dim Times_Check As Integer
        Dim Check_db As Integer
        Dim Db_Opened As Integer
        Dim cur_db As Integer
        Dim Updated As Integer

        Try
            Call Common_All.CursorBusy()

            ' Waits until Pause_Events_while_Zipping is 0 or about ten timer units pass, for
            ' example with timer() at 500 the loop spins while timer() stays between 499 and 510.
            ' The lower bound ends the wait if the count drops back below the start, as when it
            ' wraps round.
            Times_Check = timer()
            Times_Check = Times_Check + 10
            'pause event whilst zipping up as can cause errors
            While Not (Pause_Events_while_Zipping = 0 Or Times_Check < timer() Or timer() < Times_Check - 11)
                Application.DoEvents()
            End While

            Call Redim_ID_Swaps()

            If Main_Host_Window_State = 0 Then
                Me.TopMost = True
            End If

            'remove memory
            Call Clean_Memory_Records()

            'set to no database open
            Current_opened_DB = -1

            'load in records
            If Load_In_cloud_Records(Check_db) <> 0 Then

                ' Check_db starts at 0 and the loop only runs if Load_In_cloud_Records fills it
                ' with the record count; left at 0 the range 0 To -1 runs no times.
                For cur_db = 0 To Check_db - 1

                    ' Type 1000 entries never open a database or reach the Select below; they only
                    ' set Current_opened_DB to 100, and only when an earlier entry in this run
                    ' already opened one.
                    If Update_Type(cur_db) = 1000 Then
                        'forced action upon criteria is used in alternative process, not via timer
                        If Db_Opened = -1 Then
                            Current_opened_DB = 100
                        End If

                    'open dbs
                    ElseIf OpenUpdateDB(Update_DB(cur_db)) = -1 Then
                        ' Db_Opened starts at 0 and is only ever set to -1, the numeric value of
                        ' True in VB, so it marks that at least one database opened during this
                        ' run.
                        Db_Opened = -1
                        'unpack update file
                        If Unpack_Updates(Update_File(cur_db), Update_File_Name_Only(cur_db)) = -1 Then
                            ' Set before any handler is called, so this entry's value is in place
                            ' while its update is applied.
                            Mac_address = Update_Mac_address(cur_db)

                            ' Types 1 to 3 pick a family handler and values above 3 go to the
                            ' pastoral care updater; zero or negative types match no Case but
                            ' still fall through to logging and the Updated flag.
                            Select Case Update_Type(cur_db)
                                Case 1
                                    Add_New_Family()

                                Case 2
                                    'add new person
                                    If Family_Not_locked(Update_Family_ID(cur_db)) = -1 Then
                                        ' Unlike type 3, which uses the family ID directly as
                                        ' Surname_Id, type 2 resolves the surname ID through
                                        ' Get_Correct_Surname_id first.
                                        Surname_Id = Get_Correct_Surname_id(Update_Family_ID(cur_db))
                                        Update_New_Person_Family()
                                        ' Called after the person is added, with the update's file
                                        ' name, so conflicts from this update are packed under
                                        ' that name.
                                        Zip_Up_Conflicts(Update_File_Name_Only(cur_db))
                                    End If

                                Case 3
                                    'update family details of demographic screen
                                    If Family_Not_locked(Update_Family_ID(cur_db)) = -1 Then
                                        Surname_Id = Update_Family_ID(cur_db)
                                        update_family()
                                        Zip_Up_Conflicts(Update_File_Name_Only(cur_db))
                                    End If

                                ' Covers every value from 4 upward except 1000, which the first
                                ' branch has already taken.
                                Case Is > 3
                                    'Update individual areas of finaces/pastoral care
                                    Call Update_Other_Pastoral_Care_Areas(Update_Type(cur_db), Update_User(cur_db), Update_File_Name_Only(cur_db))

                            End Select

                            'only create log report if cloud update
                            If Update_Type(cur_db) < 4 Then
                                ' Only types below 4 reach here, which includes the unmatched zero
                                ' or negative types; the pastoral care types write no log line.
                                Call Update_Log_Report(Update_User(cur_db))
                            End If

                            ' Set on any successful unpack, whatever the type, so one applied
                            ' record is enough to close the database after the loop.
                            Updated = -1

                        End If

                    End If

150:

                Next


                ' The database is closed once after the last record, not after each one.
                If Updated = -1 Then
                    'close db if last record added from another user
                    Call Close_Database()

                End If

            End If

100:

            ' The file updaters run even when no cloud records were loaded. They run in this
            ' order, and each clears and refills file_names, so none of them can rely on what
            ' another left in the list.
            Call Update_Custom_Directory()

            Call Update_Custom_Report()

            Call Update_Custom_Finance_Report()

            Call Update_Custom_Letter()

            Call Update_Main_Menu_Note()

            Call Update_Email_Templates()

            Call Update_Email_Signature_Templates()

            Call Update_SMS_Templates()

            ' A short settle pause, for example with timer() at 500 the loop spins while timer()
            ' is between 498 and 501, pumping messages so the form can repaint before it is
            ' disposed.
            Times_Check = timer()
            Times_Check = Times_Check + 1
            While Times_Check >= timer() AndAlso timer() >= Times_Check - 3
                Application.DoEvents()
            End While

            ' Reached only when nothing above threw; after a caught error the form stays open.
            Me.Dispose()

        Catch ex As Exception
            ' Every failure in this handler is recorded with code 72 before any message is
            ' considered.
            Call Error_Record(72, ex)

            ' The error message is shown to the user only when allow_Errors is -1; otherwise the
            ' failure is recorded silently.
            If allow_Errors = -1 Then
                err("Update Records", ex, "", 0)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Removes the cached host memory file before records are loaded; the file name is appended
    ''' directly, so PC_local_Settings_path must already end with a separator.
    ''' </summary>
    Sub Clean_Memory_Records()

        If File.Exists(PC_local_Settings_path + "Cloud_Host_Memory.dat") Then
            File.Delete(PC_local_Settings_path + "Cloud_Host_Memory.dat")
        End If

    End Sub

    ''' <summary>
    ''' Applies queued .GLB packages from Update_Queue_Folder into Global_path, one log entry per
    ''' package, and calls the main menu refresh once after all of them.
    ''' </summary>
    Public Sub Update_Main_Menu_Note()
        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.GLB")

        'if no files then return
        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim zip_file As String
            Dim unzip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                ' Despite its name, zip_file is the existing copy in Global_path; it is deleted
                ' first so the unpacked file replaces it.
                zip_file = Global_path + file_names.Items(lFiles).ToString

                unzip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                ' Unpacks the queued package into Global_path with its last character, the
                ' trailing separator, dropped.
                Call Unzip_Dropbox_files(unzip_file, Left1(Global_path, Len(Global_path) - 1))

                If File.Exists(unzip_file) Then
                    File.Delete(unzip_file)
                End If

                ' Each package adds one entry and advances the shared index, so the next writer
                ' appends after it.
                Process_Records(Process_postion) = "Main Menu Message Board"
                Process_postion = Process_postion + 1

            Next

            ' The refresh runs once per batch, not once per package.
            Call Cloud_Main_Menu_Note_Change_Update()

        Else

            ' With no queued packages, a file named just .GLB in Global_path is removed if
            ' present.
            If File.Exists(Global_path + ".GLB") Then
                File.Delete(Global_path + ".GLB")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Runs two passes over the queue. The first handles .CsLD deletion markers by removing the
    ''' matching local .Csl letter. The second unpacks .CsL packages into Custom_Letter_Path. Each
    ''' pass that finds files calls the letter refresh once.
    ''' </summary>
    Public Sub Update_Custom_Letter()

        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsLD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                ' Drops the five-character marker extension, so Letter1.CsLD gives
                ' Custom_Letter_Path plus Letter1, and .Csl is then added to it.
                del_file = Custom_Letter_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                ' File.Delete does not throw for a missing file, but a locked file or a missing
                ' folder would; the empty Catch lets the remaining markers still be processed.
                Try
                    File.Delete(del_file + ".Csl")
                Catch ex As Exception
                End Try

                Try
                    ' Also removes the user's letter preview file, so a stale preview of a deleted
                    ' letter is not shown.
                    If File.Exists(Preview_Path_User + ".CLt") Then
                        File.Delete(Preview_Path_User + ".CLt")
                    End If
                Catch ex As Exception

                End Try

                ' If this delete fails, the marker stays queued and is processed again on the next
                ' run.
                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Custom_Letter_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        ' The deletion pass above has already removed its .CsLD markers from the queue, so this
        ' pass only meets packages even where the pattern would also match the longer extension.
        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsL")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                ' The local file with the package's own name is removed first, so the unpacked
                ' content replaces it.
                del_file = Custom_Letter_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                ' Unpacks into Custom_Letter_Path with its trailing separator dropped, mirroring
                ' the Global_path handling above.
                Call Unzip_Dropbox_files(zip_file, Left1(Custom_Letter_Path, Len(Custom_Letter_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                ' Sub_Folder is the file name with its four-character extension removed, so
                ' Letter1.CsL logs "Custom Letter Updated - Letter1".
                Process_Records(Process_postion) = "Custom Letter Updated - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Custom_Letter_Change_Update()

        End If


    End Sub

    ''' <summary>
    ''' Follows the same two-pass pattern for finance reports. .CfrD markers delete local .Cfr
    ''' files, and .CFR packages are unpacked into Custom_Report_Path. It shares that folder and the
    ''' report refresh with the custom report and directory updaters.
    ''' </summary>
    Public Sub Update_Custom_Finance_Report()

        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CfrD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                ' Drops the five-character extension, so Budget.CfrD becomes Custom_Report_Path
                ' plus Budget, to which .Cfr is added.
                del_file = Custom_Report_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Cfr")
                Catch ex As Exception
                End Try

                Try
                    ' Removes the same .Crp preview file that the directory deletion pass also
                    ' removes.
                    If File.Exists(Preview_Path_User + ".Crp") Then
                        File.Delete(Preview_Path_User + ".Crp")
                    End If
                Catch ex As Exception

                End Try

                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        ' Windows matches file names without regard to case, so this pattern finds .cfr files as
        ' well as .CFR ones.
        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CFR")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Custom_Report_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Custom_Report_Path, Len(Custom_Report_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "Custom Finance Report Updated - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

    End Sub
    ''' <summary>
    ''' Same two-pass pattern for custom reports. .CsrD markers delete local .Csr files, and .CsR
    ''' packages are unpacked into Custom_Report_Path, with a report refresh after each pass that
    ''' found files.
    ''' </summary>
    Public Sub Update_Custom_Report()

        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsrD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                del_file = Custom_Report_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Csr")
                Catch ex As Exception
                End Try

                Try
                    ' Unlike the finance and directory passes, this removes the .Csr preview
                    ' rather than the .Crp one.
                    If File.Exists(Preview_Path_User + ".Csr") Then
                        File.Delete(Preview_Path_User + ".Csr")
                    End If
                Catch ex As Exception

                End Try

                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsR")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Custom_Report_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Custom_Report_Path, Len(Custom_Report_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "Custom Report Updated - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

    End Sub

    ''' <summary>
    ''' Same two-pass pattern for directories, stored alongside reports in Custom_Report_Path. .CsdD
    ''' markers delete local .Csd files and .CsD packages are unpacked, each pass ending with the
    ''' report refresh.
    ''' </summary>
    Public Sub Update_Custom_Directory()

        'unpack directories
        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsdD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                del_file = Custom_Report_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Csd")
                Catch ex As Exception
                End Try

                Try
                    If File.Exists(Preview_Path_User + ".Crp") Then
                        File.Delete(Preview_Path_User + ".Crp")
                    End If
                Catch ex As Exception

                End Try

                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.CsD")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Custom_Report_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Custom_Report_Path, Len(Custom_Report_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "Custom Directory Updated - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Custom_Reports_Change_Update()

        End If

    End Sub

    ''' <summary>
    ''' Same two-pass pattern for email templates in Email_path. .ErcD markers delete local .Erc
    ''' files, and .Erc packages are unpacked; no preview file is removed here.
    ''' </summary>
    Sub Update_Email_Templates()

        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.ErcD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                del_file = Email_path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Erc")
                Catch ex As Exception
                End Try


                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Email_Template_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.Erc")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Email_path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Email_path, Len(Email_path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "Email Template - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Email_Template_Change_Update()

        End If

    End Sub

    ''' <summary>
    ''' Same two-pass pattern for email signatures in Email_Signature_Path. .EsoD markers delete the
    ''' local .Eso file and the user's .Eso preview, and .Eso packages are unpacked.
    ''' </summary>
    Sub Update_Email_Signature_Templates()

        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.EsoD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                del_file = Email_Signature_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Eso")
                Catch ex As Exception
                End Try

                Try
                    If File.Exists(Preview_Path_User + ".Eso") Then
                        File.Delete(Preview_Path_User + ".Eso")
                    End If
                Catch ex As Exception

                End Try

                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Email_Signature_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.Eso")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Email_Signature_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Email_Signature_Path, Len(Email_Signature_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "Email Signature Template - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Email_Signature_Change_Update()

        End If


    End Sub

    ''' <summary>
    ''' Same two-pass pattern for SMS templates in Sms_Path. .SrcD markers delete local .Src files,
    ''' and .Src packages are unpacked; as with email templates, no preview file is touched.
    ''' </summary>
    Sub Update_SMS_Templates()
        'load in queue folder
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.SrcD")

        'delete files
        If file_names.Items.Count > 0 Then

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim temp_report_name As String

            For lFiles = 0 To file_names.Items.Count - 1

                temp_report_name = file_names.Items(lFiles).ToString

                del_file = Sms_Path + Left1(temp_report_name, Len(temp_report_name) - 5)

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Try
                    File.Delete(del_file + ".Src")
                Catch ex As Exception
                End Try


                Try
                    File.Delete(zip_file)
                Catch ex As Exception
                End Try

            Next

            Call Cloud_Sms_Template_Change_Update()

        End If

        'load in update files
        file_names.Items.Clear()

        Call Common_All.Load_File_Names_Full(file_names, Update_Queue_Folder, "*.Src")

        If file_names.Items.Count > 0 Then
            'unpack entire contents

            Dim lFiles As Integer
            Dim del_file As String
            Dim zip_file As String
            Dim Sub_Folder As String

            For lFiles = 0 To file_names.Items.Count - 1

                del_file = Sms_Path + file_names.Items(lFiles).ToString

                zip_file = Update_Queue_Folder + file_names.Items(lFiles).ToString

                Sub_Folder = Left1(file_names.Items(lFiles).ToString, Len(file_names.Items(lFiles).ToString) - 4)

                If File.Exists(del_file) Then
                    File.Delete(del_file)
                End If

                Call Unzip_Dropbox_files(zip_file, Left1(Sms_Path, Len(Sms_Path) - 1))

                If File.Exists(zip_file) Then
                    File.Delete(zip_file)
                End If

                Process_Records(Process_postion) = "SMS Template - " + Sub_Folder
                Process_postion = Process_postion + 1

            Next

            Call Cloud_Sms_Template_Change_Update()

        End If
    End Sub

    ''' <summary>
    ''' Adds one log line for a cloud update made by prs, naming either the deleted family file or
    ''' the family names and whether the family was locked.
    ''' </summary>
    Sub Update_Log_Report(prs As String)
        ' Any failing statement is skipped and the routine carries on, so a failure while reading
        ' names leaves the name string empty and no line is written.
        On Error Resume Next

        Dim all_family_surname_names As String = ""

        If Family_File_Deleted = -1 Then
            ' A deleted family file is reported from family_deleted_details, and the name lookup
            ' below is not run.
            Process_Records(Process_postion) = Current_Church_Name + " - " + family_deleted_details + " - File Deleted By " + prs
            Process_postion = Process_postion + 1

        Else

            ' Fills the name string that starts empty; the length check below relies on it being
            ' filled.
            Call Get_Family_Names(all_family_surname_names)

            Dim Conflict_appendix As String

            If Conflict_Happened = -1 Then
                Conflict_appendix = ""
            Else
                Conflict_appendix = ""
            End If


            ' No line is written when no family names came back.
            If Len(all_family_surname_names) > 0 Then

                ' surname_locked of 0 logs a normal update; any other value logs that the family
                ' file was in use and will be tried again on the next update.
                If surname_locked = 0 Then
                    Process_Records(Process_postion) = Current_Church_Name + " - " + all_family_surname_names + " - Updated by " + prs + Conflict_appendix
                    Process_postion = Process_postion + 1

                Else
                    Process_Records(Process_postion) = Current_Church_Name + " - " + all_family_surname_names + " - File currently locked as in use by another user, the next attempt to update will happen on next update."
                    Process_postion = Process_postion + 1

                End If

            End If

        End If

    End Sub

    Private Sub TotalBytesProgressBar_Click(sender As Object, e As EventArgs) Handles TotalBytesProgressBar.Click

    End Sub
End Class
