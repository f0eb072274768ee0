' Fills program-wide shared values at startup. Set_Startup_Values sets the edition flags, file and
' folder names, update locations and the Process1 table of process names. Register_License assigns
' license keys for the FTP and Zip libraries and stores a mail key. Other code reads these values,
' for example the Splash form's Developer_Edition and Pre_Release checks, so they need to be set
' before that code runs.
Imports TXTextControl
Imports Xceed.Ftp
Imports Xceed.Zip
Module Startup_Config

    Public Sub Set_Startup_Values()
        Try

            ' With both False, the Splash form fades in and keeps the pre-release label hidden.
            Developer_Edition = False
            Pre_Release = False
            Pc = "Communicator"
            Help_file = "PC_communicator.chm"
            local_PC_Data_Folder = "Pastoral_Care_Communicator\"
            Pastoral_Care_Folder = "Pastoral_Care_14_Data\"
            Update_File_Info = "SOLTEREL_Versions.dat"
            Update_details = "RalvoZo.rtf"
            Update_folder_On_Net = "/SOLTEREL"
            Update_folder_User_Uploads = "/User_Uploads"
            Version_information = "4.0.0."
            Update_folder_SMS_On_Net = "/user_sms_records"
            Import_Test_File = "RALVOZO_EXPORT.DAT" ' file check for if directory importing folder has Pastoral Care files
            Update_Path_Folder = "Pastoral_Care_14_Data\Update\"
            Update_program = "SOLTEREL_Update.exe"
            Pastoral_Care_edition_for_registration = "SOLTEREL_Startup_Record"
            What_update_file_downloaded = "Communicator Start up Registration"
            Registration_path_on_new_domain = "/user_download_registrations"
            ' Indexes 0 to 11 fill twelve entries. If Process1 is shorter, the assignment throws
            ' and Email_Notice is left unset.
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
            Email_Notice = "RalvoZo.Exe"

        Catch ex As Exception
            ' Any exception is reported through err under "Startup Values". Values assigned before
            ' the failing line stay set.
            err("Startup Values", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Exceptions are swallowed without any report, so a failing assignment silently leaves the
    ''' later keys unset.
    ''' </summary>
    Public Sub Register_License()
        Try

            ' Ftp
            Xceed.Ftp.Licenser.LicenseKey = "XCEED-FTP-LICENSE-KEY"
            ' mailbee
            Mailbee_license = "MAILBEE-LICENSE-KEY"
            ' Zip
            Xceed.Zip.Licenser.LicenseKey = "XCEED-ZIP-LICENSE-KEY"

        Catch ex As Exception

        End Try
    End Sub

End Module
