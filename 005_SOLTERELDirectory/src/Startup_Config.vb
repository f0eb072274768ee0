''' <summary>
''' Fills shared global settings at startup: edition flags, file and folder names, update locations,
''' a version prefix and a table of program process names. Register_License separately sets the keys
''' for the third-party components. Set_Startup_Values reports any failure through err, while
''' Register_License discards failures.
''' </summary>
Module Startup_Config

    Public Sub Set_Startup_Values()

        Try
            ' 0 means off here, while the splash treats -1 as on for these flags.
            Developer_Edition = 0 'YOU TURN ON

            Pre_Release = 0 'YOU TURN ON

            Pc = "Directory"
            Help_file = "PC_Directory.chm"
            local_PC_Data_Folder = "Pastoral_Care_Directory" & "\"
            Pastoral_Care_Folder = "Pastoral_Care_14_Data" & "\"
            ' Runs after the two data folder names are assigned and before the update settings
            ' below are filled.
            Upgrade_Data_From_Old_Version()

            Update_File_Info = "SOLTEREL_Versions.dat"
            Update_details = "SOLTEREL_Directory.rtf"

            Update_folder_On_Net = "/SOLTEREL"

            Update_folder_User_Uploads = "/User_Uploads"

            Version_information = "8.0.0."

            Update_folder_SMS_On_Net = "/user_sms_records"
            Import_Test_File = "SOLTEREL_DIRECTORY.DAT"

            Update_Path_Folder = "Pastoral_Care_14_Data" & "\" & "Update" & "\"
            Update_program = "SOLTEREL_Update.exe"


            ' Twelve process names fill slots 0 to 11, so Process1 must have room for index 11.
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
            '      SHUT DOWN SERVER THEN TURN OFF

            Email_Notice = "SOLTEREL_Directory.Exe"

        Catch ex As Exception
            err("Startup Values", ex, "", 0)
        End Try
    End Sub


    Public Sub Register_License()
        Try

            ' Any exception raised while setting these keys is caught and discarded without a
            ' report.
            Mailbee_license = "YOUR-MAILBEE-LICENSE-KEY"
            Xceed.Ftp.Licenser.LicenseKey = "YOUR-XCEED-FTP-LICENSE-KEY"
            Xceed.Zip.Licenser.LicenseKey = "YOUR-XCEED-ZIP-LICENSE-KEY"

        Catch ex As Exception

        End Try
    End Sub
End Module
