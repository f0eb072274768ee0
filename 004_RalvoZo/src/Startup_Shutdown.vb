' Holds the program's shared global state and runs its startup sequence: main calls each step in a
' fixed order, and each step fills module fields that later steps read. find_local_drive picks the
' data root, set_path1 turns it into every working path, and only then are folders created and the
' SMS, e-mail, password, daylight-saving and update settings read from .dat files whose meaning
' depends only on line position. The splash opens early, and both the background window and the
' update check wait in a DoEvents loop until Splash_loaded becomes -1. The update check downloads
' an info file over FTP and compares its version with find_Version; if the user accepts, it writes
' Update_Proceed.txt and launches the updater. Flags such as Windows_XP_Active,
' USB_Delpoyment_Active and the e-mail options are Integers that hold -1 for True and 0 for False.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Xceed.FileSystem
Imports Xceed.Zip
Imports Xceed.Ftp
Imports System.Data.Odbc

''' <summary>
''' Module members are shared globals, so any form or module can read or change them, and values set
''' during main stay visible for the rest of the run.
''' </summary>
Module Startup_Shutdown

    ' Version Number
    '---------------------------------------------------------------------
    Public Version_information As String
    ' Text Control TXT Memory Used to pass the text formatting features when the Text Forward Function
    '---------------------------------------------------------------------
    Public TX_Memory_font As String
    ''' <summary>
    ''' Bold, italic and underline are kept as Integer flags rather than Booleans, and the size is a
    ''' Single so fractional point sizes are kept.
    ''' </summary>
    Public TX_Memory_Bold As Integer
    Public TX_Memory_italic As Integer
    Public TX_Memory_underline As Integer
    Public TX_Memory_size As Single
    Public TX_Memory_Forecolour As System.Drawing.Color
    Public TX_Memory_Backcolour As System.Drawing.Color
    Public TX_Text_Control_Paragraph_Change As Integer

    ' check on alterntaive SMS cost
    '---------------------------------------------------------------------
    Public Sms_Cost_fixed As String

    ' Memory Used to pass The Plain Text (Normal Version) of the message used when sending HTML e-mails, which assist copy this text to the text control 
    ' To be able to use the media imports from other Pastoral Care programs
    '---------------------------------------------------------------------
    Public Email_Message_Plain_text_Memory As String
    ' Scaling Factor
    '--------------------------------------------------------------------
    Public Windows_ReScale As Integer
    '---------------------------------------------------------------------
    Public Server_Session_Active As Integer
    ' Email Notice at end of SMS communicator
    '---------------------------------------------------------------------
    Public Email_Notice As String
    ' Hyper_Link view in plain text for contact details
    '---------------------------------------------------------------------
    Public Hyper_link_view As Integer
    ' pre release of communicator i.e. no updates active
    '---------------------------------------------------------------------
    Public Pre_Release As Integer
    '---------------------------------------------------------------------
    Public Pastoral_Care_edition_for_registration As String
    ' Name of the Update File to Download
    '---------------------------------------------------------------------
    Public What_update_file_downloaded As String
    ' Registration path on New domain such as Pc12 and pc13
    '---------------------------------------------------------------------
    Public Registration_path_on_new_domain As String
    ' Default Update Path Folder
    '--------------------------------------------------------------------
    Public Update_Path_Folder As String
    ' actual update program currently downloaded
    '---------------------------------------------------------------------
    Public Update_program As String
    ' Session Variables
    '---------------------------------------------------------------------
    Public Sms_Failed_No_Connection As Integer
    Public Dictionary_New_Word_Added As Integer
    ''' <summary>
    ''' Test_OS_Version sets this to -1 for every 5.x version and also for 6.0, so it is not limited
    ''' to XP.
    ''' </summary>
    Public Windows_XP_Active As Integer
    Public Pc As String                         ' Pc Version Pastoral_Care12 or Pastoral_Care_13'
    Public local_PC_Data_Folder As String
    ' Password Routine
    '---------------------------------------------------------------------
    Public PassA As String
    Public PassB As String
    Public PassC As String
    Public PassD As String
    Public PassE As String
    Public PassF As String
    Public PassG As String
    Public PassH As String

    ''' <summary>
    ''' pass1 carries a dialog's result back to this module: Load_In_General_Setups ends the program
    ''' when it is 0 after the password dialog, and Check_For_Update treats 1 as an accepted update.
    ''' </summary>
    Public pass1 As Integer
    Public pass2 As Integer
    Public pass3 As Integer
    Public pass4 As Integer
    Public pass5 As Integer
    ''' <summary>
    ''' Main data folder, built by set_path1; file names such as Email_Setup.dat are appended to it
    ''' directly, while Remake_Directory_Structure adds its own "\" before folder names.
    ''' </summary>
    Public path As String

    Public local_setting_path As String
    Public Pastoral_Care_Folder As String
    Public root_path As String
    Public Sms_To_Send_Path As String
    Public Sms_Error_Send_Path As String
    Public Sms_Failed_Log_Path As String
    Public Sms_Data_Path As String
    Public Sms_Message_Memory As String

    ' Define Sms Variables for their settings
    '--------------------------------------------------------------------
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
    Public Sms_Total_Count As Integer

    Public Total_Sms_Cost As Single
    Public messages_sent As Integer

    ''' <summary>
    ''' open_background_window_to_load_controls and Check_For_Update both wait in a loop until this
    ''' equals True (-1); no code in this module sets it.
    ''' </summary>
    Public Splash_loaded As Integer
    Public unload_Splash As Integer
    Public Password_active As Integer
    Public Password_entry As String

    ''' <summary>
    ''' A value of 0 turns off the update check; it is read with Val, so an unreadable first line in
    ''' Update.dat also gives 0.
    ''' </summary>
    Public Updates_Auto As Integer
    ''' <summary>
    ''' Days between update checks, used by Check_For_Update; set to 14 when Update.dat is missing.
    ''' </summary>
    Public Updates_Check_Days As Integer
    Public Update_File_Info As String
    Public Update_details As String
    Public Update_folder_On_Net As String
    Public Update_folder_SMS_On_Net As String
    Public Update_folder_User_Uploads As String

    Public History_path As String
    Public Update_Path As String
    '-----------------------------------------------------------------
    Public Sms_Credit_Available As Single
    Public pass_1 As Single
    Public Test_Email_Sms_Active As Integer
    Public sms_error_created As Integer
    Public USB_Delpoyment_Active As Integer
    ' Folder of Saving Files
    '---------------------------------------------------------------------
    Public local_Data_Saving_Folder As String
    ''' <summary>
    ''' Root for all data; in the default and USB branches of find_local_drive it ends with a
    ''' backslash, e.g. "C:\Pastoral_Care_Data\".
    ''' </summary>
    Public local_data_drive As String
    '------------------------------------------
    ' Used To Determine the main window_position
    Public Win_width As Integer
    Public win_height As Integer
    Public win_top As Integer
    Public win_left As Integer
    Public win_State As Integer

    ' Screen Verification for returning back to main menu
    Public Returning_back_to_main_menu As Integer

    'For Email Set up routine
    '------------------------------------------------------------------
    Public Smtp_server_D As String
    ''' <summary>
    ''' These Integer options hold -1 or 0 because load_in_Email_Setups assigns True or False to
    ''' them.
    ''' </summary>
    Public Server_Authentication_D As Integer     ' SMTP Server
    Public Mail_User_Name_D As String             ' mail user name
    Public Mail_Password_D As String              ' Mail Password
    Public mail_Authentication_D As Integer       ' Mail authentication
    Public Mail_Option_D As Integer               ' Mail Option
    Public Auto_Port_SSL_D As Integer             ' Secure Socket Layer used
    Public SSL_Mode_D As Integer                  ' Secure Socket Layer Mode
    Public SSL_Option_D As Integer                ' Secure Socket Layer Type
    Public Port_D As Integer                      ' Server Port
    Public Chunking_D As Integer                  ' Chunking on or off
    Public Email_Address_D As String
    Public Email_Name_D As String
    Public Email_Delay_D As Integer
    Public Email_Delay_Email_D As String
    Public Email_delay_Time_D As String
    Public Email_Restriction_D As Integer
    Public Email_Restriction_Amount_D As Integer

    Public Mailbee_license As String

    Public Email_Current_Edit_Path As String
    Public Email_Retrieve_View_Path As String
    Public Email_Path As String
    Public Email_Delay_Count As Integer
    ' Email Error Handling condition
    '-----------------------------------------------------------------------'
    Public email_error_occured As Integer
    Public Email_Error_message As String

    ' Upload Path for Specific Person and family communication
    '----------------------------------------------------------------------'
    Public upload_path As String

    ' History View
    '-----------------------------------------------------------------'
    Public Import_Test_File As String
    Public group_to_open As String
    Public Email_Message_Memory As String
    Public lists_path As String
    ' Substitute Text Forward Delimiter
    '-------------------------------------------------------------------------------------------------------
    Public Carriage_R As String = vbCrLf
    Public Carriage_R_D As String = vbCrLf & vbCrLf
    Public Com_Send As Communicator_export
    ''' <summary>
    ''' Declared with upper bound 11, so it holds 12 elements, indexed 0 to 11.
    ''' </summary>
    Public Process1(11) As String
    Public Global_listbox As New ListBox
    ' Read by the shared Common_All, Error_Control and Exception_Error modules
    '---------------------------------------------------------------------
    Public Error_Log_Path As String
    Public History_Folder As String
    Public PC_Cloud_Folder As String
    Public Registered_Number As Integer
    Public DB_Folder As String
    ''' <summary>
    ''' A dynamic array with no size; it stays Nothing until it is ReDim'd or assigned.
    ''' </summary>
    Public New_Data() As String
    Public Forced_Date_Format As String
    Public Forced_Time_Format As String
    Public Drop_Box_folder As String
    Public Roster_Date_Ausy_USA As Integer
    Public Sms_History_Path As String
    ''' <summary>
    ''' Steps depend on order: find_local_drive must run before set_path1, and the paths from
    ''' set_path1 must exist before folders are made and settings are read.
    ''' </summary>
    Public Sub main()
        ' Apply Scaling First
        Try
            Scale_Mode_Determine() ' sequence important first to be called
            Test_Arial_Font()
            Test_OS_Version()
            Set_Startup_Values()
            Register_License()
            ' The splash opens before the loaders so the password, registration and update dialogs
            ' can appear over it.
            Open_Splash()
            find_local_drive()
            set_path1()
            Remake_Directory_Structure()
            Load_In_General_Setups()
            load_in_Email_Setups()
            check_For_Startup_Registration()
            ' Blocks until the splash reports it has loaded, then shows the background window.
            open_background_window_to_load_controls()
            Upgrade_Data_From_Old_Version()
            Check_For_Update()

        Catch ex As Exception
            ' in the event an error occurs during startup'
            err("Sub Main", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Copies contact, e-mail and SMS settings from the edition 12 and edition 13 data folders into
    ''' the current data folder. A file is only copied while the current one is missing, so an
    ''' existing file is never overwritten. When both old folders hold a file, the edition 13 copy
    ''' wins because it is checked first. On Error Resume Next makes any failed copy pass silently.
    ''' </summary>
    Public Sub Upgrade_Data_From_Old_Version()
        On Error Resume Next
        Dim what_disk As Integer
        Dim path_old As String
        ' Two passes, one per old edition; path_old is cleared at the start of each pass so no old
        ' path carries over.
        For what_disk = 1 To 2
            path_old = ""
            If what_disk = 1 Then
                ' Both old locations reuse local_data_drive and local_PC_Data_Folder, so an old
                ' file is found only when the older edition used the same drive and subfolder
                ' name.
                path_old = local_data_drive & "Pastoral_Care_13_Data\" & local_PC_Data_Folder
            End If
            If what_disk = 2 Then
                path_old = local_data_drive & "Pastoral_Care_12_Data\" & local_PC_Data_Folder
            End If
            If Not File.Exists(path & "C_Contacts.dat") Then
                If File.Exists(path_old & "C_Contacts.dat") Then
                    File.Copy(path_old & "C_Contacts.dat", path & "C_Contacts.dat")
                End If
            End If
            If Not File.Exists(path & "Email_Setup.dat") Then
                If File.Exists(path_old & "Email_Setup.dat") Then
                    File.Copy(path_old & "Email_Setup.dat", path & "Email_Setup.dat")
                End If
            End If
            If Not File.Exists(path & "SMS_Setup.dat") Then
                If File.Exists(path_old & "SMS_Setup.dat") Then
                    File.Copy(path_old & "SMS_Setup.dat", path & "SMS_Setup.dat")
                End If
            End If
        Next what_disk
    End Sub

    ''' <summary>
    ''' Builds a label in Arial at 10 points. Any exception shows the message, and End stops the
    ''' process at once, so none of main's later steps run.
    ''' </summary>
    Public Sub Test_Arial_Font()
        Try
            Dim ArialFont As New Label
            ArialFont.Text = "test"
            ArialFont.Font = New Font("Arial", 10)
        Catch ex As Exception
            MsgBox("This program is unable to start because the Font Arial Regular is not available on this computer." & Carriage_R_D & _
                   "Arial Regular is a system font which needs to be reinstalled. To confirm this open a word processor and see if you are able to use the Arial Regular font." & Carriage_R_D & _
                   "This program is now going to shutdown.", MsgBoxStyle.Information, Pc)
            End
        End Try
    End Sub



    Public Sub check_For_Startup_Registration()
        If Not File.Exists(local_setting_path & "\Update_contact.dat") Then
            ' Modal, so startup waits here until the dialog closes; it is skipped once
            ' Update_contact.dat exists in the local settings folder.
            Startup_Registration.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Each folder has its own Try, so if one fails (for example on a read-only drive) the next is
    ''' still tried; errors are swallowed without a message. The names match the subfolders that
    ''' set_path1 points the e-mail, SMS, history, upload and lists paths at.
    ''' </summary>
    Public Sub Remake_Directory_Structure()
        Try
            If Not New DirectoryInfo(path & "\" & "Email_Current_Edit").Exists Then
                MkDir(path & "\" & "Email_Current_Edit")
            End If
        Catch ex As Exception
        End Try
        Try
            If Not New DirectoryInfo(path & "\" & "Email_Retrieve_View").Exists Then
                MkDir(path & "\" & "Email_Retrieve_View")
            End If
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\" & "Email_Saved").Exists Then
                MkDir(path & "\" & "Email_Saved")
            End If
        Catch ex As Exception
        End Try
        Try
            If Not New DirectoryInfo(path & "\" & "History").Exists Then
                MkDir(path & "\" & "History")
            End If
        Catch ex As Exception
        End Try
        Try
            If Not New DirectoryInfo(path & "\" & "Lists").Exists Then
                MkDir(path & "\" & "Lists")
            End If
        Catch ex As Exception
        End Try
        Try
            If Not New DirectoryInfo(path & "\" & "SMS_Saved").Exists Then
                MkDir(path & "\" & "SMS_Saved")
            End If
        Catch ex As Exception
        End Try

        Try
            If Not New DirectoryInfo(path & "\" & "Upload").Exists Then
                MkDir(path & "\" & "Upload")
            End If
        Catch ex As Exception
        End Try
    End Sub


    Public Sub Test_OS_Version()
        ' Version 5.2 marks a server session as well as XP; other 5.x versions must pass the check
        ' below.
        If Environment.OSVersion.Version.Major = 5 Then 'XP Windows version being used on computer
            If Environment.OSVersion.Version.Minor = 2 Then
                Server_Session_Active = -1
                Windows_XP_Active = -1
            Else
                Windows_XP_Active = -1
                ' The check passes only for 5.1 build 2600 with MajorRevision of at least 3. For
                ' example, 5.1.2600 with MajorRevision 2 shows the message and ends the program,
                ' and 5.0 always ends it.
                If Not (Environment.OSVersion.Version.Minor = 1 And Environment.OSVersion.Version.Build = 2600 And Environment.OSVersion.Version.MajorRevision >= 3) Then
                    MsgBox("For Pastoral Care Personal SMS to run on a Windows XP computer you must have at least XP service pack 3 " & _
                           "installed, currently it is not installed." & Carriage_R_D & _
                           "Service packs are provided by Microsoft as a free service which can be downloaded either from the Windows update program or directly from the Microsoft's web site." & Carriage_R & _
                           "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
                    End
                End If
            End If
        End If
        ' Version 6.0 also sets Windows_XP_Active; any other major version leaves the flag
        ' unchanged.
        If Environment.OSVersion.Version.Major = 6 Then
            If Environment.OSVersion.Version.Minor = 0 Then
                Windows_XP_Active = -1
            End If
        End If
    End Sub

    Public Sub Open_Splash()
        Splash.Show() ' Open Splash add inconsequence loading
        ' Lets the splash paint before startup continues with work that blocks the UI thread.
        Application.DoEvents()
        Splash.TopMost = False ' stops Splash from locking of windows until closed
    End Sub

    ''' <summary>
    ''' Reads Email_Setup.dat line by line in this order: server, server authentication, user name,
    ''' password, mail authentication, mail option, auto port SSL, SSL mode, SSL option, port,
    ''' chunking, address, name, delay flag, e-mails before delay, delay seconds, restriction flag,
    ''' restriction amount.
    ''' </summary>
    Public Sub load_in_Email_Setups()

        If File.Exists(path & "Email_Setup.dat") Then
            Dim rfilen2 As New StreamReader(path & "Email_Setup.dat")
            Smtp_server_D = rfilen2.ReadLine()       ' Mail Account 

            Dim hvalue As String = rfilen2.ReadLine  ' Server Authentication 
            ' Only the exact text "True" counts as on; True stored in the Integer field becomes
            ' -1, and any other text becomes 0.
            If (hvalue = "True") Then
                Server_Authentication_D = True
            Else
                Server_Authentication_D = False
            End If

            Mail_User_Name_D = rfilen2.ReadLine()    ' Mail User Name 

            Mail_Password_D = rfilen2.ReadLine       ' Mail Password 

            hvalue = rfilen2.ReadLine                ' Mail Authentication
            If (hvalue = "True") Then
                mail_Authentication_D = True
            Else
                mail_Authentication_D = False
            End If
            ' Numeric lines are converted to Integer implicitly, so non-numeric text throws; when
            ' called from main, that error skips the rest of startup.
            Mail_Option_D = rfilen2.ReadLine                     ' Mail Option
            hvalue = rfilen2.ReadLine                ' Auto_Port_SSL
            If (hvalue = "True") Then
                Auto_Port_SSL_D = True
            Else
                Auto_Port_SSL_D = False
            End If
            hvalue = rfilen2.ReadLine                ' SSL_Mode_Option used with SMTP server
            If (hvalue = "True") Then
                SSL_Mode_D = True
            Else
                SSL_Mode_D = False
            End If
            SSL_Option_D = rfilen2.ReadLine()                     ' SSL_Option
            Port_D = rfilen2.ReadLine()                       ' Port

            hvalue = rfilen2.ReadLine                ' Chunking
            If (hvalue = "True") Then
                Chunking_D = True
            Else
                Chunking_D = False
            End If
            Email_Address_D = rfilen2.ReadLine
            Email_Name_D = rfilen2.ReadLine

            hvalue = rfilen2.ReadLine          ' Email Delay on or off
            If (hvalue = "True") Then
                Email_Delay_D = True
            Else
                Email_Delay_D = False
            End If
            Email_Delay_Email_D = rfilen2.ReadLine             ' Emails Before Delaying
            Email_delay_Time_D = rfilen2.ReadLine              ' Email Delay in seconds used
            hvalue = rfilen2.ReadLine                           ' Email Restriction
            If (hvalue = "True") Then
                Email_Restriction_D = True
            Else
                Email_Restriction_D = False
            End If
            Email_Restriction_Amount_D = rfilen2.ReadLine
            rfilen2.Close()
            rfilen2.Dispose()
        Else
            ' With no file, auto port SSL is on, sending pauses after 10 e-mails for 60 seconds,
            ' the port is 25 and the restriction amount is 100; every other e-mail setting keeps
            ' its current value.
            Auto_Port_SSL_D = -1
            Email_Delay_Email_D = "10"
            Email_delay_Time_D = "60"
            Port_D = 25
            Email_Restriction_Amount_D = 100

        End If
    End Sub

    ''' <summary>
    ''' Reads the SMS settings, daylight saving, the screen password and the update options, and
    ''' ends the program if the password check fails.
    ''' </summary>
    Public Sub Load_In_General_Setups()
        If File.Exists(path & "Sms_Setup.dat") Then
            Dim rfilec As New StreamReader(path & "Sms_Setup.dat")
            ' Sms_Setup.dat order: option, name, password, return mobile, cost, international
            ' area, local area, first digits, low amount, then four lines that are read and
            ' ignored.
            Sms_Option = rfilec.ReadLine()                   ' Communicator Type
            Sms_Name = rfilec.ReadLine()                     ' SMS account name or free SMS version 
            Sms_Password = rfilec.ReadLine()                 ' Password  
            Sms_Return_Mobile = rfilec.ReadLine()
            Sms_Cost_fixed = rfilec.ReadLine
            Sms_Cost = Sms_Cost_fixed
            ' Turns the stored cost into a fraction of one unit. For example, "5" becomes "0.05"
            ' and "12" becomes "0.12". A dot is removed from the digits, and the digits after it are not
            ' counted in the length. Sms_Cost_fixed keeps the value exactly as read.
            If Len(Trim(Sms_Cost)) > 0 Then
                Dim m_text As String = Sms_Cost
                Dim idecimal As Integer
                If InStr(m_text, ".") > 0 Then
                    idecimal = Len(m_text) - InStr(m_text, ".")
                    m_text = m_text.Replace(".", "")
                Else
                    idecimal = 0
                End If

                ' Example: "1.5" has its dot at position 2, so idecimal is 1 and m_text becomes
                ' "15"; l is 1, giving "0.015". "123" gives "0.123".
                Dim l As Integer = Len(m_text) - idecimal


                If l = 1 Then
                    Sms_Cost = "0.0" & m_text
                Else
                    Sms_Cost = "0." & m_text
                End If
            End If
            Sms_International_Area = rfilec.ReadLine()
            Sms_Local_Area = rfilec.ReadLine()
            Sms_First_Digits = rfilec.ReadLine()
            Sms_Low_Amount = rfilec.ReadLine()
            rfilec.ReadLine()
            rfilec.ReadLine()
            rfilec.ReadLine()
            rfilec.ReadLine()
            rfilec.Close()
            rfilec.Dispose()
        Else
            ' Sms_Option is a String, so this stores "1".
            Sms_Option = 1
        End If
        ' Load-in day light-saving
        If File.Exists(path & "Daylight_Saving.dat") Then
            Dim rfilenn As New StreamReader(path & "Daylight_Saving.dat")
            ' Converted implicitly to Integer; a non-numeric line throws.
            Sms_Daylight_Saving = rfilenn.ReadLine()
            rfilenn.Close()
            rfilenn.Dispose()
        End If
        ' Check for Password protected Screen
        If File.Exists(local_setting_path & "C_Screen.dat") Then
            Password_active = True
            Dim rfile3 As New StreamReader(local_setting_path & "C_Screen.dat")
            Password_entry = rfile3.ReadLine()     ' Screen password
            rfile3.Close()
            rfile3.Dispose()
        End If

        ' The password dialog must set pass1; if it is still 0 afterwards, End closes the program
        ' straight away.
        If Password_active = True Then
            Password_Pass_entry.ShowDialog()
            If pass1 = 0 Then End
        End If
        If File.Exists(path & "Update.dat") Then
            Dim rfile4 As New StreamReader(path & "Update.dat")
            Updates_Auto = Val(rfile4.ReadLine)
            ' Converted implicitly, unlike the Val used on the line before, so a non-numeric
            ' second line throws.
            Updates_Check_Days = rfile4.ReadLine
            rfile4.Close()
            rfile4.Dispose()
        Else
            Updates_Auto = 1
            Updates_Check_Days = 14
        End If
    End Sub

    Public Sub find_local_drive()
        ' Any runtime error jumps to L0, which resumes at L1 and uses path_file as the fallback.
        On Error GoTo L0
        ' If USB_Deployment.Dat sits beside the program, data lives in the folder above the
        ' program folder. For example, "E:\Apps\SOLTEREL" gives "E:\Apps\", with the trailing
        ' backslash kept.
        local_Data_Saving_Folder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
        ' check software is on USB Delpoyment
        Dim path_file As String = (String.Concat(Left(System.Environment.SystemDirectory, 3), "Pastoral_Care_Data\"))
        Dim path1_file As String = Application.StartupPath & "\USB_Deployment.Dat"
        If File.Exists(path1_file) Then
            Dim test_path As String = Application.StartupPath
            ' Scans backwards for the last backslash. If there is none, Mid with start 0 raises an
            ' error, the handler falls back to path_file, and USB_Delpoyment_Active is left unset.
            For i As Integer = Len(test_path) To 0 Step -1
                If Mid(test_path, i, 1) = "\" Then
                    local_data_drive = Left(test_path, i)
                    Exit For
                End If
            Next
            USB_Delpoyment_Active = -1
            Exit Sub
        End If
        local_data_drive = path_file
        path1_file = Application.StartupPath & "\" & "local_data_drive.dat"
        If File.Exists(path1_file) Then
            Dim rfilex As New StreamReader(path1_file)
            local_data_drive = Trim(rfilex.ReadLine)
            ' An empty or too-short first line (e.g. "D:") is replaced with path_file; Trim turns
            ' a missing line into "".
            If Len(local_data_drive) < 3 Then local_data_drive = path_file
            rfilex.Close()
            rfilex.Dispose()
            Exit Sub
        End If
        local_data_drive = path_file
        Exit Sub

L0:
        ' Resume clears the error state, so the fallback assignment runs as ordinary code.
        Resume L1
L1:
1234:
        local_data_drive = path_file
    End Sub

    Public Sub set_path1()
        root_path = Application.StartupPath & "\"
        ' Parts are joined with no separator added, e.g. "C:\Pastoral_Care_Data\" with "A\" and
        ' "B\" gives "C:\Pastoral_Care_Data\A\B\", and lists_path then ends in "A\B\Lists\".
        path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder
        History_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "History\" ' C;\Pastoral Communicator\Data
        Sms_History_Path = History_path
        local_setting_path = local_data_drive & Pastoral_Care_Folder & "Local_settings" & "\"
        ' Error logs share the folder with local settings such as C_Screen.dat and
        ' Update_contact.dat.
        Error_Log_Path = local_setting_path
        ' Update_Path is built from the drive and Update_Path_Folder only, without
        ' Pastoral_Care_Folder.
        Update_Path = local_data_drive & Update_Path_Folder
        ' Specific communicator system Paths added for different Modules within Pastoral Care
        '----------------------------------------------------------------------------------------------
        Email_Current_Edit_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Current_Edit" & "\"
        Email_Retrieve_View_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Retrieve_View" & "\"
        Email_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Email_Saved" & "\"
        Sms_Path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Sms_Saved" & "\"
        upload_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Upload" & "\"
        lists_path = local_data_drive & Pastoral_Care_Folder & local_PC_Data_Folder & "Lists" & "\"
    End Sub


    Public Sub open_background_window_to_load_controls()
        ' Any nonzero Developer_Edition skips the wait and the background window.
        If Developer_Edition = 0 Then
            '----------------------------------------------------------------
            ' wait until splash is removed from startup
            '----------------------------------------------------------------
            Do While Splash_loaded <> True
                ' Keeps handling window messages while it waits; the loop ends only once
                ' Splash_loaded equals -1.
                Application.DoEvents()
            Loop
            ' The busy cursor stays on while the background window is shown and loads its
            ' controls.
            CursorBusy()
            Startup_Background.Show()
            CursorFree()
        End If
    End Sub

    Public Sub shut_down()
        ' Saves the user dictionary through the background window, so that window must already
        ' have been created.
        Startup_Background.Save_User_Dictionary()
    End Sub

    Public Sub Check_For_Update()
        Try
            ' Pre_Release set to -1 also skips the check.
            If Updates_Auto = 0 Then Exit Sub ' user not interesting in auto updates
            If Pre_Release = -1 Then Exit Sub ' user not interesting in auto updates
            Dim local_program_version As Integer = find_Version()
            Dim Last_update_check As Integer     ' date in excel format
            Dim FileName111 As String
            Dim rfile11 As StreamReader

            ' If no record exists, Last_update_check stays 0, so the check always runs.
            If File.Exists(path & "Update_Last_Check.dat") Then
                FileName111 = path & "Update_Last_Check.dat"
                rfile11 = New StreamReader(FileName111)
                Last_update_check = rfile11.ReadLine()
                rfile11.Close()
                rfile11.Dispose()
            End If
            Dim day_of_month = Now.Day
            ' DateSerial drops the time of day, so ToOADate gives a whole day count.
            Dim Number_of_days_2day As Integer = CInt(DateSerial(Year(Now), Month(Now), day_of_month).ToOADate) ' number of days from 1900 

            ' Example: with last check 100 and an interval of 14, the method exits while today is
            ' below 113, so the next check runs on day 113.
            If Number_of_days_2day < (Last_update_check + (Updates_Check_Days - 1)) Then Exit Sub   ' days not past yet
60:
            ' check availabe update on FTP file 
            '-----------------------------------------------------------------------

            Do While Splash_loaded <> True
                Application.DoEvents()
            Loop
            Dim session_returnED As Integer
            ' get update file to determine downloaded update

            session_returnED = Connect(3)
            ' If the connection fails, the last-check day is not rewritten, so the next start
            ' tries again.
            If session_returnED = -1 Then Exit Sub
            ChangeCurrentFolder(Update_folder_On_Net)
            ' Deleting the old local copy first means a failed download leaves no file instead of
            ' an old version being read.
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()
            Dim version_number_for_update As Integer
            If File.Exists(Update_Path & Update_File_Info) Then
                FileName111 = Update_Path & Update_File_Info
                rfile11 = New StreamReader(FileName111)
                ' Lines are compared in upper case; the line after the first "COMMUNICATOR" is the
                ' version. If that line is never found, the version stays 0 and no update is
                ' offered.
                Do While rfile11.Peek <> -1
                    Dim line_Type As String = UCase(rfile11.ReadLine)

                    If line_Type = "COMMUNICATOR" Then
                        version_number_for_update = rfile11.ReadLine
                        Exit Do
                    End If
                Loop
                rfile11.Close()
                rfile11.Dispose()
            End If

            ' update last date check time used - update
            '-----------------------------------------------------------
            FileName111 = path & "Update_Last_Check.dat"
            ' Today's day number is recorded whether or not an update is found, which restarts the
            ' interval.
            If File.Exists(FileName111) Then File.Delete(FileName111)
            Dim wfile7 As New StreamWriter(FileName111)
            wfile7.Write(Number_of_days_2day)
            wfile7.Close()
            wfile7.Dispose()

122:
            ' Str puts a leading space before non-negative numbers, and Trim removes it before
            ' joining.
            PassA = Version_information & Trim(Str(version_number_for_update))
            If version_number_for_update > local_program_version Then
                '   Open Update User Window
                Splash.TopMost = False
                Update_Window.ShowDialog()
                ' A value of 1 from Update_Window means accepted; any other value ends the check
                ' here.
                If pass1 = 1 Then ' accepted update
                    ' create output file to run external update program
                    FileName111 = Update_Path & "Update_Proceed.txt"
                    If File.Exists(FileName111) Then File.Delete(FileName111)
                    Dim wfile6 As New StreamWriter(FileName111)
                    ' The updater file holds "3" followed by the local version number, and
                    ' run_updater(1) is called only after the file is closed.
                    wfile6.WriteLine("3")
                    wfile6.WriteLine(local_program_version)
                    wfile6.Close()
                    wfile6.Dispose()
                    run_updater(1)

                End If
            End If
        Catch ex As Exception
            ' The error is reported as non-critical, and startup has already finished by the time
            ' this check runs.
            Dim advice As String = "This is not a critical area within Pastoral Care, you " & _
           "can continue using the program safely"
            err("Checking for Updates", ex, advice, 0)
        End Try
    End Sub

    ''' <summary>
    ''' VBFixedString sets each string's length (20, 30, 30 and 80) when the record is read or
    ''' written with the Visual Basic file functions, so every record has the same size.
    ''' </summary>
    Structure Communicator_export
        Dim tag As Integer
        Dim family_group As Integer
        <VBFixedString(20)> Dim E_type As String              ' varies
        <VBFixedString(30)> Dim E_Name As String             ' contact name
        <VBFixedString(30)> Dim E_Surname As String             ' surname
        <VBFixedString(80)> Dim E_Data As String ' Contact data
    End Structure

End Module
