''' <summary>
''' Converts data from an earlier edition's database folders into the current edition's church and
''' global folders, all from one window. On load it checks fixed drive C locations, newest edition
''' first, for earlier data. The user can instead browse to a folder that Test_For_Edition
''' recognises, and either way the base folder is kept in Memory_of_From_Path. The conversion button
''' asks which church position to fill, rebuilds source and target paths from that base, and checks
''' that the old database opens and is not secured. It then runs the Upgrade_DB dialog for the
''' family database and, for editions 12 and 13, again for the global one. Nearly all state passes
''' through shared globals such as From_path, To_path, edition_converted and Database_Upgrading, so
''' the order in which these methods set them matters.
''' </summary>
Public Class MainMenu

    ''' <summary>
    ''' Guard for the Activated handler: 0 until the first activation, then -1, so the startup
    ''' search dialog and messages run once even though the form is activated again whenever a
    ''' dialog closes.
    ''' </summary>
    Dim loaded As Integer

    Public Sub New()
        ' Startup_Shutdown.main runs before the designer builds the controls; the auto scale mode
        ' is set before InitializeComponent and the rescale step runs only once the controls
        ' exist.
        Startup_Shutdown.main()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Conversion_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If loaded = 0 Then
            loaded = -1

            ' The form is shown and pending messages processed so it is painted behind the modal
            ' Edition_Search dialog instead of staying blank.
            Show()
            Application.DoEvents()



            Edition_Search.ShowDialog()


            ' A path starting with C while network_file is -1 means a Network.dat was read, but
            ' its network copy was missing or older, so the drive C copy was chosen instead.
            If Len(From_path) > 0 Then
                If Left1(From_path, 1) = "C" And network_file = -1 Then
                    MsgBox("The conversion program has not been able to find the network location of the previous versions data files." + Carriage_R_D + "The Auto Find could only find the local database when Pastoral Care is in standalone mode." + Carriage_R_D + "Please use the manual option to locate your previous version data files on your network.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("The conversion program has found the path to the previous edition's data folders." + Chr(13) + Chr(13) + "The previous edition data files where located at '" + From_path + "'." + Chr(13) + Chr(13) + "To continue with the conversion all you need to do is press the 'Begin Conversion' button", MsgBoxStyle.Information, Pc)
                End If
            Else
                    MsgBox("The conversion program is unable to automatically locate any previous editions of Pastoral Care. Press the 'Manually Select Folder' option to find your data files for converting", MsgBoxStyle.Information, Pc)

            End If

            ' Kept as the base folder because Work_out_To_path rebuilds From_path from it for the
            ' chosen church, and the global pass later overwrites From_path.
            Memory_of_From_Path = From_path

        End If

    End Sub

    Private Sub Conversion_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed



    End Sub

    Private Sub MainMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing


        ' Church_Path may by now point at the target church folder, since the conversion sets it
        ' to To_path; lock.dat there is removed as the form closes.
        If IO.File.Exists(Church_Path + "lock.dat") = True Then
            IO.File.Delete(Church_Path + "lock.dat")
        End If

        ' Offers to start the main program from root_path + Pc_program_to_run, checking first that
        ' the executable exists.
        If MsgBox("Would you like to run Pastoral Care now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
            If IO.File.Exists(root_path + Pc_program_to_run) = False Then
                MsgBox("Unable to run Pastoral Care as it is not installed, please reinstall Pastoral Care to fix this problem", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                Process.Start(root_path + Pc_program_to_run)
            End If
        End If

        Me.Dispose()
    End Sub

    Private Sub Conversion_GotFocus(sender As Object, e As EventArgs) Handles MyBase.GotFocus


    End Sub

    Private Sub Conversion_Load(sender As Object, e As EventArgs) Handles MyBase.Load



        ' Load fires before Activated, so the detected path and the state of the conversion button
        ' are in place before the startup messages appear. An empty From_path means none of the
        ' fixed locations held data, and conversion stays disabled until a folder is chosen by
        ' hand.
        Work_Out_From_Path()

        If Len(From_path) = 0 Then
            Path_Setting.Text = "Unable to find previous edition. Please use 'Manually Select Folder' option"
            btn_conversion.Enabled = False
        Else
            Path_Setting.Text = From_path
            btn_conversion.Enabled = True
        End If


    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_conversion.Click
         

        ' Any answer except No continues; nothing is run before this confirmation.
        If MsgBox("Caution. Before converting the data the first process is to clear all data from the chosen church position within " + current_edition + "." + Chr(13) + Chr(13) + "The conversion program will NOT remove or change anything from the previous edition database that you are converting from." + Chr(13) + Chr(13) + "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) <> MsgBoxResult.No Then

            Try


                ' previous_on_network is -1 when the earlier data was found on a share; if this
                ' edition is not in network mode (network_mode 0) the user may stop here to
                ' configure it first.
                If previous_on_network = -1 Then
                    If network_mode = 0 Then
                        If MsgBox("Your previous edition of Pastoral Care has its data stored on the network, the new edition of Pastoral Care has NOT been setup to store its data on the network. If you would like to convert the data files so that they can be accessed on your network then you need to first configure this new edition of Pastoral Care into 'Network' mode before converting the data." + Chr(13) + Chr(13) + "Full network instructions are available by running the Resource program which can be launched from your Windows desktop Setup." + Chr(13) + Chr(13) + "Do you wish to continue converting the data?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                ' Work_out_To_path returns 0 when pass1 was 1 after the church selection dialog;
                ' otherwise it has set every source and target path used below.
                If Work_out_To_path() = 0 Then
                    Exit Sub
                End If

                ' The global marker decides whether the global database still needs upgrading: a
                ' missing file, or a first line containing YET TO UPGRADE, sets
                ' global_upgrade_active. Run_Global_Upgrade writes a line without that text, so
                ' once it succeeds later runs skip the global step.
                If IO.File.Exists(Base_to_path + "\Global\Global_Upgrade.dat") = False Then
                    global_upgrade_active = True
                Else
                    Dim SR = New IO.StreamReader(Base_to_path + "\Global\Global_Upgrade.dat")
                    If InStr(Trim(SR.ReadLine()), "YET TO UPGRADE") > 0 Then
                        global_upgrade_active = True
                    Else
                        global_upgrade_active = False
                    End If
                    SR.Close()
                    SR.Dispose()

                End If

                ' Pass 1 is the family database; Work_Out_Old_Database uses this flag with
                ' edition_converted to pick the old file name, e.g. edition 13 with pass 1 gives
                ' PC13_family.pas.
                Database_Upgrading = 1
                Work_Out_Old_Database()

                If Database_Upgrading = 1 Then

                    ReDim Tables_Not_to_Add_records_To(0)


                    Tables_Not_to_Add_records_To(0) = "TBL_Startup"

                    ' These globals describe the family pass to the Upgrade_DB dialog: the target
                    ' church folder becomes Church_Path and Data_Base names the new family file.
                    Pre_DB_Upgrade = "Pre_Family_DB_Convert.pas"
                    Church_Path = To_path

                    Data_Base = "SOLTEREL_Family.Pas"


                    Try
                        ' Writes a timestamp to Cloud_Change.dat in the target folder only when
                        ' none exists yet; any file error is swallowed so it cannot stop the
                        ' conversion.
                        If IO.File.Exists(Church_Path + "Cloud_Change.dat") = False Then
                            Dim SW = New IO.StreamWriter(Church_Path + "Cloud_Change.dat")
                            SW.WriteLine(Now)
                            SW.Close()
                            SW.Dispose()
                        End If
                    Catch ex As Exception

                    End Try

                End If

                ' From_path now includes the church folder, so this checks that the chosen
                ' position existed in the earlier edition, e.g. base X:\PC_12 and church 2 give
                ' X:\PC_12\Church2\PC12_family.pas.
                If IO.File.Exists(From_path + Data_Base_Old) = False Then
                    MsgBox("No database exists for the church database position you have chosen from the previous edition of Pastoral Care", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                If Database_Upgrading = 1 Then
                    ' Test_if_security_is_on returns True (-1) both when the old database cannot
                    ' be opened and when security or note encryption is on; either way the
                    ' conversion stops before the Upgrade_DB dialog is shown.
                    If Test_if_security_is_on() = True Then
                        Exit Sub
                    End If
                End If


                ' The modal Upgrade_DB dialog works from the globals set above; the shared dataset
                ' is cleared afterwards so the next pass starts empty.
                Upgrade_DB.ShowDialog()
                Dtset_S_E.Clear()
                Application.DoEvents()

                ' Editions 12 and 13 keep a separate global database, so a second pass runs for
                ' them. Database_Upgrading becomes 2 even when the global step is skipped, which
                ' later keeps Crypt_Database from running for these editions.
                If edition_converted > 11 Then


                    Database_Upgrading = 2
                    If global_upgrade_active = True Then
                        ' With pass 2, Work_Out_Old_Database switches Data_Base_Old to the
                        ' PCnn_Global.pas file.
                        Work_Out_Old_Database()

                        ' Four tables are excluded from record copying for the global pass,
                        ' against only TBL_Startup for the family pass.
                        ReDim Tables_Not_to_Add_records_To(3)


                        Tables_Not_to_Add_records_To(0) = "TBL_Startup"
                        Tables_Not_to_Add_records_To(1) = "Church_DB_Names"
                        Tables_Not_to_Add_records_To(2) = "Tbl_sms_setup"
                        Tables_Not_to_Add_records_To(3) = "Tbl_email_setup"

                        ' To_path and From_path are repointed at the global folders, so from here
                        ' on they no longer refer to the church folders.
                        To_path = Global_path
                        From_path = global_From_path
                        Pre_DB_Upgrade = "Pre_Global_DB_Convert.pas"
                        Data_Base = "SOLTEREL_Global.Pas"

                        Try
                            If IO.File.Exists(To_path + "Cloud_Change.dat") = False Then
                                Dim SW = New IO.StreamWriter(To_path + "Cloud_Change.dat")
                                SW.WriteLine(Now)
                                SW.Close()
                                SW.Dispose()
                            End If
                        Catch ex As Exception

                        End Try


                        Upgrade_DB.ShowDialog()
                        Dtset_S_E.Clear()
                    End If
                    Application.DoEvents()

                End If


                ' After a global pass these names refer to the global files, otherwise to the
                ' family files, so only the last pass's files are handled here.
                Crypt_OLD_Database(Upgrade_DB_Path + Data_Base_Old)
                Crypt_OLD_Database(To_path + Data_Base)

                ' Still 1 only for editions 9 to 11, which have no second pass.
                If Database_Upgrading = 1 Then
                    Crypt_Database()
                End If

                Try
                    ' Records the completion time in Local_Path; a failure here is ignored because
                    ' the data has already been converted.
                    Dim SW4 = New IO.StreamWriter(Local_Path + "Conversion_Completed.dat")
                    SW4.Write(Now)
                    SW4.Close()
                    SW4.Dispose()
                Catch ex As Exception

                End Try


                ' Editions 9 to 11 have a single records file, so their separate global data goes
                ' through Run_Global_Upgrade, and the user is told which areas were not carried
                ' over.
                If edition_converted < 12 Then
                    Run_Global_Upgrade()
                    MsgBox("Your database has been successfully converted" + Chr(13) + Chr(13) + "Because of the total rebuild of Pastoral Care into the latest technology some information was not able to be converted, these areas are..." + Chr(13) + Chr(13) + "Security area" + Chr(13) + "Custom Reports" + Chr(13) + "Custom Letters" + Chr(13) + "Email Setup area" + Chr(13) + Chr(13) + "All family data including everything attached to the family like Notes, Photos, Roll etc have been converted into this new generation edition of Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Your database has been successfully converted", MsgBoxStyle.Information, Pc)
                End If


            Catch ex As Exception
                ' Any exception in the whole sequence lands here and goes to Error_Control.err
                ' with a context label and advice text; the sequence stops at the step that
                ' failed.
                Dim msg As String = "It is suggested that you reboot your computer and try again. If this fails contact Pastoral Care via its web site and we will at no cost convert your database. The problem could have been caused by some corrupted data within your Database."
                Error_Control.err("Main conversion Launch", ex, msg, 0)
            End Try

        End If
    End Sub

    Public Sub Run_Global_Upgrade()

        ' Does nothing once the Global_Upgrade.dat marker shows the global database was upgraded.
        If global_upgrade_active = False Then
            Exit Sub
        End If

        ' System folder path, checked for MSVBVM60.DLL before the helper is started.
        Dim base_path As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System)

        ' From here on any runtime error is skipped and the next statement runs. The marker is
        ' not written if an error occurred.
        On Error Resume Next
        ' Both Conversion_Support.exe in root_path and MSVBVM60.DLL in the system folder must
        ' exist; if either is missing the method returns quietly and the marker stays unwritten,
        ' so the next conversion tries again.
        If IO.File.Exists(root_path + "Conversion_Support.exe") Then
            If IO.File.Exists(base_path + "\MSVBVM60.DLL") Then

            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If


        Dim Destination = Base_to_path + "\Global\"
        Dim Source = Base_From_path + "\Global\"

        ' The destination and source global folders go on the clipboard as one string joined by
        ' XX, e.g. X:\PC_14\Global\XXX:\PC_12\Global\; any text the user had there is replaced.
        Clipboard.Clear()
        Clipboard.SetText(Destination + "XX" + Source)

        Dim P1 As New ProcessStartInfo
        P1.FileName = root_path + "Conversion_Support.exe"
        P1.WindowStyle = ProcessWindowStyle.Hidden

        ' The helper runs hidden and is waited on for at most 5000 ms; if it is still running
        ' then, this method carries on regardless.
        Dim P2 = Process.Start(P1)
        P2.WaitForExit(5000)

        If Information.Err.Number <> 0 Then
            Exit Sub
        End If

        Dim SW = New IO.StreamWriter(Base_to_path + "\Global\Global_Upgrade.dat")
        SW.WriteLine("Global DB upgraded - " + Now)
        SW.Close()
        SW.Dispose()


    End Sub

    ''' <summary>
    ''' Returns an Integer, True as -1 and False as 0, so callers compare against True. It opens the
    ''' old database once to read its startup settings, and Crypt_OLD_Database is called on every
    ''' path out after Decrypt_Old_Database.
    ''' </summary>
    Public Function Test_if_security_is_on() As Integer

        Dim security As Integer
        Dim Family_Encryption As Integer

        adoconnection = New OleDb.OleDbConnection
        ' Jet OLE DB connection to the old database file in the chosen church folder, opened with
        ' Db_password.
        adoconnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" + Db_password + ";Data Source=" + From_path + Data_Base_Old + ";"
        Try
            ' The file is passed to Decrypt_Old_Database before opening and to Crypt_OLD_Database
            ' once open; the connection stays open for the reads below.
            Decrypt_Old_Database(From_path + Data_Base_Old)
            adoconnection.Open()
            Crypt_OLD_Database(From_path + Data_Base_Old)

        Catch ex As Exception
            ' If decrypting or opening fails the file still goes through Crypt_OLD_Database, and
            ' True is returned so the caller stops.
            adoconnection.Close()
            adoconnection.Dispose()
            Application.DoEvents()
            Crypt_OLD_Database(From_path + Data_Base_Old)
            MsgBox("Pastoral Care was unable to connect to the database needing to be converted. This could have occurred if you don't have full Read/Write/Delete Permissions for the selected folder. Please also sure nobody is using the previous edition. You may need to reboot this computer again before attempting to do the conversion.", MsgBoxStyle.Information, Pc)
            Return True
        End Try

        ' Tbl_startup is loaded through SV_load, then SV1 is asked for the security and
        ' encrpted_notebook fields with 0 as the second argument.
        SV_load("Tbl_startup")

        security = SV1("security", 0)
        Family_Encryption = SV1("encrpted_notebook", 0)

        adoconnection.Close()
        adoconnection.Dispose()
        Application.DoEvents()
        Crypt_OLD_Database(From_path + Data_Base_Old)

        ' security is an Integer, so comparing with True matches only -1; encryption counts as on
        ' for any nonzero value.
        If security = True Then
            MsgBox("Security is turned ON with the edition of Pastoral Care you are wanting to convert. You need to enter the previous edition of Pastoral Care and turn 'OFF' security before using this conversion program.", MsgBoxStyle.Information, Pc)
            Return True
        ElseIf Family_Encryption <> 0 Then
            MsgBox("Encryption is turned on for the family notes in the Security area of the previous edition of Pastoral Care. You need to enter the previous edition of Pastoral Care and turn 'OFF' Encryption before using this conversion program.", MsgBoxStyle.Information, Pc)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Maps edition_converted and the pass number to the old file name in Data_Base_Old. Editions
    ''' 12 and 13 have separate family and global files, chosen by Database_Upgrading being 1 or
    ''' not; editions 9 to 11 have one records file whatever the pass. Any other edition leaves
    ''' Data_Base_Old as it was.
    ''' </summary>
    Public Sub Work_Out_Old_Database()

        If edition_converted = 13 Then
            If Database_Upgrading = 1 Then
                Data_Base_Old = "PC13_family.pas"
            Else
                Data_Base_Old = "PC13_Global.pas"
            End If
        End If
        If edition_converted = 12 Then
            If Database_Upgrading = 1 Then
                Data_Base_Old = "PC12_family.pas"
            Else
                Data_Base_Old = "PC12_Global.pas"
            End If
        End If

        If edition_converted = 11 Then
            Data_Base_Old = "PC11_records.pas"
        End If

        If edition_converted = 10 Then
            Data_Base_Old = "PC10_records.pas"

        End If

        If edition_converted = 9 Then
            Data_Base_Old = "PC9_records.pas"
        End If


    End Sub

    ''' <summary>
    ''' Builds every path for one conversion from the church position chosen in DB_Convert and the
    ''' stored base folder. Returns False (0) when pass1 is 1 after the dialog, which the caller
    ''' treats as a cancel.
    ''' </summary>
    Public Function Work_out_To_path() As Integer
        ' Reset before the dialog so a value left from an earlier run cannot cancel this one.
        pass1 = 0
        DB_Convert.ShowDialog()
        If pass1 = 1 Then
            Return False
        End If

        ' The target root follows this edition's mode: network_path when network_mode is -1, path
        ' otherwise. Str puts a leading space before positive numbers, which Trim removes, so
        ' church 2 on X:\PC_14 gives X:\PC_14\Church2\.
        If network_mode = -1 Then
            To_path = network_path + "\Church" + Trim(Str(DB_to_convert)) + "\"
            Base_to_path = network_path
            Global_path = network_path + "\Global\"

        Else
            To_path = path + "\Church" + Trim(Str(DB_to_convert)) + "\"
            Base_to_path = path
            Global_path = path + "\Global\"
        End If

        ' The source is always rebuilt from Memory_of_From_Path, not From_path, because From_path
        ' is overwritten here and by the global pass; Base_From_path keeps the bare base for
        ' Run_Global_Upgrade.
        From_path = Memory_of_From_Path + "\Church" + Trim(Str(DB_to_convert)) + "\"
        global_From_path = Memory_of_From_Path + "\Global\"

        Base_From_path = Memory_of_From_Path

        Return True
    End Function

    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click

        ' Closing runs the FormClosing handler, which removes lock.dat and offers to launch the
        ' main program.
        Me.Close()

    End Sub


    ''' <summary>
    ''' Checks fixed drive C locations, newest edition first, and stops at the first edition whose
    ''' Church1 database exists, setting edition_converted and From_path; From_path stays empty if
    ''' nothing matches. Each branch repeats the same steps with its own folder and file names.
    ''' </summary>
    Public Sub Work_Out_From_Path()

        From_path = ""

        If IO.File.Exists("C:\Pastoral_Care_Data\Pastoral_Care_13_Data\Church1\PC13_family.pas") Then
            ' Last write time of the local database, held as text and parsed back with CDate for
            ' the comparison below.
            Dim date1 As String = IO.File.GetLastWriteTime("C:\Pastoral_Care_Data\Pastoral_Care_13_Data\Church1\PC13_family.pas")
            edition_converted = 13
            ' A Network.dat in the edition's settings means the data may have been kept on a
            ' share; network_file becomes True (-1), which the Activated handler checks.
            If IO.File.Exists("C:\Pastoral_Care_Data\Pastoral_Care_13_Data\Local_Settings\Network.dat") Then
                network_file = True
                Dim SR As New IO.StreamReader("C:\Pastoral_Care_Data\Pastoral_Care_13_Data\Local_Settings\Network.dat")
                Dim path As String = SR.ReadToEnd()
                SR.Close()
                SR.Dispose()
                ' Keeps only the text before the first space in the file, e.g. X:\PC_13 followed
                ' by a space and other text gives X:\PC_13.
                For k = 1 To Len(path)
                    If Mid1(path, k, 1) = " " Then
                        path = Left1(path, k - 1)
                        Exit For
                    End If
                Next
                If IO.File.Exists(path + "\Church1\PC13_family.pas") Then
                    Dim date2 As String = IO.File.GetLastWriteTime(path + "\Church1\PC13_family.pas")
                    ' The network copy wins unless it is strictly older than the local one, so
                    ' equal times pick the network path, which is upper-cased and marks
                    ' previous_on_network as -1.
                    If IO.File.GetLastWriteTime(path + "\Church1\PC13_family.pas") < CDate(date1) Then

                        From_path = "C:\Pastoral_Care_Data\Pastoral_Care_13_Data"
                    Else
                        From_path = UCase(Trim(path))
                        previous_on_network = -1
                    End If
                Else
                    From_path = "C:\Pastoral_Care_Data\Pastoral_Care_13_Data"
                End If
            Else
                From_path = "C:\Pastoral_Care_Data\Pastoral_Care_13_Data"
            End If

        ElseIf IO.File.Exists("C:\Pastoral_Care_Data\Pastoral_Care_12_Data\Church1\PC12_family.pas") Then
            Dim date1 As String = IO.File.GetLastWriteTime("C:\Pastoral_Care_Data\Pastoral_Care_12_Data\Church1\PC12_family.pas")
            edition_converted = 12
            If IO.File.Exists("C:\Pastoral_Care_Data\Pastoral_Care_12_Data\Local_Settings\Network.dat") Then
                network_file = True
                Dim SR As New IO.StreamReader("C:\Pastoral_Care_Data\Pastoral_Care_12_Data\Local_Settings\Network.dat")
                Dim path As String = SR.ReadToEnd()
                SR.Close()
                SR.Dispose()
                For k = 1 To Len(path)
                    If Mid1(path, k, 1) = " " Then
                        path = Left1(path, k - 1)
                        Exit For
                    End If
                Next
                If IO.File.Exists(path + "\Church1\PC12_family.pas") Then
                    Dim date2 As String = IO.File.GetLastWriteTime(path + "\Church1\PC12_family.pas")
                    If IO.File.GetLastWriteTime(path + "\Church1\PC12_family.pas") < CDate(date1) Then

                        From_path = "C:\Pastoral_Care_Data\Pastoral_Care_12_Data"
                    Else
                        From_path = UCase(Trim(path))
                        previous_on_network = -1
                    End If
                Else
                    From_path = "C:\Pastoral_Care_Data\Pastoral_Care_12_Data"
                End If

            Else
                From_path = "C:\Pastoral_Care_Data\Pastoral_Care_12_Data"
            End If
        ElseIf IO.File.Exists("C:\Pastoral_Care_11_Data\Church1\PC11_records.pas") Then
            ' Editions 10 and 11 keep their data in a folder directly under C:\ and name the file
            ' records rather than family.
            Dim date1 As String = IO.File.GetLastWriteTime("C:\Pastoral_Care_11_Data\Church1\PC11_records.pas")
            edition_converted = 11
            If IO.File.Exists("C:\Pastoral_Care_11_Data\Local_Settings\Network.dat") Then
                network_file = True
                Dim SR As New IO.StreamReader("C:\Pastoral_Care_11_Data\Local_Settings\Network.dat")
                Dim path As String = SR.ReadToEnd()
                SR.Close()
                SR.Dispose()
                For k = 1 To Len(path)
                    If Mid1(path, k, 1) = " " Then
                        path = Left1(path, k - 1)
                        Exit For
                    End If
                Next
                If IO.File.Exists(path + "\Church1\PC11_records.pas") Then
                    Dim date2 As String = IO.File.GetLastWriteTime(path + "\Church1\PC11_records.pas")
                    If IO.File.GetLastWriteTime(path + "\Church1\PC11_records.pas") < CDate(date1) Then

                        From_path = "C:\Pastoral_Care_11_Data"
                    Else
                        From_path = UCase(Trim(path))
                        previous_on_network = -1
                    End If
                Else
                    From_path = "C:\Pastoral_Care_11_Data"
                End If
            Else
                From_path = "C:\Pastoral_Care_11_Data"
            End If

        ElseIf IO.File.Exists("C:\Pastoral_Care_10_Data\Church1\PC10_records.pas") Then
            Dim date1 As String = IO.File.GetLastWriteTime("C:\Pastoral_Care_10_Data\Church1\PC10_records.pas")
            edition_converted = 10
            If IO.File.Exists("C:\Pastoral_Care_10_Data\Local_Settings\Network.dat") Then
                network_file = True
                Dim SR As New IO.StreamReader("C:\Pastoral_Care_10_Data\Local_Settings\Network.dat")
                Dim path As String = SR.ReadToEnd()
                SR.Close()
                SR.Dispose()
                For k = 1 To Len(path)
                    If Mid1(path, k, 1) = " " Then
                        path = Left1(path, k - 1)
                        Exit For
                    End If
                Next
                If IO.File.Exists(path + "\Church1\PC10_records.pas") Then
                    If IO.File.GetLastWriteTime(path + "\Church1\PC10_records.pas") < CDate(date1) Then
                        From_path = "C:\Pastoral_Care_10_Data"
                    Else
                        From_path = UCase(Trim(path))
                        previous_on_network = -1
                    End If
                Else
                    From_path = "C:\Pastoral_Care_10_Data"
                End If
            Else
                From_path = "C:\Pastoral_Care_10_Data"
            End If

        ElseIf IO.File.Exists("C:\Program Files\Pastoral Care 9re\Church1\PC9_records.pas") Then
            ' Edition 9 keeps its data under Program Files, and its Network.dat sits in that
            ' folder itself rather than in Local_Settings.
            Dim date1 As String = IO.File.GetLastWriteTime("C:\Program Files\Pastoral Care 9re\Church1\PC9_records.pas")
            edition_converted = 9
            If IO.File.Exists("C:\Program Files\Pastoral Care 9re\Network.dat") Then
                network_file = True
                Dim SR As New IO.StreamReader("C:\Program Files\Pastoral Care 9re\Network.dat")
                Dim path As String = SR.ReadToEnd()
                SR.Close()
                SR.Dispose()
                For k = 1 To Len(path)
                    If Mid1(path, k, 1) = " " Then
                        path = Left1(path, k - 1)
                        Exit For
                    End If
                Next
                If IO.File.Exists(path + "\Church1\PC9_records.pas") Then
                    If IO.File.GetLastWriteTime(path + "\Church1\PC9_records.pas") < CDate(date1) Then
                        From_path = "C:\Program Files\Pastoral Care 9re"
                    Else
                        From_path = UCase(Trim(path))
                        previous_on_network = -1
                    End If
                Else
                    From_path = "C:\Program Files\Pastoral Care 9re"
                End If
            Else
                From_path = "C:\Program Files\Pastoral Care 9re"

            End If
        End If

    End Sub

    Private Sub Conversion_Validated(sender As Object, e As EventArgs) Handles MyBase.Validated


    End Sub

    ''' <summary>
    ''' Lets the user point at the earlier data by hand after listing the usual default locations.
    ''' </summary>
    Private Sub btn_manually_Click(sender As Object, e As EventArgs) Handles btn_manually.Click

        MsgBox("For the conversion program to work it needs to know where your previous editions data files are located." + Chr(13) + Chr(13) +
            "For PC12 it was ‘C:\Pastoral_Care_Data\Pastoral_Care_12_Data’" + Chr(13) + Chr(13) +
            "For PC11 it was ‘C:\Pastoral_Care_11_Data’" + Chr(13) + Chr(13) +
            "For PC10 it was ‘C:\Pastoral_Care_10_Data’" + Chr(13) + Chr(13) +
            "For Pc9re it was ‘C:\Program Files\Pastoral Care 9re’" + Chr(13) + Chr(13) +
            "If the previous edition of Pastoral Care was set up for network mode then the location will be the following with ‘X:\’ representing your network drive." + Chr(13) + Chr(13) +
            "For PC12 the default location was ‘X:\PC_12’ " + Chr(13) + Chr(13) +
            "For PC11 the default location was ‘X:\PC_11’ " + Chr(13) + Chr(13) +
            "For PC10 the default location was ‘X:\PC_10’" + Chr(13) + Chr(13) +
            "For PC9re the default location was ‘X:\PC_9re’" + Chr(13) + Chr(13),
            MsgBoxStyle.Information, Pc)


        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        FolderBrowserDialog1.Description = "Select the folder the previous edition of Pastoral Care stored its data files in"
        FolderBrowserDialog1.ShowNewFolderButton = False

        If FolderBrowserDialog1.ShowDialog() <> DialogResult.Cancel Then

            Dim fl As String

            fl = FolderBrowserDialog1.SelectedPath
            ' Test_For_Edition appends subfolder names directly, so the selection needs a trailing
            ' backslash; a drive root such as X:\ already has one.
            If Right1(fl, 1) <> "\" Then
                fl = fl + "\"
            End If

            ' On success Test_For_Edition has already set From_path and edition_converted, so the
            ' label and the stored base come from it.
            If Test_For_Edition(fl) = True Then
                MsgBox("Success - The selected path is a correct path to a previous edition of Pastoral Care", MsgBoxStyle.Information, Pc)

                Path_Setting.Text = From_path
                Memory_of_From_Path = From_path
                btn_conversion.Enabled = True

            Else
                MsgBox("The selected path is NOT a path to a previous edition of Pastoral Care, Please try again in selecting the Path", MsgBoxStyle.Information, Pc)
                btn_conversion.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Recognises an earlier edition from a folder ending in a backslash, trying editions 13 down
    ''' to 9. For each it accepts three layouts: the folder is the data folder itself, it holds the
    ''' default local subfolder, or it holds the default network subfolder. The first match sets
    ''' edition_converted and From_path without a trailing backslash and returns True (-1); no match
    ''' returns False and leaves From_path unchanged.
    ''' </summary>
    Public Function Test_For_Edition(ByRef fl As String) As Integer

        ' Reset first so only a match on a network-style layout marks the source as networked.
        previous_on_network = 0

        If IO.File.Exists(fl + "Church1\PC13_family.pas") Then
            edition_converted = 13
            ' The folder itself holds Church1: the trailing backslash is dropped, and a name
            ' containing PC_13 in any case counts as network data, e.g. X:\PC_13\ gives From_path
            ' X:\PC_13 and previous_on_network -1.
            From_path = Left1(fl, Len(fl) - 1)
            If InStr(UCase(fl), "PC_13") > 0 Then
                previous_on_network = -1
            End If
            Return True
        End If


        If IO.File.Exists(fl + "Pastoral_Care_13_Data\Church1\PC13_family.pas") Then
            edition_converted = 13
            From_path = fl + "Pastoral_Care_13_Data"
            Return True
        End If

        ' Selecting the network drive root, e.g. X:\ holding PC_13, gives From_path X:\PC_13 and
        ' marks the source as networked.
        If IO.File.Exists(fl + "PC_13\Church1\PC13_family.pas") Then
            edition_converted = 13
            From_path = fl + "PC_13"
            previous_on_network = -1
            Return True
        End If


        If IO.File.Exists(fl + "Church1\PC12_family.pas") Then
            edition_converted = 12
            From_path = Left1(fl, Len(fl) - 1)
            If InStr(UCase(fl), "PC_12") > 0 Then
                previous_on_network = -1
            End If
            Return True
        End If


        If IO.File.Exists(fl + "Pastoral_Care_12_Data\Church1\PC12_family.pas") Then
            edition_converted = 12
            From_path = fl + "Pastoral_Care_12_Data"
            Return True
        End If

        If IO.File.Exists(fl + "PC_12\Church1\PC12_family.pas") Then
            edition_converted = 12
            From_path = fl + "PC_12"
            previous_on_network = -1
            Return True
        End If


        If IO.File.Exists(fl + "Church1\PC11_records.pas") Then
            edition_converted = 11
            From_path = Left1(fl, Len(fl) - 1)
            If InStr(UCase(fl), "PC_11") > 0 Then
                previous_on_network = -1
            End If
            Return True
        End If


        If IO.File.Exists(fl + "Pastoral_Care_11_Data\Church1\PC11_records.pas") Then
            edition_converted = 11
            From_path = fl + "Pastoral_Care_11_Data"
            Return True
        End If

        If IO.File.Exists(fl + "PC_11\Church1\PC11_records.pas") Then
            edition_converted = 11
            From_path = fl + "PC_11"
            previous_on_network = -1
            Return True
        End If


        If IO.File.Exists(fl + "Church1\PC10_records.pas") Then
            edition_converted = 10
            From_path = Left1(fl, Len(fl) - 1)
            If InStr(UCase(fl), "PC_10") > 0 Then
                previous_on_network = -1
            End If
            Return True
        End If


        If IO.File.Exists(fl + "Pastoral_Care_10_Data\Church1\PC10_records.pas") Then
            edition_converted = 10
            From_path = fl + "Pastoral_Care_10_Data"
            Return True
        End If

        If IO.File.Exists(fl + "PC_10\Church1\PC10_records.pas") Then
            edition_converted = 10
            From_path = fl + "PC_10"
            previous_on_network = -1
            Return True
        End If


        If IO.File.Exists(fl + "Church1\PC9_records.pas") Then
            edition_converted = 9
            From_path = Left1(fl, Len(fl) - 1)
            ' Upper-casing fl lets a folder named PC_9re match PC_9RE.
            If InStr(UCase(fl), "PC_9RE") > 0 Then
                previous_on_network = -1
            End If
            Return True
        End If


        If IO.File.Exists(fl + "Pastoral Care 9re\Church1\PC9_records.pas") Then
            edition_converted = 9
            From_path = fl + "Pastoral Care 9re"
            Return True
        End If

        If IO.File.Exists(fl + "PC_9re\Church1\PC9_records.pas") Then
            edition_converted = 9
            From_path = fl + "PC_9re"
            previous_on_network = -1
            Return True
        End If

        ' None of the fifteen probes matched.
        Return False


    End Function


End Class
