' Holds the program's shared state as public module fields and runs startup and shutdown around
' it. main runs a fixed sequence. set_path1 sets the local paths and set_path2 picks the data root
' Pth. Then it opens the global database, chooses the church, builds the per-church folders with
' set_path3 and opens the family database, all inside a loop that runs again when the user picked
' evaluation mode. After the loop it checks for database upgrades, reads settings from both
' databases and from small .dat files under local_setting_path, checks for updates and backs up.
' End_Program reverses this: an optional backup, stopping the email and SMS queue processes, then
' closing both databases before calling their Crypt routines. Integer flags follow VB's conversion
' of True, so -1 means on and 0 off, and many dialogs hand their answer back through pass1.
Option Strict Off
Option Explicit On
Imports System.IO
''' <summary>
''' Option Strict Off lets the methods below assign ReadLine strings and database values straight
''' into Integer and Single fields; a line that will not convert throws into the nearest handler or
''' is skipped under On Error Resume Next.
''' </summary>
Module Startup_Shutdown
    ''' <summary>
    ''' Page setup shared by custom reports; setup_Custom_Report_And_Directories sizes its Subs_
    ''' arrays to 31 slots (0 to 30), so that call has to come before any report code indexes them.
    ''' </summary>
    Public Custom As Global.Custom_Report.Custom_Structure.Page_Setup
    Public Pass_Date As Date
    Structure ItemsD
        Public Itm1 As Object
        Public Itm2 As Object
        Public Itm3 As Object
    End Structure
    Public Master_Table As New DataTable
    Public Master_Table2 As New DataTable
    Public Dash_Master_Table As New DataTable
    Public Email_Sms_Master_Table As New DataTable
    Public Global_Table As New DataTable
    ''' <summary>
    ''' Display names of the seven local church slots, index 0 to 6. choose_which_church_to_load
    ''' fills them from columns Church1 to Church7, and church number n (1 to 7) always reads index
    ''' n - 1, so slot 3 shows Church_Names(2).
    ''' </summary>
    Public Church_Names(6) As String
    ''' <summary>
    ''' Declared without a size and Nothing until setup_Custom_Report_And_Directories runs; it gives
    ''' upper bounds 160 and 150, so 161 main objects and 151 header objects.
    ''' </summary>
    Public Objects() As Global.Custom_Report.Custom_Structure.Main_Report_Objects
    Public Header_Objects() As Global.Custom_Report.Custom_Structure.Header_Objects
    ''' <summary>
    ''' Two-dimensional: the first index is the sub report (0 to 30, matching the Custom.Subs_
    ''' arrays), the second the object, up to 80 objects here or 30 sub header objects in the next
    ''' array.
    ''' </summary>
    Public Sub_Objects(,) As Global.Custom_Report.Custom_Structure.Sub_Report_Objects
    Public Sub_Header_objects(,) As Global.Custom_Report.Custom_Structure.Sub_Header_Objects
    Public Sub_Section_Objects() As Global.Custom_Report.Custom_Structure.Sub_Report_Objects
    Public Sub_Section_Header_Objects() As Global.Custom_Report.Custom_Structure.Section_sub_Header_Objects
    ''' <summary>
    ''' Starts at -1; Check_Cloud_Active overwrites it with the first line of Reboot_pc.dat when the
    ''' program comes back from a cloud reboot.
    ''' </summary>
    Public Return_DB_Open As Integer = -1
    ''' <summary>
    ''' Seven slots each, index 0 to 6, the same range as Church_Names.
    ''' </summary>
    Public Cloud_Church_Names(6) As String
    Public Cloud_Church_Names_pos(6) As Integer
    Public UniqueNewRow As DataRow
    Public Dtset_Unique As New DataSet
    ''' <summary>
    ''' Dtset_Global is cleared in Check_if_Upgrade_is_Needed after a global upgrade, before the
    ''' global database is opened again.
    ''' </summary>
    Public Dtset_Global As New DataSet
    Public Dtset_Global2 As New DataSet
    Public New_dsNewRow As DataRow
    Public New_dsNewRow2 As DataRow
    Public ME_dsNewRow As DataRow
    Public SE_dsNewRow As DataRow
    Public SE_dsNewRow2 As DataRow
    Public SE_dsNewRow3 As DataRow
    Public SE_dsNewRow4 As DataRow
    Public SE_dsNewRow_NW As DataRow
    Public SE_dsNewRow_NW2 As DataRow

    Public NEW_Dtset_S_E As New DataSet
    Public NEW_Dtset_S_E2 As New DataSet
    Public NEW_Dtset_S_E_NW As New DataSet
    Public NEW_Dtset_S_E_NW2 As New DataSet
    Public DtsetME0 As New DataSet
    Public DtsetME1 As New DataSet
    Public DtsetME2 As New DataSet
    Public DtsetME3 As New DataSet
    Public DtsetME4 As New DataSet
    Public DtsetME5 As New DataSet
    Public DtsetME6 As New DataSet
    Public DtsetME7 As New DataSet
    Public DtsetME8 As New DataSet
    Public DtsetME9 As New DataSet
    Public DtsetME10 As New DataSet
    Public DtsetME11 As New DataSet
    Public DtsetME12 As New DataSet
    Public DtsetME13 As New DataSet
    Public DtsetME14 As New DataSet
    Public DtsetME15 As New DataSet
    Public DtsetME16 As New DataSet
    Public DtsetME17 As New DataSet
    Public DtsetME18 As New DataSet
    Public DtsetME19 As New DataSet
    Public DtsetMV0 As New DataSet
    Public MaxRowUnique As Integer
    ''' <summary>
    ''' Upper bound 50, so 51 counters indexed 0 to 50.
    ''' </summary>
    Public MaxRowME_Specific(50) As Integer
    Public DtsetMVComplex As New DataSet
    Public Dtset_S_test As New DataSet
    Public Dtset_S_V As New DataSet
    Public Dtset_S_V2 As New DataSet
    Public Dtset_S_V3 As New DataSet
    Public Dtset_S_V4 As New DataSet
    Public Dtset_S_V5 As New DataSet
    Public Dtset_S_V6 As New DataSet
    Public Family_Load_Dataset As New DataSet
    ''' <summary>
    ''' Dtset_S_E is cleared after a family database upgrade, before Open_Database runs again, so
    ''' the reopen starts from an empty set.
    ''' </summary>
    Public Dtset_S_E As New DataSet
    Public Dtset_S_E2 As New DataSet
    Public Dtset_S_E3 As New DataSet
    Public Dtset_S_E4 As New DataSet
    Public Dtset_S_E_NW As New DataSet
    Public Dtset_S_E_NW2 As New DataSet
    ''' <summary>
    ''' Upper bound 4: five table names, index 0 to 4.
    ''' </summary>
    Public Tables_Assigned_to_dataAdapter(4) As String
    Public UniqueAdapterE As OleDb.OleDbDataAdapter
    Public dataAdapter_Global As OleDb.OleDbDataAdapter
    Public dataAdapter_Global2 As OleDb.OleDbDataAdapter
    Public Datagridview_Global As New DataGridView
    Public Tracking_Datagridview_Global As New DataGridView
    Public Db_password As String
    Public Single_Assigned_to_dataAdapter As String
    Public foundRows() As DataRow
    Public foundRows_rows As Integer
    Public CC_Email_DataTable As New DataTable
    Public Global_Email_Hidden_Checkbox As New CheckBox
    Public Global_Email_Surname_Checkbox As New CheckBox
    Public Global_Sms_Hidden_Checkbox As New CheckBox
    Public Global_Sms_Surname_Checkbox As New CheckBox
    Public Upgrade_DB_Path As String
    Public Global_Checklist As New CheckedListBox
    Public Global_Checklist2 As New CheckedListBox
    Public Global_listbox As New ListBox
    Public Global2_listbox As New ListBox
    Public Finance_Receipt_Listbox As New ListBox
    Public locked_Listbox As New ListBox
    ''' <summary>
    ''' Upper bound 10: eleven change counters.
    ''' </summary>
    Public CRM_Change_Watch(10) As Integer
    ''' <summary>
    ''' Declared without bounds, so both stay Nothing until some ReDim sizes them; reading an
    ''' element before that throws.
    ''' </summary>
    Public MaxRowME(), MaxRowMV() As Integer
    Public MaxRowSV As Integer
    Public MaxRowSV2 As Integer
    Public MaxRowSV3 As Integer
    Public MaxRowSV4 As Integer
    Public MaxRowSV5 As Integer
    Public MaxRowSV6 As Integer
    ''' <summary>
    ''' Exit_Security reads any value above -1 here, after OpenSE, as meaning row 0 exists and can
    ''' be edited.
    ''' </summary>
    Public MaxRowSE As Integer
    Public MaxRowSE2 As Integer
    Public MaxRowSE3 As Integer
    Public MaxRowSE4 As Integer
    Public MaxRowSE_NW As Integer
    Public MaxRowSE_NW2 As Integer
    Public New_MaxRowSE As Integer
    Public New_MaxRowSE2 As Integer
    Public MaxRowDVSV As Integer
    ''' <summary>
    ''' Get_Global_Startup_Variables reads the map layout rows only when this is above 0 after
    ''' OpenGSV.
    ''' </summary>
    Public MaxrowsGSV As Integer
    Public MaxrowsGSV2 As Integer
    ''' <summary>
    ''' Check_if_Upgrade_is_Needed leaves its global version loop when this equals exactly 1 after
    ''' OpenGSE (MaxrowsGSE - 1 = 0).
    ''' </summary>
    Public MaxrowsGSE As Integer
    Public MaxrowsGSE2 As Integer
    Public Current_Adding_Row As Integer

    Public Church_DB_Name As String
    Public Preview_Path As String
    Public Preview_Path_User As String
    Public Get_list_ID As Integer
    Public list_Family_Mode As Integer
    ''' <summary>
    ''' Which data set is loaded: 1 to 7 are the Church1 to Church7 folders, 8 the Training folder,
    ''' 9 the Shadow folder on the local data drive, 10 cloud mode. set_path3, Check_For_Update and
    ''' Auto_Backup_Data all branch on these numbers.
    ''' </summary>
    Public current_loaded_church As Integer
    Public Test_Email_Sms_Active As Integer
    Public Lower_created_file_number As Integer
    Public Higher_created_file_number As Integer
    Public Reveal_None_Data As Integer
    Public Dont_Load_Duplicate_Email As Integer
    ''' <summary>
    ''' Starts at -1 (on).
    ''' </summary>
    Public Monthly_Venue_from_Main As Integer = -1
    Public Mailbee_license As String
    ''' <summary>
    ''' Except Email_Subject, set_path1 fills all of these under local_setting_path plus
    ''' Email_Queue, each ending in a backslash.
    ''' </summary>
    Public Email_Connection_Log_Path, Email_Failed_Log_Path, Email_To_Send_Path, Email_Error_Send_Path, Email_Retrieve_View_Path, _
        Email_Current_Edit_Path, Email_Data_Path, Email_Queue_Edit, Email_Subject As String
    Public Email_Read_Receipt, Email_Priority As Integer
    Public Email_Message_Memory As String
    Public Email_Message_Plain_text_Memory As String
    ''' <summary>
    ''' End_Program kills this process only when Sending_Emails.Dat is absent from Email_Data_Path,
    ''' and Sms_Queue_Start only when Sending_Sms.Dat is absent from Sms_Data_Path.
    ''' </summary>
    Public Email_Queue_Start As Process
    Public Email_Mode As Integer
    Public email_list_refresh As Integer
    Public Create_Method As Integer
    Public Visitation_Email_Sent As Integer
    Public Sms_To_Send_Path, Sms_Error_Send_Path, Sms_Failed_Log_Path, Sms_Message_Memory, Sms_Data_Path, _
        Sms_Queue_Program_Name As String
    Public Sms_Queue_Start As Process
    Public Sms_Mode As Integer
    Public Sms_list_refresh As Integer
    Public SMS_Birthdate_Load As Integer
    Public Sms_Birthday_Year_Ignore As Integer
    Public SMS_Birthdate_Do_Not_load As Integer
    Public sms_birthdate_daylight_saving As Integer
    Public visitation_refresh As Integer
    Public Returning_back_to_main_menu As Integer
    Public Win_width, win_height, win_top, win_left, win_State As Integer
    ''' <summary>
    ''' Private data root without a trailing backslash: the network folder from Network.dat, or
    ''' local_data_drive plus local_PC_Data_Folder. set_path2 sets it, Test_Network and the shadow
    ''' branch of choose_which_church_to_load can reset it to the local folder, and set_path3 builds
    ''' every church path from it. load_format_settings also stores a file path in it in cloud mode,
    ''' after which it no longer holds the root.
    ''' </summary>
    Private Pth As String
    ''' <summary>
    ''' Program folder with a trailing backslash, set by set_path1; the update program, the
    ''' conversion program, local_data_drive.dat and the Master copies of both databases are looked
    ''' up here.
    ''' </summary>
    Public root_path As String
    ''' <summary>
    ''' local_data_drive plus local_PC_Data_Folder plus Local_settings and a backslash, set by
    ''' set_path1; nearly every marker and settings file read at startup lives here, so set_path1
    ''' must run before them.
    ''' </summary>
    Public local_setting_path As String
    ''' <summary>
    ''' Set by find_local_drive: the parent of the program folder for a USB deployment, otherwise
    ''' the first line of local_data_drive.dat or a default on the system drive; the USB and default
    ''' values end with a backslash.
    ''' </summary>
    Public local_data_drive As String
    Public local_PC_Data_Folder As String
    ''' <summary>
    ''' Folder name of the loaded set with a trailing backslash, such as Church3\, Training\,
    ''' Shadow\ or Cloud\, set by choose_which_church_to_load and joined to Pth by set_path3.
    ''' </summary>
    Public Church_Loaded As String
    ''' <summary>
    ''' Data root for the loaded set with a trailing backslash, set by set_path3 to Pth\,
    ''' Pth\Training\ or Pth\Cloud\.
    ''' </summary>
    Public Path As String
    ''' <summary>
    ''' Folder of the loaded church database, set by set_path3 from Church_Loaded; lock, backup,
    ''' rebuild and cloud marker files are looked up here.
    ''' </summary>
    Public Church_Path As String
    ''' <summary>
    ''' Set by set_path3 inside the loaded church folder, so each church keeps its own history.
    ''' </summary>
    Public Roster_History_Path, Sms_History_Path, Email_History_Path As String
    Public Nbpath As String
    Public Portrait_Path As String
    ''' <summary>
    ''' Folder of the global database with a trailing backslash. set_path2 sets it first,
    ''' choose_which_church_to_load may move it for cloud, training or shadow loads, and set_path3
    ''' sets it again for the loaded slot.
    ''' </summary>
    Public Global_Path As String
    Public Audio_Path As String
    Public Email_Path As String
    Public Email_Signature_Path As String
    Public Sms_Path As String
    Public CarePlus_Path As String
    Public Image_Path As String
    Public Custom_Letter_Path As String
    Public Report_Path As String
    Public Custom_Report_Path As String
    Public Custom_Report_Export_Path As String
    Public Custom_Report_Template As String
    Public Export_Path As String
    Public Directory_Setup As String
    Public List_Setup_Path As String
    ''' <summary>
    ''' Shared Update folder under the data root; Check_For_Update reads Last_Download.dat and
    ''' writes the version file and Update_Proceed.txt here.
    ''' </summary>
    Public Update_Path As String
    Public Logo_Path As String
    Public Error_Log_Path As String
    Public Upload_Error_Report_Only As Integer
    Public Upload_Error_Report_Only_file As String
    ''' <summary>
    ''' -1 makes Check_For_Update return at once; End_Program kills the queue processes only while
    ''' it is 0.
    ''' </summary>
    Public Throw_Exceptions As Integer
    Public Spelling_User_Dictionary_Count As Integer
    Public local_Data_Saving_Folder As String
    Public Church_Registration_name As String
    Public Update_folder_SMS_On_Net, Update_folder_User_Uploads As String
    Public didnt_start_up As Integer
    Public suppress_security_message As Integer
    Public Network_folder As String
    ''' <summary>
    ''' local_data_drive plus local_PC_Data_Folder with a trailing backslash;
    ''' local_settings\Network.dat, the Cloud marker files and Local_Settings\Initial.Rec are read
    ''' under it.
    ''' </summary>
    Public Local_Path As String
    ''' <summary>
    ''' Copy of the Network.dat folder, from which Test_Network builds its test paths.
    ''' </summary>
    Public network_path As String
    Public User_download As Integer
    Public User_Downloadfile As String
    ''' <summary>
    ''' security_mode comes from the family Tbl_startup Security column in
    ''' Get_Main_Startup_Variables, and security_Startup and Security_encryption are read only when
    ''' it is -1; password_Setup, Get_Other_Stuff and Exit_Security all skip their work when
    ''' security_mode is 0.
    ''' </summary>
    Public manual_upload, manual_download, security_mode, security_Startup, Security_encryption, _
           Security_Case_Sensitive As Integer
    Public alternative_email_password As String
    Public alternative_email_address As String
    Public alternative_email_name As String
    Public alternative_sms_name As String
    Public alternative_sms_user As String
    Public alternative_sms_pass As String
    ''' <summary>
    ''' Upper bound 140, so 141 entries; End_Program reads entry 16 to decide whether a secured user
    ''' gets the backup question.
    ''' </summary>
    Public security_level(140) As Integer
    ''' <summary>
    ''' Row id in tbl_security_archive for the current session; Exit_Security writes the exit time
    ''' to that row and does nothing while this is 0.
    ''' </summary>
    Public security_memory As Long
    Public security_group_restriction As String
    Public Security_Visitation_name As String
    Public Default_Signature As String
    Public Dashboard_Default As Integer
    Public Security_Mode_Signature_Postion As Integer
    Public Group_List_Description As String
    Public Group_choice_ID As Integer
    Public Group_List_id As Integer
    ''' <summary>
    ''' Updates_Auto = 0 turns Check_For_Update off; Updates_Check_Days is the gap in days between
    ''' update checks. Both come from the global Tbl_Startup.
    ''' </summary>
    Public Updates_Auto, Updates_Check_Days As Integer
    ''' <summary>
    ''' Wifi_Active and the three Shadow_ flags are the four lines of Wifi.dat read by
    ''' Get_Wifi_Data1; with no file, Wifi_Active becomes 0 and Shadow_Db -1.
    ''' </summary>
    Public Wifi_Active As Integer
    Public Shadow_Db As Integer
    Public Shadow_Portrait As Integer
    Public Shadow_Notes As Integer
    Public vision As String
    Public Dummy As System.EventArgs
    Public Dummy2 As System.Windows.Forms.KeyEventArgs
    Public Address_Book_Position As Integer
    Public Address_Book_Group_Position As Integer
    ''' <summary>
    ''' PassA to PassK and pass1 to pass36 carry values between forms and this module. pass1 is the
    ''' usual answer channel: it tells Password_Access which mode to run, returns the church picked
    ''' in X_DB_To_Load, and ends the program when an unlock dialog leaves it 0 or Cloud_Option
    ''' leaves it -1. Check_Cloud_Active clears pass9 before its folder test and reads 1 afterwards
    ''' as the shared-folder failure.
    ''' </summary>
    Public PassA, PassB, PassC, PassD, PassE, PassF, PassG, PassH, PassI, Passj, PassK As String
    Public pass1 As Integer
    Public pass2 As Integer
    Public pass3 As Integer
    Public pass4 As Integer
    Public pass5 As Integer
    Public pass6 As Integer
    Public pass7 As Integer
    Public pass8 As Integer
    Public pass9 As Integer
    Public pass10 As Integer
    Public pass11 As Integer
    Public pass12 As Integer
    Public pass13 As Integer
    Public pass14 As Integer
    Public pass15 As Integer
    Public pass16 As Integer
    Public pass17 As Integer
    Public pass18 As Integer
    Public pass19 As Integer
    Public pass20 As Integer
    Public pass21 As Integer
    Public pass22 As Integer
    Public pass23 As Integer
    Public pass24 As Integer
    Public pass25 As Integer
    Public pass26 As Integer
    Public pass27 As Integer
    Public pass28 As Integer
    Public pass29 As Integer
    Public pass30 As Integer
    Public pass31 As Integer
    Public pass32 As Integer
    Public pass33 As Integer
    Public pass34 As Integer
    Public pass35 As Integer
    Public pass36 As Integer
    Public pass_1 As Single
    Public pass_2 As Single
    Public pass_3 As Single
    Public pass_4 As Single
    Public pass_5 As Single
    Public pass_6 As Single
    Public Global_pass1() As Integer
    Public Receipt_From_Date As String
    Public Receipt_To_Date As String
    ''' <summary>
    ''' Modes 2 and 4 change startup: both skip the update check and may fall back to Training when
    ''' no church folder is marked; mode 2 shows the registration form, mode 4 never does.
    ''' </summary>
    Public Edition_Mode As Integer
    Public Pc As String
    ''' <summary>
    ''' Which slot to load without asking: -1 (True) is a normal start, and a positive number is
    ''' taken straight as current_loaded_church by choose_which_church_to_load, which then sets it
    ''' back to -1. 8 also points set_path2 at the Training global folder, and 9 stops set_path2
    ''' from using Network.dat.
    ''' </summary>
    Public Restart_Program As Integer
    Public Backup_file, Backup_Test_File As String
    ''' <summary>
    ''' Compared with the Single stored at the start of Local_Settings\Initial.Rec by
    ''' test_for_new_edition.
    ''' </summary>
    Public Edition_New As Single
    Public Edition_Temporary, Edition_Permanent As Single
    Public Serial_Number, Validate_Path As String
    Public key_name, key_cd_serial, key_key As String
    Public Engraved_Name As String
    Public Temporary_Key_factor As Integer
    Public serial_number_b As Long
    Public Permanent_Key_factor As Integer
    Public Permanent_multiplying_factor As Integer
    Public Church_Name_engraving_Factor As Integer
    Public Cd_Serial_Number As String
    Public Entry_limit, evaluation, AlmeTec_Edition As Integer
    ''' <summary>
    ''' Name of the version file downloaded by FTP into Update_Path and parsed by Check_For_Update;
    ''' Update_folder_On_Net is the FTP folder entered before the download.
    ''' </summary>
    Public Update_File_Info As String
    Public Update_folder_On_Net, Dropbox_Download_Folder_On_Net, Dropbox_Installer_File As String
    Public DropBox_Download_Installation As Integer
    Public Anydesk_Download_Installation As Integer
    Public Anydesk_Download_Folder_On_Net, Anydesk_Installer_File As String
    Public Registration_net_folder, web_site_registration As String
    Public registration_complete As Integer
    ''' <summary>
    ''' Shadow_DB_to_Load becomes True when Network.dat names a folder without the global database;
    ''' Check_If_Program_Is_Restarting then forces Restart_Program to 9, the local shadow slot.
    ''' </summary>
    Public Shadow_Db_Restart, Shadow_DB_to_Load As Integer
    ''' <summary>
    ''' load_shadow_backup is set by Get_Wifi_Data1 and makes Get_WiFi_Data2 show the shadow dialog
    ''' unless dont_do_shadow_update was set because a Restart.dat was found during a shadow load.
    ''' </summary>
    Private load_shadow_backup, dont_do_shadow_update As Integer
    ''' <summary>
    ''' Version_information is joined with the found version into PassA before Update_Window opens.
    ''' </summary>
    Public Version_information, Update_details As String
    ''' <summary>
    ''' Checked right after Connect(3) in Check_For_Update; True means the FTP login failed and the
    ''' check stops.
    ''' </summary>
    Public FTP_Failed As Integer
    Public Dot_Net_Version As Single
    Public USB_Deployment_error As Integer
    ''' <summary>
    ''' Developer_Entry_Menu = -1 shows the programmers control window in control_panel.
    ''' Developer_Edition = 0 makes startup wait for the splash and lets run_updater skip errors,
    ''' while only 1 lets test_for_new_edition raise them.
    ''' </summary>
    Public Developer_Entry_Menu, Developer_Edition, Upload_Backup_File As Integer
    Public Help_file As String
    Public USB_Data_Folder, USB_Program_folder, USB_DOT_NET_Folder As String
    Public Gallavel_devlopment_working_path1, Gallavel_devlopment_working_path2 As String
    Public Gallavel_redirect_path As String
    ''' <summary>
    ''' Set True by find_local_drive when USB_Deployment.Dat sits in the program folder and a parent
    ''' folder is found; Check_For_Update skips the update check while it is -1.
    ''' </summary>
    Public USB_Delpoyment_Active As Integer
    Public Dot_Net_package As String
    Public USB_Dot_Version As String
    Public USB_Family_being_deployed As Integer
    Public splash_timer As Long
    Public Application_name As String
    ''' <summary>
    ''' File name under root_path that Activate_Conversion_program starts.
    ''' </summary>
    Public Conversion_Program_Name As String
    Public Email_Queue_Program_Name As String
    Public downloaded_file As String
    Public pin_auto_number As Integer
    Public asset_auto_number As Integer
    ''' <summary>
    ''' -1 when the user chose evaluation mode; check_For_Startup_Registration then shows the
    ''' registration form, and Restart_in_evaluation_mode clears it and sends main round its loop
    ''' once more.
    ''' </summary>
    Public load_in_evaluation As Integer
    ''' <summary>
    ''' Set True by Restart_in_evaluation_mode and back to 0 at the end of main.
    ''' </summary>
    Public Dont_Reload_evaluation_window As Integer
    Public dont_load_registration_again As Integer
    Public Play_audio_note As Integer
    Public Main_Menu_Details_Tab As Integer
    Public Detail_Data_Dim_amount As Integer
    Public address_book_refresh As Integer
    Public Family_Auto_Save As Integer
    Public Current_Blank_Photo As Integer
    Public Pre_fill_Family As Integer
    Public rebuilding_Editor_user_list, Updating_Records_Dont_Change_Anything As Integer
    Public Naviagate_Active, Navigate_dont_move, Rebuild_personal_details As Integer
    Public scribble_pad_mode As Integer
    Public Visit_team_load_memory As Integer
    Public Visit_email_load_memory As Integer
    ''' <summary>
    ''' Guards the shutdown half of End_Program so stopping the queues, saving, closing and the
    ''' Crypt calls run at most once per process, even if End_Program is called again.
    ''' </summary>
    Public End_program_sub_once As Integer
    Public family_editor_active As Integer
    Public visitation_managerment_lock, visitation_request_lock, Tagging_request_lock As Integer
    Public Tag_Barcode_option, Tag_Barcode_Memory As Integer
    Public Ignore_DB_Errors As Integer
    Public Tagging_visitation As Integer
    ''' <summary>
    ''' Splash_loaded is polled by open_background_window_to_load_controls and Check_For_Update,
    ''' which pump messages until it equals True (-1).
    ''' </summary>
    Public Splash_loaded, unload_Splash, export_suppress, upgaded_primary_Db, _
           blank_positioning_for_main_menu_change, Portrait_added_deleted As Integer
    Public Main_menu_portrait_file As String
    Public Name As String
    ''' <summary>
    ''' Settings for one zip job; Dim inside a Structure makes each field Public, and Serializable
    ''' lets the value be serialized as a whole.
    ''' </summary>
    <Serializable()> Public Structure zipsetup
        Dim FileName As String
        Dim Source As String
        Dim Mode As Integer
        Dim Destination As String
        Dim Message As String
        Dim Caption As String
        Dim zip_error As String
    End Structure
    Public zipp As zipsetup

    ''' <summary>
    ''' Upper bound 1: two values.
    ''' </summary>
    Public Tutor_Location(1) As Integer
    Public Pickup_Adult_Send_option As Integer
    Public Reset_Pickup_Change As Integer

    Public Sign_Class_Filter, Sign_Class_Name As String
    Public Sign_Class_Filter_Type As Integer
    Public Sign_Department_Id As Integer

    Public Returning_unique_id As Integer

    Public Sign_Pin_Admin_Active As Integer
    Public Asset_Pre_Tag_Active As Integer
    Public Current_Sign_Admin_Password As String
    Public Webcam_active, Amount_Temp_Key_Can_Be_Used, Sign_in_Out_Memory As Integer
    Public Sign_In_Out_Lock_ID As Integer
    Public CRM_Given As String
    Public CRM_Surname As String
    Public CRM_Image_Change As Integer
    Public CRM_Student_Class_Change As Integer
    Public CRM_Student_Pickup_Change As Integer
    Public CRM_Student_Delete_Change As Integer
    Public CRM_Student_Properties_Change As Integer
    Public CRM_Student_Offline_Properties_Change As Integer
    Public CRM_Student_Offline_Name_Change As Integer
    Public CRM_Student_Notes_Change As Integer
    Public CRM_Student_Alert_Change As Integer
    Public CRM_Pickup_Properties_Change As Integer
    Public CRM_Student_Portrait_Change As Integer
    Public CRM_Pickup_Delete_Change As Integer
    Public CRM_Pickup_Offline_Name_Change As Integer
    Public CRM_Teacher_Delete_Change As Integer
    Public CRM_Teacher_Class_Change As Integer
    Public CRM_Teacher_Properties_Change As Integer
    Public Teacher_class_filter As String
    Public Monitor_Properties_Windows As Integer
    Public Conflict_Share_Analysis_Date_Time As Integer
    Public Conflict_Booking_Search_Active As Integer

    Public Brivara_Active As Integer
    Public Evralia_Sort_Change As Integer
    Public Exchange_Data_Pos As Integer
    Public Exchange_Data_Surname As Integer
    ''' <summary>
    ''' Set True at the end of main when Exchange_Church.dat exists in local_setting_path; otherwise
    ''' it keeps its default 0.
    ''' </summary>
    Public Exchange_reports As Integer
    Public Exchange_Month_Report As String
    Public Exchange_Prayer_Month_Number As Integer
    Public Exchange_Alt_Margins As Integer
    Public Exchange_Prayer_Active As Integer
    Public Exchange_Prayer_Month As String
    Public Exchange_Prayer_Year As String
    Public Exchange_Prayer_Id() As Integer
    Public Exchange_Prayer_People As String
    Public Exchange_Prayer_Scripture As String
    Public Exchange_Prayer_Family_Total As Integer
    Public Exchange_Prayer_Month_Number_of_days As Integer
    Public Exchange_Month_Day_Quanity() As Integer
    Public Exchange_Day_Count As Integer
    Public Exchange_Prayer_Family_Count As Integer
    Public Exchange_Compensate() As Integer
    Public Exchange_Extra_Prayer() As String
    Public Exchange_Send_To_All_Family_Emails As Integer
    Public Child_Save_Column_Ignore_No_Data As Integer
    Public Smartphone_Show_Hidden_Surname As Integer
    Public Smartphone_trigger_individual_surname As Integer
    Public Main_Menu_Caption As String
    Public Dropbox_Backup_Folder As String
    Public Class_Bar_Code_Mode As Integer
    Public Class_Entry_Mode As Integer
    Public Class_portrait_mode As Integer
    Public Class_portrait_Adult As Integer
    Public Class_portrait_Student As Integer
    Public Class_portrait_Person As Integer
    Public Cloud_Global_Date As String
    Public Registry_Custom_Letter As Integer
    Public Class_Room_Update_Cloud_Portraits As Integer
    Public Class_Room_Cloud_Id_Active As Integer
    Public Class_Room_Cloud_Id_number As Integer
    Public Class_Room_Custom_Letter As Integer
    Public Solterel_Current_Image_File As String
    Public Solterel_Image_Mode As Integer
    Public Class_Room_Individual_Surname As Integer
    Public Class_Room_Individual_Surname_Hidden As Integer
    Public Class_Room_Tagging_filter As Integer
    Public Class_Room_Label_Mode As Integer
    Public Class_Room_Report_Position As Integer
    Public Class_Manager_Report_Mode As Integer
    Public New_Offline_Student_Id As Integer
    Public New_Offline_Pickup_Id As Integer
    Public New_Visiting_Student As Integer
    Public Class_Room_Child_Safe As Integer
    Public Class_Room_Child_Safe_UserName As String
    Public Show_Cloud_time As Integer
    ''' <summary>
    ''' Set True when Check_If_Program_Is_Restarting consumed a Restart.dat; Check_For_Update skips
    ''' while it is -1.
    ''' </summary>
    Public Restart_Program_Active As Integer

    Public Locking_Network_Files As Integer
    Public Cloud_Host_Needs_Updating As Integer
    Public Cloud_Change_Active As Integer
    Public Active_Username As String
    ''' <summary>
    ''' Set -1 by Get_Cloud_Startup_Values when an upload file of this user was created under 30
    ''' seconds ago and the online status search reported a live connection.
    ''' </summary>
    Public Cloud_Force_Update As Integer
    Public Internet_Active As Integer
    Public Setup_Venue_Booking_Date As Integer
    Public Pass_Current_Date_1 As Date
    Public Rebuild_Booking_Calendar As Integer
    Public New_Booking_Filter_Added As Integer
    Public New_Booking_Filter_Monthly_Added As Integer
    Public Venue_Booking_Filters_Active As Integer
    Public Venue_Booking_Monthly_Filters_Active As Integer
    Public Venue_Month_Display_Active As Integer
    Public Devloper_Pc_Active As Integer
    Public Manual_Report_Post_Address As Integer
    Public Manual_Report_Residential_Address As Integer
    Public Dashboard_loading_complete As Integer
    ''' <summary>
    ''' -1 when the church folder holds a Cloud_Active.dat younger than 180 days
    ''' (Check_Cloud_Aware); Reset_Cloud_Time_Stamps sets it back to 0.
    ''' </summary>
    Public Cloud_Aware As Integer
    Public Dropbox_memory_date_Time As String
    Public Hyper_link_view As Integer
    Public Include_Event_Roster_Report As Integer
    Public Cloud_Online_Time_Memory As String
    Public Visitation_Test As String
    Public Report_Booking_Type_Filter As Integer
    Public TX_Memory_font As String
    Public TX_Memory_Bold, TX_Memory_italic, TX_Memory_underline As Integer
    Public TX_Memory_size As Single
    Public TX_Memory_Forecolour, TX_Memory_Backcolour As System.Drawing.Color
    Public TX_Text_Control_Paragraph_Change As Integer
    ''' <summary>
    ''' Base name for PC_Cloud_Folder; Check_If_Standard_Dropbox_Has_Changed builds PC_Cloud_Folder
    ''' from this value rather than from itself, so its number prefix is added only once.
    ''' </summary>
    Public PC_Cloud_Folder_memory As String
    Public Remote_Upload_Active As Integer
    Public Roster_Template_Ignore_Message As Integer
    Public Current_Host_Version As Single
    Public Cloud_Local_DB As String
    ''' <summary>
    ''' Any nonzero value makes Get_Cloud_Startup_Values skip or stop its cloud sync;
    ''' Check_Cloud_Active sets it -1 when the third line of Reboot_pc.dat is 1.
    ''' </summary>
    Public Dont_Save_Cloud_Data_DB_Out_OF_Sync As Integer
    ''' <summary>
    ''' Set -1 when an offline start finds an upload file of this user still waiting, just before
    ''' Message_Off_Line is shown.
    ''' </summary>
    Public Need_to_Sync_because_Gone_off_line As Integer
    Public Cloud_Version_text As String
    Public Cloud_Waiting_For_Update, Venue_Alert_Reminder As Integer
    Public Cloud_Waiting_To_Be_Updated_Person_ID, Cloud_Waiting_To_Be_Updated_Family_ID As Integer
    Public Return_Cloud_Names As String
    ''' <summary>
    ''' Cloud_Reboot_Active is set -1 when Check_Cloud_Active consumes Reboot_pc.dat.
    ''' </summary>
    Public Cloud_Reboot_Active, Start_Reboot_program As Integer
    Public Cloud_Reboot_program As String
    Public Roster_Design_Duty_Top, Caps_updating As Integer
    ''' <summary>
    ''' Cloud folder name under Drop_Box_folder; Check_Cloud_Active appends it directly, so the
    ''' folder read from Cloud_Active.dat has to end with a separator.
    ''' </summary>
    Public PC_Cloud_Folder As String
    ''' <summary>
    ''' Process name counted by check_only_single_instance.
    ''' </summary>
    Public Program_Instance As String
    Public Upload_Edition_Number As String
    Public Cloud_File_Save_Mode As Integer
    Public Check_Running_Cloud As String
    Public Editor_Navigate_Mode As Integer
    Public Email_Attachment_Path As String
    Public Cloud_Edit_File_Name As String
    Public Update_Cloud_File, Surname_Memory_Keep_Adults_Together_Active, Surname_Memory_Keep_Adults_Together As Integer
    Public Roster_Disable_Project, Roster_Split_Duty, Roster_Contact_Dont_Setup As Integer
    Public Roster_Add_Details, Open_Upgrade_Window, Loading_in_saved_records As Integer
    Public Publish_data_check As Integer
    Public Drop_Box_Guest_Edit_File_Folder As String
    Public Drop_Box_Guest_Unpack_Folder As String
    ''' <summary>
    ''' Lets setup_DropBox show Cloud_Load only on the first pass of main's loop; on any later pass
    ''' it turns cloud mode off.
    ''' </summary>
    Public Cloud_Already_Loaded As Integer
    Public Template_Folder As String
    Public Cloud_message_Active As Integer
    Public Cloud_Family_ID As Integer
    Public Cloud_File_Id As Integer
    Public Cloud_Area As String
    Public Cloud_Stamp As String
    Public Cloud_Data As String
    ''' <summary>
    ''' Matched case-sensitively (binary InStr) against .CLT and .WCH file names to find this user's
    ''' cloud files.
    ''' </summary>
    Public Cloud_User_ID As String
    Public Notes_Data_loaded, Venue_Booking_Shared_Mode As Integer
    Public Created_Google_File, Drop_Box_Lock_Folder As String
    Public Cloud_UserName As String
    Public Cloud_Notification As Integer
    Public Cloud_Email_Restiction As Integer
    Public Cloud_Email_Restiction_amount As Integer
    Public Cloud_Email_Address As String
    Public Cloud_email_Name As String
    Public Cloud_Last_Update As String
    ''' <summary>
    ''' Drop_Box_folder ends as the cloud folder plus PC_Cloud_Folder plus a backslash, or NOT
    ''' SETUP; Drop_Box_Upload_folder is its Upload subfolder, while Drop_Box_Guest_Folder and the
    ''' other guest folders sit locally under local_setting_path\Cloud_Guest.
    ''' </summary>
    Public Drop_Box_Guest_Folder As String
    Public Drop_Box_Upload_folder As String
    Public Drop_Box_folder As String
    ''' <summary>
    ''' -1 in cloud mode: choose_which_church_to_load then loads slot 10, set_path2 ignores
    ''' Network.dat, the export path option is forced off and logo and watermark settings come from
    ''' local files.
    ''' </summary>
    Public Cloud_Active As Integer
    Public Cloud_password As String
    Public Dropbox_Local_path As String
    Public Cloud_Watch As Integer
    Public Cloud_church_name As String
    ''' <summary>
    ''' Number of the church inside the cloud folder: set_path3 uses it in Cloud\Church&lt;n&gt;\,
    ''' and Get_Cloud_Startup_Values matches it against the first two characters of .WCH names, for
    ''' example 3 against 3_.
    ''' </summary>
    Public Cloud_church_pos As Integer
    Public Venue_Booking_Project_Id As Integer
    Public Pastoral_Care_Registration As String

    Public Dashboard_Alert_listItem As Integer
    Public Dashboard_Alert_type As Integer
    Public Alert_Activate_program As Integer
    Public Asset_Alerts_Active_Total As Integer
    Public CarePlus_Alerts_Active_Total As Integer
    Public Venue_Alerts_Active_Total As Integer
    Public Venue_Reminder_Count As Integer
    Public Date_Alerts_Active_Total As Integer
    Public Sms_Email_Alerts_Active_Total As Integer
    Public Dashboard_Alert_Active As Integer
    Public Pc_Mailing_list_File As String
    Public Pc_Directory_File As String
    Public Pc_Directory_Dummy_File As String
    Public Pc_Weekly_Stats_File As String
    Public Pc_Communicator_File As String
    Public Pc_Communicator_dummy_file As String
    Public USB_Deployment_Global As String
    Public USB_Deployment_Family As String
    Public PC_Getting_Started_Readme As String
    Public Registry_Reload_Report_Setup As Integer
    Public Registry_File_jump As Integer
    Public Registry_File_Jump_Type As Integer
    Public Registry_File_Jump_id As Integer
    Public Registry_Commitment_memory As Integer
    Public Registry_Marriage_memory As Integer
    Public Registry_Funeral_memory As Integer
    Public Registry_return_existing_record As Integer
    Public Registry_Double_Click As Integer
    Public Registry_Auto_Save As Integer
    Public Registry_Commitment_Search As Integer
    Public Registry_Marriage_Search As Integer
    Public Registry_Funeral_Search As Integer
    Public Registry_Commitment_Load As Integer
    Public Registry_Marriage_Load As Integer
    Public Registry_Funeral_Load As Integer
    Public m_Bitmap As Bitmap
    Public Pastoral_Care_Manual As String
    Public Dashboard_Roster_surnames As Integer
    Public Roster_surnames As Integer
    Public Dash_Roll_Analysis_Lookback_update As Integer
    Public Hide_Format_Filters_process As Integer
    Public Reconnection_dont_do_doevents As Integer
    Public connection_timer As Integer
    Public Connection_test, Allow_family_to_be_added_to_list As Integer
    Public Gallanex_baptist_option As Integer
    Public No_Care_Plus_Data_Option As Integer
    ''' <summary>
    ''' Only ever set True, by Get_Date_Format_For_Roster, when the culture's short date shows a
    ''' two-digit year.
    ''' </summary>
    Public Year_Date_Format_In_Two_Digits As Boolean
    ''' <summary>
    ''' 1 when the culture reads day before month, 2 when month comes first; set together with
    ''' Forced_Date_Format by Get_Date_Format_For_Roster.
    ''' </summary>
    Public Roster_Date_Ausy_USA As Integer
    Public Korean_Email_mode As Integer
    Public Name_Tag_Active As Integer
    Public Add_preferred_Name_To_Given_Name As Integer
    Public Quickdate_In_The_Next_Active As Integer
    ''' <summary>
    ''' A single space when the stored header title ended with ^^^, else empty; see
    ''' load_format_settings.
    ''' </summary>
    Public Add_Space_String As String
    Public email_list_hidden As Integer
    Public email_list_other_surname As Integer
    Public backup_failed As Integer
    ''' <summary>
    ''' Set -1 after the user passes the global lock dialog, so check_if_user_locked_out deletes the
    ''' church lock file without asking again.
    ''' </summary>
    Private Unlock_Any_DB As Integer
    Public Mailing_Label_State_Only As Integer
    ''' <summary>
    ''' While 0, End_Program calls Exit_Security.
    ''' </summary>
    Public Restore_Ignore_Security As Integer
    Public Manual_Email_Sender_Entering As Integer
    Public Manual_Email_Name As String
    Public Manual_Email_Sender As String
    ''' <summary>
    ''' -1 when Spare4_integer in the global Tbl_Startup is 1 or -1.
    ''' </summary>
    Public Email_Pre_Sender_Setup As Integer
    Public Custom_Portrait_Active As Integer
    Public Windows_ReScale As Integer
    Public Backup_Database_Complete As Integer
    Public Roster_Load_in_people As Integer
    ''' <summary>
    ''' -1 when Main_Menu_Address_book in the global Tbl_Startup is 1 or -1.
    ''' </summary>
    Public Main_menu_decease_archive As Integer
    ''' <summary>
    ''' True when Spare1_integer in the global Tbl_Startup is 1 or -1.
    ''' </summary>
    Public No_printer_installed As Integer
    Public Server_Session_active As Integer
    Public Cloud_Portrait_Active As Integer
    Public Cloud_Nbook_Active As Integer
    Public Cloud_Letters_Active As Integer
    Public Cloud_Reports_Active As Integer
    Public Cloud_Emails_Active As Integer
    Public Cloud_SMS_Active As Integer
    Public Cloud_Audio_Active As Integer
    ''' <summary>
    ''' Pth\Cloud_Host\ from set_path3; Check_For_Update reads Cloud_Host_Version.dat there.
    ''' </summary>
    Public Cloud_Host_Path As String
    Public Email_PC_Notice As String
    Public Email_Queue_Notice As String
    Public Drop_Box_Guest_Info_Folder As String
    Public Drop_Box_Guest_Session_Folder As String
    Public Drop_Box_Guest_Session_Archive_Folder As String
    ''' <summary>
    ''' Set -1 by Check_Cloud_Aware when the church cloud marker is older than 180 days; acted on
    ''' later by Reset_Cloud_Time_Stamps.
    ''' </summary>
    Private Reset_Time_Stamps As Integer
    Public Dont_Unload_format_window_from_Groups As Integer = -1
    ''' <summary>
    ''' One CR LF pair and two pairs, used to break lines and leave a blank line inside message
    ''' boxes.
    ''' </summary>
    Public Carriage_R As String = Chr(13) & Chr(10)
    Public Carriage_R_D As String = Chr(13) & Chr(10) & Chr(13) & Chr(10)

    Public Pre_Release As Integer
    Public Pastoral_Care_edition_for_registration As String
    Public What_update_file_downloaded As String
    Public Download_Registration_path_on_server As String
    Public Main_Menu_Title As String
    Public done_save_on_exit As Integer
    ''' <summary>
    ''' End_Program offers a backup only while this is -1 and sets it to 0 first, so a second call
    ''' skips the backup.
    ''' </summary>
    Public Change_DB_Dont_Backup_Data As Integer
    Public Update_program As String
    Public Custom_Report_Help As Integer
    Public Forced_Date_Format As String
    ''' <summary>
    ''' Set -1 by Test_OS_Version for Windows versions 5.x and 6.0.
    ''' </summary>
    Public Windows_XP_Active As Integer
    Public Refresh_Groups As Integer
    Public temp_edition_active As Integer
    ''' <summary>
    ''' Set True by Restart_PC just before Application.Restart.
    ''' </summary>
    Public program_sutting_down As Integer

    Public Roster_Personal_Memory As String
    Public Roster_Print_Active As Integer
    Public Loading_New_Roster_data As Integer
    Public Current_loaded_Roster_ID As Integer
    Public Current_loaded_Roster_name As String
    Public Current_loaded_Short_Roster_ID As Integer
    Public Current_loaded_Short_Roster_name As String
    Public Email_Roster_Active As Integer
    Public Roster_Hidden_Email As Integer
    Public Roster_Email_Add_church_roster As Integer
    Public Persons_id_Roster_memory As Integer
    Public Family_id_Roster_memory As Integer
    Public Roster_Personal_Highlight_Colour_active As Integer
    Public Roster_Personal_Highlight_Colour As String
    Public Roster_Personal_Name As String
    Public newpage_needed As Integer
    Public grid_memory_people(,) As String
    Public Do_Personal_Roster_Table As Integer
    Public Personal_Roster_PrintWidth As Single
    Public Personal_Roster_Duties_Active() As Integer
    Public Personal_Roster_Id As Integer
    Public Family_Roster_Id As Integer
    Public Rosters_Filters_Teams_Loaded As Integer
    Public Roster_Team_comments_Print_Width As Single
    Public Roster_Setup_Active As Integer
    Public Roster_Date_Format As Integer
    Public Roster_Name_Format As Integer
    Public Roster_Page_Size As Integer
    Public Roster_Cell_Sizing As Integer
    Public Roster_Personal_Individual_Format As Integer
    Public Roster_Personal_Show_All_Duties As Integer
    Public Roster_Personal_Show_All_Events As Integer
    Public Roster_first_time_in As Integer
    Public Roster_Shade_Dates_Now As Integer
    Public Roster_Alternate_Date_Colour_Active As Integer
    Public Roster_Alternate_Date_Colour As String
    Public Roster_Wide_Line_Dates As Integer
    Public roster_shade_dates As Integer
    Public Roster_Date_Change() As Integer
    Public Report_Viewer_Disabled_Progress As Integer
    Public Roster_Duty_Total As Integer
    Public Roster_Column_W() As Integer
    Public Roster_Row_H() As Integer
    Public Roster_Grid_Colour_Active As Integer
    Public Roster_Grid_Back_Colour As String
    Public Roster_Event_Colour_Active As Integer
    Public Roster_Event_Colour As String
    Public Roster_Duty_Colour_Active As Integer
    Public Roster_Duty_Colour As String
    Public Roster_Sub_Report_Current_Row As Integer
    Public Roster_Print_Width As Single
    Public Roster_Title_Font As String
    Public Roster_Title_Colour As String
    Public Roster_Title_Bold As Integer
    Public Roster_Title_Italic As Integer
    Public Roster_Title_underline As Integer
    Public Roster_Title_Font_size As Integer
    Public Roster_Title_position As Integer
    Public Roster_Grid_Font As String
    Public Roster_Grid_Colour As String
    Public Roster_Grid_Bold As Integer
    Public Roster_Grid_Italic As Integer
    Public Roster_Grid_underline As Integer
    Public Roster_Grid_Font_size As Integer
    Public Roster_Grid_position As Integer
    Public Roster_No_Records As Integer
    Public Roster_Filter_active As Integer
    Public Roster_Duty_Selected() As Integer
    Public Roster_Start_Date As String
    Public Roster_Finish_Date As String
    Public Roster_Report_A3 As Integer
    Public Roster_Team_Active As Integer
    Public Roster_Contact_Active As Integer
    Public Roster_Output_Project As String
    Public Roster_Output_Association_Project As String
    Public Roster_Output_Duty As String
    Public Roster_email_format As Integer
    Public roster_build_project As String
    Public roster_build_duty As String
    Public roster_Report_build_date_start As String
    Public roster_Report_build_date_finish As String
    Public Dictionary_New_Word_Added As Integer
    Public roster_look_back As Integer
    Public Roster_Analysis_id As Integer
    Public Roster_Analysis_active As Integer
    Public Roster_id As Integer
    Public Roster_Name As String
    Public roster_today As Date
    Public roster_analysis As Integer
    Public roster_date_id As Integer
    Public roster_date_actual As String
    Public roster_Duty_Id As Integer
    Public roster_team_id As Integer
    Public roster_day_position As Integer
    Public roster_month_position As Integer
    Public roster_duty_dont As String
    Public comment_selected_duty As Integer
    Public roster_view_multi_build As Integer
    Public reset_roster As Integer
    Public reset_roster_grid As Integer
    Public Actual_Report_To_Save As Integer
    Public Error_information_Notice As Integer
    Public library_filter As String
    Public Library_Name As String
    Public library_catagory_filter As String
    Public Individual_SMS_Message As String
    Public Individual_SMS_ID As Integer
    Public Individual_SMS_Sent As Integer
    Public Individual_Email_Message As String
    Public Individual_Email_ID As Integer
    Public Individual_Email_Sent As Integer
    Public Individual_Email_Subject As String
    Public Library_Filters_Active As Integer
    Public library_id As Integer
    Public library_maximum_loan_assets As Integer
    Public Financial_Receipt_report As Integer
    Public Export_Family_Data_File As String
    Public CarePlus_Export_File As String
    Public CarePlus_Filters_To_Get As Integer
    Public CarePlus_Report_Incident_date As String
    Public CarePlus_Report_Referee_date As String
    Public CarePlus_Report_Application_date As String
    Public CarePlus_Report_Event_date As String
    Public Care_Plus_Event_Order As Integer
    Public CarePlus_Report_Compliance As Integer
    Public Load_CarePlus_Data As Integer
    Public Manual_Dates_Active As Integer
    Public CarePlus_Dates_Active As Integer
    Public CarePlus_Date_Filter_Active As Integer
    Public careplus_security_memory As Integer
    Public CarePlus_Scheduler_Reset As Integer
    Public CarePlus_Backup As String
    Public disable_enable_portrait_refresh As Integer
    Public Reset_Format_Setup As Integer
    Public Disable_portrait_display As Integer
    Public portrait_last_file_loaded As String
    Public portrait_blank_active As Integer
    Public Disable_Progress_Bar As Integer
    Public Disable_splash_transition As Integer
    Public Logo_image1 As FileStream
    Public Logo_image2 As FileStream
    Public Logo_image3 As FileStream
    Public Current_Active_Tab_colour As String
    Public Default_Report_Format As Integer
    Public Backup_Actual_Path As String
    ''' <summary>
    ''' Backup_On_Exit and Backup_On_Exit_Auto come from global columns where only 1 means on;
    ''' Backup_On_Exit_Auto_amount is the number of exits between automatic backups, and the default
    ''' backup and export paths are blanked when their folder cannot be listed.
    ''' </summary>
    Public Backup_On_Exit As Integer
    Public Backup_On_Exit_Auto As Integer
    Public Backup_On_Exit_Auto_amount As Integer
    Public Auto_Backup_On_Exit As Integer
    Public Backup_Path_Option As Integer
    Public Backup_Default_Path As String
    Public Export_Path_Option As Integer
    Public Export_Default_Path As String
    Public Custom_Section_Deactive_Personal As Integer
    Public Custom_Section_Deactive_Status As Integer
    Public Custom_Section_Deactive_In_Group As Integer
    Public Custom_Section_Deactive_Ministry As Integer
    Public Custom_Section_Deactive_Medical As Integer
    Public Custom_Section_Deactive_Relationship As Integer
    Public Custom_Section_Deactive_In_Date As Integer
    Public Custom_Section_Deactive_Flexi As Integer
    Public Custom_Section_Deactive_SMS As Integer
    Public Custom_Section_Deactive_Email As Integer
    Public Custom_Section_Deactive_Family_Contacts As Integer
    Public Custom_Section_Deactive_Family_Groups As Integer
    Public Custom_Section_Deactive_Family_Events As Integer
    Public Custom_Section_Deactive_Family_Dates As Integer
    Public Custom_Section_Deactive_Family_Visitation As Integer
    Public Custom_Section_Deactive_Family_Memo As Integer
    Public Custom_Section_Deactive_Family_NoteBook As Integer
    Public Custom_Floating_Deactive_Sub As Integer
    Public Custom_Section_Sub_Memory As Integer
    Public Custom_Section_Print_Width As Single
    Public Custom_Report_sub As Integer
    Public Header_Footer_Work_Area As Single
    Public Portrait_Error_Check_Count As Integer
    Public Portrait_Error_Check_Active As Integer
    Public Custom_Preview_Test As Integer
    Public Custom_Report_Compansation As Single
    Public Report_Portrait_Image As FileStream
    Public Custom_Page_Number_Alignment_position As Integer
    Public Email_Export_Attachment As Integer
    Public Format_Window_Mode As Integer
    Public Report_Mode_Operation As Integer
    Public Report_Preview_Activated As Integer
    Public Report_Preview_button_show As Integer
    Public Group_Details_Report As Integer
    Public Quick_Date_Group As String
    Public Quick_Date_Suppress As Integer
    Public Quick_Date_Active_Report As Integer
    Public Quick_Date_dont_suppress_id As Integer
    Public Graph_Active As Integer
    Public Graph_Ignore_Zero_Value As Integer
    Public Graph_Bar_Colour As String
    Public Graph_Style As Integer
    Public Graph_Theme As Integer
    Public Graph_Back_Drop As String
    Public Graph_Chart_Backwall As Integer
    Public Manual_Report_Active As Integer
    Public All_info_Report_Active As Integer
    Public notebook_general_notes As Integer
    Public notebook_visitation_notes As Integer
    Public notebook_personal_notes As Integer
    Public All_Data_Report As Integer
    Public Event_Report_Table_order As Integer
    Public Visit_Report_Table_order As Integer
    Public Report_Table_order As Integer
    Public Report_lower_Date As String
    Public Report_Upper_Date As String
    Public Visit_Report_lower_Date As String
    Public Visit_Report_Upper_Date As String
    Public Event_Report_lower_Date As String
    Public Event_Report_Upper_Date As String
    Public In_date_Report_lower_Date As String
    Public In_date_Report_Upper_Date As String
    Public Fm_Date_Report_lower_Date As String
    Public Fm_Date_Report_Upper_Date As String
    Public Report_Date_Mode As Integer
    Public pre_visit_notes As Integer
    Public post_visit_notes As Integer
    Public Include_visit_Notes As Integer
    Public Include_visit_Request As Integer
    Public Include_visit_all_families As Integer
    Public Include_visit_Completed As Integer
    Public Activate_Visitation_lables As Integer
    Public Family_Portraits_Included As Integer
    Public family_file_memo_include As Integer
    Public attach_to_email As String
    Public Basic_Report_Viewer As Integer
    Public Report_Page_Change_for_sub_sub As Integer
    Public Name_Tag_Id As Integer
    Public label_Tag_id As Integer
    Public Portrait_1_position As Integer
    Public Portrait_1_Active As Integer
    Public Portrait_2_position As Integer
    Public Portrait_2_Active As Integer
    Public Portrait_3_position As Integer
    Public Portrait_3_Active As Integer
    Public Portrait_do_not_add As Integer
    Public Portrait_columns_mode As Integer
    Public Portrait_Silouette_to_use As Integer
    Public Hidden_bussiness_phone As Integer
    Public Hidden_personal_phone As Integer
    Public Hidden_family_mobile As Integer
    Public hidden_family_phone As Integer
    Public Hidden_bussiness_fax As Integer
    Public Hidden_Family_Fax As Integer
    Public Hidden_Bussiness_email As Integer
    Public Hidden_Family_Email As Integer
    Public Hidden_personal_email As Integer
    Public Hidden_postal_address As Integer
    Public Hidden_Res_address As Integer
    Public Hidden_occupation As Integer
    Public Hidden_Other_surname As Integer
    Public Hidden_middle As Integer
    Public Hidden_Birth As Integer
    Public Hidden_Title As Integer
    Public Hidden_Prefer_Given As Integer
    Public check_sort_position As Integer
    Public check_format_position As Integer
    ''' <summary>
    ''' Compaction interval read from the global Tbl_Startup; the family compact_count is compared
    ''' with it after each start.
    ''' </summary>
    Public compacting_total As Integer
    Public Custom_Letter_Height As Integer
    Public Custom_Letter_width As Integer
    Public Custom_Letter_Margin_Left As Integer
    Public Custom_Letter_Margin_top As Integer
    Public Custom_Letter_Margin_Bottom As Integer
    Public Custom_Letter_Margin_Right As Integer
    Public Custom_Letter_Dont_print As String
    Public Custom_Report_to_run As String
    Public Custom_Report_type As Integer
    Public last_custom_sub_active As Integer
    Public Custom_individual_Name As Integer
    Public Activate_sub_label_cancel As Integer
    Public Current_Sub_Active As Integer
    Public Object_background_colour_memory() As String
    Public Second_Level_Background_Colour_Memory() As String
    Public Third_Level_Background_Colour_Memory() As String
    Public Max_sub_header_objects As Integer
    Public Max_header_objects As Integer
    Public Current_custom_verion As Integer
    Public Current_Objects_Upperbound As Integer
    Public Current_Header_Objects_Upperbound As Integer
    Public Current_Header_Objects_lowerbound As Integer
    Public Propertie_change As Integer
    Public Custom_Alignment_bars As Integer
    Public Custom_Change As Integer
    Public Grid_type As Integer
    Public Grid_Spacing_amount As Integer
    Public memory_object As Label
    Public memory_active As Integer
    Public Table_Switch() As Integer
    Public complex_filtering As Integer
    ''' <summary>
    ''' -1 selects the New Zealand address format, set by Check_New_Zealand_Zone;
    ''' Get_Global_Startup_Variables reads it from the global Tbl_Startup.
    ''' </summary>
    Public address_format As Integer
    Public Report_Given_Name() As String
    Public Report_Given_Position() As Integer
    Public Report_person_id() As Integer
    Public Report_surname_multiple() As Integer
    Public Report_surname_id As Integer
    Public Report_Surname As String
    Public Map_top_scale As String
    Public Map_side_scale As Integer
    Public Map_Alpha_top As Integer
    Public Map_scale_width As Single
    Public Map_bypass_I_O As Integer
    Public Map_search_A As String
    Public Map_search_B As String
    ''' <summary>
    ''' ReDim to (8, 10) in Get_Global_Startup_Variables: row x of tbl_Map_layout for x = 0 to 8,
    ''' columns Row0 to Row10.
    ''' </summary>
    Public map_pos(,) As Integer
    Public Mapping_Distance_Ref_Top As String
    Public Mapping_Distance_Ref_Side As String
    Public Mapping_Distance_m_top As Integer
    Public Mapping_Distance_mside As Integer
    Public Mapping_Distance_jj As Integer
    Public Mapping_Distance_kk As Integer
    Public memr As Integer
    Public vision_font As String
    Public footer_vision_colour As String
    Public vision_font_size As Integer
    Public vision_reports As Integer
    Public footer_vision_reports As Integer
    Public footer_vision_bold As Integer
    Public footer_vision_italic As Integer
    Public footer_vision_underline As Integer
    Public footer_vision_alignment As Integer
    Public footer_vision_line As Integer
    Public footer_vision_thick_line As Integer
    Public Current_logo_file As String
    Public Logo_size As Integer
    Public Current_watermark_file As String
    Public water_mode As Integer
    Public water_Transparent As Integer
    Public water_all_pages As Integer
    Public water_position As Integer
    Public Water_sizemode As Integer
    Public Water_pageorder As String
    Public Text_Watermark_active As Integer
    Public Text_Watermark_font As String
    Public Text_Watermark_font_size As Integer
    Public Text_Watermark_colour As String
    Public Text_Watermark_angle As Integer
    Public Text_Watermark_text As String
    Public title_logo_mode As Integer
    Public title_church_mode As Integer
    Public title_filter_mode As Integer
    Public title_date_mode As Integer
    Public title_more_mode As Integer
    Public title_tag_mode As Integer
    Public title_data_mode As Integer
    Public title_Conditions_mode As Integer
    Public Report_title As String
    Public progress_bar As Integer
    Public Selected_report_To_run As Integer
    Public Text_Format_Surname As Integer
    Public Text_Format_Given As Integer
    Public Text_Format_Title As Integer
    Public Text_Format_Residential As Integer
    Public Text_Format_Res_Suburb As Integer
    Public Text_Format_Res_State_Country As Integer
    Public Text_Format_Postal As Integer
    Public Text_Format_Pos_Suburb As Integer
    Public Text_Format_Pos_State_Country As Integer
    Public Format_include_Title As Integer
    Public Format_suppress As Integer
    Public Format_Progress_Run As Integer
    Public Format_Filter_Active As Integer
    Public Format_Family_Mode As Integer
    Public Format_family_other_surname As Integer
    Public Format_Failed As Integer
    Public Format_Sql_Memory As String
    Public Format_Filter_Load_Icon As Integer
    Public Format_Filter_data_Active As Integer
    Public Format_Filter_Tagging_Active As Integer
    Public Format_Filter_More_Active As Integer
    Public Format_Filter_Tag_Active As Integer
    Public format_Gender_active As Integer
    Public Format_Alphabetical_active As Integer
    Public Format_Age_Child_active As Integer
    Public Format_School_year_active As Integer
    Public Format_position_load As Integer
    Public Format_position_load_condition As String
    Public Format_Sort_Active As Integer
    Public Format_Marital_Status As Integer
    Public Pre_Flight_All_information_active As Integer
    Public Pre_Flight_Address_active As Integer
    Public Pre_Flight_Visitation_active As Integer
    Public Pre_Flight_Dates_active As Integer
    Public Pre_Flight_Dates_Group_active As Integer
    Public Pre_Flight_NoteBook_active As Integer
    Public Pre_Flight_Dates_Min_active As Integer
    Public Pre_Flight_Manual_Report_Options As Integer
    Public Pre_Flight_Manual_Report_Date_Options As Integer
    Public Pre_Flight_Custom_Date As Integer
    Public Pre_flight_Labels_Run As Integer
    Public Pre_Flight_Relationship_active As Integer
    Public Format_data_on As Integer
    Public Format_more_on As Integer
    Public Format_filters_on As Integer
    Public Format_tagging_on As Integer
    Public Format_sort_on As Integer
    Public Format_page_on As Integer
    Public Format_mapping As Integer
    Public Format_Page_Active As Integer
    Public Format_Forced_page_break As Integer
    Public Format_forced_page_break_record As Integer
    Public Format_forced_page_break_alpha As Integer
    Public alpha_position_memory As String
    Public format_suppress_page_numbering As Integer
    Public Format_hide_title As Integer
    Public format_hide_header As Integer
    Public format_hide_footer As Integer
    Public format_replace_header_title As Integer
    Public format_add_alphabetical As Integer
    Public format_add_alphabetical_position As Integer
    Public format_add_alphabetical_font_name As String
    Public format_add_alphabetical_font_size As Integer
    Public format_add_alphabetical_bold As Integer
    Public format_add_alphabetical_italic As Integer
    Public format_add_alphabetical_underline As Integer
    Public alpha_format_colour As String
    Public format_add_object_font As Integer
    Public format_add_object_font_name As String
    Public format_add_object_font_size As Integer
    Public format_add_object_font_bold As Integer
    Public format_add_object_font_italic As Integer
    Public format_add_object_font_underline As Integer
    Public object_format_colour As String
    Public format_header_title As String
    Public Format_filters_in_use As String
    Public Format_load_option As Integer
    Public Format_Enable_Family_Position As Integer
    Public Sort_Force_Indiviudal_Family_Order As Integer
    Public surname_sort_type As Integer
    Public cancel_operation As Integer
    Public Format_Load_Now As Integer
    Public Sql_Too_Complex As Integer
    Public Sort_Age_From As Integer
    Public Sort_Age_To As Integer
    Public Sort_Date_From As String
    Public Sort_Date_To As String
    Public Sort_month As Integer
    Public Sort_Id As Integer
    Public Sort_tagging_order As Integer
    Public Sort_Null_Field As Integer
    Public Sort_Age_Field As Integer
    Public Post_Sort_Filtering_type As Integer
    ''' <summary>
    ''' File name of the family database, joined to Church_Path; Global_DB below is joined to
    ''' Global_Path the same way.
    ''' </summary>
    Public Family_DB As String
    ''' <summary>
    ''' adoconnection and Global_adoconnection are closed by Restart_in_evaluation_mode, and the
    ''' global one also by choose_which_church_to_load before the global database is opened again at
    ''' a new path.
    ''' </summary>
    Public New_DB As OleDb.OleDbConnection
    Public adoconnection As OleDb.OleDbConnection
    Public Global_adoconnection As OleDb.OleDbConnection
    Public Import_DB As OleDb.OleDbConnection
    Public con As OleDb.OleDbConnection
    Public da As OleDb.OleDbDataAdapter
    Public trn As Object
    Public Upgrade_Null_Field As Integer
    Public Global_DB As String
    Public Data_Base_To_Upgrade As String
    Public Data_Base_To_Upgrade_Path As String
    Public Database_Upgrading As Integer
    ''' <summary>
    ''' -1 when the data lives in the folder named by Network.dat, 0 for the local data folder;
    ''' Test_Network sets it back to 0 when the network folder cannot be used.
    ''' </summary>
    Public Network As Integer
    Public Data_View As DataView
    ''' <summary>
    ''' Database editions this build expects; Check_if_Upgrade_is_Needed compares the Version column
    ''' of each Tbl_startup with them.
    ''' </summary>
    Public Family_DB_Edition As Single
    Public Global_DB_Edition As Single
    Public registration_edition As String
    Public specific_table_active As Integer
    Public NEWdataAdapterE As OleDb.OleDbDataAdapter
    Public NEWdataAdapterE2 As OleDb.OleDbDataAdapter
    Public dataAdapterV As OleDb.OleDbDataAdapter
    Public dataAdapterV2 As OleDb.OleDbDataAdapter
    Public dataAdapterV3 As OleDb.OleDbDataAdapter
    Public dataAdapterV4 As OleDb.OleDbDataAdapter
    Public dataAdapterV5 As OleDb.OleDbDataAdapter
    Public dataAdapterV6 As OleDb.OleDbDataAdapter
    Public dataAdapterE As OleDb.OleDbDataAdapter
    Public dataAdapterE2 As OleDb.OleDbDataAdapter
    Public dataAdapterE3 As OleDb.OleDbDataAdapter
    Public dataAdapterE4 As OleDb.OleDbDataAdapter
    Public dataAdapterE_NW As OleDb.OleDbDataAdapter
    Public dataAdapterE_NW2 As OleDb.OleDbDataAdapter
    Public dataAdapter0 As OleDb.OleDbDataAdapter
    Public dataAdapter1 As OleDb.OleDbDataAdapter
    Public dataAdapter2 As OleDb.OleDbDataAdapter
    Public dataAdapter3 As OleDb.OleDbDataAdapter
    Public dataAdapter4 As OleDb.OleDbDataAdapter
    Public dataAdapter5 As OleDb.OleDbDataAdapter
    Public dataAdapter6 As OleDb.OleDbDataAdapter
    Public dataAdapter7 As OleDb.OleDbDataAdapter
    Public dataAdapter8 As OleDb.OleDbDataAdapter
    Public dataAdapter9 As OleDb.OleDbDataAdapter
    Public dataAdapter10 As OleDb.OleDbDataAdapter
    Public dataAdapter11 As OleDb.OleDbDataAdapter
    Public dataAdapter12 As OleDb.OleDbDataAdapter
    Public dataAdapter13 As OleDb.OleDbDataAdapter
    Public dataAdapter14 As OleDb.OleDbDataAdapter
    Public dataAdapter15 As OleDb.OleDbDataAdapter
    Public dataAdapter16 As OleDb.OleDbDataAdapter
    Public dataAdapter17 As OleDb.OleDbDataAdapter
    Public dataAdapter18 As OleDb.OleDbDataAdapter
    Public dataAdapter19 As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Seeded from the clock: Ticks Mod 2147483647 lies between 0 and 2147483646, so CInt cannot
    ''' overflow; for example Ticks of 2147483650 gives a seed of 3.
    ''' </summary>
    Public Random_Object As New Random(CInt(DateTime.Now.Ticks Mod 2147483647L))
    Public Roster_Project_Report As New ListBox
    Public Roster_Not_Filled_Date As New ListBox
    Public Roster_Not_Filled_Duty As New ListBox
    Public Roster_Not_Filled_Amount As New ListBox
    Public Roster_Not_In_Church As New ListBox
    Public Compliance1_ListBox As New ListBox
    Public Compliance2_ListBox As New ListBox
    ''' <summary>
    ''' Fixed sizes: Process1 and Roll_Total_Analysis_Report hold 12 entries (0 to 11),
    ''' Analysis_service 8, include_as_full 4.
    ''' </summary>
    Public Process1(11) As String
    Public Roll_Total_Analysis_Report(11) As Integer
    Public Analysis_service(7) As Integer
    Public include_as_full(3) As Integer
    ''' <summary>
    ''' Starts at -1 and is overwritten from Format_page_Break by load_format_settings when the
    ''' network is available.
    ''' </summary>
    Public Report_Keep_together As Integer = -1

    ''' <summary>
    ''' Entry point. Each step relies on fields set by the steps before it, so the order matters:
    ''' paths before any marker file is read, the global database before the church list, set_path3
    ''' before anything uses Church_Path, and both databases open before the upgrade check. Any
    ''' exception not handled lower down reaches the Catch below.
    ''' </summary>
    Sub main()
        ' preform start of process for system
        Try
            Scale_Mode_Determine()
            'test if windows XP is installed and if it is make sure the service pack has been installed
            If Test_OS_Version() = 0 Then
                Return
            End If
            ' Runs before any form is shown; if Arial cannot be used the process ends inside the
            ' call.
            Test_Arial_Font()
            ' Allocates the custom report arrays and the Custom.Subs_ arrays before any report
            ' code can index them.
            setup_Custom_Report_And_Directories()
            Set_Startup_Values()
            Register_License()
            ' Sets root_path, local_data_drive, Local_Path and local_setting_path; every later
            ' step that reads a .dat file depends on them.
            Set_Path1()
            ' Must come before Check_Cloud_Active, which appends PC_Cloud_Folder to the cloud
            ' folder path.
            Check_If_Standard_Dropbox_Has_Changed()
            ' May set Cloud_Active and the cloud folder paths, or leave Drop_Box_folder as NOT
            ' SETUP; its cloud part is skipped while Restart.dat exists.
            Check_Cloud_Active()
            Open_Splash()
            Check_Only_Single_Instance()
            ' Waits for the splash to report itself loaded before opening the background window.
            open_background_window_to_load_controls()
            ' Reads Wifi.dat and may set Shadow_DB_to_Load, which Check_If_Program_Is_Restarting
            ' reads next, so these two calls must stay in this order.
            Get_Wifi_Data1()
            ' Sets Restart_Program from Restart.dat, or forces 9 for a shadow load; Set_Path2 and
            ' choose_which_church_to_load act on it inside the loop.
            Check_If_Program_Is_Restarting()
            control_panel()

            ' Everything from path selection to both database opens sits inside this loop, so a
            ' repeat pass rebuilds it from the current Restart_Program and Cloud_Active values.
            ' The loop repeats when Restart_in_evaluation_mode returns -1 (evaluation chosen), and
            ' that call closes both connections first.
            Do
                ' Chooses the data root Pth and Global_Path; on an evaluation restart
                ' Restart_Program is 8, so this pass points at the Training global folder.
                Set_Path2()
                setup_DropBox()
                check_For_Startup_Registration()
                Check_if_Global_Lock_is_on()
                ' Restores the global database from the Master copy when it is missing or under
                ' 2000 bytes, so the open below has a file to open.
                Install_Global_DB_IF_It_Doesnt_Exist()
                DB_Central_Control_Global.Open_Global_Database_first_Time()
                ' Sets current_loaded_church and Church_Loaded, and for cloud, training or shadow
                ' loads may move Global_Path and reopen the global database there.
                choose_which_church_to_load()
                ' Needs current_loaded_church and Church_Loaded from the previous call to build
                ' Church_Path and every other per-church folder.
                Set_Path3()
                ' Reads Cloud_Active.dat from the Church_Path just built.
                Check_Cloud_Aware()
                Get_WiFi_Data2()
                ' Uses Church_Path and the Unlock_Any_DB flag left by Check_if_Global_Lock_is_on.
                check_if_user_locked_out()
                ' Copies the Master family database into Church_Path when none is there, or offers
                ' the conversion program for paths without Church1.
                Install_Family_DB_If_It_Doesnt_Exist()
                ' Opens the family database; on a second loop pass this reopens it after
                ' Restart_in_evaluation_mode closed the connections.
                DB_Central_Control_Family.Open_Database()
                CursorBusy()
                Setup_Registration_Edition_Mode()
            Loop While Restart_in_evaluation_mode() = -1
            ' Both databases must be open here: the upgrade check reads Tbl_startup from each and
            ' may reopen them.
            Check_if_Upgrade_is_Needed()
            ' Reads security_mode, which password_Setup and Get_Other_Stuff below depend on.
            Get_Main_Startup_Variables()
            ' Reads Updates_Auto, Updates_Check_Days and the backup settings used by
            ' Check_For_Update and End_Program.
            Get_Global_Startup_Variables()
            get_local_settings_variables()
            ' Runs before the backup; if the user accepts an update, run_updater ends the process
            ' inside this call.
            Check_For_Update()
            ' Rotates the weekly copies in Church_Path\Backup1, for church slots 1 to 7 only.
            Auto_Backup_Data()
            password_Setup()
            check_if_downloaded_from_a_user()
            load_format_settings()
            Check_New_Zealand_Zone()
            Get_Date_Format_For_Roster()
            Save_Version_Number_For_Cloud()
            ' Acts on the Reset_Time_Stamps flag set by Check_Cloud_Aware inside the loop.
            Reset_Cloud_Time_Stamps()
            Check_Korean_Email_Mode()
            Get_Check_DB_Function()
            Get_Other_Stuff()
            ' Last cloud step: syncs upload files once the church, paths and databases are all in
            ' place.
            Get_Cloud_Startup_Values()
            Try
                ' A missing file leaves Exchange_reports unchanged, and any error while checking
                ' is ignored.
                If File.Exists(local_setting_path & "Exchange_Church.dat") Then
                    Exchange_reports = True
                End If
            Catch
            End Try
            ' Startup finished: the evaluation reload flag is cleared and Restart_Program goes
            ' back to True (-1), the value for a normal start.
            Dont_Reload_evaluation_window = 0
            Restart_Program = True
        Catch ex As Exception
            ' Any startup exception not handled inside a step ends up here; err receives the area
            ' name, the exception, this advice text and 0.
            Dim extra As String = "This could have occurred because of a unknown change on your computer. It is suggested that you first reboot this computer then if that fails to reinstall Pastoral Care, after the installation download and install the latest update. Reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop."
            err("Main Sub", ex, extra, 0)
        End Try

    End Sub
    Public Sub Check_If_Standard_Dropbox_Has_Changed()

        If File.Exists(local_setting_path & "New_Dropbox_Path.dat") Then

            Dim read As New StreamReader(local_setting_path & "New_Dropbox_Path.dat")
            Dim NUMBERs1 As Integer = read.ReadLine
            read.Close()
            read.Dispose()
            PC_Cloud_Folder = NUMBERs1 & "_" & PC_Cloud_Folder_memory
        End If

    End Sub
    ''' <summary>
    ''' Brings this user's pending cloud files in at startup. Offline, it either flags that this
    ''' user's upload is still waiting and stops, or writes Cloud\Cloud_OffLine.dat and carries on;
    ''' online, it deletes that marker. It then checks the databases are in sync. Each .CLT in the
    ''' upload folder whose name holds Cloud_User_ID moves into the unpack folder, is unzipped into
    ''' the session folder and goes to Cloud_File_Update_Watch. Last, this church's .WCH files for
    ''' the user are deleted. Nothing runs unless Cloud_Active is -1 and the out-of-sync flag is 0.
    ''' </summary>
    Public Sub Get_Cloud_Startup_Values()
        Dim content As String
        Dim first_in_list As Integer
        Dim Internet_Is_Active, connection_seem_to_be_active As Integer
        Dim internet As Integer
        If Dont_Save_Cloud_Data_DB_Out_OF_Sync <> 0 Then
            Exit Sub
        End If
        If Cloud_Active <> -1 Then
            Exit Sub
        End If
        ' Internet_Test returning 0 is the offline case.
        If Update_Watch.Internet_Test() = 0 Then

            ' Offline with no marker yet: a .CLT of this user in the upload folder sets the sync
            ' flag and shows the off-line message, leaving internet at 0 so nothing below runs;
            ' with none, the marker is written with the current time and the sync continues.
            If System.IO.File.Exists(Local_Path & "Cloud\Cloud_OffLine.dat") = False Then
                Dim di2 As New IO.DirectoryInfo(Drop_Box_Upload_folder)
                Dim di11Files() As IO.FileInfo
                Dim drb11Fi As IO.FileInfo

                di11Files = di2.GetFiles("*.CLT")
                For Each drb11Fi In di11Files
                    Try
                        content = drb11Fi.Name
                        If InStr(content, Cloud_User_ID, CompareMethod.Binary) > 0 Then

                            first_in_list = -1
                            Exit For
                        End If
                    Catch : End Try
                Next
                If first_in_list = -1 Then
                    Need_to_Sync_because_Gone_off_line = -1
                    Message_Off_Line.ShowDialog()
                Else
                    internet = -1
                    Dim file As System.IO.StreamWriter
                    file = New System.IO.StreamWriter(Local_Path & "Cloud\Cloud_OffLine.dat")
                    file.WriteLine(Now)
                    file.Close()
                    file.Dispose()
                End If


            Else
                ' The offline marker already exists, so offline use carries on into the sync
                ' steps.
                internet = -1
            End If
        Else
            ' Online: a -1 from Online_status_Search lets recent upload files force an update
            ' below.
            If Cloud_Module.Online_status_Search = -1 Then
                connection_seem_to_be_active = -1
            End If
            internet = -1
            ' Back online, so the offline marker is removed.
            If System.IO.File.Exists(Local_Path & "Cloud\Cloud_OffLine.dat") = True Then
                System.IO.File.Delete(Local_Path & "Cloud\Cloud_OffLine.dat")
            End If
        End If
        If internet = -1 Then
            'only after checking the cloud is online then 
            'check if the DBs are out of sync

            Watch_IF_DBs_Out_Off_Sync()
            ' Watch_IF_DBs_Out_Off_Sync may set the out-of-sync flag; the sync stops here if it
            ' did.
            If Dont_Save_Cloud_Data_DB_Out_OF_Sync <> 0 Then
                Exit Sub
            End If
            ' Empties old .CLT files out of the unpack folder so only the files moved below are
            ' processed.
            RemoveFiles(Drop_Box_Guest_Unpack_Folder, "*.CLT")
            'load in any files in the upload folder
            Dim di2 As New IO.DirectoryInfo(Drop_Box_Upload_folder)
            Dim di11Files() As IO.FileInfo
            Dim drb11Fi As IO.FileInfo

            di11Files = di2.GetFiles("*.CLT")
            For Each drb11Fi In di11Files
                Try
                    content = drb11Fi.Name
                    ' Only this user's files are taken, and binary InStr makes the match
                    ' case-sensitive. Example: with connection_seem_to_be_active at -1, a file
                    ' created 10 seconds ago sets Cloud_Force_Update, one created 45 seconds ago
                    ' does not.
                    If InStr(content, Cloud_User_ID, CompareMethod.Binary) > 0 Then
                        If connection_seem_to_be_active = -1 Then
                            If (Now - drb11Fi.CreationTime).TotalSeconds < 30 Then
                                Cloud_Force_Update = -1
                            End If
                        End If
                        Internet_Is_Active = -1
                        Try
                            ' A failed move is ignored, so that file stays in the upload folder
                            ' for a later start.
                            System.IO.File.Move(drb11Fi.FullName, Drop_Box_Guest_Unpack_Folder & content)
                        Catch : End Try
                    End If
                Catch : End Try
            Next
            CursorFree()
            ' Runs only when at least one matching file was moved.
            If Internet_Is_Active = -1 Then
                Dim des2 As New IO.DirectoryInfo(Drop_Box_Guest_Unpack_Folder)
                Dim desFiles() As IO.FileInfo
                Dim desFi As IO.FileInfo

                desFiles = des2.GetFiles("*.CLT")
                For Each desFi In desFiles
                    Try
                        ' Each archive is unpacked into the session folder and then processed; the
                        ' path Cloud_File_Update_Watch returns is deleted, and any failure skips
                        ' to the next archive.
                        Cloud_Zip.Unzip_folder_files(desFi.FullName, Drop_Box_Guest_Session_Folder)
                        content = Update_Watch.Cloud_File_Update_Watch()
                        If System.IO.File.Exists(content) Then
                            System.IO.File.Delete(content)
                        End If
                    Catch : End Try
                Next
            End If
            'clear watch folder if file changed has changed the cloud church name
            Try
                Dim des4 As New IO.DirectoryInfo(Drop_Box_Guest_Session_Folder)
                Dim desFiles4() As IO.FileInfo
                Dim desFi4 As IO.FileInfo
                desFiles4 = des4.GetFiles("*.WCH")
                For Each desFi4 In desFiles4
                    Try
                        content = desFi4.Name

                        ' A .WCH name must start with this church's position and an underscore and
                        ' contain the user id; for Cloud_church_pos 3, a name beginning 3_ that
                        ' holds the id is deleted.
                        If Left1(content, 2) = Cloud_church_pos & "_" Then
                            If InStr(content, Cloud_User_ID, CompareMethod.Binary) > 0 Then
                                Internet_Is_Active = -1
                                System.IO.File.Delete(desFi4.FullName)
                            End If

                        End If
                    Catch : End Try
                Next
            Catch : End Try

        End If
    End Sub
    ''' <summary>
    ''' Copies cloud settings forward from an older settings folder once. It builds the older path
    ''' by replacing _14_ in local_setting_path with _13_, then _12_, and uses the first that holds
    ''' Cloud_Active.dat; Replace changes every occurrence, so X_14_Y becomes X_13_Y. If neither
    ''' exists it returns without the marker and looks again next start. Cloud_Email.data and
    ''' Cloud_ID.dat are copied only when absent here, and Cloud_Data_Converted.dat then blocks
    ''' later runs.
    ''' </summary>
    Public Sub Check_Cloud_Conversion()
        ' On Error Resume Next: a failed copy is skipped and the marker is still written.
        On Error Resume Next
        Dim path As String
        If File.Exists(local_setting_path & "Cloud_Data_Converted.dat") Then
            Exit Sub
        End If

        path = local_setting_path.Replace("_14_", "_13_")
        If File.Exists(path & "Cloud_Active.dat") Then
        Else
            path = local_setting_path.Replace("_14_", "_12_")
            If File.Exists(path & "Cloud_Active.dat") Then
            Else
                Exit Sub
            End If
        End If
100:
        If File.Exists(path & "Cloud_Email.Data") Then
            If Not File.Exists(local_setting_path & "Cloud_Email.data") Then
                File.Copy(path & "Cloud_Email.data", local_setting_path & "Cloud_Email.data")
            End If
        End If
        If File.Exists(path & "Cloud_ID.dat") Then
            If Not File.Exists(local_setting_path & "Cloud_ID.dat") Then
                File.Copy(path & "Cloud_ID.dat", local_setting_path & "Cloud_ID.dat")
            End If
        End If

        'if Solterel connects to Cloud after completing this once then this wont run again
        Dim file_write As System.IO.StreamWriter

        file_write = New System.IO.StreamWriter(local_setting_path & "Cloud_Data_Converted.dat")
        file_write.WriteLine(Now)
        file_write.Close()
        file_write.Dispose()
    End Sub
    ''' <summary>
    ''' Reads small per-PC settings from local_setting_path. Each file is optional, and a missing
    ''' one leaves its field as it was. Signature and dashboard page are read only when
    ''' security_mode, set earlier by Get_Main_Startup_Variables, is 0.
    ''' </summary>
    Public Sub Get_Other_Stuff()
        Try
            ' The Melvotro_Active.dat file's presence sets Brivara_Active.
            If File.Exists(local_setting_path & "Melvotro_Active.dat") Then
                Brivara_Active = -1
            Else
                Brivara_Active = 0
            End If
            ' First line only; a read error blanks Email_Attachment_Path.
            If File.Exists(local_setting_path & "Email_Attachment.dat") Then
                Dim read As New StreamReader(local_setting_path & "Email_Attachment.dat")
                Email_Attachment_Path = read.ReadLine
                read.Close()
                read.Dispose()
            End If
        Catch ex As Exception
            Email_Attachment_Path = ""
        End Try
        Try
            If File.Exists(local_setting_path & "Editor_Navigate_Mode.dat") Then
                Dim Read As New StreamReader(local_setting_path & "Editor_Navigate_Mode.dat")
                ' Val turns a line that is not numeric into 0 rather than throwing.
                Editor_Navigate_Mode = Val(Read.ReadLine)
                Read.Close()
                Read.Dispose()
            End If
        Catch ex As Exception
            Editor_Navigate_Mode = 0
        End Try
        If security_mode = 0 Then
            Try
                If File.Exists(local_setting_path & "Email_Signature.dat") Then
                    Dim Read As New StreamReader(local_setting_path & "Email_Signature.dat")
                    Default_Signature = Read.ReadLine
                    Read.Close()
                    Read.Dispose()
                End If
            Catch
            End Try
            Try
                If File.Exists(local_setting_path & "Dashboard_Default_page.dat") Then
                    Dim Read As New StreamReader(local_setting_path & "Dashboard_Default_page.dat")
                    Dashboard_Default = Val(Read.ReadLine)
                    Read.Close()
                    Read.Dispose()
                End If
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Only ever sets the flag; a missing file leaves it at its current value.
    ''' </summary>
    Public Sub Check_Korean_Email_Mode()

        'is the Email system set to Korean email mode

        If File.Exists(local_setting_path & "Korean_Mode.dat") Then
            Korean_Email_mode = -1
        End If

    End Sub

    ''' <summary>
    ''' Builds an Arial 10 font on a throwaway label; if that throws, it explains and ends the
    ''' process before any window opens.
    ''' </summary>
    Public Sub Test_Arial_Font()
        Try
            Dim test As New Label
            test.Text = "test"
            test.Font = New Font("Arial", 10)
        Catch ex As Exception
            MsgBox("This program is unable to start because the Font Arial Regular is not available on this computer." & Carriage_R_D & _
                   "Arial Regular is a system font which needs to be reinstalled. To confirm this open a word processor and see if you are able to use the Arial Regular font." & Carriage_R_D & _
                   "This program is now going to shutdown.", MsgBoxStyle.Information, Pc)
            End
        End Try
    End Sub
    ''' <summary>
    ''' Runs Test_For_Printer until it returns 0 once; that result writes Printer_Test.dat with the
    ''' time, and the file's presence skips every later test.
    ''' </summary>
    Public Sub Test_Printer()

        If File.Exists(local_setting_path & "Printer_Test.dat") = True Then
            Exit Sub
        End If


        If Test_For_Printer() = 0 Then
            Dim file_write As System.IO.StreamWriter

            file_write = New System.IO.StreamWriter(local_setting_path & "Printer_Test.dat")
            file_write.WriteLine(Now)
            file_write.Close()
            file_write.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when Check_Cloud_Aware found the church cloud marker over 180 days old. It deletes
    ''' the marker and clears Cloud_Aware. It then empties TBL_Cloud_Family_Area and
    ''' TBL_Cloud_Individual_Area with the open, delete-all, save sequence of the SE4 helpers. A
    ''' failure at any step abandons the rest without a message.
    ''' </summary>
    Public Sub Reset_Cloud_Time_Stamps()
        If Reset_Time_Stamps = -1 Then
            Try
                System.IO.File.Delete(Church_Path & "Cloud_Active.dat")
                Cloud_Aware = 0
                OpenSE4("TBL_Cloud_Family_Area")
                DeleteAllRowsSE4()
                SaveSE4()
                OpenSE4("TBL_Cloud_Individual_Area")
                DeleteAllRowsSE4()
                SaveSE4()
            Catch

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Overwrites Cloud_Version.dat (append False) with the running product version; errors are
    ''' ignored.
    ''' </summary>
    Public Sub Save_Version_Number_For_Cloud()
        Dim file_write As System.IO.StreamWriter
        Try

            file_write = My.Computer.FileSystem.OpenTextFileWriter(local_setting_path & "Cloud_Version.dat", False)
            file_write.WriteLine(Application.ProductVersion)
            file_write.Close()
            file_write.Dispose()
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Ends this copy when more than one process has the Program_Instance name; the count includes
    ''' this process, so 2 means another copy is open. Multiple_Instance.dat in the program folder
    ''' turns the check off.
    ''' </summary>
    Public Sub check_only_single_instance()
        If File.Exists(Application.StartupPath & "\Multiple_Instance.dat") Then
            Exit Sub
        End If
        If Process.GetProcessesByName(Program_Instance).Count > 1 Then
            MsgBox("Please Note: Pastoral Care is currently running on this computer." & Carriage_R_D & "You can only run Pastoral Care once on each workstation.", MsgBoxStyle.Information, Pc)
            End
        End If
    End Sub

    ''' <summary>
    ''' The file's first line is taken as an OLE Automation day number, the same scale as
    ''' Now.ToOADate. Example: a stored 45000 gives 45180; if today's OA date is 45181.4 the stamps
    ''' are flagged for reset, otherwise Cloud_Aware becomes -1. A missing file changes neither
    ''' flag.
    ''' </summary>
    Public Sub Check_Cloud_Aware()
        Dim DateX, number1 As Integer
        Dim read As StreamReader
        If File.Exists(Church_Path & "Cloud_Active.dat") Then
            read = New StreamReader(Church_Path & "Cloud_Active.dat")
            number1 = read.ReadLine
            read.Close()
            read.Dispose()
            'is this file older than 180 days then reset the cloud time stamps
            DateX = number1 + 180
            If DateX < Now.ToOADate Then
                Reset_Time_Stamps = -1
            Else
                Cloud_Aware = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads Cloud_Active.dat and, if the cloud folder is reachable, sets every cloud folder path
    ''' and decides whether to start in cloud mode. Its four lines are the folder (or a marker text
    ''' asking Find_Auto_Mode_Drop_Box_Folder to find it), the cloud password, a notification number
    ''' and the user name. After a cloud reboot, Reboot_pc.dat supplies the state and cloud mode
    ''' starts without asking; otherwise Cloud_Option asks. An unconfigured or unreachable folder
    ''' leaves Drop_Box_folder as NOT SETUP with a message.
    ''' </summary>
    Public Sub Check_Cloud_Active()
        Dim content As String
        Dim cloud_fh As StreamReader

        'Restart program automatically turns cloud off at startup when user language has changed
        'when restart is complete it will run this again if Restart.dat is deleted

        Check_Cloud_Conversion()
        ' Any exception ends the method quietly, possibly with only some cloud paths set.
        Try
            If System.IO.File.Exists(local_setting_path & "Restart.dat") Then
                Exit Sub
            End If

            If File.Exists(local_setting_path & "Cloud_Active.dat") Then
                cloud_fh = File.OpenText(local_setting_path & "Cloud_Active.dat")
                content = cloud_fh.ReadLine
                Cloud_password = cloud_fh.ReadLine
                Cloud_Notification = Val(cloud_fh.ReadLine)
                Cloud_UserName = cloud_fh.ReadLine
                cloud_fh.Close()
                cloud_fh.Dispose()
                If content = "Drop Box Active" Then
                    Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()
                Else
                    Drop_Box_folder = content
                End If
                ' A missing password blocks cloud mode for this start.
                If Len(Cloud_password) = 0 Then
                    MsgBox("Pastoral Care has been setup to give a Cloud option on start-up. Pastoral Care currently has not been configured with the Cloud password used to lock the files. To fix this issue please enter the Cloud Guest setup area within Pastoral Care and enter the password which is obtained from the church office", MsgBoxStyle.Information, Pc)
                    Drop_Box_folder = "NOT SETUP"
                    Exit Sub
                End If


                ' pass9 is cleared first; a 1 after a failed folder test selects the shared-folder
                ' message below.
                pass9 = 0
                If Cloud_Test_folder(Drop_Box_folder) = -1 Then

                    'Drop Box is active
                    Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"

                    Drop_Box_Upload_folder = Drop_Box_folder & "Upload\"

                    ' Guest folders live under local_setting_path, not in the shared cloud folder.
                    Drop_Box_Guest_Folder = local_setting_path & "Cloud_Guest\"
                    Drop_Box_Guest_Edit_File_Folder = local_setting_path & "Cloud_Guest\Edit_File\"
                    Drop_Box_Guest_Unpack_Folder = local_setting_path & "Cloud_Guest\Unpack\"
                    Drop_Box_Guest_Session_Folder = local_setting_path & "Cloud_Guest\Sessions\"
                    Drop_Box_Guest_Session_Archive_Folder = local_setting_path & "Cloud_Guest\Sessions_Archive\"
                    Drop_Box_Guest_Info_Folder = local_setting_path & "Cloud_Guest\Log\"
                    ' Reboot_pc.dat lines: Return_DB_Open, the cloud names, then 1 to block saving
                    ' while out of sync. It is deleted once read, so only the first start after a
                    ' reboot skips the Cloud_Option dialog.
                    If File.Exists(Local_Path & "Cloud\Reboot_pc.dat") Then
                        Dim read As New StreamReader(Local_Path & "Cloud\Reboot_pc.dat")
                        Return_DB_Open = Val(read.ReadLine)
                        Return_Cloud_Names = read.ReadLine
                        If Val(read.ReadLine) = 1 Then
                            Dont_Save_Cloud_Data_DB_Out_OF_Sync = -1
                        End If
                        Cloud_Reboot_Active = -1
                        read.Close()
                        read.Dispose()
                        File.Delete(Local_Path & "Cloud\Reboot_pc.dat")
                        Cloud_Active = -1

                    Else
                        ' Cloud_Option answers through pass1; -1 ends the program.
                        Cloud_Option.ShowDialog()
                        If pass1 = -1 Then
                            End
                        End If
                        Check_For_Possible_Host_Update(-1)
                    End If
                Else
                    If pass9 = 1 Then
                        MsgBox("Pastoral Care is NOT in Cloud mode as it is unable to access the Cloud Data folder." & Carriage_R_D & "The Cloud data folder needs to be shared to your edition of Dropbox from the church office, they have all the instructions in how the data folder is shared.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Pastoral Care has been setup to give a Cloud option on startup. Pastoral Care is unable to locate the Dropbox folder where the Cloud database is stored. To fix this issue please confirm Dropbox is active on this computer and the Cloud Guest setup area within Pastoral Care is pointing to Dropbox folder correctly." & Carriage_R_D & "Pastoral Care will now enter the Local mode and ignore the Cloud option" & Carriage_R_D & "To setup and install Dropbox once Pastoral Care starts choose the Setup option at the Main Menu then choose Cloud Guest Configuration.", MsgBoxStyle.Information, Pc)
                    End If
                    Drop_Box_folder = "NOT SETUP"
                End If
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shows Cloud_Load the first time main's loop passes here in cloud mode. On a repeat pass, an
    ''' evaluation restart, cloud mode is switched off before the paths are rebuilt.
    ''' </summary>
    Public Sub setup_DropBox()

        If Cloud_Active = -1 Then
            If Cloud_Already_Loaded = 0 Then
                Cloud_Already_Loaded = -1
                Cloud_Load.ShowDialog()
            Else
                Cloud_Active = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the registration form when loading in evaluation mode or when Edition_Mode is 2, never
    ''' in mode 4, and never once Update_contact.dat exists in local_setting_path.
    ''' </summary>
    Public Sub check_For_Startup_Registration()
        If Edition_Mode = 4 Then
            Exit Sub
        End If

        If load_in_evaluation = -1 Then
            'user is loading Pastoral Care in evaluation mode
        Else
            If Edition_Mode <> 2 Then
                Exit Sub
            End If
        End If


        If File.Exists(local_setting_path & "\Update_contact.dat") Then
            Exit Sub
        End If
        Startup_A_Registration.ShowDialog()
    End Sub
    ''' <summary>
    ''' Detects the culture's date order and year width by parsing and formatting fixed dates. A
    ''' first field of 31 parses only when the culture reads day first; otherwise CDate throws and
    ''' the month-first format is chosen. If the third character from the end of a formatted date is
    ''' not a digit, the year counts as two digits: a date ending /13 gives /, one ending in a
    ''' four-digit year gives a digit.
    ''' </summary>
    Public Sub Get_Date_Format_For_Roster()
        Dim year_char As String
        Try
            Dim test_date As Date = CDate("31/01/2013")
            Roster_Date_Ausy_USA = 1
            Forced_Date_Format = "dd/MM/yyyy"
        Catch ex As Exception
            Roster_Date_Ausy_USA = 2
            Forced_Date_Format = "MM/dd/yyyy"
        End Try
        year_char = Left(Right(CStr(CDate("01/01/2013")), 3), 1)
        If year_char < "0" Or year_char > "9" Then
            Year_Date_Format_In_Two_Digits = True
        End If
    End Sub
    ''' <summary>
    ''' Sets Windows_XP_Active for major version 5 and for 6.0, and Server_Session_active for 5.2.
    ''' Version 5.1 passes only on build 2600 with MajorRevision of 3 or more, which the message
    ''' ties to service pack 3; any other 5.x shows the message and ends the process. All other
    ''' versions return -1.
    ''' </summary>
    Public Function Test_OS_Version() As Integer
        Dim major_version As Integer = Environment.OSVersion.Version.Major
        If major_version = 5 Then
            If Environment.OSVersion.Version.Minor = 2 Then
                Server_Session_active = -1
                Windows_XP_Active = -1
                Return -1
            End If
            Windows_XP_Active = -1
            If Environment.OSVersion.Version.Minor = 1 AndAlso Environment.OSVersion.Version.Build = 2600 AndAlso Environment.OSVersion.Version.MajorRevision >= 3 Then
                Return -1
            End If
            MsgBox("For Pastoral Care to run on a Windows XP computer you must have at least XP service pack 3 installed, currently it is not installed." & Carriage_R_D & "Service packs are provided by Microsoft as a free service which can be downloaded either from the Windows update program or directly from the Microsoft's web site." & Carriage_R & "Pastoral Care is now going to shut down.", MsgBoxStyle.Information, Pc)
            End
        End If
        If major_version = 6 AndAlso Environment.OSVersion.Version.Minor = 0 Then
            Windows_XP_Active = -1
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Asks once per PC: New_Zealand_Test.dat is written whether the user answers yes or no, and On
    ''' Error Resume Next lets it be written even if a step fails. The zone test is a
    ''' case-insensitive substring match on the standard zone name. Yes writes -1 to address_format
    ''' in row 0 of the global Tbl_startup and also sets the field, which
    ''' Get_Global_Startup_Variables has already read.
    ''' </summary>
    Public Sub Check_New_Zealand_Zone()
        On Error Resume Next
        If Not File.Exists(local_setting_path & "New_Zealand_Test.dat") Then
            Dim zone_name As String
            Dim Options As Integer
            Dim zone As TimeZone = TimeZone.CurrentTimeZone
            zone_name = zone.StandardName
            If InStr(UCase(zone_name), "NEW ZEALAND") > 0 Then
                Options = MsgBox("Pastoral Care has detected this program is running in the New Zealand time zone." & Carriage_R_D & "Would you like Pastoral Care to configure itself to the New Zealand address format now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If Options = MsgBoxResult.Yes Then
                    DB_Global_Edit_Single.OpenGSE("Tbl_startup")
                    DB_Global_Edit_Single.EditGSE("address_format", 0, -1)
                    DB_Global_Edit_Single.SaveGSE()
                    address_format = -1
                End If
            End If
            Dim file_write As New StreamWriter(local_setting_path & "New_Zealand_Test.dat")
            file_write.Write("Test Completed")
            file_write.Close()
            file_write.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Copies report format defaults from row 0 of tbl_format_default into fields, and only when
    ''' network_available is nonzero; otherwise every field keeps its value. In cloud mode, logo and
    ''' watermark settings come from Cloud\Logo_Settings.dat and Cloud\Back_Image_Settings.dat under
    ''' Local_Path instead of the database.
    ''' </summary>
    Public Sub load_format_settings()
        If network_available() <> 0 Then
            DB_Family_View_Single.OpenSV("tbl_format_default")
            ' The value is packed as decimal digits: CInt, Str (which adds a leading space) and
            ' Trim give its digit string. The second digit sets Portrait_do_not_add and the third
            ' Portrait_columns_mode, any digit but 0 meaning -1; the first digit is not read here.
            ' Example: 110 gives -1 and 0; a value under 100 has fewer than three characters and
            ' clears both.
            Dim portrait_setting As String = Trim(Str(CInt(DB_Family_View_Single.ViewSV("If_Portrait_Dont_exist", 0))))
            If Len(portrait_setting) < 3 Then
                Portrait_do_not_add = 0
                Portrait_columns_mode = 0
            Else
                If Mid(portrait_setting, 2, 1) = "0" Then
                    Portrait_do_not_add = 0
                Else
                    Portrait_do_not_add = -1
                End If
                If Mid(portrait_setting, 3, 1) = "0" Then
                    Portrait_columns_mode = 0
                Else
                    Portrait_columns_mode = -1
                End If
            End If
            Portrait_Silouette_to_use = DB_Family_View_Single.ViewSV("Silouetter", 0)
            Portrait_1_position = DB_Family_View_Single.ViewSV("Portrait_1_position", 0)
            Portrait_1_Active = DB_Family_View_Single.ViewSV("Portrait_1_active", 0)
            Portrait_2_position = DB_Family_View_Single.ViewSV("Portrait_2_position", 0)
            Portrait_2_Active = DB_Family_View_Single.ViewSV("Portrait_2_active", 0)
            Portrait_3_position = DB_Family_View_Single.ViewSV("Portrait_3_position", 0)
            Portrait_3_Active = DB_Family_View_Single.ViewSV("Portrait_3_active", 0)
            ' Only positions 0 to 2 are accepted; if any is above 2, all three go back to 0, 1 and
            ' 2. Negative values are kept.
            If Portrait_1_position > 2 Or Portrait_2_position > 2 Or Portrait_3_position > 2 Then
                Portrait_1_position = 0
                Portrait_2_position = 1
                Portrait_3_position = 2
            End If
            Format_include_Title = DB_Family_View_Single.ViewSV("Format_Title", 0)
            Report_Keep_together = DB_Family_View_Single.ViewSV("Format_page_Break", 0)
            Format_Forced_page_break = DB_Family_View_Single.ViewSV("Format_force_break", 0)
            Format_forced_page_break_record = DB_Family_View_Single.ViewSV("Format_After_record", 0)
            Format_forced_page_break_alpha = DB_Family_View_Single.ViewSV("Format_After_Alphabetical", 0)
            format_hide_header = DB_Family_View_Single.ViewSV("Format_Hide_Header", 0)
            format_hide_footer = DB_Family_View_Single.ViewSV("Format_page_Footer", 0)
            format_suppress_page_numbering = DB_Family_View_Single.ViewSV("Format_suppress_page_numbers", 0)
            Format_hide_title = DB_Family_View_Single.ViewSV("Format_Hide_report_name", 0)
            format_replace_header_title = DB_Family_View_Single.ViewSV("Format_Replace_Name_With", 0)
            format_header_title = DB_Family_View_Single.ViewSV("Format_New_Name", 0)
            ' A title ending in ^^^ sets Add_Space_String to a single space: Members^^^ becomes
            ' Members, and ^^^ alone becomes an empty title. Titles of two characters or fewer
            ' leave Add_Space_String unchanged.
            If Len(format_header_title) > 2 Then
                If Right(format_header_title, 3) = "^^^" Then
                    Add_Space_String = " "
                    If Len(format_header_title) = 3 Then
                        format_header_title = ""
                    Else
                        format_header_title = Left(format_header_title, Len(format_header_title) - 3)
                    End If
                Else
                    Add_Space_String = ""
                End If
            End If
            format_add_alphabetical = DB_Family_View_Single.ViewSV("Format_Alph", 0)
            format_add_alphabetical_font_name = DB_Family_View_Single.ViewSV("Format_Alph_Font", 0)
            format_add_alphabetical_font_size = DB_Family_View_Single.ViewSV("Format_Alpha_font_size", 0)
            format_add_alphabetical_position = DB_Family_View_Single.ViewSV("format_alpha_position", 0)
            format_add_alphabetical_bold = DB_Family_View_Single.ViewSV("Format_Alpha_Bold", 0)
            format_add_alphabetical_italic = DB_Family_View_Single.ViewSV("Format_Alpha_Italic", 0)
            format_add_alphabetical_underline = DB_Family_View_Single.ViewSV("Format_Alpha_Underline", 0)
            alpha_format_colour = DB_Family_View_Single.ViewSV("Format_alpha_Colour", 0)
            format_add_object_font = DB_Family_View_Single.ViewSV("Format_Object_Size", 0)
            format_add_object_font_name = DB_Family_View_Single.ViewSV("Format_Object_font", 0)
            format_add_object_font_size = DB_Family_View_Single.ViewSV("Format_Object_font_size", 0)
            format_add_object_font_bold = DB_Family_View_Single.ViewSV("Format_Object_bold", 0)
            format_add_object_font_italic = DB_Family_View_Single.ViewSV("Format_object_Italic", 0)
            format_add_object_font_underline = DB_Family_View_Single.ViewSV("Format_Object_undeline", 0)
            object_format_colour = DB_Family_View_Single.ViewSV("Format_Object_Colour", 0)
            title_date_mode = DB_Family_View_Single.ViewSV("title_date", 0)
            title_church_mode = DB_Family_View_Single.ViewSV("title_church", 0)
            title_Conditions_mode = DB_Family_View_Single.ViewSV("title_conditions", 0)
            title_filter_mode = DB_Family_View_Single.ViewSV("title_filters", 0)
            title_more_mode = DB_Family_View_Single.ViewSV("title_more", 0)
            title_data_mode = DB_Family_View_Single.ViewSV("title_data", 0)
            title_tag_mode = DB_Family_View_Single.ViewSV("title_tag", 0)
            Report_title = DB_Family_View_Single.ViewSV("title_title", 0)
            If Cloud_Active = 0 Then
                Current_watermark_file = DB_Family_View_Single.ViewSV("Watermark_current_file", 0)
                water_mode = DB_Family_View_Single.ViewSV("Watermark_mode", 0)
                water_Transparent = DB_Family_View_Single.ViewSV("Watermark_make_transparent", 0)
                water_all_pages = DB_Family_View_Single.ViewSV("Watermark_All_pages", 0)
                water_position = DB_Family_View_Single.ViewSV("Watermark_Position", 0)
                Water_sizemode = DB_Family_View_Single.ViewSV("Watermark_sizemode", 0)
                Water_pageorder = DB_Family_View_Single.ViewSV("Watermark_pageorder", 0)
                title_logo_mode = DB_Family_View_Single.ViewSV("title_logo", 0)
                Logo_size = DB_Family_View_Single.ViewSV("title_logo_size", 0)
                Current_logo_file = DB_Family_View_Single.ViewSV("Title_Logo_file", 0)
            Else
                ' Pth is reused as the file path here. Logo file lines: mode, size, file name.
                ' Background file lines: file, mode, transparency, all pages, position, size mode,
                ' page order. A missing file keeps the current values.
                Pth = Local_Path & "Cloud\Logo_Settings.dat"
                If File.Exists(Pth) Then
                    Dim logo_read As New StreamReader(Pth)
                    title_logo_mode = logo_read.ReadLine
                    Logo_size = logo_read.ReadLine
                    Current_logo_file = logo_read.ReadLine
                    logo_read.Close()
                    logo_read.Dispose()
                End If
                Pth = Local_Path & "Cloud\Back_Image_Settings.dat"
                If File.Exists(Pth) Then
                    Dim image_read As New StreamReader(Pth)
                    Current_watermark_file = image_read.ReadLine
                    water_mode = image_read.ReadLine
                    water_Transparent = image_read.ReadLine
                    water_all_pages = image_read.ReadLine
                    water_position = image_read.ReadLine
                    Water_sizemode = image_read.ReadLine
                    Water_pageorder = image_read.ReadLine
                    image_read.Close()
                    image_read.Dispose()
                End If
            End If
            vision_font = DB_Family_View_Single.ViewSV("vision_font", 0)
            vision_font_size = DB_Family_View_Single.ViewSV("vision_font_size", 0)
            vision_reports = DB_Family_View_Single.ViewSV("Include_vision_reports", 0)
            footer_vision_reports = DB_Family_View_Single.ViewSV("include_vision_footer", 0)
            footer_vision_bold = DB_Family_View_Single.ViewSV("vision_bold", 0)
            footer_vision_italic = DB_Family_View_Single.ViewSV("vision_italic", 0)
            footer_vision_underline = DB_Family_View_Single.ViewSV("vision_underline", 0)
            footer_vision_colour = DB_Family_View_Single.ViewSV("vision_colour", 0)
            footer_vision_alignment = DB_Family_View_Single.ViewSV("vision_alignment", 0)
            footer_vision_line = DB_Family_View_Single.ViewSV("vision_line", 0)
            footer_vision_thick_line = DB_Family_View_Single.ViewSV("vision_thick_line", 0)
        End If
    End Sub
    ''' <summary>
    ''' Allocates report arrays with fixed upper bounds: 161 main objects, 151 header objects, 31
    ''' sub reports of 81 objects and 31 sub header objects, and 31 entries in each Custom.Subs_
    ''' array, so every sub index 0 to 30 is valid in all of them. ReDim without Preserve clears
    ''' earlier contents. Current_Objects_Upperbound 107 and the two Max_ counts stay below the
    ''' allocated sizes.
    ''' </summary>
    Public Sub setup_Custom_Report_And_Directories()
        ReDim Objects(160)
        ReDim Header_Objects(150)
        Current_custom_verion = 1
        Current_Objects_Upperbound = 107
        ReDim Sub_Objects(30, 80)
        ReDim Sub_Header_objects(30, 30)
        ReDim Sub_Section_Objects(80)
        ReDim Sub_Section_Header_Objects(30)
        ReDim Custom.Subs_Number(30)
        ReDim Custom.Subs_Active(30)
        ReDim Custom.Subs_Position(30)
        ReDim Custom.Subs_Activate_only_if_data(30)
        ReDim Custom.Subs_Ignore_Family_record(30)
        Max_header_objects = 28
        Max_sub_header_objects = 25
    End Sub
    ''' <summary>
    ''' Reads per-PC layout settings. On Error Resume Next means a line that cannot convert leaves
    ''' that field unchanged and the rest still run. Defaults: grid type 0 and spacing 1 without
    ''' Grid_Settings.dat, and a Current_Blank_Photo of 0 becomes 1, whether it came from the file
    ''' or the file is missing.
    ''' </summary>
    Public Sub get_local_settings_variables()
        On Error Resume Next
        Dim file_path As String
        Dim read As StreamReader
        file_path = local_setting_path & "Alignment_Settings.dat"
        If File.Exists(file_path) = True Then
            ' Presence alone turns the bars on (True is -1).
            Custom_Alignment_bars = True
        End If
        file_path = local_setting_path & "Grid_Settings.dat"
        If File.Exists(file_path) = True Then
            'got to reset the size related to default size
            read = New StreamReader(file_path)
            Grid_type = read.ReadLine
            Grid_Spacing_amount = read.ReadLine
            read.Close()
            read.Dispose()
        Else
            Grid_type = 0
            Grid_Spacing_amount = 1
        End If

        file_path = local_setting_path & "Blank_Position.dat"
        If File.Exists(file_path) = True Then
            read = New StreamReader(file_path)
            Current_Blank_Photo = read.ReadLine
            read.Close()
            read.Dispose()
        End If
        If Current_Blank_Photo = 0 Then
            Current_Blank_Photo = 1
        End If
    End Sub
    Public Sub check_if_downloaded_from_a_user()


    End Sub
    ''' <summary>
    ''' Outside the developer edition, pumps messages until the splash sets Splash_loaded to True,
    ''' then shows Startup_Background. Splash loses TopMost in every edition so later dialogs can
    ''' appear above it.
    ''' </summary>
    Public Sub open_background_window_to_load_controls()

        If Developer_Edition = 0 Then
            Do Until Splash_loaded = True
                Application.DoEvents()
            Loop
            CursorBusy()
            'when Splash come on screen then open the background window
            Startup_Background.Show()
        End If
        Splash.TopMost = False
    End Sub
    ''' <summary>
    ''' With security on, shows Password_Access; pass1 is 1 for the first-time setup when
    ''' security_Startup is 1, and 0 for a normal login. Errors go to Startup_Error_Catch.
    ''' </summary>
    Public Sub password_Setup()
        Try
            If security_mode = 0 Then
                Exit Sub
            End If
            If security_Startup = 1 Then
                pass1 = 1 ' first time in
                Password_Access.ShowDialog()
            Else
                'normal security check
                pass1 = 0 ' normal time in
                Password_Access.ShowDialog()
            End If
        Catch ex As Exception
            Startup_Error_Catch("Password Setup", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decides whether main's loop runs again. When load_in_evaluation is -1 it clears it, so the
    ''' next call returns 0 and the loop ends. It closes both connections so the loop can reopen
    ''' them, and sets Restart_Program to 8 so set_path2 and choose_which_church_to_load load the
    ''' Training slot. Example: the first pass returns -1 and loops, the second returns 0 and stops.
    ''' A failure is reported and returns 0.
    ''' </summary>
    Public Function Restart_in_evaluation_mode() As Integer
        Try
            If load_in_evaluation = -1 Then
                load_in_evaluation = False
                Dont_Reload_evaluation_window = True
                adoconnection.Close()
                Global_adoconnection.Close()
                Restart_Program = 8
                Return -1
            Else
                Return 0
            End If
        Catch ex As Exception
            Startup_Error_Catch("Restart in Evaluation Mode", ex)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads row 0 of the family Tbl_startup plus two local files. Family_AutoSave.dat works in
    ''' reverse: its presence turns autosave off (0), its absence on (-1). security_Startup and
    ''' Security_encryption are read only when Security is -1; otherwise they keep their values.
    ''' </summary>
    Public Sub Get_Main_Startup_Variables()
        DB_Family_View_Single.OpenSV("Tbl_startup")
        Dim file_path As String
        Dim file_read As System.IO.StreamReader
        ' Wrapped separately so a failure here does not stop the other reads.
        Try
            Security_Case_Sensitive = DB_Family_View_Single.ViewSV("Security_Case_Sensitive", 0)
        Catch : End Try

        pin_auto_number = DB_Family_View_Single.ViewSV("pin_auto_number_start", 0)
        asset_auto_number = DB_Family_View_Single.ViewSV("asset_auto_number_start", 0)

        If File.Exists(local_setting_path & "Family_AutoSave.dat") = True Then
            Family_Auto_Save = 0
        Else
            Family_Auto_Save = -1
        End If
        Tag_Barcode_option = DB_Family_View_Single.ViewSV("tag_barcode_option", 0)
        Tag_Barcode_Memory = DB_Family_View_Single.ViewSV("tag_barcode_memory", 0)

        security_mode = DB_Family_View_Single.ViewSV("Security", 0)
        If security_mode = -1 Then
            security_Startup = DB_Family_View_Single.ViewSV("Security_on_startup", 0)
            Security_encryption = DB_Family_View_Single.ViewSV("encrpted_notebook", 0)
        End If
        ' Visitation_position.dat lines: team load memory, then email load memory; errors are
        ' ignored.
        Try
            file_path = local_setting_path & "Visitation_position.dat"
            If File.Exists(file_path) Then
                file_read = New StreamReader(file_path)
                Visit_team_load_memory = file_read.ReadLine
                Visit_email_load_memory = file_read.ReadLine
                file_read.Close()
                file_read.Dispose()
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Reads row 0 of the global Tbl_Startup, then tbl_map_config and tbl_Map_layout, into fields.
    ''' Most on/off columns are stored as 1 and turned into -1 or 0 here; only 1 counts as on for
    ''' the backup, default path and portrait options, while the printer, address book and email
    ''' sender options accept 1 or -1. Any exception skips the rest and is reported through
    ''' Startup_Error_Catch.
    ''' </summary>
    Public Sub Get_Global_Startup_Variables()
        Try


            Dim NUMBERs1 As Integer

            DB_Global_View_Single.OpenGSV("Tbl_Startup")
            Updates_Auto = DB_Global_View_Single.ViewGSV("Updates_auto", 0)
            Updates_Check_Days = DB_Global_View_Single.ViewGSV("Updates_Check_Days", 0)
            scribble_pad_mode = DB_Global_View_Single.ViewGSV("Scribble_pad", 0)
            Play_audio_note = DB_Global_View_Single.ViewGSV("audio_prompt", 0)
            address_format = DB_Global_View_Single.ViewGSV("address_format", 0)
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Backup_On_Exit", 0)
            If NUMBERs1 = 1 Then
                Backup_On_Exit = -1
            Else
                Backup_On_Exit = 0
            End If
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Auto_Backup", 0)
            If NUMBERs1 = 1 Then
                Backup_On_Exit_Auto = True
            Else
                Backup_On_Exit_Auto = 0
            End If
            ' Zero or negative amounts become 0.
            Backup_On_Exit_Auto_amount = DB_Global_View_Single.ViewGSV("Auto_Backup_Amount", 0)
            If Backup_On_Exit_Auto_amount < 1 Then
                Backup_On_Exit_Auto_amount = 0
            End If
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Backup_Path_Option", 0)
            If NUMBERs1 = 1 Then
                Backup_Path_Option = True
            Else
                Backup_Path_Option = 0
            End If
            Backup_Default_Path = ""
            Backup_Default_Path = DB_Global_View_Single.ViewGSV("Backup_Path", 0)
            ' A saved backup folder is kept only if its files can be listed; any error, such as a
            ' missing folder, blanks it. The listing only tests access.
            If Len(Backup_Default_Path) > 0 Then
                Try
                    Dim tempFolder As New IO.DirectoryInfo(Backup_Default_Path)
                    Dim temp_File_Array As IO.FileInfo() = tempFolder.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
                    NUMBERs1 = temp_File_Array.Length
                Catch ee As Exception
                    Backup_Default_Path = ""
                End Try
            End If
            ' In cloud mode the export option is forced off whatever is stored.
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Export_Path_Option", 0)
            If Cloud_Active = True Then
                NUMBERs1 = 0
            End If
            If NUMBERs1 = 1 Then
                Export_Path_Option = True
            Else
                Export_Path_Option = 0
            End If
            Export_Default_Path = DB_Global_View_Single.ViewGSV("Export_Path", 0)
            If Len(Export_Default_Path) > 0 Then
                Try

                    Dim tempFolder As New IO.DirectoryInfo(Export_Default_Path)
                    Dim temp_File_Array As IO.FileInfo() = tempFolder.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
                    NUMBERs1 = temp_File_Array.Length
                Catch ee As Exception
                    Export_Default_Path = ""
                End Try
            End If
            ' Format 0 selects family mode.
            Default_Report_Format = DB_Global_View_Single.ViewGSV("Default_Format", 0)
            If Default_Report_Format = 0 Then
                Format_Family_Mode = True
            Else
                Format_Family_Mode = 0
            End If
            ' An empty colour becomes Cyan; Len of Nothing is 0 in VB, so a null value also gets
            ' Cyan.
            Current_Active_Tab_colour = DB_Global_View_Single.ViewGSV("Active_colour", 0)
            Try
                If Len(Current_Active_Tab_colour) = 0 Then
                    Current_Active_Tab_colour = "Cyan"
                End If
            Catch ex As Exception
                Current_Active_Tab_colour = "Khaki"
            End Try
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Disable_Portrait", 0)
            If NUMBERs1 = 1 Then
                Disable_portrait_display = True
            Else
                Disable_portrait_display = 0
            End If
            NUMBERs1 = DB_Global_View_Single.ViewGSV("Spare1_integer", 0)
            If NUMBERs1 = 1 Or NUMBERs1 = -1 Then
                No_printer_installed = True
            Else
                No_printer_installed = 0
            End If

            Dim Up_to_date As Integer = DB_Global_View_Single.ViewGSV("Main_Menu_Address_book", 0)
            If Up_to_date = 1 Or Up_to_date = -1 Then
                Main_menu_decease_archive = -1
            Else
                'user is old so give basic address book
                'or user has turned it on themselves
                Main_menu_decease_archive = 0
            End If
            Dim Email_Receipt As Integer = DB_Global_View_Single.ViewGSV("Spare4_integer", 0)

            If Email_Receipt = 1 Or Email_Receipt = -1 Then
                'give sender_Setup in Email
                Email_Pre_Sender_Setup = -1
            Else
                'user is old so give basic email system
                'or user has turned it on themselves
                Email_Pre_Sender_Setup = 0
            End If

            DB_Global_View_Single.OpenGSV("tbl_map_config")
            Map_top_scale = DB_Global_View_Single.ViewGSV("top_scale", 0)
            Map_side_scale = DB_Global_View_Single.ViewGSV("side_scale", 0)
            Map_Alpha_top = DB_Global_View_Single.ViewGSV("Alpha_top", 0)
            Map_scale_width = DB_Global_View_Single.ViewGSV("grid_width", 0)
            If DB_Global_View_Single.ViewGSV("bypass_i", 0) = 1 Then
                Map_bypass_I_O = -1
            Else
                Map_bypass_I_O = 0
            End If

            ' Nine rows (0 to 8) of eleven values each; with no layout rows every entry stays 0.
            ReDim map_pos(8, 10)
            DB_Global_View_Single.OpenGSV("tbl_Map_layout")
            If MaxrowsGSV > 0 Then
                For x As Integer = 0 To 8
                    map_pos(x, 0) = DB_Global_View_Single.ViewGSV("Row0", x)
                    map_pos(x, 1) = DB_Global_View_Single.ViewGSV("Row1", x)
                    map_pos(x, 2) = DB_Global_View_Single.ViewGSV("Row2", x)
                    map_pos(x, 3) = DB_Global_View_Single.ViewGSV("Row3", x)
                    map_pos(x, 4) = DB_Global_View_Single.ViewGSV("Row4", x)
                    map_pos(x, 5) = DB_Global_View_Single.ViewGSV("Row5", x)
                    map_pos(x, 6) = DB_Global_View_Single.ViewGSV("Row6", x)
                    map_pos(x, 7) = DB_Global_View_Single.ViewGSV("Row7", x)
                    map_pos(x, 8) = DB_Global_View_Single.ViewGSV("Row8", x)
                    map_pos(x, 9) = DB_Global_View_Single.ViewGSV("Row9", x)
                    map_pos(x, 10) = DB_Global_View_Single.ViewGSV("Row10", x)
                Next
            End If
        Catch ex As Exception
            Startup_Error_Catch("Getting Global Startup Variables", ex)
        End Try

    End Sub
    ''' <summary>
    ''' Connection_test is -1 when Check_Db.dat exists, or when the data is on the network and
    ''' Wifi_Active.dat exists; in every other case it is 0.
    ''' </summary>
    Public Sub Get_Check_DB_Function()
        If File.Exists(local_setting_path & "Check_Db.dat") = True Then
            Connection_test = True
        Else
            Connection_test = 0
            If Network = 0 Then
                Connection_test = 0
            Else
                If File.Exists(local_setting_path & "Wifi_Active.dat") = True Then
                    Connection_test = -1
                    Exit Sub
                End If
                Connection_test = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads Wifi.dat and decides whether a shadow backup should be loaded. It returns early when
    ''' Wifi or shadow use is off, a Restart.dat is pending or Network.dat is missing. If the
    ''' network folder has no global database it sets Shadow_DB_to_Load for
    ''' Check_If_Program_Is_Restarting. Otherwise load_shadow_backup is set only when both Wifi.dat
    ''' flags equal True (-1), for Get_WiFi_Data2 to act on.
    ''' </summary>
    Public Sub Get_Wifi_Data1()

        Try
            Dim file_path As String
            Dim read As StreamReader
            Dim Network_Data_path As String
            ' Lines: Wifi_Active, Shadow_Db, Shadow_Portrait, Shadow_Notes.
            file_path = local_setting_path & "Wifi.dat"
            If File.Exists(file_path) = True Then
                read = New StreamReader(file_path)
                Wifi_Active = read.ReadLine
                Shadow_Db = read.ReadLine
                Shadow_Portrait = read.ReadLine
                Shadow_Notes = read.ReadLine
                read.Close()
                read.Dispose()
            Else
                Wifi_Active = 0
                Shadow_Db = -1
            End If
            If Wifi_Active = 0 Then Exit Sub
            If Shadow_Db = 0 Then Exit Sub

            file_path = local_setting_path & "Restart.dat"
            If File.Exists(file_path) = True Then
                Exit Sub
            End If
            If File.Exists(Local_Path & "local_settings\Network.dat") = False Then Exit Sub
            'read its details so can find the network folder
            read = New StreamReader(Local_Path & "local_settings\Network.dat")
            ' The first line of Network.dat is the network data folder; its Global subfolder must
            ' hold Global_DB.
            Network_Data_path = read.ReadLine
            read.Close()
            read.Dispose()

            'if the master shadow DB is not found then dont try to load a shadow backup 
            If File.Exists(Network_Data_path & "\Global\" & Global_DB) = False Then
                Shadow_DB_to_Load = True
                Exit Sub
            End If
            '********************************************************************
            'THIS IS THE FORMAL TEST FOR COMMENCING THE RESTORATION OF THE WIFI BACKUP DATA
            '********************************************************************
            If Wifi_Active = True And Shadow_Db = True Then
                'open wifi backup data
                load_shadow_backup = True
            End If

        Catch ex As Exception
            Startup_Error_Catch("Get Wifi Data", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shows DB_Shadow when Get_Wifi_Data1 asked for a shadow load and no restart suppressed it,
    ''' then disposes the form.
    ''' </summary>
    Public Sub Get_WiFi_Data2()

        Try
            If load_shadow_backup = True And dont_do_shadow_update = 0 Then
                DB_Shadow.ShowDialog()
                DB_Shadow.Dispose()
            End If
        Catch ex As Exception
            Startup_Error_Catch("Get Wifi Data 2", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks for a newer release at most once per Updates_Check_Days. It returns at once when
    ''' exceptions are on, updates are off, a training or shadow slot is loaded, USB deployment or
    ''' pre-release is active, Edition_Mode is 2 or 4, or a restart is under way. A newer version
    ''' already noted in the network Update folder skips the download. Otherwise it fetches the
    ''' version file by FTP, parses its PC and CLOUD_HOST lines and stores today's date. A newer PC
    ''' version opens Update_Window; a newer cloud host version only shows a message.
    ''' </summary>
    Public Sub Check_For_Update()
        Dim Version, homeplace, upload, last_check, test, server_cloud As Integer
        Dim Now_date, file_name, content As String
        Dim file_read As StreamReader
        Dim file_write As System.IO.StreamWriter

        Try
            If Throw_Exceptions = -1 Then Exit Sub
            If Updates_Auto = 0 Then Exit Sub
            ' Church slots 1 to 7 and cloud (10) are checked; 8 and 9 are not.
            If current_loaded_church > 7 And current_loaded_church <> 10 Then Exit Sub
            If USB_Delpoyment_Active = -1 Then Exit Sub
            If Pre_Release = True Then Exit Sub
            If Edition_Mode = 2 Or Edition_Mode = 4 Then Exit Sub
            If Restart_Program_Active = -1 Then Exit Sub
            Version = find_Version()

            If Network = True Then
                ' Last_Download.dat holds a PC line followed by a version number; if that version
                ' beats the installed one, the download is skipped and the jump goes straight to
                ' offering it.
                If File.Exists(Update_Path & "Last_Download.dat") = True Then
                    file_name = Update_Path & "Last_Download.dat"
                    file_read = New StreamReader(file_name)
                    Do While file_read.Peek <> -1
                        content = UCase(file_read.ReadLine)
                        If content = "PC" Then
                            upload = file_read.ReadLine
                            Exit Do
                        End If
                    Loop
                    file_read.Close()
                    file_read.Dispose()
                    If upload > Version Then GoTo No_Update
                End If
            End If
            'record the date when last checked for updates
            If File.Exists(local_setting_path & "Update_Last_Check.dat") = True Then
                ' The last check is stored as an OA day number.
                file_name = local_setting_path & "Update_Last_Check.dat"
                file_read = New StreamReader(file_name)
                last_check = Val(file_read.ReadLine)
                file_read.Close()
                file_read.Dispose()
            End If

            Dim k14 As Date
            k14 = Now
            Dim day As Object
            day = k14.Day
            ' test is today's OA day number at midnight. Example: last_check 45000 with
            ' Updates_Check_Days 7 returns until test reaches 45006, six days later; with
            ' Updates_Check_Days 1 a check can run on every start.
            test = DateSerial(Year(Now), Month(Now), day).ToOADate

            'if the last check for updates is within the check period then do nothing

            If test < last_check + (Updates_Check_Days - 1) Then Exit Sub

            ' Waits for the splash before any window can open, then logs in by FTP; Connect(3)
            ' sets FTP_Failed on failure and the check ends silently.
            Do Until Splash_loaded = True
                Application.DoEvents()
            Loop

            'This is the ftp login value to test if it fails
            Connect(3)
            'NOTE the inverse this checks if the connection failed
            If FTP_Failed = True Then Exit Sub

            'step into the downloads folder on the FTP site
            ChangeCurrentFolder(Update_folder_On_Net)
            'bring down the file with the version record
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ' The old version file is removed first, so a failed download leaves no stale file to
            ' parse.
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()

            'read the file to find the latest version
            If File.Exists(Update_Path & Update_File_Info) = True Then
                ' Each PC or CLOUD_HOST line is followed by its version number; later matches
                ' overwrite earlier ones.
                file_name = Update_Path & Update_File_Info
                file_read = New StreamReader(file_name)
                Do While file_read.Peek <> -1
                    Now_date = file_read.ReadLine
                    If UCase(Now_date) = "PC" Then
                        upload = file_read.ReadLine
                    End If
                    If UCase(Now_date) = "CLOUD_HOST" Then
                        server_cloud = file_read.ReadLine
                    End If
                Loop
                file_read.Close()
                file_read.Dispose()
            End If

            ' Today's day number replaces the stored one, starting a new check period.
            file_name = local_setting_path & "Update_Last_Check.dat"

            If File.Exists(file_name) = True Then
                File.Delete(file_name)
            End If

            file_write = New System.IO.StreamWriter(file_name)
            file_write.WriteLine(test)
            file_write.Close()
            file_write.Dispose()
' Reached after the download and by the jump from Last_Download.dat; PassA carries
' Version_information plus the found version to Update_Window.
No_Update:
122:        PassA = Version_information & Trim(Str(upload))
            ' If the user agrees (pass1 = 1), Update_Proceed.txt records 1 and the current
            ' version, and run_updater(1) starts the updater and ends this process.
            If upload > Version Then
                Splash.TopMost = False  'turn off the top most feature so can read the Dialog
                Update_Window.ShowDialog()
                'this will only let you proceed if the dir is not locked and all the users that were on
                'have exited the program. Now loads all users
                If pass1 = 1 Then
                    'write a file to indicate that it is proceeding to run the installer program'
                    file_name = Update_Path & "Update_Proceed.txt"
                    If File.Exists(file_name) Then File.Delete(file_name)
                    file_write = New System.IO.StreamWriter(file_name)
                    file_write.WriteLine("1")
                    file_write.WriteLine(Version)
                    file_write.Close()
                    file_write.Dispose()
                    run_updater(1)
                End If
            End If
            Try
                'if the user is using a server on the network and Cloud client active on this computer then check if a new version has been added
                If server_cloud > 0 Then
                    ' Compared with Cloud_Host_Version.dat in Cloud_Host_Path; that file is
                    ' deleted after the check, so the message appears once per file written there.
                    file_name = Cloud_Host_Path & "Cloud_Host_Version.dat"
                    If File.Exists(file_name) Then
                        file_read = New StreamReader(file_name)
                        homeplace = Val(file_read.ReadLine)
                        file_read.Close()
                        file_read.Dispose()
                        If server_cloud > homeplace Then
                            MsgBox("Please Note: An analysis of your system finds that a new update is available for the Cloud Host program." & Carriage_R_D & "If you use the Cloud Host program either on this local computer or on your server then it is recommended that you update the program by entering Cloud Host and pressing the Update button in the Toolbar.", MsgBoxStyle.Information, Pc)
                        End If
                        File.Delete(file_name)
                    End If
                End If
            Catch
            End Try
        Catch ex As Exception
            Dim extra As String = "This is not a critical area within Pastoral Care, you can continue using the program safely"
            err("Checking for Updates", ex, extra, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the update program from root_path. With hw = 1 the process ends right after starting
    ''' it, without End_Program; any other value runs End_Program and disposes MainMenu. Outside the
    ''' developer edition errors are skipped by On Error Resume Next. If the program file is missing
    ''' it reports this and returns without ending.
    ''' </summary>
    Public Sub run_updater(ByVal hw As Integer)

        If Developer_Edition = 0 Then ' this gives the developer ability to tell the error message
            On Error Resume Next
        End If
        If File.Exists(root_path & Update_program) = False Then
            MsgBox("Unable to Run the update program as it has been removed from this computer, uninstalling then re installing Pastoral Care will fix this problem", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Application.DoEvents()
        'start the loading program
        Process.Start(root_path & Update_program)
        Application.DoEvents()
        If hw = 1 Then End
        End_Program()
        MainMenu.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the programmers control window only when Developer_Entry_Menu is -1.
    ''' </summary>
    Public Sub control_panel()
        If Developer_Entry_Menu = -1 Then
            Application.DoEvents()
            X_Registration_Programmers_Control.ShowDialog()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Lock.dat in the global folder asks for an unlock. A pass1 of 0 from Unlock_Global_Lock ends
    ''' the program; otherwise Unlock_Any_DB is set so check_if_user_locked_out later removes the
    ''' church lock without a second dialog.
    ''' </summary>
    Public Sub Check_if_Global_Lock_is_on()
        Try
            If File.Exists(Global_Path & "Lock.dat") Then
                Unlock_Global_Lock.ShowDialog()
                If pass1 = 0 Then End : Exit Sub
                Unlock_Any_DB = -1
            End If

        Catch ex As Exception
            Startup_Error_Catch("Check if global lock is on", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a current copy of both databases in Church_Path\Backup1 plus three older generations.
    ''' When SystemBackup.pas is more than 7 day boundaries old, old_3 is deleted, old_2 becomes
    ''' old_3, old_1 becomes old_2, the current copy becomes old_1, and fresh copies are made; the
    ''' global set rotates only if its current copy exists. Example: a copy from eight days ago
    ''' rotates, one from yesterday does not. With no copy at all, both are copied at once. On Error
    ''' Resume Next hides every failure, including a missing Backup1 folder.
    ''' </summary>
    Public Sub Auto_Backup_Data()
        On Error Resume Next
        'only used on the main church DBs, before updating, upgrading or repairing
        If current_loaded_church >= 8 Then
            ' Slots 8 and above (training, shadow, cloud) are never backed up here.
            Exit Sub
        End If
        If File.Exists(Church_Path & "Backup1\SystemBackup.pas") Then

            Dim Packet_To_File_Modified_date As String = CStr(FileDateTime(Church_Path & "Backup1\SystemBackup.pas"))
            Dim days As Integer = DateDiff("d", Packet_To_File_Modified_date, Now)
            If days > 7 Then
                If File.Exists(Church_Path & "Backup1\SystemBackup_old_3.pas") Then
                    File.Delete(Church_Path & "Backup1\SystemBackup_old_3.pas")
                End If
                If File.Exists(Church_Path & "Backup1\SystemBackup_old_2.pas") Then
                    Rename(Church_Path & "Backup1\SystemBackup_old_2.pas", Church_Path & "Backup1\SystemBackup_old_3.pas")
                End If
                If File.Exists(Church_Path & "Backup1\SystemBackup_old_1.pas") Then
                    Rename(Church_Path & "Backup1\SystemBackup_old_1.pas", Church_Path & "Backup1\SystemBackup_old_2.pas")
                End If
                Rename(Church_Path & "Backup1\SystemBackup.pas", Church_Path & "Backup1\SystemBackup_old_1.pas")

                If File.Exists(Church_Path & "Backup1\System_Global_Backup.pas") Then
                    If File.Exists(Church_Path & "Backup1\System_Global_Backup_old_3.pas") Then
                        File.Delete(Church_Path & "Backup1\System_Global_Backup_old_3.pas")
                    End If
                    If File.Exists(Church_Path & "Backup1\System_Global_Backup_old_2.pas") Then
                        Rename(Church_Path & "Backup1\System_Global_Backup_old_2.pas", Church_Path & "Backup1\System_Global_Backup_old_3.pas")
                    End If
                    If File.Exists(Church_Path & "Backup1\System_Global_Backup_old_1.pas") Then
                        Rename(Church_Path & "Backup1\System_Global_Backup_old_1.pas", Church_Path & "Backup1\System_Global_Backup_old_2.pas")
                    End If
                    Rename(Church_Path & "Backup1\System_Global_Backup.pas", Church_Path & "Backup1\System_Global_Backup_old_1.pas")
                End If
                File.Copy(Church_Path & Family_DB, Church_Path & "Backup1\SystemBackup.pas")
                File.Copy(Global_Path & Global_DB, Church_Path & "Backup1\System_Global_Backup.pas")
            End If
        Else
            File.Copy(Church_Path & Family_DB, Church_Path & "Backup1\SystemBackup.pas")
            File.Copy(Global_Path & Global_DB, Church_Path & "Backup1\System_Global_Backup.pas")
        End If
    End Sub
    ''' <summary>
    ''' Turns Restart.dat into Restart_Program and deletes it, so a restart request is used by one
    ''' start only. A shadow load takes priority: it removes any Restart.dat, suppresses the shadow
    ''' dialog and forces slot 9. A stored 99 is treated as 9. With no file Restart_Program is True
    ''' (-1), which choose_which_church_to_load reads as a normal start.
    ''' </summary>
    Public Sub Check_If_Program_Is_Restarting()
        Dim file_name As String
        Try
            If Shadow_DB_to_Load = True Then
                file_name = local_setting_path & "Restart.dat"
                If File.Exists(file_name) Then
                    dont_do_shadow_update = True
                    File.Delete(file_name)
                End If
                Restart_Program = 9
                dont_load_registration_again = True
                Exit Sub
            End If
            file_name = local_setting_path & "Restart.dat"
            If File.Exists(file_name) = True Then
                Restart_Program_Active = True
                Dim file_read As New StreamReader(file_name)
                Restart_Program = Val(file_read.ReadLine)
                If Restart_Program = 99 Then
                    Restart_Program = 9
                End If
                file_read.Close()
                file_read.Dispose()
                File.Delete(file_name)
                dont_load_registration_again = True
            Else
                Restart_Program = True
            End If
        Catch ex As Exception
            Startup_Error_Catch("Checking if program is restarting", ex)
        End Try
    End Sub
    ''' <summary>
    ''' A church lock is removed without asking when the global unlock already succeeded; otherwise
    ''' Unlock_DB_Lock must leave pass1 nonzero or the program ends.
    ''' </summary>
    Public Sub check_if_user_locked_out()
        If File.Exists(Church_Path & "lock.Dat") Then
            If Unlock_Any_DB = True Then
                If File.Exists(Church_Path & "lock.dat") = True Then
                    File.Delete(Church_Path & "lock.dat")
                End If
            Else
                Unlock_DB_Lock.ShowDialog()
                If pass1 = 0 Then End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ensures Global_Path holds the global database. A file under 2000 bytes is deleted and
    ''' treated as missing; a missing file is copied from root_path\Master, and if the master is
    ''' missing too the program ends. A failed copy is ignored here.
    ''' </summary>
    Public Sub Install_Global_DB_IF_It_Doesnt_Exist()
        Try
            If File.Exists(Global_Path & Global_DB) = True Then
                'bug destroying the DB file
                If New FileInfo(Global_Path & Global_DB).Length < 2000 Then
                    File.Delete(Global_Path & Global_DB)
                End If
            End If
            If File.Exists(Global_Path & Global_DB) = True Then Exit Sub
            If File.Exists(root_path & "Master\" & Global_DB) = False Then
                MsgBox("Unable to access your global master database file because it is missing from your system, please reload " & Pc & " again from the installation CD to recover the master database file.", MsgBoxStyle.Information, Pc)
                End
                Exit Sub
            End If
            Try
                File.Copy(root_path & "master\" & Global_DB, Global_Path & Global_DB)
            Catch
            End Try
        Catch ex As Exception
            Startup_Error_Catch("Install Global DB' area", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Ensures Church_Path holds a family database. A zero-length file counts as missing. For any
    ''' Church_Path without Church1 in it, the user may run the conversion program instead, which
    ''' ends this process; otherwise the Master copy is used, and the program ends if that is
    ''' missing.
    ''' </summary>
    Public Sub Install_Family_DB_If_It_Doesnt_Exist()

        ' whenever a user clones or moves their DB to a new location this routine is important
        Try

            If File.Exists(Church_Path & Family_DB) = True Then
                If New FileInfo(Church_Path & Family_DB).Length = 0 Then
                    File.Delete(Church_Path & Family_DB)
                End If
            End If
            If File.Exists(Church_Path & Family_DB) = True Then
                Exit Sub
            End If

            If InStr(Church_Path, "Church1") = 0 Then
                If MsgBox("This is the first time activating a church database for the current church position" & Carriage_R_D & "Would you like to run the Conversion Program for converting a previous edition database across to this new edition of Pastoral Care?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    Activate_Conversion_program()
                    Exit Sub
                End If
            End If
            If File.Exists(root_path & "Master\" & Family_DB) = False Then
                MsgBox("Unable to access your master database file because it is missing from your system, please reload " & Pc & " again from the installation CD to recover the master database file.", MsgBoxStyle.Information, Pc)
                End
                Exit Sub
            End If
            Try
                File.Copy(root_path & "master\" & Family_DB, Church_Path & Family_DB)
            Catch
            End Try
        Catch ex As Exception
            Startup_Error_Catch("Install Family DB if it doesn't exist area", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes current_loaded_church to a fresh Activate_Conversion.dat, then starts the conversion
    ''' program from root_path and ends this process. If that program is missing, the marker is
    ''' deleted again, a message shown and control returns to the caller.
    ''' </summary>
    Public Sub Activate_Conversion_program()
        Dim file_name As String
        file_name = local_setting_path & "Activate_Conversion.dat"
        If File.Exists(file_name) Then
            File.Delete(file_name)

        End If

        Dim write As StreamWriter
        write = New StreamWriter(file_name)
        write.WriteLine(current_loaded_church)
        write.Close()
        write.Dispose()
        If File.Exists(root_path & Conversion_Program_Name) = False Then
            If File.Exists(file_name) Then
                File.Delete(file_name)
            End If
            MsgBox("Unable to run the Conversion program as it is not installed, please reinstall Pastoral Care to fix this problem", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Application.DoEvents()
        'start the loading program
        Process.Start(root_path & Conversion_Program_Name)
        Application.DoEvents()
        'when the conversion program is successfully concluded it will open this program up again
        End

    End Sub
    ''' <summary>
    ''' Sets current_loaded_church, Church_Loaded and Church_DB_Name, in this order of priority:
    ''' cloud mode (slot 10), a pending restart slot, the user's pick from X_DB_To_Load, Training
    ''' for Edition_Mode 2 or 4 with no church folders, the highest church folder that has
    ''' loaded.dat, and finally slot 1.
    ''' </summary>
    Public Sub choose_which_church_to_load()
        Dim begin As Integer
        Dim testt As Integer
        Try
            ' Cloud mode moves the global database under Pth\Cloud\Global\ and reopens it before
            ' returning.
            If Cloud_Active = True Then
                current_loaded_church = 10
                Global_Path = Pth & "\Cloud\Global\"
                Global_adoconnection.Close()
                DB_Central_Control_Global.Open_Global_Database_first_Time()
                Church_DB_Name = "Cloud Mode - " & Cloud_church_name
                Church_Loaded = "Cloud\"
                Exit Sub
            End If

            'Get church data names
            DB_Global_View_Single.OpenGSV("Church_DB_Names")

            ' Names are read before the restart test, so Church_Names is filled even when the slot
            ' is already decided.
            Church_Names(0) = DB_Global_View_Single.ViewGSV("Church1", 0)
            Church_Names(1) = DB_Global_View_Single.ViewGSV("Church2", 0)
            Church_Names(2) = DB_Global_View_Single.ViewGSV("Church3", 0)
            Church_Names(3) = DB_Global_View_Single.ViewGSV("Church4", 0)
            Church_Names(4) = DB_Global_View_Single.ViewGSV("Church5", 0)
            Church_Names(5) = DB_Global_View_Single.ViewGSV("Church6", 0)
            Church_Names(6) = DB_Global_View_Single.ViewGSV("Church7", 0)

            ' A restart loads the requested slot directly: 1 to 7 a church folder, 8 Training, 9
            ' the local Shadow folder with Pth reset to the local data root. Restart_Program then
            ' goes back to -1.
            If Restart_Program > 0 Then
                'database simply needs setting up again
                current_loaded_church = Restart_Program
                If current_loaded_church < 8 Then
                    Church_Loaded = "Church" & Trim(Str(current_loaded_church)) & "\"
                    Church_DB_Name = Church_Names(current_loaded_church - 1)
                Else
                    If current_loaded_church = 8 Then
                        Church_DB_Name = "Training Mode"
                        Church_Loaded = "Training\"
                        Global_Path = Pth & "\Training\Global\"
                    End If
                    If current_loaded_church = 9 Then
                        Church_DB_Name = "Shadow Database"
                        Pth = local_data_drive & local_PC_Data_Folder
                        Church_Loaded = "Shadow\"
                        Global_Path = Pth & "\Global\"
                    End If
                End If
                Restart_Program = -1
                Exit Sub
            End If

            'if the user is asking for any sort of database then it is not a restart
            'users choose what data base to work with from this point
            begin = 0
            Dim size As Integer
            For size = 0 To 6
                ' Counts church folders marked with loaded.dat and lists them in X_DB_To_Load;
                ' begin ends as the highest slot found. Example: Church1 and Church3 marked give
                ' testt 2 and begin 3.
                If File.Exists(Pth & "\Church" & Trim(Str(size + 1)) & "\loaded.dat") = True Then


                    X_DB_To_Load.Church_Load.Items.Add(New Common_ListItem.ItemData(Church_Names(size), size + 1))
                    testt = testt + 1
                    begin = size + 1
                End If
            Next
            ' The chooser appears only with two or more marked folders and test_for_new_edition
            ' returning 0; otherwise, in the example above, slot 3 loads.
            If testt > 1 And test_for_new_edition() = 0 Then
                X_DB_To_Load.ShowDialog()
                current_loaded_church = pass1
                CursorBusy()
            Else
                ' Edition modes 2 and 4 with no marked folder move to Training and reopen the
                ' global database there.
                If (Edition_Mode = 2 Or Edition_Mode = 4) And testt = 0 Then
                    current_loaded_church = 8
                    Global_Path = Pth & "\Training\Global\"
                    Global_adoconnection.Close()
                    DB_Central_Control_Global.Open_Global_Database_first_Time()
                ElseIf begin > 0 Then
                    current_loaded_church = begin
                Else
                    current_loaded_church = 1
                End If
            End If
            ' Any slot of 8 or more reaching here is named Training Mode.
            If current_loaded_church < 8 Then
                Church_Loaded = "Church" & Trim(Str(current_loaded_church)) & "\"
                Church_DB_Name = Church_Names(current_loaded_church - 1)
            Else
                Church_DB_Name = "Training Mode"
                Church_Loaded = "Training\"

            End If
        Catch ex As Exception
            Startup_Error_Catch("Choosing which church to load", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Picks local_data_drive and sets local_Data_Saving_Folder to the Documents folder. The
    ''' default is the first three characters of the system folder, its drive root such as C:\, plus
    ''' a fixed data folder name. USB_Deployment.Dat in the program folder makes the parent of the
    ''' program folder the data drive; otherwise a line of at least three characters in
    ''' root_path\local_data_drive.dat overrides the default.
    ''' </summary>
    Public Sub find_local_drive()

        On Error GoTo bypass1
        Dim file_name As String
        Dim start As Integer
        Dim var As String
        Dim read As StreamReader
        Dim default_drive As String

        local_Data_Saving_Folder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\"
        default_drive = Left(System.Environment.SystemDirectory, 3) & "Pastoral_Care_Data\"

        file_name = Application.StartupPath & "\USB_Deployment.Dat"
        If File.Exists(file_name) Then
            var = Application.StartupPath
            ' Scans backwards for the last backslash. Example: E:\Deploy\Program gives E:\Deploy\.
            ' With no backslash the loop reaches Mid(var, 0, 1), which raises an error, and the
            ' handler falls back to the default without setting the USB flag.
            For start = Len(var) To 0 Step -1

                If Mid(var, start, 1) = "\" Then
                    local_data_drive = Left(var, start)
                    Exit For
                End If
            Next
            USB_Delpoyment_Active = True
        Else
            local_data_drive = default_drive
            file_name = root_path & "local_data_drive.dat"
            If File.Exists(file_name) Then
                read = New StreamReader(file_name)
                local_data_drive = Trim(read.ReadLine)
                If Len(local_data_drive) < 3 Then
                    local_data_drive = default_drive
                End If
                read.Close()
                read.Dispose()
            Else
                local_data_drive = default_drive
            End If
        End If
        Exit Sub
' Any error resumes at 1234, which restores the default drive.
bypass1:
        Resume 1234
1234:
        local_data_drive = default_drive

    End Sub
    ''' <summary>
    ''' Returns True (-1) when Local_Settings\Initial.Rec is missing or the Single stored at its
    ''' first byte equals Edition_New, and False (0) otherwise. Unless Developer_Edition is 1,
    ''' errors are skipped, so a failed read leaves stored_edition 0 for the comparison.
    ''' </summary>
    Public Function test_for_new_edition() As Integer
        Dim stored_edition As Single
        If Developer_Edition = 1 Then ' this gives the developer ability to tell the error message
        Else
            On Error Resume Next
        End If
        If File.Exists(Local_Path & "Local_Settings\Initial.Rec") = False Then Return True
        ' File number 1 is opened in binary mode and the Single is read from byte position 1.
        FileOpen(1, Local_Path & "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Read)
        'read the edition saved in the initial.rec
        FileGet(1, stored_edition, 1)
        FileClose(1)
        If stored_edition = Edition_New Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' root_path, Local_Path and every settings, email, SMS, preview and template folder set here
    ''' end with a backslash; local_PC_Data_Folder is joined after one, so it is expected without
    ''' its own.
    ''' </summary>
    Public Sub set_path1()
        ' this is the first line of code that sets the path
        Try
            root_path = Application.StartupPath & "\"
            find_local_drive()
            ' save the local folder where updating information is stored of the family database
            Local_Path = local_data_drive & local_PC_Data_Folder & "\"
            ' Example: local_data_drive E:\Deploy\ and local_PC_Data_Folder Data give
            ' E:\Deploy\Data\Local_settings\.
            local_setting_path = local_data_drive & local_PC_Data_Folder & "\Local_settings\"
            Email_Connection_Log_Path = local_setting_path & "Email_Queue\Email_Log\Email_Connection\"
            Email_Failed_Log_Path = local_setting_path & "Email_Queue\Email_Log\Email_Failed\"
            Email_To_Send_Path = local_setting_path & "Email_Queue\Email_To_Send\"
            Email_Error_Send_Path = local_setting_path & "Email_Queue\Email_Error_Send\"
            Email_Retrieve_View_Path = local_setting_path & "Email_Queue\Email_Retrieve_View\"
            Email_Current_Edit_Path = local_setting_path & "Email_Queue\Email_Current_Edit\"
            Email_Data_Path = local_setting_path & "Email_Queue\"
            Email_Queue_Edit = local_setting_path & "Email_Queue\Email_Queue_Edit\"

            Sms_To_Send_Path = local_setting_path & "Sms_Queue\Sms_To_Send\"
            Sms_Error_Send_Path = local_setting_path & "Sms_Queue\Sms_Error_Send\"
            Sms_Failed_Log_Path = local_setting_path & "Sms_Queue\Sms_Log\Sms_Failed\"
            Sms_Data_Path = local_setting_path & "Sms_Queue\"
            Preview_Path = local_setting_path & "Report_Preview\"
            Preview_Path_User = local_setting_path & "Report_Preview_User\"
            Custom_Report_Template = local_setting_path & "Custom_Templates\"
        Catch ex As Exception
            Startup_Error_Catch("Set Path 1", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the data root: the folder in Network.dat, unless the file is missing, a shadow
    ''' restart (9) is under way or cloud mode is on. Test_Network can send it back to the local
    ''' root. Global_Path goes under Training for a training restart (8).
    ''' </summary>
    Public Sub set_path2()
        Try
            'now find the place the data is saved 
            If File.Exists(Local_Path & "local_settings\Network.dat") = True And Restart_Program <> 9 And Cloud_Active = 0 Then
                Dim file_read As New StreamReader(Local_Path & "local_settings\Network.dat")
                Pth = file_read.ReadLine
                file_read.Close()
                file_read.Dispose()
                Network = -1
                network_path = Pth
                Test_Network()
            Else
                Pth = local_data_drive & local_PC_Data_Folder
                Network = 0
            End If
            ' Dropbox_Local_path keeps the root chosen here, after any fallback by Test_Network.
            Dropbox_Local_path = Pth
            If Restart_Program = 8 Then
                Global_Path = Pth & "\Training\Global\"
            Else
                Global_Path = Pth & "\Global\"
            End If
        Catch ex As Exception
            Startup_Error_Catch("Set Path 2", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds every per-church folder from Pth once the slot is known. Slots 1 to 7 and 9 put
    ''' church data under Pth\&lt;Church_Loaded&gt; and shared folders directly under Pth. Slot 8
    ''' puts almost everything under Training. Slot 10 uses Cloud\Church&lt;Cloud_church_pos&gt; for
    ''' church data and Cloud for the rest. Update_Path stays shared in every slot, and
    ''' Directory_Setup and List_Setup_Path for training too. Global_Path is set again here for each
    ''' slot.
    ''' </summary>
    Public Sub set_path3()
        Try
            ' These three do not depend on the slot.
            Cloud_Host_Path = Pth & "\Cloud_Host\"
            Error_Log_Path = Pth & "\Error_Log\"
            Template_Folder = Pth & "\Smartphone\Template\"

            If current_loaded_church < 8 Or current_loaded_church = 9 Then
                Path = Pth & "\"
                Church_Path = Pth & "\" & Church_Loaded
                Roster_History_Path = Pth & "\" & Church_Loaded & "Roster_history\"
                Sms_History_Path = Pth & "\" & Church_Loaded & "SMS_history\"
                Email_History_Path = Pth & "\" & Church_Loaded & "Email_history\"
                Nbpath = Pth & "\" & Church_Loaded & "NBook\"
                Portrait_Path = Pth & "\" & Church_Loaded & "Portrait\"
                Global_Path = Pth & "\Global\"
                Audio_Path = Pth & "\Audio\"
                Email_Path = Pth & "\Email\"
                Email_Signature_Path = Pth & "\Email_Signature\"
                Sms_Path = Pth & "\SMS\"
                CarePlus_Path = Pth & "\CarePlus\"
                Image_Path = Pth & "\images\"
                Custom_Letter_Path = Pth & "\letter\"
                Report_Path = Pth & "\Reports\"
                Custom_Report_Path = Pth & "\Custom\"
                Custom_Report_Export_Path = Pth & "\Custom\Export\"
                Export_Path = Pth & "\export\"
                Directory_Setup = Pth & "\Directory_Setup\"
                List_Setup_Path = Pth & "\List_Setup\"
                Update_Path = Pth & "\Update\"
                Logo_Path = Pth & "\Logo\"
            End If
            If current_loaded_church = 8 Then
                Path = Pth & "\Training\"
                Church_Path = Pth & "\Training\"
                Nbpath = Pth & "\Training\NBook\"
                Roster_History_Path = Pth & "\Training\Roster_history\"
                Sms_History_Path = Pth & "\Training\SMS_history\"
                Email_History_Path = Pth & "\Training\email_history\"
                Email_Path = Pth & "\Training\Email\"
                Email_Signature_Path = Pth & "\Training\Email_Signature\"
                Sms_Path = Pth & "\Training\SMS\"
                Portrait_Path = Pth & "\Training\Portrait\"
                Global_Path = Pth & "\Training\Global\"
                Audio_Path = Pth & "\Training\Audio\"
                Image_Path = Pth & "\Training\images\"
                Custom_Letter_Path = Pth & "\Training\letter\"
                Report_Path = Pth & "\Training\Reports\"
                CarePlus_Path = Pth & "\Training\CarePlus\"
                Custom_Report_Path = Pth & "\Training\custom\"
                Custom_Report_Export_Path = Pth & "\Training\custom\Export\"
                Export_Path = Pth & "\Training\export\"
                Directory_Setup = Pth & "\Directory_Setup\"
                List_Setup_Path = Pth & "\list_Setup\"
                Update_Path = Pth & "\Update\"
                Logo_Path = Pth & "\Training\Logo\"

            End If
            If current_loaded_church = 10 Then
                Path = Pth & "\Cloud\"
                Church_Path = Pth & "\Cloud\Church" & Cloud_church_pos & "\"
                Nbpath = Pth & "\Cloud\Church" & Cloud_church_pos & "\NBook\"
                Portrait_Path = Pth & "\Cloud\Church" & Cloud_church_pos & "\Portrait\"
                Email_History_Path = Pth & "\Cloud\Church" & Cloud_church_pos & "\Email_history\"
                Sms_History_Path = Pth & "\Cloud\Church" & Cloud_church_pos & "\SMS_history\"
                Roster_History_Path = Pth & "\Cloud\Church" & Cloud_church_pos & "\Roster_history\"
                Email_Path = Pth & "\Cloud\Email\"
                Email_Signature_Path = Pth & "\Cloud\Email_Signature\"
                Sms_Path = Pth & "\Cloud\SMS\"
                Global_Path = Pth & "\Cloud\Global\"
                Audio_Path = Pth & "\Cloud\Audio\"
                Image_Path = Pth & "\Cloud\images\"
                Custom_Letter_Path = Pth & "\Cloud\letter\"
                Report_Path = Pth & "\Cloud\Reports\"
                CarePlus_Path = Pth & "\Cloud\CarePlus\"
                Custom_Report_Path = Pth & "\Cloud\custom\"
                Custom_Report_Export_Path = Pth & "\Cloud\custom\Export\"
                Export_Path = Pth & "\Cloud\export\"
                Directory_Setup = Pth & "\Cloud\Directory_Setup\"
                List_Setup_Path = Pth & "\Cloud\list_Setup\"
                Update_Path = Pth & "\Update\"
                Logo_Path = Pth & "\Cloud\Logo\"
            End If
        Catch ex As Exception
            Startup_Error_Catch("Set Path 3", ex)
        End Try
    End Sub

    Public Sub Open_Splash()
        Splash.Show()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Shuts down in two parts. The backup part runs only outside cloud mode, with a backup option
    ''' on and Change_DB_Dont_Backup_Data at -1, and returns True (-1) early when the user cancels.
    ''' The rest runs once per process: stop the queues unless sending, save the details tab and
    ''' user dictionary, stamp the security exit, clear state, close both databases, note a cloud
    ''' host update, pack cloud sessions and call both Crypt routines. On Error Resume Next keeps
    ''' each step running after a failure. A full shutdown returns False (0).
    ''' </summary>
    Public Function End_Program() As Integer
        On Error Resume Next
        Dim Options As Integer
        Dim securty_level As Integer
        Dim file_write As StreamWriter
        If Backup_On_Exit = True Or Backup_On_Exit_Auto = True Then
            If Cloud_Active = 0 Then
                If Change_DB_Dont_Backup_Data = -1 Then
                    Change_DB_Dont_Backup_Data = 0
                    ' Backup rights: everyone when security is off, and with security only when
                    ' security_level(16) is True.
                    securty_level = True
                    If security_mode = True Then
                        securty_level = 0
                        If security_level(16) = True Then securty_level = True
                    End If
                    ' Automatic backup counts exits in Backup_Count.dat. Example with
                    ' Backup_On_Exit_Auto_amount 3: exits store 1, 2 and 3, the fourth gives 4 >
                    ' 3, triggers the automatic backup and stores 0.
                    If Backup_On_Exit_Auto = True Then
                        Dim backup_count As Integer
                        backup_count = 0
                        If File.Exists(local_setting_path & "Backup_Count.dat") Then
                            Dim count_read As StreamReader
                            count_read = New StreamReader(local_setting_path & "Backup_Count.dat")
                            backup_count = Val(count_read.ReadLine)
                            count_read.Close()
                            count_read.Dispose()
                        End If
                        backup_count = backup_count + 1
                        If backup_count > Backup_On_Exit_Auto_amount Then
                            Auto_Backup_On_Exit = -1
                            backup_count = 0
                        End If
                        If File.Exists(local_setting_path & "Backup_Count.dat") Then
                            File.Delete(local_setting_path & "Backup_Count.dat")
                        End If
                        file_write = New System.IO.StreamWriter(local_setting_path & "Backup_Count.dat")
                        file_write.WriteLine(backup_count)
                        file_write.Close()
                        file_write.Dispose()
                    End If
                    ' The question is asked only when the user has rights and no automatic backup
                    ' is due; Cancel returns True (-1) before any shutdown step runs.
                    If securty_level = -1 And Auto_Backup_On_Exit = 0 Then
                        If Backup_On_Exit = True Then
                            Options = MsgBox("Backup data files before exiting?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, Pc)
                            If Options = MsgBoxResult.Cancel Then Return True
                            If Options = MsgBoxResult.Yes Then
                                pass1 = 0 ' this is the normal user unlock mode you can use selected settings
                                Backup.ShowDialog()
                            End If
                        End If
                    Else
                        ' Reached when an automatic backup is due or the user lacks backup rights;
                        ' Backup opens with pass1 False.
                        pass1 = False  ' password is not needed as it is a complete backup
                        Backup.ShowDialog()
                    End If
                End If
            End If
        End If

        ' End_program_sub_once lets the rest run once, even if End_Program is called again.
        If End_program_sub_once = 0 Then
            End_program_sub_once = -1

            If Throw_Exceptions = False Then
                If Not File.Exists(Email_Data_Path & "Sending_Emails.Dat") Then 'only close file down if email not being sent
                    Email_Queue_Start.Kill()
                End If
                If Not File.Exists(Sms_Data_Path & "Sending_Sms.Dat") Then 'only close file down if sms not being sent
                    Sms_Queue_Start.Kill()
                End If
            End If

            ' Saved here and read back by Check_if_Upgrade_is_Needed on the next start.
            Dim file_write2 As New StreamWriter(local_setting_path & "Editor_Tab.Dat")
            file_write2.WriteLine(Main_Menu_Details_Tab)
            file_write2.Close()
            file_write2.Dispose()

            Startup_Background.Save_User_Dictionary()
            If Restore_Ignore_Security = 0 Then
                Exit_Security()
            End If

            ' Both databases are closed before the cloud sessions are packed and before the Crypt
            ' calls below.
            Clear_All()
            DB_Central_Control_Family.Close_Database()
            DB_Central_Control_Global.Close_Global_Database()

            Check_If_Cloud_Host_Needs_To_Update()
            Cloud_Zip.Packup_Cload_Sessions()
            Application.DoEvents()
            DB_Central_Control_Family.Crypt_Database()
            DB_Central_Control_Global.Crypt_Global_Database()

            End_Program = False

        End If
    End Function
    ''' <summary>
    ''' Outside cloud mode, when the church is cloud aware and an update is flagged, appends the
    ''' active user name (1111 if none is set) to Cloud_Update_Now.dat in the church folder; errors
    ''' are ignored.
    ''' </summary>
    Public Sub Check_If_Cloud_Host_Needs_To_Update()
        Try

            If Cloud_Active = 0 Then
                If Cloud_Aware = -1 Then
                    If Cloud_Host_Needs_Updating = True Then
                        Dim file_write As StreamWriter
                        file_write = New System.IO.StreamWriter(Church_Path & "Cloud_Update_Now.dat", True)
                        If Len(Active_Username) = 0 Then
                            Active_Username = "1111"
                        End If

                        file_write.WriteLine(Active_Username)
                        file_write.Close()
                        file_write.Dispose()
                    End If
                End If
            End If
        Catch : End Try

    End Sub
    ''' <summary>
    ''' Compares the Version stored in each database with the edition this build expects and runs
    ''' the upgrade form until they match. It ends the program when a database is too old to
    ''' upgrade, newer than the program, in cloud mode, or the user declines. Afterwards it counts
    ''' starts toward compaction and loads the address book positions, the details tab and the
    ''' vision text.
    ''' </summary>
    Public Sub Check_if_Upgrade_is_Needed()
        Dim newer_version As Single
        Dim Options As Integer
        Dim version As Integer
        Dim rebuild_requested As Integer
        'users are forced to wait for an upgrade of the Pastoral Care database before they can run this edition

        Try
            Dim file_name As String
            Do
                DB_Family_Edit_Single.OpenSE("Tbl_startup")

                ' version is an Integer, so Family_DB_Edition is rounded to even. Example with an
                ' edition of 14.5: version is 14, a stored 13.9 ends the program as too old, 14.2
                ' is upgraded, and 14.5 with no rebuild request leaves the loop.
                version = Family_DB_Edition

                newer_version = DB_Family_Edit_Single.ViewSE("Version", 0)

                ' Rebuild_DB.dat requests one rebuild; it is deleted as soon as it is seen, so the
                ' request is used once.
                If File.Exists(Church_Path & "Rebuild_DB.dat") = True Then
                    File.Delete(Church_Path & "Rebuild_DB.dat")
                    rebuild_requested = -1
                End If

                If newer_version < version Then
                    Options = MsgBox("Please Note - You are trying to load a 'Family Database' that was created in a previous version of Pastoral Care. Please use the conversion program to convert your data files from the previous edition.", MsgBoxStyle.Information, Pc)
                    End
                End If
                If newer_version > Family_DB_Edition Then
                    Options = MsgBox("Your 'Family Database' files are newer than the program edition of " & Pc & " installed on this computer." & Carriage_R_D & "You need to obtain the latest update of " & Pc & " by running the 'Update' program. This program will be found by activating the Pastoral Care Resource program found on your Windows desktop", MsgBoxStyle.Information, Pc)
                    End
                End If


                ' Only an up-to-date database with no rebuild request leaves the loop here.
                If newer_version >= Family_DB_Edition And rebuild_requested <> -1 Then Exit Do

                ' Cloud copies are never upgraded on this PC; the program ends.
                If Cloud_Active = True Then
                    MsgBox("You have recently updated your Pastoral Care program." & Carriage_R_D & "Pastoral Care needs to update your Family Database." & Carriage_R_D & "This is done at the church office, please contact the church office and ask them to update Pastoral Care to the latest version and when they enter Pastoral Care the database will be upgraded." & Carriage_R_D & "Once the church office database has been upgraded running the Cloud Host program at the church office will refresh all the Cloud data files so you can then enter Cloud mode." & Carriage_R_D & "Pastoral Care is now going to shutdown.", MsgBoxStyle.Information, Pc)

                    End

                End If
                ' For a rebuild, No just leaves the loop and startup continues; for an upgrade, No
                ' below closes both databases, calls their Crypt routines and ends.
                If rebuild_requested = 0 Then
                    Options = MsgBox("You have recently updated your Pastoral Care program. Pastoral Care now needs to update your Family Database. To complete this, all users must be logged out of Pastoral Care except yourself on this computer." & Carriage_R_D & "Are you ready to update your Pastoral Care Family Database now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc & " (Family Database Upgrade)")
                Else
                    Options = MsgBox("Pastoral Care is now about to rebuild the database, please make sure all users are logged out of Pastoral Care." & Carriage_R_D & "Are you ready to do the upgrade?" & Carriage_R_D & "If you choose No then this function will be cancelled and to perform this function again you will need to enter the DR program again and request this function.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If Options = MsgBoxResult.No Then
                        Exit Do
                    End If
                End If

                If Options = MsgBoxResult.No Then
                    DB_Central_Control_Family.Close_Database()
                    DB_Central_Control_Family.Crypt_Database()
                    DB_Central_Control_Global.Close_Global_Database()
                    DB_Central_Control_Global.Crypt_Global_Database()

                    MsgBox("Pastoral Care is now going to shut down until you are ready to upgrade your 'Family Database'", MsgBoxStyle.Information, Pc & " (Family Database Upgrade)")
                    End
                End If

                'do an upgrade of the DB
                Database_Upgrading = 1
                ' After the upgrade form, both databases are reopened and the loop reads Version
                ' again, so an upgrade that did not take asks again.
                Upgrade_DB.ShowDialog()
                rebuild_requested = 0
                'this is for the Cloud Db, if this application is the Cloud Host
                Cloud_Main_Db_Update()

                Dtset_S_E.Clear()
                DB_Central_Control_Family.Open_Database()
                DB_Central_Control_Global.Open_Global_Database_first_Time()
                upgaded_primary_Db = True
            Loop

250:
            ' The same checks for the global database, without the rebuild option.
            Do
                DB_Global_Edit_Single.OpenGSE("Tbl_Startup")

                compacting_total = DB_Global_View_Single.ViewGSV("Compacting_Total", 0)

                ' compacting_total is read just before this test, so it is set even when the loop
                ' is left here.
                If MaxrowsGSE - 1 = 0 Then
                    'so only the first record is retrieved so do a compacting of DB to fix problem
                    Exit Do
                End If
                ' As above, Global_DB_Edition is rounded to an Integer for the too-old test.
                version = Global_DB_Edition

                newer_version = DB_Global_Edit_Single.ViewGSE("Version", 0)
                If newer_version < version Then
                    Options = MsgBox("Please Note - You are trying to load a 'Global Database' that was created in a previous version of Pastoral Care.", MsgBoxStyle.Information, Pc)
                    End

                End If

                If newer_version > Global_DB_Edition Then
                    Options = MsgBox("Your 'Global Database' files are newer than the program edition of " & Pc & " installed on this computer, you need to obtain the latest update of " & Pc & " by running the 'Update' program. This program will be found by running the Pastoral Care Resource program found on your Windows desktop", MsgBoxStyle.Information, Pc)
                    End
                End If

                If newer_version >= Global_DB_Edition Then Exit Do

                If Cloud_Active = True Then
                    MsgBox("You have recently updated your Pastoral Care program." & Carriage_R_D & "Pastoral Care needs to update the Global Database." & Carriage_R_D & "This is done at the church office, please contact the church office and ask them to update Pastoral Care to the latest version and when they enter Pastoral Care the database will be upgraded." & Carriage_R_D & "Once the church office database has been upgraded running the Cloud Host program at the church office will refresh all the Cloud data files so you can then enter Cloud mode." & Carriage_R_D & "Pastoral Care is now going to shutdown.", MsgBoxStyle.Information, Pc)

                    End

                End If

                Options = MsgBox("You have recently updated your Pastoral Care program. Pastoral Care now needs to update your Global Database. To complete this, all users must be logged out of Pastoral Care except yourself on this computer." & Carriage_R_D & "Are you ready to update your Pastoral Care Family Database now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc & " (Global Database Upgrade)")

                If Options = MsgBoxResult.No Then
                    DB_Central_Control_Family.Close_Database()
                    DB_Central_Control_Family.Crypt_Database()
                    DB_Central_Control_Global.Close_Global_Database()
                    DB_Central_Control_Global.Crypt_Global_Database()

                    MsgBox("Pastoral Care is now going to shut down until you are ready to upgrade your 'Global Database'", MsgBoxStyle.Information, Pc & " (Global Database Upgrade)")
                    End
                End If
                'do an upgrade of the DB
                Database_Upgrading = 2
                Upgrade_DB.ShowDialog()
                Cloud_Global_Db_Update()

                ' Global is reopened first, then family, then Tbl_startup is opened again for the
                ' compact count read below.
                Dtset_Global.Clear()
                DB_Central_Control_Global.Open_Global_Database_first_Time()
                DB_Central_Control_Family.Open_Database()
                DB_Family_Edit_Single.OpenSE("Tbl_startup")

            Loop
            ' Counts starts toward compaction, in local mode only. Example with compacting_total
            ' 20: a stored 20 becomes 21 > 20 and asks; declining stores 21, so the question
            ' returns on the next start, while a compaction that leaves pass1 True stores 0.
            If Cloud_Active = 0 Then
                Dim count_update As Integer
                count_update = DB_Family_Edit_Single.ViewSE("compact_count", 0) + 1
                If count_update > compacting_total Then
                    Options = MsgBox("The Pastoral Care Database is due for its compacting maintenance." & Carriage_R_D & "Do you wish to compact now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If Options = MsgBoxResult.Yes Then
                        pass1 = 0 ' this is the normal user unlock mode you can use selected settings
                        Dim compactdb As New Compact
                        compactdb.ShowDialog()
                        compactdb.Dispose()
                        DB_Central_Control_Family.Open_Database()
                        DB_Central_Control_Global.Open_Global_Database_first_Time()
                        DB_Family_Edit_Single.OpenSE("Tbl_startup")
                        If pass1 = True Then
                            count_update = 0
                        End If
                        Analysing_and_Fix_Issues.ShowDialog()
                    End If
                End If
                DB_Family_Edit_Single.EditSE("compact_count", 0, count_update)
                DB_Family_Edit_Single.SaveSE()
            End If
            ' Replaced below by the value in Main_Menu_Family.Dat, or 0 without that file.
            Address_Book_Position = DB_Family_Edit_Single.ViewSE("Pastoral_address_position", 0)
78:
            Dim filedb As System.IO.StreamReader
            ' vision is read in its own Try, so a failure does not skip the file reads that
            ' follow.
            Try
                DB_Family_Edit_Single.OpenSE("tbl_format_default")
                vision = DB_Family_Edit_Single.ViewSE("vision", 0)
            Catch
            End Try

            If File.Exists(local_setting_path & "Main_Menu_Family.Dat") = True Then
                filedb = New StreamReader(local_setting_path & "Main_Menu_Family.Dat")
                Address_Book_Position = filedb.ReadLine
                filedb.Close()
                filedb.Dispose()
            Else
                Address_Book_Position = 0

            End If
            If File.Exists(local_setting_path & "Main_Menu_Groups.Dat") = True Then
                filedb = New StreamReader(local_setting_path & "Main_Menu_Groups.Dat")
                Address_Book_Group_Position = filedb.ReadLine
                filedb.Close()
                filedb.Dispose()
            Else
                Address_Book_Group_Position = 0
            End If
            ' Editor_Tab.Dat is the file End_Program writes on exit.
            file_name = local_setting_path & "Editor_Tab.Dat"
            If File.Exists(file_name) = True Then
                filedb = New StreamReader(file_name)
                Main_Menu_Details_Tab = filedb.ReadLine
                filedb.Close()
                filedb.Dispose()
            Else
                Main_Menu_Details_Tab = 0
            End If


        Catch ex As Exception
            Startup_Error_Catch("Retrieve Startup Data", ex)
        End Try


    End Sub
    ''' <summary>
    ''' Shuts down with End_Program, waits about a tenth of a second while pumping messages, then
    ''' restarts the application. Timer counts seconds since midnight, so the second test ends the
    ''' wait if Timer wraps to 0 during it. If anything throws, the user is told to restart by hand
    ''' and the process ends.
    ''' </summary>
    Public Sub Restart_PC()
        Dim timing As Single
        Try
            End_Program()
            timing = timer
            timing = timing + 0.1 'set the time for a second
            Do Until timing < timer Or timer < timing - 2
                Application.DoEvents()
            Loop
            program_sutting_down = True
            Application.Restart()
            ' Restart has closed and disposed every form and started the new copy: this one ends here
            ' (on Mono a modal dialog still on the stack would otherwise throw on its disposed form).
            End
            program_sutting_down = 0
            Application.DoEvents()

        Catch ex As Exception
            MsgBox("Pastoral Care is now shutting down. After it shuts down you can restart the program to re enter it again.", MsgBoxStyle.Information, Pc)

            End
        End Try
    End Sub
    ''' <summary>
    ''' Proves the network data folder can be written by writing and deleting Global\Test.dat. A
    ''' missing global database or any error shows Network_Message and switches back to the local
    ''' data root with Network 0. If the test file is not found after writing, it returns with the
    ''' network setting kept.
    ''' </summary>
    Public Sub Test_Network()
        On Error GoTo jump12
        If File.Exists(network_path & "\Global\" & Global_DB) = False Then
            GoTo 56
        End If
        Dim file_name As String
        Dim file_write As StreamWriter
        file_name = network_path & "\Global\Test.dat"
        If File.Exists(file_name) = True Then
            File.Delete(file_name)
        End If
        file_write = New System.IO.StreamWriter(file_name)
        file_write.Write("This is a Test Write to confirm I can access the Network Drive")
        file_write.Close()
        file_write.Dispose()
        If File.Exists(file_name) = False Then Exit Sub
        File.Delete(file_name)
        Exit Sub
jump12:
        ' Every error resumes at label 56, the fallback.
        Resume 56
56:
        Network_Message.ShowDialog()
        Pth = local_data_drive & local_PC_Data_Folder
        Network = 0
    End Sub

    ''' <summary>
    ''' Reports a startup failure through err with the area name, the exception, fixed advice text
    ''' and 0.
    ''' </summary>
    Public Sub Startup_Error_Catch(ByVal area_it_came_from As String, ByVal ex As Exception)

        Dim extra As String = "This could have occurred because of a unknown change on your computer. It is suggested that you firstly reboot your computer, if that fails then Reinstall Pastoral Care, then download and install the latest update. Reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop."
        err(area_it_came_from, ex, extra, 0)
    End Sub

    ''' <summary>
    ''' Stamps the Exit column of this session's tbl_security_archive row with the current time.
    ''' security_memory is numeric, so Str and Trim give a plain number: 42 ends the query with
    ''' [security_id] = 42;. Nothing happens when security is off or no session row was recorded,
    ''' and errors are skipped.
    ''' </summary>
    Public Sub Exit_Security()
        On Error Resume Next
        Dim written_lat_year As String

        If security_mode = 0 Then Exit Sub
        If security_memory = 0 Then Exit Sub
        written_lat_year = "SELECT * FROM [tbl_security_archive] WHERE [security_id] = " & Trim(Str(security_memory)) & ";"

        DB_Family_Edit_Single.OpenSE(written_lat_year)

        If MaxRowSE > -1 Then
            DB_Family_Edit_Single.EditSE("Exit", 0, Now)
            DB_Family_Edit_Single.SaveSE()
        End If

    End Sub

    ' Truth values as the files name them: -1 for yes/true, 0 for no/false.
    Public Const YES As Integer = -1
    Public Const NO As Integer = 0
    Public Const true_value As Integer = -1
    Public Const false_value As Integer = 0
    Public Const cx_true As Integer = -1
    Public Const cx_false As Integer = 0
    Public Const zero As Integer = 0
    ''' <summary>-1 for a serial number of the special edition (set by the registration forms).</summary>
    Public Salvation_Army_Edition As Integer
    ''' <summary>Set by Set_Startup_Values: the developer's build folders, and where USB deployment takes
    ''' the program from when it runs from one of them.</summary>
    Public Ralvinexs_devlopment_working_path1 As String = ""
    Public Ralvinexs_devlopment_working_path2 As String = ""
    Public Ralvinexs_redirect_path As String = ""
End Module
