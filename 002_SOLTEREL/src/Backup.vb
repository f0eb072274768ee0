' Runs the backup form: the user picks where a backup goes (a rotating set of five folders on the
' local drive or in Dropbox, a flash drive, or a browsed file), and the form zips the Compact data
' folder there or uploads it. Backup_Data_Now drives a backup. Backup_Path chooses the target path
' and test_drive_exists probes it. create_zip and, for uploads, the upload progress dialog do the
' work. The form and the dialogs it opens pass results through shared values such as pass1, PassA
' and PassC, and clean_upload resets them. Backup_Load reads the settings from Backup_Options.dat,
' and Backup_FormClosing writes them back only when the change flag is set.
Imports System.IO
Public Class Backup
    ''' <summary>
    ''' Set by Backup_Load only once a custom backup folder has passed a write test. While it is
    ''' set, backups use the numbered folders under that folder and the Browse dialog starts there.
    ''' </summary>
    Private backup_manual_path As Integer
    Private upload_file As String
    ''' <summary>
    ''' Dirty flag, holding 0 or True (-1). The CheckedChanged handlers also fire while Backup_Load
    ''' restores settings, so Backup_Shown clears it afterwards so that only user edits count.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' loaded stays False until the first Shown event, which stops handlers from opening dialogs or
    ''' messages while settings are restored. Memory_Browse_folder keeps the last file chosen with
    ''' Browse.
    ''' </summary>
    Dim loaded As Integer, Memory_Browse_folder As String
    ''' <summary>
    ''' Destination option read from the settings file (0 hard drive, 1 browse, 2 flash, 3 Dropbox),
    ''' used to undo an option that cannot be combined with Auto Backup.
    ''' </summary>
    Dim Start_Memory As Integer
    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' Auto Backup is only allowed with the hard drive or Dropbox option, so the form first
        ' tries to restore the saved destination before it will close.
        If (Opt_Browse.Checked = True Or Opt_Flash.Checked = True) And Auto_Backup.Checked = True Then
            Select Case Start_Memory
                Case 0
                    Opt_HardDrive.Checked = True
                Case 1
                    Opt_Browse.Checked = True
                Case 2
                    Opt_Flash.Checked = True
                Case 3
                    Opt_Dropbox.Checked = True
            End Select
            ' Still Browse or Flash, either because the saved option was one of these or because
            ' no settings file existed, so closing is refused.
            If Opt_Browse.Checked = True Or Opt_Flash.Checked = True Then
                MsgBox("Unable to exit until you choose the correct Auto Backup option." _
                          & Carriage_R_D _
                          & "Auto Backup mode can only be enable when choosing either 'Local Hard Drive' or 'Dropbox'. Please choose one of these" _
                & " options.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If
        ' change is compared with -1 because the handlers store True in an Integer. Setting an
        ' option above also fires its handler, which marks the form as changed.
        If change = -1 And Auto_Backup.Checked = True Then
            ' Without the Cloud_Active.dat marker the notice is skipped and the form closes
            ' straight away.
            If Not System.IO.File.Exists(local_setting_path & "Cloud_Active.dat") Then GoTo 10
            MsgBox("Please Note:" _
                       & Carriage_R_D _
                       & "This work station has been configured to operate in Cloud Mode." _
                       & Carriage_R_D _
                       & "When in Cloud mode the option of enabling a Backup option when exiting and the Auto Backup mode " _
                       & "will not operate, these functions only work in 'Local Mode'", MsgBoxStyle.Information, Pc)
        End If
10:     Me.Close()
    End Sub
    Private Sub Backup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dispose()
    End Sub
    ''' <summary>
    ''' Runs one whole backup. It picks the path, probes the folder, deletes any old file at that
    ''' path and zips, and stops at the first step that reports failure. In upload mode the path is
    ''' a file named upload_file under local_setting_path, and the user choice of destination is
    ''' skipped.
    ''' </summary>
    Public Sub Backup_Data_Now()
        Try
            Dim Pth As String = ""
            If Upload_Backup_File = True Then
                Pth = local_setting_path & upload_file
                GoTo 20
            End If
10:         If Backup_Path(Pth) = True Then Exit Sub
20:         If test_drive_exists(Pth) = True Then
                ' Upload state is reset on each failing exit, so a later manual backup doesn't run
                ' as an upload.
                If Upload_Backup_File = True Then clean_upload()
                Exit Sub
            End If
            ' The existing archive in the chosen slot is removed so the zip is written fresh
            ' rather than added to it.
            If File.Exists(Pth) = True Then File.Delete(Pth)
            If create_zip(Pth) = True Then
                If Upload_Backup_File = True Then clean_upload()
                Exit Sub
            End If
            ' Set only after create_zip has reported success.
            Backup_Database_Complete = True
            If Upload_Backup_File = True Then
                ' The upload dialog takes the file name from PassA, and the zip sits in
                ' local_setting_path.
                PassA = upload_file
                Backup_Upload_Progress.ShowDialog()
                clean_upload()
                BeginInvoke(New MethodInvoker(AddressOf Close)) ' once its dialog runs: Mono fails a dialog closed and disposed in Load
            End If
            Exit Sub
        Catch ex As Exception
            err("Backup Activate", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False (0) when a test file can be written to and deleted from the folder of pth. It
    ''' returns True (-1), after telling the user, when that fails. The result uses the Integer
    ''' True/False convention of Backup_Path.
    ''' </summary>
    Private Function test_drive_exists(pth As String) As Integer
        Dim Pth_building As String = ""
        Try
            Try
                ' Scans backwards for the last backslash and passes its position to
                ' CommonFunction.Left1 to get the folder part. If pth has no backslash,
                ' Pth_building stays empty and the probe runs in the current directory.
                For loop1 = Len(pth) To 1 Step -1
                    If Mid(pth, loop1, 1) = "\" Then
                        Pth_building = CommonFunction.Left1(pth, loop1)
                        Exit For
                    End If
                Next
                If File.Exists(Pth_building & "test.dat") = True Then File.Delete(Pth_building & "test.dat")
                Dim InD As New StreamWriter(Pth_building & "test.dat")
                InD.WriteLine("Backup Test")
                InD.Close()
                InD.Dispose()
                If File.Exists(Pth_building & "test.dat") = True Then File.Delete(Pth_building & "test.dat")
                Return False
            Catch ex As Exception
                MsgBox("Unable to backup to the selected drive as a test file was unable to be created and deleted from the selected drive." _
                       & Carriage_R_D _
                       & "Please choose another Backup location.", MsgBoxStyle.Information, Pc)
                Return True
            End Try
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Resets every shared value used for uploads and deletes the temporary file the upload left.
    ''' That file is the error report when only a report was sent, and Upload_Information.txt in
    ''' Church_Path otherwise. It is called after every upload attempt, whether it succeeded or
    ''' failed.
    ''' </summary>
    Private Sub clean_upload()
        If Upload_Error_Report_Only = True Then
            If File.Exists(local_setting_path & Upload_Error_Report_Only_file) = True Then File.Delete(local_setting_path & Upload_Error_Report_Only_file)
        Else
            If File.Exists(Church_Path & "Upload_Information.txt") Then File.Delete(Church_Path & "Upload_Information.txt")
        End If
        Upload_Error_Report_Only_file = ""
        Upload_Error_Report_Only = False
        Upload_Backup_File = False
        PassC = ""
        PassA = 0
        pass1 = False
    End Sub
    Private Sub btn_backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_backup.Click
        Backup_Data_Now()
    End Sub
    ''' <summary>
    ''' Hands the job to Backup_Restore_Progress through the shared zipp settings. Mode 1 with
    ''' Source set to the Compact folder under Church_Path, and FileName as the archive to write.
    ''' pass1 is cleared first so that only the dialog can set it.
    ''' </summary>
    Public Function create_zip(pth As String) As Integer
        Try
            zipp.Mode = 1
            zipp.FileName = pth
            zipp.Source = Church_Path & "Compact"
            zipp.Message = "The backup file has successfully been created at - " & vbCr & vbCr & pth
            zipp.Caption = "Backing Up Files"
            zipp.zip_error = "An error occurred while attempting to backup your files"
            pass1 = False
            Backup_Restore_Progress.ShowDialog()
            ' The dialog leaves pass1 at 1 to signal that the backup must stop. True then makes
            ' Backup_Data_Now exit before it marks the backup complete.
            If pass1 = 1 Then Return True
            Return False
        Catch ex As Exception
            Dim MSG As String = "An error occurred while attempting to make a backup file, this backup was not successful"
            err("Backup Activate", ex, MSG, 0)
            ' The error is logged with its message, and True aborts the backup in the same way as
            ' a failed dialog.
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Fills pth with the target file for the chosen option and returns False to go on or True to
    ''' abort. If no option is checked, the code falls through to the final Return True.
    ''' </summary>
    Public Function Backup_Path(ByRef pth As String) As Integer
        ' For Dropbox, the folder text must have been set up. The rotation slot is chosen, then a
        ' probe file is written next to it to confirm the path can be written.
        If Opt_Dropbox.Checked = True Then
            If dropbox_Folder.Text = "NOT SETUP" Then
                MsgBox("Unable to save data to DropBox as it is yet to be configured", MsgBoxStyle.Information, Pc)
                GoTo 20
            End If
            Auto_find_DropBox(pth)
10:         Try
                If File.Exists(pth & "Test.dat") Then File.Delete(pth & "Test.dat")
                Dim Write As New StreamWriter(pth & "Test.dat")
                Write.WriteLine(Now)
                Write.Close()
                Write.Dispose()
                If File.Exists(pth & "Test.dat") Then File.Delete(pth & "Test.dat")
            Catch ex As Exception
                MsgBox("The Back up program failed creating a test file in the path.." _
                       & Carriage_R_D _
                       & pth _
                       & Carriage_R_D _
                       & "Please confirm that you have the correct Dropbox path setup", MsgBoxStyle.Information, Pc)
                GoTo 20
            End Try
            Return False
        ElseIf Opt_HardDrive.Checked = True Then
            auto_find(pth)
            Return False
        ElseIf Opt_Flash.Checked = True Then
            ' The USB dialog returns its folder in PassA and sets pass1 to True if the user backed
            ' out.
            pass1 = False
            USB_Backup_Restore.ShowDialog()
            If pass1 = True Then Return True
            pth = PassA & Backup_file
            Return False
        ElseIf Opt_Browse.Checked = True Then
            ' The dialog starts in the custom default folder when one is active outside Cloud
            ' mode. Otherwise it starts in the folder of the last browsed file, or in
            ' local_Data_Saving_Folder if none was kept.
            Dim The_backup_file As New SaveFileDialog
            If backup_manual_path = True And Cloud_Active = False Then
                The_backup_file.InitialDirectory = Backup_Default_Path
            Else
                If Len(Memory_Browse_folder) = 0 Then
                    pth = local_Data_Saving_Folder
                Else
                    pth = IO.Path.GetDirectoryName(Memory_Browse_folder)
                End If
                The_backup_file.InitialDirectory = pth
            End If
            The_backup_file.Filter = "Zip|*.zip"
            The_backup_file.Title = "Backup Pastoral Care to..."
            The_backup_file.FileName = Backup_file
            If The_backup_file.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return True
            If The_backup_file.FileName = "" Then
                MsgBox("Unable to Backup as no filename was selected", MsgBoxStyle.Information, Pc)
                Return True
            End If
            pth = The_backup_file.FileName
            ' Remembered, and written to the settings file on close, so the next Browse starts in
            ' the same folder.
            Memory_Browse_folder = pth
            Return False
        End If
20:     Return True
    End Function
    ''' <summary>
    ''' MkDir fails on folders that already exist, and On Error Resume Next lets that be ignored, so
    ''' calling this before every hard drive backup is harmless. Nothing is created unless a custom
    ''' backup folder is in use.
    ''' </summary>
    Public Sub make_Backup_folders()
        On Error Resume Next
        If backup_manual_path = True Then
            MkDir(Backup_Actual_Path & "Backup1")
            MkDir(Backup_Actual_Path & "Backup2")
            MkDir(Backup_Actual_Path & "Backup3")
            MkDir(Backup_Actual_Path & "Backup4")
            MkDir(Backup_Actual_Path & "Backup5")
        End If
    End Sub
    ''' <summary>
    ''' Sets pth to the next slot of the five-slot rotation Backup1 to Backup5 under
    ''' Backup_Actual_Path. Outside the Developer Edition, errors are swallowed and pth keeps
    ''' whatever it was last given.
    ''' </summary>
    Public Sub auto_find(ByRef pth As String)
        If Developer_Edition = True Then
        Else
            On Error Resume Next
        End If
        Dim Oldest_Date As Integer
        make_Backup_folders()
        Dim carr(5) As DateTime

        ' The first slot with no backup file is used at once, because pth already holds its path
        ' when the GoTo jumps to the end. Example: slots 1 and 2 exist and slot 3 is empty, so the
        ' result is Backup3.
        For index = 1 To 5
            pth = Backup_Actual_Path & "Backup" & Trim(Str(index)) & "\" & Backup_file
            If File.Exists(pth) = False Then GoTo 60
            carr(index) = File.GetLastWriteTime(pth)
        Next
        Oldest_Date = 1
        ' All five exist, so the slot with the oldest last-write time is overwritten. The test is
        ' a strict "<", so on a tie the lowest slot number wins. Index 0 of carr is never filled.
        For index = 1 To 5
            If carr(index) < carr(Oldest_Date) Then
                Oldest_Date = index
            End If
        Next
        pth = Backup_Actual_Path & "Backup" & Trim(Str(Oldest_Date)) & "\" & Backup_file
60:
    End Sub
    ''' <summary>
    ''' Same rotation as auto_find, but rooted in the Dropbox folder. It overwrites the shared
    ''' Backup_Actual_Path to do so, and Backup_Load sets that value again on each load.
    ''' </summary>
    Public Sub Auto_find_DropBox(ByRef pth As String)
        If Developer_Edition = True Then
        Else
            On Error Resume Next
        End If
        Dim Oldest_Date As Integer
        Backup_Actual_Path = Trim(dropbox_Folder.Text) & Dropbox_Backup_Folder
        Make_DropBox_Backup_folders(Backup_Actual_Path)
        Dim carr(5) As Date
        For index = 1 To 5
            pth = Backup_Actual_Path & "Backup" & Trim(Str(index)) & "\" & Backup_file
            If File.Exists(pth) = False Then GoTo 60
            carr(index) = File.GetLastWriteTime(pth)
        Next
        Oldest_Date = 1
        For index = 1 To 5
            If carr(index) < carr(Oldest_Date) Then
                Oldest_Date = index
            End If
        Next
        pth = Backup_Actual_Path & "Backup" & Trim(Str(Oldest_Date)) & "\" & Backup_file
60:
    End Sub
    ''' <summary>
    ''' Saves settings only if something changed since the form was shown. The startup table fields
    ''' go through Open, Edit and then Save in that order, and Backup_Options.dat is then rewritten.
    ''' </summary>
    Private Sub Backup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If change = 0 Then Exit Sub
        DB_Global_Edit_Single.OpenGSE("Tbl_startup")
        DB_Global_Edit_Single.EditGSE("Backup_On_Exit", 0, Exit_Backup.Checked)
        Backup_On_Exit = Exit_Backup.Checked
        Dim Auto_amount As Integer = Val(Trim(Backup_Times.Text))
        ' Backup_Times allows digits only, but blank or zero still gives 0 here, so at least 1 is
        ' stored.
        If Auto_amount < 1 Then Auto_amount = 1
        DB_Global_Edit_Single.EditGSE("Auto_Backup_Amount", 0, Auto_amount)
        DB_Global_Edit_Single.EditGSE("Auto_Backup", 0, Auto_Backup.Checked)
        DB_Global_Edit_Single.SaveGSE()

        Backup_On_Exit_Auto = Auto_Backup.Checked
        Backup_On_Exit_Auto_amount = Auto_amount
        Dim C_Global_DB As Integer = 0
        Dim C_Church_Notes As Integer = 0
        Dim C_Church_Portraits As Integer = 0
        Dim C_History As Integer = 0
        Dim C_Audio_Notes As Integer = 0
        Dim C_Reserved1 As Integer = 0
        Dim C_Reserved2 As Integer = 0
        Dim C_Reserved3 As Integer = 0
        Dim Start_at As Integer

        Dim Dropbox_Value As String
        ' "Drop Box Active" marks automatic Dropbox detection. Backup_Load looks for this exact
        ' text on the first line and otherwise takes the line as a manual folder.
        If Manual_button.Checked = True Then
            Dropbox_Value = dropbox_Folder.Text
        Else
            Dropbox_Value = "Drop Box Active"
        End If

        Dim Disable_Exit As Integer = Exit_Backup.Checked
        Dim Auto_Backup_option As Integer = Auto_Backup.Checked

        ' Start_at stays 0 (hard drive) if no destination is checked.
        If Opt_HardDrive.Checked = True Then Start_at = 0
        If Opt_Browse.Checked = True Then Start_at = 1
        If Opt_Flash.Checked = True Then Start_at = 2
        If Opt_Dropbox.Checked = True Then Start_at = 3

        If Chk_GlobalDB.Checked = True Then C_Global_DB = 1
        If Chk_Notes.Checked = True Then C_Church_Notes = 1
        If Chk_Portraits.Checked = True Then C_Church_Portraits = 1
        If Chk_History.Checked = True Then C_History = 1
        If chk_Audio.Checked = True Then C_Audio_Notes = 1

        ' The line order here must match the reads in Backup_Load: Dropbox value, default folder,
        ' last browsed file, destination code, then five 0/1 include flags. The three reserved
        ' lines that follow are written as 0 but are not read.
        If File.Exists(local_setting_path & "Backup_Options.dat") = True Then File.Delete(local_setting_path & "Backup_Options.dat")
        Dim Backup_Options As New StreamWriter(local_setting_path & "Backup_Options.dat")
        Backup_Options.WriteLine(Dropbox_Value)
        Backup_Options.WriteLine(Backup_Default_Path)
        Backup_Options.WriteLine(Memory_Browse_folder)
        Backup_Options.WriteLine(Start_at)

        Backup_Options.WriteLine(C_Global_DB) : Backup_Options.WriteLine(C_Church_Notes)
        Backup_Options.WriteLine(C_Church_Portraits) : Backup_Options.WriteLine(C_History)
        Backup_Options.WriteLine(C_Audio_Notes) : Backup_Options.WriteLine(C_Reserved1)
        Backup_Options.WriteLine(C_Reserved2) : Backup_Options.WriteLine(C_Reserved3)

        Backup_Options.Close()
        Backup_Options.Dispose()

    End Sub

    Private Sub Backup_HelpButtonClicked(sender As Object, e As ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked

    End Sub

    Private Sub Backup_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' LoadHelpKey receives every key press together with the form Tag.
        LoadHelpKey(e, Tag)
    End Sub

    Private Sub Backup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Ctrl+Z produces character code 26, and it opens the hidden upload menu.
        If Asc(e.KeyChar) = 26 Then
            Load_Method()
        End If
    End Sub
    ''' <summary>
    ''' pass2 = 2 is set only while the password dialog is open. The dialog then leaves its choice
    ''' in pass1: 1 for a remote upload of a fresh backup, 2 for uploading any chosen file, and 3
    ''' for sending only an error report.
    ''' </summary>
    Private Sub Load_Method()
        pass1 = 0
        pass2 = 2
        Upload_Error_Report_Only = 0
        Download_PassWord.ShowDialog()
        pass2 = 0
        If pass1 = 1 Then Load_Upload_Data()
        If pass1 = 2 Then Load_Upload_Data_Manually()
        If pass1 = 3 Then
            PassA = ""
            pass1 = 0
            ' clean_upload later clears this flag, and it selects the error report file for
            ' deletion.
            Upload_Error_Report_Only = True
            A_Remote.ShowDialog()
            If pass1 = 1 Then
                PassA = Upload_Error_Report_Only_file
                Backup_Upload_Progress.ShowDialog()
                clean_upload()
                Me.Close()
                CursorFree()
            Else
                clean_upload()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits the chosen file at its last backslash into the name in PassA and the folder in PassB,
    ''' as the upload dialog expects. manual_upload is set only while that dialog runs.
    ''' </summary>
    Public Sub Load_Upload_Data_Manually()
        Try
            Dim Upload_Dialog As New OpenFileDialog
            Upload_Dialog.InitialDirectory = local_Data_Saving_Folder
            Upload_Dialog.Filter = "All Files|*.*"
            Upload_Dialog.Title = "Upload file to Pastoral Care..."
            If Upload_Dialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If Upload_Dialog.FileName = "" Then
                MsgBox("Unable to Upload a file as no filename was selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim Pth As String = Upload_Dialog.FileName
            For loop1 = Len(Pth) To 1 Step -1
                If Mid(Pth, loop1, 1) = "\" Then
                    PassA = CommonFunction.Right1(Pth, Len(Pth) - loop1)
                    PassB = CommonFunction.Left1(Pth, loop1)
                    Exit For
                End If
            Next
            manual_upload = True
            Backup_Upload_Progress.ShowDialog()
            manual_upload = False
            clean_upload()
        Catch ex As Exception
            MsgBox("The Following error occurred while trying to upload the file" & vbCr & vbCr & ex.Message, MsgBoxStyle.Information, Pc)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Remote upload of a new backup. A_Remote must set pass1 to 1 and supply PassC. Otherwise the
    ''' state is reset and the form closes after the current event, so Close never runs inside Load.
    ''' </summary>
    Private Sub Load_Upload_Data()
        Try
            PassA = ""
            pass1 = False
            A_Remote.ShowDialog()
            If pass1 <> 1 Then clean_upload() : BeginInvoke(New MethodInvoker(AddressOf Close)) : Exit Sub
            Dim Pth As String = local_setting_path
            ' In .NET custom formats both the escaped and the plain underscore are copied as text,
            ' so the name reads PassC_day_month_year_hour_minute_second.zip with two digits for
            ' each part except the year.
            Dim DateM As String = Now.ToString("dd\_MM\_yyyy_HH_mm_ss")
            Dim Upload_Name As String = PassC & "_" & DateM & ".zip"
            Try
                ' The name without .zip is put on the clipboard. Clipboard failures are ignored so
                ' the upload still goes ahead.
                Clipboard.Clear()
                Clipboard.SetText(PassC & "_" & DateM)
            Catch ex As Exception

            End Try
            ' Upload mode makes Backup_Data_Now build its path from upload_file and skip the
            ' destination options.
            Upload_Backup_File = True
            upload_file = Upload_Name
            Backup_Data_Now()
            Exit Sub
        Catch ex As Exception
            MsgBox("The Following error occurred while trying to upload the file" & vbCr & vbCr & ex.Message, MsgBoxStyle.Information, Pc)
            Exit Sub
        End Try
    End Sub
    Sub New()
        ' The scaling mode is set before the designer controls are built, and the rescale is
        ' applied after them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Backup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For an automatic backup on exit, the form opens as a small strip that stays on top, and
        ' Backup_Shown runs the backup and closes it.
        If Auto_Backup_On_Exit = True Then
            Me.Height = 126
            Me.Top = Me.Top + 30
            Me.Text = ""
            Me.TopMost = True
            Panel1.Visible = True
        End If
        If Cloud_Active = True Then Backup_Path_Option = False
        ' Setting these boxes fires their handlers before loaded is set, so Backup_Shown later
        ' clears change.
        Exit_Backup.Checked = Backup_On_Exit
        Auto_Backup.Checked = Backup_On_Exit_Auto
        If Backup_On_Exit_Auto_amount < 1 Then Backup_On_Exit_Auto_amount = 1
        Backup_Times.Text = Backup_On_Exit_Auto_amount
        ' Cleared first, so a missing settings file means no custom folder.
        Backup_Default_Path = ""
        Dim Read_Line As String
        Dim Test_Value As Integer
        If File.Exists(local_setting_path & "Backup_Options.dat") Then
            Dim InF As New StreamReader(local_setting_path & "Backup_Options.dat")
            Read_Line = InF.ReadLine
            If Read_Line = "Drop Box Active" Then
                default_button.Checked = True
                dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
            Else
                Manual_button.Checked = True
                dropbox_Folder.Text = Read_Line
            End If
            Read_Line = InF.ReadLine
            Backup_Default_Path = Read_Line
            ' A folder on the second line selects the manual local option, and an empty line
            ' selects the default one.
            If Len(Backup_Default_Path) > 0 Then
                Local_folder.Text = Backup_Default_Path
                Local_Manually.Checked = True
            Else
                Local_Default.Checked = True
            End If
            Memory_Browse_folder = InF.ReadLine
            Dim Start_at As Integer = Val(InF.ReadLine)

            Select Case Start_at
                Case 0
                    Opt_HardDrive.Checked = True
                Case 1
                    Opt_Browse.Checked = True
                Case 2
                    Opt_Flash.Checked = True
                Case 3
                    Opt_Dropbox.Checked = True
            End Select
            Start_Memory = Start_at

            ' Any non-zero value checks the box. When the file has too few lines, ReadLine gives
            ' Nothing, and Val of that is 0.
            If Val(InF.ReadLine) = 0 Then Chk_GlobalDB.Checked = False Else Chk_GlobalDB.Checked = True
            If Val(InF.ReadLine) = 0 Then Chk_Notes.Checked = False Else Chk_Notes.Checked = True
            If Val(InF.ReadLine) = 0 Then Chk_Portraits.Checked = False Else Chk_Portraits.Checked = True
            If Val(InF.ReadLine) = 0 Then Chk_History.Checked = False Else Chk_History.Checked = True
            If Val(InF.ReadLine) = 0 Then chk_Audio.Checked = False Else chk_Audio.Checked = True

            InF.Close()
            InF.Dispose()
        Else
            Opt_HardDrive.Checked = True

        End If
        ' Church_Path is the backup root by default. A custom folder is used only if a probe file
        ' can be written to it, and then each church gets its own subfolder named "Church"
        ' followed by current_loaded_church.
        Backup_Actual_Path = Church_Path
        backup_manual_path = False
        If Len(Backup_Default_Path) > 0 Then
            Try
                Dim InD As New StreamWriter(Backup_Default_Path & "Test.dat")
                InD.Write(Test_Value)
                InD.Close()
                InD.Dispose()
                File.Delete(Backup_Default_Path & "Test.dat")
                Backup_Actual_Path = Backup_Default_Path & "Church" & current_loaded_church & "\"
                backup_manual_path = True
            Catch ex As Exception
                Backup_Actual_Path = Church_Path
                MsgBox("Pastoral Care has been configured to save the backup files to a user selected backup folder -" &
                       Carriage_R_D &
                       Backup_Default_Path &
                       Carriage_R_D &
                       "Pastoral is unable to access this folder so the program is now going to use the default Pastoral Care backup folders", MsgBoxStyle.Information, Pc)
            End Try
        End If
        LoadHelp(Me)
        ' A caller that set pass1 to True before opening the form starts a remote upload at once.
        If pass1 = True Then Load_Upload_Data()
    End Sub

    Private Sub flashDrive_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    Private Sub flashDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Opt_Flash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_History.Click
        Backup_History.ShowDialog()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Backup_MinimumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MinimumSizeChanged

    End Sub

    Private Sub btn_History_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btn_History.KeyPress

    End Sub

    Private Sub Backup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown can fire again, but the start-up work below runs only the first time.
        If loaded = True Then Exit Sub
        If PassA = "Error Upload" Then Load_Upload_Data()
        loaded = True
        change = False
        If Auto_Backup_On_Exit = True Then
            ' Lets the compact form paint before the backup blocks the UI thread. The flag is
            ' cleared before the click so the next opening of the form behaves as normal.
            Application.DoEvents()
            Auto_Backup_On_Exit = False
            btn_backup.PerformClick()
            Close()
        End If
    End Sub

    Private Sub chk_Audio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Audio.CheckedChanged
        ' Skipped while loading, so restoring the saved state doesn't show the size warning.
        If loaded = False Then Exit Sub
        change = True
        If chk_Audio.Checked = True Then MsgBox("Audio notes can be very large in size depending on how many you have created within " &
                                                "Pastoral Care, it is recommended to only backup the audio notes occasional and to backup " &
                                                "the church data base often without the audio notes.", MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub Chk_Notes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Notes.CheckedChanged
        change = True
    End Sub

    Private Sub password_entry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Backup_Times.KeyPress
        ' Numbers_Only is applied to each key typed in Backup_Times.
        Numbers_Only(e, 0)
    End Sub
    Private Sub password_entry_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Backup_Times.TextChanged
        change = True
    End Sub

    Private Sub Exit_Backup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Exit_Backup.CheckedChanged
        change = True
    End Sub

    Private Sub Auto_Backup_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Auto_Backup.CheckedChanged
        ' Auto Backup and Backup On Exit rule each other out. If Browse or Flash is selected, the
        ' box is unchecked again, which runs this handler a second time through the Else branch
        ' and re-enables Exit_Backup.
        If Auto_Backup.Checked = True Then
            If Opt_Browse.Checked = True Or Opt_Flash.Checked = True Then
                MsgBox("Unable to activate the Auto Backup mode as this will only work when the options " &
                       "'Local Hard Drive' or 'Dropbox' is chosen.",
                       MsgBoxStyle.Information, Pc)
                Label2.Enabled = False
                Backup_Times.Enabled = False
                Label3.Enabled = False
                Auto_Backup.Checked = False
                Exit Sub
            End If
            Label2.Enabled = True
            Backup_Times.Enabled = True
            Label3.Enabled = True
            Exit_Backup.Checked = False
            Exit_Backup.Enabled = False
        Else
            Label2.Enabled = False
            Backup_Times.Enabled = False
            Label3.Enabled = False
            Exit_Backup.Enabled = True
        End If
        change = True
    End Sub

    Private Sub Opt_Dropbox_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_Dropbox.CheckedChanged
        ' Unchecking Dropbox disables only its own group. GroupBox4 is enabled again by Dropbox or
        ' Hard Drive and disabled by Browse or Flash.
        If Opt_Dropbox.Checked = True Then
            Dropbox_Group.Enabled = True
            GroupBox4.Enabled = True
        Else
            Dropbox_Group.Enabled = False
        End If
        change = True
    End Sub

    ''' <summary>
    ''' This runs when the option is checked and also when it is unchecked. Either way it locks the
    ''' manual controls and refills the folder from automatic detection.
    ''' </summary>
    Private Sub default_button_CheckedChanged(sender As Object, e As EventArgs) Handles default_button.CheckedChanged
        change = True
        Btn_Open.Enabled = False
        Label1.Enabled = False
        dropbox_Folder.Enabled = False

        dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
    End Sub

    Private Sub Manual_button_CheckedChanged(sender As Object, e As EventArgs) Handles Manual_button.CheckedChanged
        change = True
        If Manual_button.Checked = True Then
            Btn_Open.Enabled = True
            Label1.Enabled = True
            dropbox_Folder.Enabled = True
            ' The folder browser opens only on a user click, not while Backup_Load restores the
            ' option.
            If loaded = True Then Btn_Open.PerformClick()
        End If
    End Sub
    Private Sub Btn_Open_Click(sender As Object, e As EventArgs) Handles Btn_Open.Click
        Dim Dropbox_path As String = ""
10:     FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox\"
        FolderBrowserDialog1.Description = "Select the Dropbox folder"
        FolderBrowserDialog1.ShowNewFolderButton = False
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            If Len(dropbox_Folder.Text) = 0 Then
                default_button.Checked = True
            End If
            Exit Sub
        End If
        change = True
        ' A trailing backslash is added before the check. Example: a folder ending in "\Dropbox"
        ' becomes "...\Dropbox\" and passes. A folder ending in "\Documents\" fails. A path of
        ' only 8 characters or fewer always fails.
        If Not CommonFunction.Right1(FolderBrowserDialog1.SelectedPath, 1) = "\" Then
            Dropbox_path = FolderBrowserDialog1.SelectedPath & "\"
        Else
            Dropbox_path = FolderBrowserDialog1.SelectedPath
        End If
        Dim testing As Integer = 0
        If Len(Dropbox_path) > 8 Then
            If Not CommonFunction.Right1(UCase(Dropbox_path), 8) = "DROPBOX\" Then testing = True
        Else
            testing = True
        End If
        If testing = True Then
            MsgBox("An incorrect path has been chosen." & Carriage_R_D &
       "You have chosen " & Dropbox_path & Carriage_R_D &
       "Where you need to choose a path that ends with 'Dropbox\'", MsgBoxStyle.Information, Pc)
            GoTo 10
        End If
        dropbox_Folder.Text = Dropbox_path
    End Sub

    Private Sub Opt_HardDrive_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_HardDrive.CheckedChanged
        change = True
        If Opt_HardDrive.Checked = True Then
            Local_Group.Enabled = True
            GroupBox4.Enabled = True
        Else
            Local_Group.Enabled = False
        End If
    End Sub

    Private Sub Opt_Browse_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_Browse.CheckedChanged
        change = True
        GroupBox4.Enabled = False
    End Sub

    Private Sub Opt_Flash_CheckedChanged_1(sender As Object, e As EventArgs) Handles Opt_Flash.CheckedChanged
        change = True
        GroupBox4.Enabled = False
    End Sub

    Private Sub Chk_GlobalDB_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_GlobalDB.CheckedChanged
        change = True
    End Sub

    Private Sub Chk_Portraits_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Portraits.CheckedChanged
        change = True
    End Sub

    Private Sub Chk_History_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_History.CheckedChanged
        change = True
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Local_Default_CheckedChanged(sender As Object, e As EventArgs) Handles Local_Default.CheckedChanged
        change = True
        Button_folder_open.Enabled = False
        Label5.Enabled = False
        Local_folder.Enabled = False
    End Sub

    ''' <summary>
    ''' Cancelling turns the option back to the default folder. The chosen folder always ends in a
    ''' backslash and is saved on close. backup_manual_path and Backup_Actual_Path only follow it
    ''' the next time the form loads.
    ''' </summary>
    Private Sub Button_folder_open_Click(sender As Object, e As EventArgs) Handles Button_folder_open.Click
        Dim save_Folder As String
        If Len(Backup_Default_Path) > 0 Then
            FolderBrowserDialog1.SelectedPath = Backup_Default_Path
        Else
            FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
        End If
        FolderBrowserDialog1.Description = "Select the folder to save Pastoral Care Backups in"
        FolderBrowserDialog1.ShowNewFolderButton = False
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Local_Default.Checked = True
            Exit Sub
        End If
        If Not CommonFunction.Right1(FolderBrowserDialog1.SelectedPath, 1) = "\" Then
            save_Folder = FolderBrowserDialog1.SelectedPath & "\"
        Else
            save_Folder = FolderBrowserDialog1.SelectedPath
        End If
        If Len(save_Folder) > 0 Then
            Local_folder.Text = save_Folder
        Else
            Local_folder.Text = ""
        End If
        change = True
        Backup_Default_Path = save_Folder
    End Sub

    Private Sub Local_Manually_CheckedChanged(sender As Object, e As EventArgs) Handles Local_Manually.CheckedChanged
        If Local_Manually.Checked = True Then
            Button_folder_open.Enabled = True
            Label5.Enabled = True
            Local_folder.Enabled = True
            ' As with the Dropbox option, the browser opens only for a user change, not during
            ' load.
            If loaded = True Then Button_folder_open.PerformClick()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        LoadHelpButton(Tag)
    End Sub

    Private Sub Local_Group_Enter(sender As Object, e As EventArgs) Handles Local_Group.Enter

    End Sub
End Class
