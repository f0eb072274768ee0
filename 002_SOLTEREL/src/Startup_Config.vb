Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Win32

Module Startup_Config
    Public Sub Set_Startup_Values()
        Try
            'This part 1 must be kept up to date for every program build.

            'Edition Mode
            '-1 Check all modules for time expired date. Pre-release editions are set to expire.
            ' 0 = Normal edition
            ' 1 = Perpetual install

            Edition_Mode = 1


            Pre_Release = 0 'If == -1 then Check all modules for time expired date.

            Family_DB_Edition = 14.36 'Family Database Version number

            Global_DB_Edition = 14.001 'Global Database version
            '-----------------------------------------------------------------------------

            'Develop New Edition
            Edition_New = 6.702374E+13F

            'Develop Temporary Key - Temp key (18 months)
            Edition_Temporary = 3.0973593E+13F

            'Develop Permanent Key
            Edition_Permanent = 8.3018455E+13F

            'These constants allow the program to create new multiple keys for different customers.
            Temporary_Key_factor = 18567 'Create a new Temporary random number factor. Between 1000 and 99999, avoiding duplicates
            Permanent_Key_factor = 6432 'Create a new PERMANENT random number factor. Between 1000 and 99999, avoiding duplicates 
            Permanent_multiplying_factor = 6
            Church_Name_engraving_Factor = 318 '318 produces the letter A, Use a four digit number to identify a letter within the alphabet to be used as an engraving character.
            Amount_Temp_Key_Can_Be_Used = 100 'This sets the amount of times a Temporary key can be used, used when a CHURCH wants to enter more than one email address.
            Current_Host_Version = 14 'Minimum required cloud host version
            '*************************************************
            Main_Menu_Caption = "Pastoral Care 14 Main Menu"
            Dropbox_Backup_Folder = "Pastoral_Care_14_Data_Backup\" 'Main folder where all church data will automatically be placed in a sub folder with the Church Name Use back slash
            'BACKWARDS SLASH to name the main drop box backup folder eg Pose_Backup\
            Cloud_Version_text = "Pastoral Care 14"
            Cloud_Reboot_program = "SOLTEREL_Cloud_Reboot.exe" 'cloud reboot program
            Check_Running_Cloud = "SyneRel" 'Used to check if the cloud program is running
            PC_Cloud_Folder = "Cloud_Pastoral_Care_14_Data"
            PC_Cloud_Folder_memory = PC_Cloud_Folder
            Pastoral_Care_Registration = "Pastoral Care 14"
            Cloud_File_Id = 14
            '***************************************************

            Program_Instance = "SOLTEREL"
            Pc = "Pastoral Care 14"
            Main_Menu_Title = "Pastoral Care 14 Main Menu" 'Used for switching between menu captions
            Help_file = "SOLTEREL.chm"

            local_PC_Data_Folder = "Pastoral_Care_14_Data" 'Where your local Church data is kept on the users hard drive.

            Family_DB = "SOLTEREL_Family.Pas"
            Global_DB = "SOLTEREL_Global.Pas"
            Application_name = "SOLTEREL.EXE"
            Conversion_Program_Name = "SOLTEREL_Conversion.exe"
            Email_Queue_Program_Name = "SOLTEREL_Email_Queue.exe"
            Sms_Queue_Program_Name = "SOLTEREL_Sms_Queue.exe"
            Backup_file = "SOLTEREL_Backup.zip"
            Update_program = "SOLTEREL_Update.exe"

            Export_Family_Data_File = "SOLTEREL_Family_File.txt" 'Export file used to covert between versions.
            CarePlus_Export_File = "SOLTEREL_CarePlus_Export_File.txt"
            CarePlus_Backup = "SOLTEREL_Documents_Backup.zip" 'Documents_Backup
            Backup_Test_File = "SOLTEREL_Backup.Zxp" 'Used when doing a backup check.

            Network_folder = "PC_14" 'Update file loaction and DB being loaded off network.

            Version_information = "14.0.0." 'Program version and Annotation. - Used in TITLE BAR.

            registration_edition = "PC 14"

            '***********************************************************************************************************************
            'Path to the folder in Net\SOLTEREL\user_program_installs folder where you put the new Program SETUP file for Users to down load
            ' The 3 Department tasks each have their own correct path to point to the day program.
            '***********************************************************************************************************************

            'Establish Dropbox paths
            Dropbox_Download_Folder_On_Net = "/DropBox"

            Dropbox_Installer_File = "Dropbox_Installer.exe"

            Anydesk_Download_Folder_On_Net = "/Anydesk"

            Anydesk_Installer_File = "AnyDesk.exe"


            '+++++++++++++++++++++++++++++--SETS UP THE UPDATE FOR THE USER TO DOWNLOAD+++++++++++++++++++
            Update_folder_On_Net = "/SOLTEREL" 'MUST begin with a    /

            Update_File_Info = "SOLTEREL_Versions.dat"
            'This file is the version details for the Admin Program task. It is a text file holding this format
            '2>12.06.01F
            '2 is for the module number
            '12 is the new version number
            '6 is the day03 06--Sept
            ' 1 is the revision level for the day
            'F file to be uploaded is nominated with an F
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


            Update_details = "SOLTEREL_Main_Program.rtf" 'Describes the update for the user


            Pc_Directory_File = "SOLTEREL_Directory.zip"


            Pc_Directory_Dummy_File = "SOLTEREL_DIRECTORY.DAT"


            Pc_Mailing_list_File = "SOLTEREL_Mailing_List.txt"


            Pc_Weekly_Stats_File = "SOLTEREL_Weekly_Statisitics.txt"


            Pc_Communicator_File = "RalvoZo_List.zip"


            Pc_Communicator_dummy_file = "RALVOZO_EXPORT.DAT"

            PC_Getting_Started_Readme = "SOLTEREL_ReadMe.pdf"
            '--------------------------------------------------------------------------
            Update_folder_SMS_On_Net = "/user_sms_records"

            Update_folder_User_Uploads = "/user_family_data_upload"

            Registration_net_folder = "/user_program_registrations/SOLTEREL"
            web_site_registration = "http://www.registration-host.example/support/registration/"

            'Password needed to open the protected Main MASTER database
            Db_password = "DB_PASSWORD_PLACEHOLDER"

            'USB Deployment 
            'Common settings
            USB_Data_Folder = local_PC_Data_Folder 'name to put on the USB drive once backup_path has been entered.
            USB_Program_folder = "Pastoral_Care_14_Program"
            USB_DOT_NET_Folder = "Microsoft_Dot_Net_Deployment"

            'Developer paths needed for developing & releasing program updates to Net 
            Ralvinexs_devlopment_working_path1 = "H:\SOLTEREL_EXE\Debug\"
            Ralvinexs_devlopment_working_path2 = "H:\SOLTEREL_EXE\Release\"
            Ralvinexs_redirect_path = "C:\Program Files\Contoso Software\Pastoral Care 14\"

            Dot_Net_package = "Dot_Net_4_Setup.exe"
            USB_Dot_Version = "'Dot Net 4'" 'Tell user which version of Dot Net is requred to install the PC program.
            USB_Deployment_Family = "SOLTEREL_FAMILY.PAS" 'Opens an SQL statement to finB the Global version number to use.
            USB_Deployment_Global = "SOLTEREL_GLOBAL.PAS"
            'Setup for upload of registration so that the developer can get a notice of the fact
            Upload_Edition_Number = "SOLTEREL_" '======================================================

            'SOLTEREL ................Eval Start up registration record
            '================================================
            Pastoral_Care_edition_for_registration = "SOLTEREL_Startup_Record"
            What_update_file_downloaded = "SOLTEREL Evaluation Start up Registration"

            'If the program uploading a qualified operation do to the web site see if new info has been uploaded to the net
            Download_Registration_path_on_server = "/user_download_registrations"

            '------------------------------------------------------------
            'Instance names for each Pastoral Care Program instance (EXE file name). 
            '------------------------------------------------------------
            Process1(0) = "SOLTEREL"
            Process1(1) = "RalvoZo"
            Process1(2) = "SOLTEREL_Directory"
            Process1(3) = "SOLTEREL_Personal_SMS"
            Process1(4) = "SOLTEREL_External_Backup"
            Process1(5) = "SOLTEREL_External_Restore"
            Process1(6) = "SOLTEREL_Conversion"
            Process1(7) = "SOLTEREL_Doctor"
            Process1(8) = "SOLTEREL_Email_Queue"
            Process1(9) = "SOLTEREL_Sms_Queue"
            Process1(10) = "SyneRel"
            Process1(11) = "SOLTEREL_Cloud_Conflict"

            'Note when reading Cloud count 2 less in index
            'Email Pastoral Care has opened
            Email_PC_Notice = "SOLTEREL.Exe"
            '-----------------------------------------------
            'Email Queue has opened and is providing a service
            Email_Queue_Notice = "SOLTEREL_Email_Queue.Exe"
            '--------------------------------------------------------------------
            Pastoral_Care_Manual = "SOLTEREL_Manual.pdf"

        Catch ex As Exception
            Startup_Error_Catch("Startup Values", ex)
        End Try
    End Sub
    Public Sub Register_License()
        Try
            Mailbee_license = "MAILBEE_LICENSE_KEY_PLACEHOLDER" 'Continue with Pastoral care registration. 

            '-----------------------------------------------------------------------------
            Xceed.Zip.Licenser.LicenseKey = "XCEED_ZIP_LICENSE_KEY_PLACEHOLDER"
            Xceed.Ftp.Licenser.LicenseKey = "XCEED_FTP_LICENSE_KEY_PLACEHOLDER"
        Catch ex As Exception
            Startup_Error_Catch("Register Component License", ex)
        End Try
    End Sub
End Module
