''' <summary>
''' Fills shared program variables with fixed startup values: edition flags, the evaluation period,
''' program and help names, data folder and database names, download and update locations, and a
''' table of process names. A separate routine sets the license keys for the FTP and Zip components
''' and a mail component. Each routine sends failures to X_Common_Modulevb.Error_Record with its own
''' code (8 or 9) and then to err. Startup_Error_Catch adds fixed advice text before calling err.
''' These variables hold these values only after Set_Startup_Values has run.
''' </summary>
Module Startup_Config

    ''' <summary>
    ''' Assignments run in order inside one Try. An exception stops the routine there, and every
    ''' later variable keeps its previous value.
    ''' </summary>
    Public Sub Set_Startup_Values()
        Try
            C3_church = 0
            Developer_Edition = 0

            ' Both periods are 30, counted in days as their names state.
            Evaluation_Days_Period = 30
            Temp_Key_Days_Period = 30
            Reseller_Mode = 1

            Current_Host_Version = 14.0

            allow_Errors = 0
            Pc = "Pastoral Care Cloud Host"
            Help_file = "PC_Cloud_Host.chm"
            Startup_Help_PDF = "SOLTEREL_Cloud_Setup.pdf"
            Program_name = "Pastoral Care 14 Cloud Host"
            Pastoral_Care_Main_Program = "Pastoral Care 14"
            PC_Master_Program = "Pastoral_Care_14\"
            local_PC_Data_Folder = "Pastoral_Care_14_Data"
            PC_Cloud_Folder = "Cloud_Pastoral_Care_14_Data"
            PC_Cloud_Folder_memory = PC_Cloud_Folder 'store the edition name
            Cloud_File_Id = 14
            Family_DB = "SOLTEREL_Family.Pas"
            Global_DB = "SOLTEREL_Global.Pas"

            Db_password = "DB_PASSWORD_PLACEHOLDER"

            Edition_New = 67023739999999.0
            Edition_Temporary = 30973593999999.0
            Edition_Permanent = 83018455762462.0

            Dropbox_Download_Folder_On_Net = "/DropBox"
            Dropbox_Installer_File = "Dropbox_Installer.exe"

            Anydesk_Download_Folder_On_Net = "/Anydesk"
            Anydesk_Installer_File = "AnyDesk.exe"

            Update_File_Info = "SOLTEREL_Versions.dat"
            Update_details = "SOLTEREL_Host.rtf"
            Update_folder_On_Net = "/SOLTEREL"
            Version_information = "14.0.0."
            Update_Path_Folder = "Update\"
            Update_program = "SOLTEREL_Update.exe"

            ' The table needs an upper bound of at least 11 to hold the twelve names. A smaller
            ' array throws at the first index past its end, which ends the routine in the Catch.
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

            Pastoral_Care_edition_for_registration = "SyneRel_Record"
            What_update_file_downloaded = "Cloud Host Start up Registration"
            Registration_path_on_new_domain = "/user_download_registrations"

        Catch ex As Exception
            ' Code 8 identifies this routine in the error record, and the empty advice string
            ' passed to err adds no guidance.
            X_Common_Modulevb.Error_Record(8, ex)
            err("Startup Values", ex, "", 0)
        End Try
    End Sub

    Public Sub Register_License()
        Try
            ' All three keys are set in one Try. If one throws, the keys after it are not set.
            Mailbee_license = "MAILBEE_LICENSE_KEY_PLACEHOLDER"
            Xceed.Ftp.Licenser.LicenseKey = "XCEED_FTP_LICENSE_KEY_PLACEHOLDER"
            Xceed.Zip.Licenser.LicenseKey = "XCEED_ZIP_LICENSE_KEY_PLACEHOLDER"
        Catch ex As Exception
            X_Common_Modulevb.Error_Record(9, ex)
            Startup_Error_Catch("Register Component License", ex)
        End Try
    End Sub

    Public Sub Startup_Error_Catch(area_it_came_from As String, ex As Exception)
        ' The advice is fixed text shown for any startup failure. It tells the user to reboot or
        ' reinstall, and points to an external backup program before reinstalling.
        Dim Advice As String = "This could have occurred because of a unknown change on your computer. It is suggested that you firstly reboot your computer, if that fails then Reinstall Pastoral Care, then download and install the latest update. Reinstalling Pastoral Care will not remove any of your valuable church data. Before doing this it is recommended you backup your church data anyway, because you are unable to run Pastoral Care at this time, an external backup program is provided. This is found by activating the Pastoral Care Resource program found on your Windows desktop."
        err(area_it_came_from, ex, Advice, 0)
    End Sub
End Module
