''' <summary>
''' Runs the queue program's startup and holds its shared state as public module fields. main calls
''' the steps in a fixed order: Set_Startup_Values fills local_PC_Data_Folder, set_path1 uses it to
''' build Email_Data_Path, and Load_In_Setups then reads Email_Setup.dat from that folder.
''' find_local_drive, called from set_path1, picks the drive root that every other path is built on.
''' After setup, main gives MailBee the license key and writes a Queue_Active.Dat marker. Each
''' setting read from the setup file lands in one of the fields below, where the rest of the program
''' reads it.
''' </summary>
Module Startup_Shutdown

    Public Dtset_S_V As New Data.DataSet
    Public Carriage_R As String = vbCrLf
    Public show_plain_text_part, Windows_ReScale As Integer
    Public adoconnection As OleDb.OleDbConnection, Db_password As String, DB_Path As String
    Public MaxRowSV As Integer
    Public Carriage_R_D As String = vbCrLf & vbCrLf
    Public Hyper_link_view As Integer, Mailbee_license As String
    Public Pc As String
    Public local_PC_Data_Folder As String
    Public PassA As String
    Public PassB As String
    Public PassC As String
    Public PassD As String
    Public PassE As String
    Public PassF As String
    Public PassG As String
    Public PassH As String
    Public pass1 As Integer
    Public pass2 As Integer
    Public pass3 As Integer
    Public pass4 As Integer
    Public pass5 As Integer
    Public path As String
    Public Local_Path As String
    Public root_path As String
    Public local_data_drive As String
    Public local_setting_path As String
    Public Error_Log_Path As String

    Public Global_Table As System.Data.DataTable
    Public Global_DataGridView As System.Windows.Forms.DataGridView
    Public Email_Connection_Log_Path As String
    Public Email_Failed_Log_Path As String
    Public Email_To_Send_Path As String
    Public Email_Error_Send_Path As String
    Public Email_Retrieve_Path As String
    Public Email_Active_Edit_Path As String
    Public Email_Current_Edit_Path As String
    Public Email_Data_Path As String
    Public Email_Queue_Edit As String
    Public Email_Count As Integer

    Public Smtp_server As String
    Public Server_Authentication As Integer
    Public Mail_User_Name As String
    Public Mail_Password As String
    Public mail_Authentication As Integer
    Public Mail_Option As Integer
    Public Auto_Port_SSL As Integer
    Public SSL_Mode As Integer
    Public SSL_Option As Integer
    Public Port As Integer
    Public Chunking As Integer

    Public Email_Address As String
    Public Email_Name As String
    Public Email_Delay As Integer
    Public Email_Delay_Email As String
    Public Email_delay_Time As String
    Public Email_Restriction As Integer
    Public Email_Restriction_Amount As Integer

    Public Help_ID_To_Load As String
    Public Developer_Edition As Integer
    Public failed_to_Send As Integer


    Public Help_file As String
    Public Auto_Start_Send As Integer
    Public Dummy As System.EventArgs

    Public Reload_Email_List As Integer
    Public Cancel_Email As Integer
    Public Email_Delay_Count As Integer, Email_Total_Count As Integer

    Public Email_To_Edit As String
    Public Email_To_Edit_Path As String
    Public Edit_Mode As Integer
    Public local_Data_Saving_Folder As String
    Public Edit_Change As Integer
    Public window_height As Integer
    Public window_width As Integer
    Public window_left As Integer
    Public window_top As Integer
    Public Reset_Email_Status As Integer
    Public Top_Most_Reactivate As Integer
    Public Major_Edit_Change As Integer
    Public Lower_created_file_number As Integer
    Public Higher_created_file_number As Integer
    Public turned_off_hyper_link As Integer
    Public setup_path_once As Integer

    ''' <summary>
    ''' The order of calls matters: set_path1 needs local_PC_Data_Folder, and Load_In_Setups needs
    ''' Email_Data_Path. Load_In_Setups has no handler of its own, so a bad setup line ends up in
    ''' this Catch.
    ''' </summary>
    Public Sub main()
        Try
            Scale_Mode_Determine()

            Set_Startup_Values()
            Register_License()
            set_path1()
            Load_In_Setups()
            ' Register_License has already filled Mailbee_license, so the key is set before any
            ' MailBee use.
            MailBee.Global.LicenseKey = Mailbee_license

            ' The StreamWriter(path) constructor overwrites any existing marker, so the file ends
            ' up holding only "Queue Active".
            Dim factive As New System.IO.StreamWriter(Email_Data_Path & "Queue_Active.Dat")
            factive.Write("Queue Active")
            factive.Close()
            factive.Dispose()

        Catch ex As Exception
            err("Sub Main", ex, "", 0)
        End Try
    End Sub
    Public Sub Load_In_Setups()
        Dim setup_file As String

        ' A Sending_Emails.Dat left from an earlier run is removed before settings are loaded.
        If System.IO.File.Exists(Email_Data_Path & "Sending_Emails.Dat") = True Then
            System.IO.File.Delete(Email_Data_Path & "Sending_Emails.Dat")
        End If

        setup_file = Email_Data_Path & "Email_Setup.dat"
        If System.IO.File.Exists(setup_file) = True Then
            ' Lines are read positionally, one value per line, so this order must match the order
            ' the file was written in. Integer fields take the text through Visual Basic's
            ' implicit conversion, so a non-numeric line throws.
            Dim frd As New System.IO.StreamReader(setup_file)

            Smtp_server = frd.ReadLine
            Server_Authentication = frd.ReadLine
            Mail_User_Name = frd.ReadLine
            Mail_Password = frd.ReadLine
            mail_Authentication = frd.ReadLine
            Mail_Option = frd.ReadLine
            Auto_Port_SSL = frd.ReadLine
            SSL_Mode = frd.ReadLine
            SSL_Option = frd.ReadLine
            Port = frd.ReadLine
            Chunking = frd.ReadLine

            Email_Address = frd.ReadLine
            Email_Name = frd.ReadLine
            Email_Delay = frd.ReadLine
            Email_Delay_Email = frd.ReadLine
            Email_delay_Time = frd.ReadLine
            Email_Restriction = frd.ReadLine
            Email_Restriction_Amount = frd.ReadLine
            Auto_Start_Send = frd.ReadLine

            DB_Path = frd.ReadLine


            ' These two values sit after DB_Path, as the last two lines read from the file.
            Lower_created_file_number = frd.ReadLine
            Higher_created_file_number = frd.ReadLine


            frd.Close()
            frd.Dispose()
            ' Unless Developer_Edition is nonzero, the setup file is deleted after one read, so it
            ' must be rewritten before every later launch.
            If Developer_Edition = 0 Then
                System.IO.File.Delete(setup_file)
            End If

        Else

            ' Without a setup file the program shows this message and End stops it at once, so
            ' main's later steps never run.
            MsgBox("The Pastoral Care Email Queue Program is launched from within Pastoral Care", MsgBoxStyle.Information, Pc)
            End

        End If
    End Sub

    Public Sub set_path1()

        ' root_path must be set before find_local_drive, which looks for local_data_drive.dat in
        ' this folder.
        root_path = System.Windows.Forms.Application.StartupPath & "\"
        find_local_drive()
        Local_Path = local_data_drive & local_PC_Data_Folder & "\"
        local_setting_path = local_data_drive & local_PC_Data_Folder & "\Local_settings\"

        Email_Connection_Log_Path = local_setting_path & "Email_Queue\Email_Log\Email_Connection\"
        Email_Failed_Log_Path = local_setting_path & "Email_Queue\Email_Log\Email_Failed\"
        Email_To_Send_Path = local_setting_path & "Email_Queue\Email_To_Send\"
        Email_Error_Send_Path = local_setting_path & "Email_Queue\Email_Error_Send\"
        Dim retrieve_path As String = local_setting_path & "Email_Queue\Email_Retrieve_View\"
        Email_Current_Edit_Path = local_setting_path & "Email_Queue\Email_Current_Edit\"
        Email_Data_Path = local_setting_path & "Email_Queue\"
        Email_Queue_Edit = local_setting_path & "Email_Queue\Email_Queue_Edit\"

        ' If Network.dat exists, its whole text becomes path, including any trailing line break.
        ' Otherwise path is the local data folder without a trailing backslash, which suits the
        ' "\Error_Log\" appended below.
        If System.IO.File.Exists(Local_Path & "local_settings\Network.dat") = True Then
            Dim fnetwork2 As New System.IO.StreamReader(Local_Path & "local_settings\Network.dat")
            path = fnetwork2.ReadToEnd
            fnetwork2.Close()
            fnetwork2.Dispose()
            Dim check_path = path
        Else
            path = local_data_drive & local_PC_Data_Folder
        End If

        local_Data_Saving_Folder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
        Error_Log_Path = path & "\Error_Log\"

    End Sub

    Public Sub find_local_drive()
        ' Any runtime error jumps to label 1234, which falls back to default_drive.
        On Error GoTo 1234
        Dim stest As String, local_file As String, found_drive As Boolean
        Dim default_drive, sresult As String
        local_Data_Saving_Folder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
        ' Takes the first three characters of the system directory, so "C:\Windows\system32" gives
        ' "C:\Pastoral_Care_Data\".
        default_drive = Microsoft.VisualBasic.Left(System.Environment.SystemDirectory, 3) & "Pastoral_Care_Data\"
        local_file = Windows.Forms.Application.StartupPath & "\USB_Deployment.Dat"
        ' When USB_Deployment.Dat sits beside the executable, the data drive is taken from the
        ' executable's own path rather than from a settings file.
        If System.IO.File.Exists(local_file) = True Then
            found_drive = False
            sresult = Windows.Forms.Application.StartupPath
            ' Scans back to the last backslash, keeping it, so a StartupPath of "E:\SOLTEREL" gives
            ' "E:\".
            For i = Len(sresult) To 0 Step -1
                stest = Mid(sresult, i, 1)
                If stest = "\" Then
                    local_data_drive = Microsoft.VisualBasic.Left(sresult, i)
                    found_drive = True
                    Exit For
                End If
            Next
            ' Leaves at once, so the settings-file lookup below never runs for a USB deployment.
            Exit Sub
        Else
            local_data_drive = default_drive
            local_file = root_path & "local_data_drive.dat"
            If System.IO.File.Exists(local_file) = True Then
                Dim fd_local_check As New System.IO.StreamReader(local_file)
                ' The first trimmed line of local_data_drive.dat overrides the default. A value
                ' shorter than three characters, such as "D:", is rejected and the default is
                ' kept.
                local_data_drive = Trim(fd_local_check.ReadLine)
                If Len(local_data_drive) < 3 Then
                    local_data_drive = default_drive
                End If
                fd_local_check.Close()
                fd_local_check.Dispose()
            Else
                local_data_drive = default_drive
            End If
        End If
        Exit Sub

1234:
        ' Reached only through On Error, so a failed read still leaves a usable drive path.
        local_data_drive = default_drive
    End Sub

End Module
