' Starts the application and holds its shared state: main runs a fixed sequence that checks the
' font and OS, picks the data drive, builds every data path from it, creates the folders, reads
' the settings files into module-level fields, shows the startup forms and finally looks for an
' update. Most steps read fields set by earlier ones, so find_local_drive must run before
' set_path1, and set_path1 before anything that uses path. Settings are plain text files read line
' by line in a fixed order, and flags are kept in Integer fields as True (-1) or False (0). Any
' exception in the sequence is caught once in main and reported through err, which skips the steps
' still to come.
Imports System.IO
Imports Microsoft.VisualBasic
Module Startup_Shutdown

    Public Windows_ReScale As Integer
    ''' <summary>
    ''' String slots used to hand values to dialogs; Check_For_Update puts the version text in PassA
    ''' before showing the update window.
    ''' </summary>
    Public PassA, PassB, PassC, PassD, PassE, PassF, PassG, PassH As String
    ''' <summary>
    ''' Result slots that dialogs leave behind: after the password dialog, 0 in pass1 ends the
    ''' program, and after the update window, 1 means go ahead.
    ''' </summary>
    Public pass1, pass2, pass3, pass4, pass5 As Integer
    Public Email_Notice As String
    Public Pc As String
    Public local_PC_Data_Folder As String
    Public TX_Memory_Bold As Integer
    Public TX_Memory_italic As Integer
    Public TX_Memory_underline As Integer
    Public TX_Memory_size As Single
    Public TX_Memory_font As String
    Public TX_Memory_Forecolour As Color
    Public TX_Memory_Backcolour As Color
    Public TX_Text_Control_Paragraph_Change As Integer
    Public Sms_Cost_fixed As String
    Public Global_listbox As New ListBox
    ''' <summary>
    ''' CRLF pair for building message box text; Carriage_R_D holds two of them, which leaves a
    ''' blank line between paragraphs.
    ''' </summary>
    Public Carriage_R As String = Chr(13) + Chr(10)
    Public Carriage_R_D As String = Chr(13) + Chr(10) + Chr(13) + Chr(10)
    ''' <summary>
    ''' Bounds of 11 give twelve slots, indexed 0 to 11.
    ''' </summary>
    Public Process1(11) As String
    Public path As String
    Public History_path As String
    Public local_setting_path As String
    Public Pastoral_Care_Folder As String
    Public root_path As String
    Public Sms_To_Send_Path As String
    Public Sms_Error_Send_Path As String
    Public Sms_Failed_Log_Path As String
    Public Sms_Data_Path As String
    Public Sms_Message_Memory As String
    Public Sms_Option As String
    Public Sms_Name As String
    Public Sms_Password As String
    Public Sms_Return_Mobile As String
    Public Sms_International_Area As String
    Public Sms_Cost As String
    Public Sms_First_Digits As String
    Public Sms_Local_Area As String
    Public Sms_Low_Amount As String
    Public Sms_Daylight_Saving As Integer
    Public Sms_Path As String
    Public Help_ID_To_Load As String
    Public Developer_Edition As Integer
    Public failed_to_Send As Integer
    Public Help_file As String
    Public Auto_Start_Send As Integer
    Public Dummy As EventArgs
    Public Reload_Sms_List As Integer
    Public Cancel_Sms As Integer
    Public Dictionary_New_Word_Added As Integer
    Public Update_program As String
    Public Update_Path_Folder As String
    Public Sms_Total_Count As Integer
    Public Total_Sms_Cost As Single
    Public messages_sent As Integer
    Public Splash_loaded As Integer
    Public unload_Splash As Integer
    Public Password_active As Integer
    Public Password_entry As String
    Public Updates_Auto As Integer
    Public Updates_Check_Days As Integer
    Public Update_File_Info As String
    Public Update_details As String
    Public Update_folder_On_Net As String
    Public Update_folder_SMS_On_Net As String
    Public Update_folder_User_Uploads As String
    Public Update_Path As String
    Public Version_information As String
    Public Sms_Credit_Available As Single
    Public Sms_Failed_No_Connection As Integer
    Public Pre_Release As Integer
    Public pass_1 As Single
    Public Test_Email_Sms_Active As Integer
    Public sms_error_created As Integer
    ''' <summary>
    ''' Set to True by Test_OS_Version for server 2003, XP and Vista, and left at 0 on every other
    ''' version.
    ''' </summary>
    Public Windows_XP_Active As Integer
    Public format_address As Integer
    Public USB_Delpoyment_Active As Integer

    ''' <summary>
    ''' VBFixedString gives each string a fixed width when the structure is written or read with the
    ''' VB file functions, so every record has the same length; longer text is cut to that width.
    ''' </summary>
    Public Structure personal_details_export
        <VBFixedString(30)> Public P_Name As String
        <VBFixedString(10)> Public P_Gender As String
        <VBFixedString(20)> Public P_Title As String
        <VBFixedString(30)> Public P_Middle As String
        <VBFixedString(30)> Public P_Other_Surname As String
        <VBFixedString(10)> Public P_Birthdate As String
        <VBFixedString(20)> Public P_Mobile As String
        <VBFixedString(80)> Public P_email As String
        <VBFixedString(20)> Public P_Bus_Phone As String
        <VBFixedString(80)> Public P_Bus_email As String
        <VBFixedString(20)> Public P_Bus_Fax As String
        <VBFixedString(30)> Public P_Occ As String
        Public P_position As Integer
    End Structure

    Public Structure family_details_export
        Public F_Surname_id As Integer
        <VBFixedString(30)> Public F_Surname As String
        <VBFixedString(30)> Public F_Name1 As String
        <VBFixedString(30)> Public F_Name2 As String
        <VBFixedString(20)> Public F_Phone As String
        <VBFixedString(80)> Public F_Email As String
        <VBFixedString(20)> Public F_Mobile As String
        <VBFixedString(20)> Public F_Fax As String
        <VBFixedString(50)> Public F_Address1 As String
        <VBFixedString(50)> Public F_Address2 As String
        <VBFixedString(30)> Public F_suburb As String
        <VBFixedString(20)> Public F_postcode As String
        <VBFixedString(10)> Public F_state As String
        <VBFixedString(30)> Public F_country As String
        <VBFixedString(3)> Public F_map As String
        <VBFixedString(3)> Public F_ref As String
        <VBFixedString(50)> Public P_Address1 As String
        <VBFixedString(50)> Public P_Address2 As String
        <VBFixedString(30)> Public P_suburb As String
        <VBFixedString(20)> Public P_postcode As String
        <VBFixedString(10)> Public P_state As String
        <VBFixedString(30)> Public P_country As String
        ''' <summary>
        ''' These arrays are sized to 0..50 in main before any use.
        ''' </summary>
        Public P_Position() As Integer
        Public P_Person_id() As Integer
    End Structure
    Public Fm_Details As family_details_export
    Public Ps_Details As personal_details_export

    ' default values of email setup
    Public Smtp_server_D As String
    ''' <summary>
    ''' The flag fields here are Integers holding True (-1) or False (0) as read from
    ''' Email_Setup.dat, so a test against True needs -1, not 1.
    ''' </summary>
    Public Server_Authentication_D As Integer
    Public Mail_User_Name_D As String
    Public Mail_Password_D As String
    Public mail_Authentication_D As Integer
    Public Mail_Option_D As Integer
    Public Auto_Port_SSL_D As Integer
    Public SSL_Mode_D As Integer
    Public SSL_Option_D As Integer
    Public Port_D As Integer
    Public Chunking_D As Integer
    Public Email_Address_D As String
    Public Email_Name_D As String
    Public Email_Delay_D As Integer
    Public Email_Delay_Email_D As String
    Public Email_delay_Time_D As String
    Public Email_Restriction_D As Integer
    Public Email_Restriction_Amount_D As Integer
    Public Mailbee_license As String
    '  End of define email setup defaults

    Public Email_Current_Edit_Path As String
    Public Email_Retrieve_View_Path As String
    Public Email_Path As String
    Public m_RetryCounter As Integer = 0
    Public Email_Delay_Count As Integer
    Public email_error_occured As Integer
    Public Email_Error_message As String
    Public Import_Test_File As String
    Public upload_path As String
    Public Email_Message_Memory As String
    Public Email_Message_Plain_text_Memory As String
    Public Data_path As String
    Public Zip_Password_active As Integer
    Public aborted_import As Integer
    Public Current_Blank_Photo As Integer
    Public Returning_back_to_main_menu As Integer
    Public map_state As String
    Public Map_country As String
    Public Win_width As Integer
    Public win_height As Integer
    Public win_top As Integer
    Public win_left As Integer
    Public win_State As Integer
    Public Family_File_index As Integer
    Public Blank_photo_changed As Integer
    Public local_data_drive As String
    Public Hyper_link_view As Integer
    Public Server_Session_Active As Integer
    Public local_Data_Saving_Folder As String
    ' Read by the messaging forms shared with RalvoZo (004) and by the shared modules of SyneRel (003).
    Public group_to_open As String
    Public lists_path As String
    Public Com_Send As Communicator_export
    Public Error_Log_Path As String
    Public History_Folder, PC_Cloud_Folder, DB_Folder, Drop_Box_folder As String
    ''' <summary>
    ''' Fixed formats used to read and write dates and times the same way whatever the regional
    ''' settings.
    ''' </summary>
    Public Forced_Date_Format As String = "dd/MM/yyyy"
    Public Forced_Time_Format As String = "hh:mm tt"
    Public Registered_Number As Integer
    Public New_Data() As String
    Public Roster_Date_Ausy_USA As Integer
    Public Sms_History_Path As String

    ''' <summary>
    ''' Same fixed-width layout rule as the export structures above: every VBFixedString field has a
    ''' constant size in written records.
    ''' </summary>
    Structure Communicator_export
        Dim tag As Integer
        Dim family_group As Integer
        <VBFixedString(20)> Dim E_type As String
        <VBFixedString(30)> Dim E_Name As String
        <VBFixedString(30)> Dim E_Surname As String
        <VBFixedString(80)> Dim E_Data As String
    End Structure

    ''' <summary>
    ''' Runs the startup in dependency order, so moving a call can leave paths or settings empty for
    ''' the steps that follow.
    ''' </summary>
    Public Sub main()
        Try
            Scale_Mode_Determine() ' used to scale windows to smaller resolutions

            Test_Arial_Font() ' this makes sure that the arial font is present
            ' Sizes both arrays to indices 0 to 50 so later code can fill them without a ReDim of
            ' its own.
            ReDim Fm_Details.P_Position(50)
            ReDim Fm_Details.P_Person_id(50)

            Test_OS_Version()
            Set_Startup_Values() ' Sets some initial values

            ' The setups below read files through path, which needs local_data_drive from
            ' find_local_drive, so that call must come first.
            Register_License()

            Open_Splash() ' Open custom splash screen rather than dot net one

            find_local_drive() ' find the local drive for the data

            set_path1()

            Remake_Directory_Structure()

            ' The password check runs inside the general setups, so it happens after the folders
            ' exist but before the main window opens.
            Load_In_General_Setups()
            load_in_Email_Setups()

            open_background_window_to_load_controls() ' open background form which is a main menu and loads all controls for display

            ' Runs after the setup loaders, so settings files copied here are read by them only on
            ' the next start.
            Upgrade_Data_From_Old_Version() ' copy data from older versions into this version if data is not already there

            Check_For_Update() ' see if Pastoral Care 14 has an update

        Catch ex As Exception
            err("Sub Main", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next means a failed copy is skipped silently and the loop goes on to the
    ''' next file and version.
    ''' </summary>
    Public Sub Upgrade_Data_From_Old_Version()
        On Error Resume Next

        Dim pathx As String
        ' Pass 1 looks in the version 13 folder and pass 2 in the version 12 folder. A file copied
        ' on pass 1 already exists at path, so pass 2 leaves it alone and the newer copy wins.
        For version_no As Integer = 1 To 2 ' check for versions 12 and 13 if no data in 14

            pathx = ""

            ' These folders are built without Pastoral_Care_Folder, unlike path in set_path1.
            If version_no = 1 Then pathx = local_data_drive & "Pastoral_Care_13_Data\" & local_PC_Data_Folder
            If version_no = 2 Then pathx = local_data_drive & "Pastoral_Care_12_Data\" & local_PC_Data_Folder

            'import General Contacts
            If File.Exists(path & "C_Contacts.dat") = False Then
                ' Copies only when the current folder lacks the file, so existing settings are
                ' never overwritten.
                If File.Exists(pathx & "C_Contacts.dat") = True Then
                    File.Copy(pathx & "C_Contacts.dat", path & "C_Contacts.dat")
                End If
            End If

            'import email setup
            If File.Exists(path & "Email_Setup.dat") = False Then
                If File.Exists(pathx & "Email_Setup.dat") = True Then
                    File.Copy(pathx & "Email_Setup.dat", path & "Email_Setup.dat")
                End If
            End If

            'import SMS setups
            If File.Exists(path & "SMS_Setup.dat") = False Then
                If File.Exists(pathx & "SMS_Setup.dat") = True Then
                    File.Copy(pathx & "SMS_Setup.dat", path & "SMS_Setup.dat")
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Creating the label font is the test: if it throws, a message is shown and End stops the
    ''' whole program at once, before any path or setting is loaded.
    ''' </summary>
    Public Sub Test_Arial_Font()
        Try
            Dim lbl_test As New Label
            lbl_test.Text = "test"
            lbl_test.Font = New Font("Arial", 10) ' defaults as regular
        Catch ex As Exception
            MsgBox("This program is unable to start because the Font Arial Regular is not available on this computer." & Carriage_R_D &
                   "Arial Regular is a system font which needs to be reinstalled. To confirm this open a word processor and see if you are able to use the Arial Regular font." & Carriage_R_D &
                   "This program is now going to shutdown.",
                   MsgBoxStyle.Information, Pc)
            End
        End Try
    End Sub

    ''' <summary>
    ''' path must already be set by set_path1. Each folder has its own Try, so one that cannot be
    ''' made does not stop the others from being created.
    ''' </summary>
    Public Sub Remake_Directory_Structure()

        Try
            If Not New DirectoryInfo(path & "\Data").Exists Then MkDir(path & "\Data")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\Email_Current_Edit").Exists Then MkDir(path & "\Email_Current_Edit")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\Email_Retrieve_View").Exists Then MkDir(path & "\Email_Retrieve_View")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\Email_Saved").Exists Then MkDir(path & "\Email_Saved")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\History").Exists Then MkDir(path & "\History")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\SMS_Saved").Exists Then MkDir(path & "\SMS_Saved")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\Upload").Exists Then MkDir(path & "\Upload")
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\Lists").Exists Then MkDir(path & "\Lists")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Sets the OS flags from the version numbers: 5.2 (server 2003) sets both the XP and server
    ''' flags, any other 5.x is treated as XP, and 6.0 (Vista) also sets the XP flag.
    ''' </summary>
    Public Sub Test_OS_Version()
        'Retrieve the Version Object.
        Dim ver_major As Integer = Environment.OSVersion.Version.Major
        If ver_major = 5 Then
            If Environment.OSVersion.Version.Minor = 2 Then ' windows server 2003 has the same functionality as Windows XP
                Windows_XP_Active = True
                Server_Session_Active = True
            Else
                Windows_XP_Active = True ' this is for XP
                ' Only 5.1 build 2600 with MajorRevision 3 or more passes, which the message
                ' treats as service pack 3; any other 5.x version except 5.2 shows the message and
                ' ends the program.
                If Environment.OSVersion.Version.Minor = 1 AndAlso Environment.OSVersion.Version.Build = 2600 AndAlso Environment.OSVersion.Version.MajorRevision >= 3 Then ' or if on Windows XP with sp3 installed
                Else
                    MsgBox("For Pastoral Care Directory to run on a Windows XP computer you must have at least XP service pack 3 installed, currently it is not installed." & Carriage_R_D &
                    "Service packs are provided by Microsoft as a free service which can be downloaded either from the Windows update program or directly from the Microsoft's web site." & Carriage_R &
                    "Pastoral Care is now going to shut down.",
                    MsgBoxStyle.Information, Pc)
                    End
                End If
            End If
        ElseIf ver_major = 6 Then
            If Environment.OSVersion.Version.Minor = 0 Then
                'windows vista
                Windows_XP_Active = True
            End If
        End If
    End Sub

    Public Sub Open_Splash()
        ' DoEvents lets the splash paint before startup carries on. Dropping TopMost afterwards
        ' lets later dialogs, such as the password prompt, appear in front of it.
        Splash.Show()
        Application.DoEvents()
        Splash.TopMost = False
    End Sub

    ''' <summary>
    ''' Reads the 18 lines of Email_Setup.dat in a fixed order, so adding or moving a line in the
    ''' writer must be matched here. Each flag line counts as True only when it is exactly "True". A
    ''' numeric line that is not a number throws on conversion, and the exception goes up to main's
    ''' handler.
    ''' </summary>
    Public Sub load_in_Email_Setups()
        If File.Exists(path & "Email_Setup.dat") = True Then
            Dim reader As New StreamReader(path & "Email_Setup.dat")
            Smtp_server_D = reader.ReadLine
            Dim modex As String = reader.ReadLine
            If modex = "True" Then
                Server_Authentication_D = True
            Else
                Server_Authentication_D = False
            End If
            Mail_User_Name_D = reader.ReadLine
            Mail_Password_D = reader.ReadLine
            Dim modey As String = reader.ReadLine
            If modey = "True" Then
                mail_Authentication_D = True
            Else
                mail_Authentication_D = False
            End If
            Mail_Option_D = reader.ReadLine
            Dim modey1 As String = reader.ReadLine
            If modey1 = "True" Then
                Auto_Port_SSL_D = True
            Else
                Auto_Port_SSL_D = False
            End If
            Dim modey2 As String = reader.ReadLine
            If modey2 = "True" Then
                SSL_Mode_D = True
            Else
                SSL_Mode_D = False
            End If
            SSL_Option_D = reader.ReadLine
            Port_D = reader.ReadLine
            Dim modey3 As String = reader.ReadLine
            If modey3 = "True" Then
                Chunking_D = True
            Else
                Chunking_D = False
            End If
            Email_Address_D = reader.ReadLine
            Email_Name_D = reader.ReadLine
            Dim modey4 As String = reader.ReadLine
            If modey4 = "True" Then
                Email_Delay_D = True
            Else
                Email_Delay_D = False
            End If
            Email_Delay_Email_D = reader.ReadLine
            Email_delay_Time_D = reader.ReadLine

            Dim modey5 As String = reader.ReadLine
            If modey5 = "True" Then
                Email_Restriction_D = True
            Else
                Email_Restriction_D = False
            End If
            Email_Restriction_Amount_D = reader.ReadLine
            reader.Close()
            reader.Dispose()
        Else
            ' With no file, only these five values get defaults: SSL port choice on, delay values
            ' "10" and "60", port 25, and a restriction amount of 100. The other fields keep their
            ' empty or zero values.
            Auto_Port_SSL_D = True
            Email_Delay_Email_D = "10"
            Email_delay_Time_D = "60"
            Port_D = 25
            Email_Restriction_Amount_D = 100
        End If
    End Sub

    ''' <summary>
    ''' Loads the SMS, daylight saving, password, update, blank photo and format settings, each from
    ''' its own file in the data folder or, for the password, in the local settings folder. The
    ''' password prompt is shown here and can end the program.
    ''' </summary>
    Public Sub Load_In_General_Setups()
        If File.Exists(path & "Sms_Setup.dat") = True Then
            Dim reader3 As New StreamReader(path & "Sms_Setup.dat")
            Sms_Option = reader3.ReadLine
            Sms_Name = reader3.ReadLine
            Sms_Password = reader3.ReadLine
            Sms_Return_Mobile = reader3.ReadLine
            Sms_Cost_fixed = reader3.ReadLine
            Sms_Cost = Sms_Cost_fixed
            ' Turns the stored cost into a decimal string in hundredths. For example, "12" has no
            ' dot, n = 0 and length 2, which gives "0.12"; "5" has length 1, which gives "0.05";
            ' "7.5" gives n = 1 and c = "75", and 2 - 1 = 1 gives "0.075".
            If Len(Trim(Sms_Cost)) > 0 Then
                Dim c As String
                c = Sms_Cost
                Dim n As Integer
                If InStr(c, ".") > 0 Then
                    n = Len(c) - InStr(c, ".")
                    c = c.Replace(".", "")
                Else
                    n = 0
                End If
                If Len(c) - n = 1 Then
                    Sms_Cost = "0.0" & c
                Else
                    Sms_Cost = "0" & "." & c
                End If
            End If
            Sms_International_Area = reader3.ReadLine
            Sms_Local_Area = reader3.ReadLine
            Sms_First_Digits = reader3.ReadLine

            ' The four reads into dustbin skip trailing lines of the file that this loader does
            ' not use.
            Sms_Low_Amount = reader3.ReadLine
            Dim dustbin As String = reader3.ReadLine
            dustbin = reader3.ReadLine
            dustbin = reader3.ReadLine
            dustbin = reader3.ReadLine

            reader3.Close()
            reader3.Dispose()
        Else
            ' With no SMS setup file, the option defaults to "1" and the other SMS fields stay
            ' empty.
            Sms_Option = 1
        End If

        If File.Exists(path & "Daylight_Saving.dat") = True Then
            Dim reader4 As New StreamReader(path & "Daylight_Saving.dat")
            Sms_Daylight_Saving = reader4.ReadLine
            reader4.Close()
            reader4.Dispose()
        End If

        ' The presence of C_Screen.dat alone turns the password on; its first line is the password
        ' to check against.
        If File.Exists(local_setting_path & "C_Screen.dat") = True Then
            Password_active = True
            Dim reader1 As New StreamReader(local_setting_path & "C_Screen.dat")
            Password_entry = reader1.ReadLine
            reader1.Close()
            reader1.Dispose()
        End If

        If Password_active = True Then
            Password_Pass_entry.ShowDialog()
            ' The program ends unless the dialog left pass1 nonzero.
            If pass1 = 0 Then
                End ' This stops the program executing any further
            End If
        End If

        If File.Exists(path & "Update.dat") = True Then
            Dim reader5 As New StreamReader(path & "Update.dat")
            ' Val turns a non-numeric first line into 0, which turns automatic checks off. With no
            ' file, checks are on, every 14 days.
            Updates_Auto = Val(reader5.ReadLine)
            Updates_Check_Days = reader5.ReadLine
            reader5.Close()
            reader5.Dispose()
        Else
            Updates_Auto = 1
            Updates_Check_Days = 14
        End If

        Dim dustbin1 As String = path & "Blank_Position.dat"
        If File.Exists(dustbin1) = True Then
            Dim reader As New StreamReader(dustbin1)
            Current_Blank_Photo = reader.ReadLine
            reader.Close()
            reader.Dispose()
        End If
        ' A missing file or a stored 0 both become photo 1, so Current_Blank_Photo is never 0
        ' after this.
        If Current_Blank_Photo = 0 Then Current_Blank_Photo = 1

        ' Only the file's existence matters; its content is not read.
        If File.Exists(path & "Format.dat") Then
            format_address = True
        End If

    End Sub

    ''' <summary>
    ''' Sets local_data_drive, the root that every data path is built on. Any error jumps to
    ''' DriveException, which resumes at 1234 and falls back to the default drive on the system
    ''' disk.
    ''' </summary>
    Public Sub find_local_drive()
        On Error GoTo DriveException

        local_Data_Saving_Folder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"

        Dim std_drive As String
        ' Takes the first three characters of the system directory (for example "C:\") and adds
        ' the fixed data folder name, giving the default root.
        std_drive = Microsoft.VisualBasic.Left(Environment.SystemDirectory, 3) & "Pastoral_Care_Data\"
        Dim reader As StreamReader
        Dim path_of_application As String
        Dim dustbin As String

        ' A USB_Deployment.Dat file beside the program makes the data root the program's own
        ' folder, so the data travels with the drive.
        dustbin = Application.StartupPath & "\USB_Deployment.Dat" ' for when looking for local drive on a usb deployment
        If File.Exists(dustbin) = True Then

            path_of_application = Application.StartupPath
            ' Scans from the end for the last backslash and keeps everything up to it. For
            ' example, "E:\App\Bin" finds it at position 7 and gives "E:\App\". If none is found,
            ' Mid at position 0 raises an error, and the handler sets the default.
            For t As Integer = Len(path_of_application) To 0 Step -1
                If Mid(path_of_application, t, 1) = "\" Then
                    local_data_drive = Microsoft.VisualBasic.Left(path_of_application, t)
                    Exit For
                End If
            Next
            USB_Delpoyment_Active = True
        Else

            local_data_drive = std_drive ' default

            ' Otherwise an optional local_data_drive.dat beside the program can name a different
            ' root, and its first line is used as given.
            dustbin = Application.StartupPath & "\" & "local_data_drive.dat"
            If File.Exists(dustbin) = True Then

                reader = New StreamReader(dustbin)
                local_data_drive = Trim(reader.ReadLine)
                ' Anything shorter than three characters, such as an empty or blank line, cannot
                ' hold a drive and folder, so the default is kept.
                If Len(local_data_drive) < 3 Then local_data_drive = std_drive ' if the name of the driver to be used has not been set.
                reader.Close()
                reader.Dispose()
                Exit Sub

            Else

                local_data_drive = std_drive ' default
            End If

        End If

        Exit Sub
DriveException:
        ' Resume clears the error state and continues at the 1234 label.
        Resume 1234
1234:
        local_data_drive = std_drive ' default

    End Sub


    ''' <summary>
    ''' Builds every data path by plain string joining, so local_data_drive, Pastoral_Care_Folder
    ''' and local_PC_Data_Folder must each end with a backslash and must be set before this runs.
    ''' </summary>
    Public Sub set_path1()

        root_path = Application.StartupPath & "\"

        path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder
        History_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "History\"
        local_setting_path = local_data_drive & Pastoral_Care_Folder & "Local_settings\"
        Update_Path = local_data_drive & Update_Path_Folder

        Email_Current_Edit_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Current_Edit\"
        Email_Retrieve_View_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Retrieve_View\"
        Email_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Saved\"
        Sms_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Sms_Saved\"
        upload_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Upload\"
        Data_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Data\"
        lists_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Lists\"
        ' SMS history and the error log have no folders of their own: they share the history and
        ' local settings folders.
        Sms_History_Path = History_path
        Error_Log_Path = local_setting_path

    End Sub

    Public Sub open_background_window_to_load_controls()

        ' A nonzero Developer_Edition skips the wait and the background form completely.
        If Developer_Edition Then

        Else
            ' Waits, while still handling window messages, until the splash sets Splash_loaded to
            ' True (-1). If that never happens, this loop never ends.
            Do Until Splash_loaded = True
                Application.DoEvents()
            Loop

            CursorBusy()
            Startup_Background.Show()
            CursorFree()
        End If

    End Sub

    Public Sub shut_down()

        ' Called at shutdown so the user's dictionary is saved through the background form.
        Startup_Background.Save_User_Dictionary()

    End Sub

    ''' <summary>
    ''' Checks at most once per Updates_Check_Days: it downloads the update info file, compares its
    ''' version with find_Version, and offers to start the updater when the remote version is
    ''' higher.
    ''' </summary>
    Public Sub Check_For_Update()
        Dim latest_update As Integer
        Dim dustbin As String
        Dim last_update_check As Integer
        Try

            If Updates_Auto = 0 Then Exit Sub
            If Pre_Release = True Then Exit Sub

            ' The local version is read first, so it can be compared after the download and
            ' written to Update_Proceed.txt.
            latest_update = find_Version()
            If File.Exists(path & "Update_Last_Check.dat") = True Then
                dustbin = path & "Update_Last_Check.dat"
                Dim reader As New StreamReader(dustbin)
                last_update_check = reader.ReadLine
                reader.Close()
                reader.Dispose()
            End If

            ' Today as a whole OLE Automation day number, which is the same unit stored in
            ' Update_Last_Check.dat.
            Dim today_check = Now.Day
            Dim today As Integer = DateSerial(Year(Now), Month(Now), today_check).ToOADate
            ' For example, a last check of 45000 with a 14-day interval exits until today reaches
            ' 45013. A missing file leaves last_update_check at 0, so the check runs.
            If today < last_update_check + (Updates_Check_Days - 1) Then Exit Sub

60:
            ' The connection is made only after the splash has loaded.
            Do Until Splash_loaded = True
                Application.DoEvents()
            Loop
            Dim connect_OK As Integer
            connect_OK = connect(3)
            ' A result of True from connect ends the check here, before anything is downloaded and
            ' before the date is written, so the check is tried again on the next start.
            If connect_OK = True Then Exit Sub
            ChangeCurrentFolder(Update_folder_On_Net)
            ' The old local copy is removed first, so a file found after the transfer comes from
            ' this download.
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()
            Dim latest_PC_Update As Integer

            If File.Exists(Update_Path & Update_File_Info) = True Then
                dustbin = Update_Path & Update_File_Info
                Dim reader As New StreamReader(dustbin)
                ' Reads lines until one equals "DIRECTORY" in any case; the line after it is the
                ' remote version. If there is no such line, or no file at all, latest_PC_Update
                ' stays 0 and no update is offered.
                Do Until reader.Peek = -1
                    Dim mode As String = UCase(reader.ReadLine)
                    If mode = "DIRECTORY" Then
                        latest_PC_Update = reader.ReadLine
                        Exit Do
                    End If
                Loop
                reader.Close()
                reader.Dispose()
            End If

            ' The check date is saved only after a download attempt. The old file is deleted and a
            ' new one written, so the file only ever holds the latest date.
            dustbin = path & "Update_Last_Check.dat"
            If File.Exists(dustbin) Then File.Delete(dustbin)
            Dim writer As New StreamWriter(dustbin)
            writer.Write(today)
            writer.Close()
            writer.Dispose()

122:
            ' Puts the version text and the remote number into PassA for the update window to
            ' show.
            PassA = Version_information & Trim(Str(latest_PC_Update))

            If latest_PC_Update > latest_update Then
                Splash.TopMost = False
                Update_Window.ShowDialog()
                ' The update window returns 1 in pass1 to go ahead. The proceed file then holds
                ' "4" and the current version, one per line, for the updater started next.
                If pass1 = 1 Then
                    dustbin = Update_Path & "Update_Proceed.txt"
                    If File.Exists(dustbin) Then File.Delete(dustbin)
                    Dim writer1 As New StreamWriter(dustbin)
                    writer1.WriteLine("4")
                    writer1.WriteLine(latest_update)
                    writer1.Close()
                    writer1.Dispose()

                    run_updater(1)
                End If
            End If

        Catch ex As Exception
            ' All errors in the check are reported with this non-critical note and startup carries
            ' on, since this is the last step in main.
            Dim message As String = "This is not a critical area within Pastoral Care, you can continue using the program safely"
            err("Checking for Updates", ex, message, 0)
            Exit Sub
        End Try
    End Sub

End Module
