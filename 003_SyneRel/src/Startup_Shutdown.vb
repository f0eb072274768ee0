' Starts the cloud host program. Sub main runs a fixed chain of startup checks: it resolves
' folders, verifies the OS, font, installation and registration, loads settings from small
' line-based .dat files, offers an update if one is due, then hands control to Application.Run on
' the background form. All shared state lives in public module fields. set_Root_Path,
' find_local_drive and set_path1 fill the path fields that almost every later step reads, so those
' three must run before anything that touches local_setting_path, PC_local_Settings_path or
' Global_Path. A missing optional settings file falls back to defaults, while missing installation
' files end the program through End after a message. End_Program holds the shutdown steps.
Imports System.Data.OleDb
Imports System.IO
''' <summary>
''' Members of a Module are shared, and these Public ones can be read and written from anywhere in
''' the program, which is how the startup steps pass results to one another.
''' </summary>
Module Startup_Shutdown
    Public Dtset_S_E_NW2 As New System.Data.DataSet
    Public C3_church As Integer
    Public Evaluation_Days_Period As Integer
    Public Temp_Key_Days_Period As Integer
    Public Dropbox_Download_Folder_On_Net As String
    Public Dropbox_Installer_File As String
    Public DropBox_Download_Installation As Integer
    Public Anydesk_Download_Folder_On_Net As String
    Public Anydesk_Installer_File As String
    Public anydesk_Download_Installation As Integer
    Public PC_Cloud_Folder_memory As String
    Public Run_Activated_mode As Integer
    Public Local_User_Updated_By As String
    Public Standalone_Local_Host_Path As String
    Public Password_Active As Integer
    Public local_update_mode As Integer
    Public Update_launched_from_Main_Menu As Integer
    Public Email_Sent_Current_Session As Integer
    Public Email_Sent_Current_Session_Full As Integer
    Public Auto_Restart_Go As Integer
    Public Host_Update_Done As Integer
    Public Assistant_Setting_up As Integer
    Public Setup_Run_Start As Integer
    Public Last_Monitor_Update As System.DateTime
    Public Monitor_Email_Address1 As String
    Public Monitor_Email_Address2 As String
    Public Monitor_Email_Address3 As String
    Public Monitor_Email_Address4 As String
    Public Monitor_Email_message As String
    Public Monitor_Time As System.DateTime
    Public Package_Path As String
    Public Mailbee_license As String
    Public Error_Watch_Display As Integer
    Public MaxrowsGSE As Integer
    Public Wait_for_Dropbox_sync As Integer
    Public SE_dsNewRow_NW2 As DataRow
    Public dataAdapterE_NW2 As OleDbDataAdapter
    Public Backup_Folder As String
    Public Manage_Record_path As String
    Public History_Folder As String
    Public roster_day_position As Integer
    Public roster_month_position As Integer
    Public Syncing_delay_active As Integer
    Public Guest_Time_Stamp As Date
    Public DB_Time_Stamp As Date
    Public Year_Date_Format_In_Two_Digits As Boolean
    Public Record_Date As DateTime
    Public DB_SQL_Date As String
    Public DB_Save_Date As String
    Public Startup_Help_PDF As String
    Public DB_path As String
    Public Reseller_Mode As Integer
    Public PC_Master_Program As String
    Public Windows_ReScale As Integer
    Public Cloud_setup_change As Integer
    Public Drop_Box_Top_Folder_memory As String
    Public Users_Change As Integer
    Public Evaluation_expired As Integer
    Public Program_name As String
    Public Online_Has_Been_Activated As Integer
    Public Server_Session_Active As Integer
    Public Setup_change As Integer
    Public Append_Record As Integer
    Public Conflict_Decision_Global As Integer
    Public Conflict_Decision_Global_How As Integer
    Public Conflict_Decision_Global_Append As Integer
    Public Current_Church_Name As String
    Public Pause_Events_while_Zipping As Integer
    Public Update_Info_Folder As String
    Public Main_Host_Window_State As Integer
    Public Update_Queue_Temp_Folder As String
    Public Pastoral_Care_edition_for_registration As String
    Public What_update_file_downloaded As String
    Public Registration_path_on_new_domain As String
    Public Pastoral_Care_Main_Program As String
    Public allow_Errors As Integer
    Public Updates_Auto As Integer
    Public Updates_Check_Days As Integer
    Public Update_Path As String
    Public Update_File_Info As String
    Public Update_details As String
    Public Update_folder_On_Net As String
    Public Version_information As String
    Public Update_Path_Folder As String
    Public Update_program As String
    Public Conflict_Happened As Integer
    Public Family_Primary_Setup_conflict As Integer
    Public surname_locked As Integer
    Public family_deleted_details As String
    Public Family_File_Deleted As Integer
    Public Custom_Letter_Path As String
    Public Email_path As String
    Public Email_Signature_Path As String
    Public Sms_Path As String
    Public Custom_Report_Path As String
    Public Audio_Path As String
    Public Current_Unpacked_file As String
    Public CarePlus_Path As String
    Public Note_Book_Path As String
    Public Portrait_Path As String
    Public PC_Cloud_Folder As String
    Public Permanent_Church_Key As String
    Public PC_local_Settings_path As String
    Public Compile_Folder As String
    Public Compack_Folder As String
    Public Mac_address As String
    Public Time_Stamp As String
    Public New_File_Active As Integer
    Public Surname_Id As Integer
    Public Update_Fm_File() As String
    Public Update_In_File() As String
    Public Update_Fm_Area() As Integer
    Public Update_In_Area() As Integer
    Public Update_DB() As Integer
    Public Update_Type() As Integer
    Public Update_User() As String
    Public Update_Family_ID() As Integer
    Public Update_Mac_address() As String
    Public Auto_Run1 As Integer
    Public Auto_Run2 As Integer
    Public Auto_Run3 As Integer
    Public Cloud_failed As Integer
    Public Registered_Number As Integer
    Public Cloud_File_Id As Integer
    Public DB_Folder As String
    Public Current_Host_Version As Single
    Public Current_opened_DB As Integer
    ''' <summary>
    ''' Each record kind has three parallel arrays (…_Mac, Old_ID_…, New_ID_…) declared with upper
    ''' bound -1, so they start with no elements: UBound returns -1 and any For 0 To UBound loop
    ''' over them runs zero times until they are grown.
    ''' </summary>
    Public New_ID_Person_File_Mac(-1) As String
    Public Old_ID_Person_File(-1) As Integer
    Public New_ID_Person_File(-1) As Integer
    Public New_ID_Family_File_Mac(-1) As String
    Public Old_ID_Family_File(-1) As Integer
    Public New_ID_Family_File(-1) As Integer
    Public New_ID_Roster_Person_File_Mac(-1) As String
    Public Old_ID_Roster_Person_File(-1) As Integer
    Public New_ID_Roster_Person_File(-1) As Integer
    Public New_ID_Roster_Date_File_Mac(-1) As String
    Public Old_ID_Roster_Date_File(-1) As Integer
    Public New_ID_Roster_Date_File(-1) As Integer
    Public New_ID_Roster_Team_File_Mac(-1) As String
    Public Old_ID_Roster_Team_File(-1) As Integer
    Public New_ID_Roster_Team_File(-1) As Integer
    Public New_ID_Roster_Project_File_Mac(-1) As String
    Public Old_ID_Roster_Project_File(-1) As Integer
    Public New_ID_Roster_Project_File(-1) As Integer
    Public New_ID_Roster_Duty_File_Mac(-1) As String
    Public Old_ID_Roster_Duty_File(-1) As Integer
    Public New_ID_Roster_Duty_File(-1) As Integer
    Public New_ID_Roster_Master_Duty_File_Mac(-1) As String
    Public Old_ID_Roster_Master_Duty_File(-1) As Integer
    Public New_ID_Roster_Master_Duty_File(-1) As Integer
    Public New_ID_Visitation_File_Mac(-1) As String
    Public Old_ID_Visitation_File(-1) As Integer
    Public New_ID_Visitation_File(-1) As Integer
    Public New_ID_Finance_File_Mac(-1) As String
    Public Old_ID_Finance_File(-1) As Integer
    Public New_ID_Finance_File(-1) As Integer
    Public New_ID_Roll_File_Mac(-1) As String
    Public Old_ID_Roll_File(-1) As Integer
    Public New_ID_Roll_File(-1) As Integer
    Public New_ID_Weekly_File_Mac(-1) As String
    Public Old_ID_Weekly_File(-1) As Integer
    Public New_ID_Weekly_File(-1) As Integer
    Public New_ID_Weekly_Sub_File_Mac(-1) As String
    Public Old_ID_Weekly_Sub_File(-1) As Integer
    Public New_ID_Weekly_Sub_File(-1) As Integer
    Public New_ID_Careplus_Application_File_Mac(-1) As String
    Public Old_ID_Careplus_Application_File(-1) As Integer
    Public New_ID_Careplus_Application_File(-1) As Integer
    Public New_ID_Careplus_Incident_File_Mac(-1) As String
    Public Old_ID_Careplus_Incident_File(-1) As Integer
    Public New_ID_Careplus_Incident_File(-1) As Integer
    Public New_ID_Careplus_Referee_File_Mac(-1) As String
    Public Old_ID_Careplus_Referee_File(-1) As Integer
    Public New_ID_Careplus_Referee_File(-1) As Integer
    Public New_ID_Careplus_Security_File_Mac(-1) As String
    Public Old_ID_Careplus_Security_File(-1) As Integer
    Public New_ID_Careplus_Security_File(-1) As Integer
    Public New_ID_Careplus_Compliance_File_Mac(-1) As String
    Public Old_ID_Careplus_Compliance_File(-1) As Integer
    Public New_ID_Careplus_Compliance_File(-1) As Integer
    Public New_ID_Careplus_Risk_File_Mac(-1) As String
    Public Old_ID_Careplus_Risk_File(-1) As Integer
    Public New_ID_Careplus_Risk_File(-1) As Integer
    Public New_ID_Careplus_Status_File_Mac(-1) As String
    Public Old_ID_Careplus_Status_File(-1) As Integer
    Public New_ID_Careplus_Status_File(-1) As Integer
    Public New_ID_Careplus_Review_File_Mac(-1) As String
    Public Old_ID_Careplus_Review_File(-1) As Integer
    Public New_ID_Careplus_Review_File(-1) As Integer
    Public New_ID_Careplus_Procedure_File_Mac(-1) As String
    Public Old_ID_Careplus_Procedure_File(-1) As Integer
    Public New_ID_Careplus_Procedure_File(-1) As Integer
    Public New_ID_Careplus_Event_File_Mac(-1) As String
    Public Old_ID_Careplus_Event_File(-1) As Integer
    Public New_ID_Careplus_Event_File(-1) As Integer
    Public New_ID_Careplus_Comment_File_Mac(-1) As String
    Public Old_ID_Careplus_Comment_File(-1) As Integer
    Public New_ID_Careplus_Comment_File(-1) As Integer
    Public New_ID_Careplus_Incident_Field_File_Mac(-1) As String
    Public Old_ID_Careplus_Incident_Field_File(-1) As Integer
    Public New_ID_Careplus_Incident_Field_File(-1) As Integer
    Public New_ID_Commitment_Record_File_Mac(-1) As String
    Public Old_ID_Commitment_Record_File(-1) As Integer
    Public New_ID_Commitment_Record_File(-1) As Integer
    Public New_ID_Commitment_List_Record_File_Mac(-1) As String
    Public Old_ID_Commitment_List_Record_File(-1) As Integer
    Public New_ID_Commitment_List_Record_File(-1) As Integer
    Public New_ID_Sponsor_Record_File_Mac(-1) As String
    Public Old_ID_Sponsor_Record_File(-1) As Integer
    Public New_ID_Sponsor_Record_File(-1) As Integer
    Public New_ID_Location_Record_File_Mac(-1) As String
    Public Old_ID_Location_Record_File(-1) As Integer
    Public New_ID_Location_Record_File(-1) As Integer
    Public New_ID_Officiating_Record_File_Mac(-1) As String
    Public Old_ID_Officiating_Record_File(-1) As Integer
    Public New_ID_Officiating_Record_File(-1) As Integer
    Public New_ID_Director_Record_File_Mac(-1) As String
    Public Old_ID_Director_Record_File(-1) As Integer
    Public New_ID_Director_Record_File(-1) As Integer
    Public New_ID_Interment_Record_File_Mac(-1) As String
    Public Old_ID_Interment_Record_File(-1) As Integer
    Public New_ID_Interment_Record_File(-1) As Integer
    Public New_ID_Suburb_Record_File_Mac(-1) As String
    Public Old_ID_Suburb_Record_File(-1) As Integer
    Public New_ID_Suburb_Record_File(-1) As Integer
    Public New_ID_Marriage_Record_File_Mac(-1) As String
    Public Old_ID_Marriage_Record_File(-1) As Integer
    Public New_ID_Marriage_Record_File(-1) As Integer
    Public New_ID_Funeral_Record_File_Mac(-1) As String
    Public Old_ID_Funeral_Record_File(-1) As Integer
    Public New_ID_Funeral_Record_File(-1) As Integer
    Public New_ID_Occupation_Record_File_Mac(-1) As String
    Public Old_ID_Occupation_Record_File(-1) As Integer
    Public New_ID_Occupation_Record_File(-1) As Integer
    Public New_ID_Status_Record_File_Mac(-1) As String
    Public Old_ID_Status_Record_File(-1) As Integer
    Public New_ID_Status_Record_File(-1) As Integer
    Public New_ID_Groups_Record_File_Mac(-1) As String
    Public Old_ID_Groups_Record_File(-1) As Integer
    Public New_ID_Groups_Record_File(-1) As Integer
    Public New_ID_Ministry_Record_File_Mac(-1) As String
    Public Old_ID_Ministry_Record_File(-1) As Integer
    Public New_ID_Ministry_Record_File(-1) As Integer
    Public New_ID_In_Date_Record_File_Mac(-1) As String
    Public Old_ID_In_Date_Record_File(-1) As Integer
    Public New_ID_In_Date_Record_File(-1) As Integer
    Public New_ID_Flexi_Record_File_Mac(-1) As String
    Public Old_ID_Flexi_Record_File(-1) As Integer
    Public New_ID_Flexi_Record_File(-1) As Integer
    Public New_ID_Family_Group_Record_File_Mac(-1) As String
    Public Old_ID_Family_Group_Record_File(-1) As Integer
    Public New_ID_Family_Group_Record_File(-1) As Integer
    Public New_ID_Family_Date_Record_File_Mac(-1) As String
    Public Old_ID_Family_Date_Record_File(-1) As Integer
    Public New_ID_Family_Date_Record_File(-1) As Integer
    Public New_ID_Medical_Record_File_Mac(-1) As String
    Public Old_ID_Medical_Record_File(-1) As Integer
    Public New_ID_Medical_Record_File(-1) As Integer
    Public New_ID_Relationship_Record_File_Mac(-1) As String
    Public Old_ID_Relationship_Record_File(-1) As Integer
    Public New_ID_Relationship_Record_File(-1) As Integer
    Public New_ID_List_Record_File_Mac(-1) As String
    Public Old_ID_List_Record_File(-1) As Integer
    Public New_ID_List_Record_File(-1) As Integer
    Public New_ID_Relationship_Match_Mac(-1) As String
    Public Old_ID_Relationship_Match(-1) As Integer
    Public New_ID_Relationship_Match(-1) As Integer
    Public New_ID_Venue_Booking_Match_Mac(-1) As String
    Public Old_ID_Venue_Booking_Match(-1) As Integer
    Public New_ID_Venue_Booking_Match(-1) As Integer
    Public New_ID_Booking_Room_Match_Mac(-1) As String
    Public Old_ID_Booking_Room_Match(-1) As Integer
    Public New_ID_Booking_Room_Match(-1) As Integer
    Public New_ID_Booking_Venue_Match_Mac(-1) As String
    Public Old_ID_Booking_Venue_Match(-1) As Integer
    Public New_ID_Booking_Venue_Match(-1) As Integer
    Public New_ID_Booking_Admin_Match_Mac(-1) As String
    Public Old_ID_Booking_Admin_Match(-1) As Integer
    Public New_ID_Booking_Admin_Match(-1) As Integer
    Public New_ID_Booking_Event_Match_Mac(-1) As String
    Public Old_ID_Booking_Event_Match(-1) As Integer
    Public New_ID_Booking_Event_Match(-1) As Integer
    Public New_ID_Library_Project_Mac(-1) As String
    Public Old_ID_Library_Project(-1) As Integer
    Public New_ID_Library_Project(-1) As Integer
    Public New_ID_Library_Asset_Mac(-1) As String
    Public Old_ID_Library_Asset(-1) As Integer
    Public New_ID_Library_Asset(-1) As Integer
    Public New_ID_Library_Catagory_Mac(-1) As String
    Public Old_ID_Library_Catagory(-1) As Integer
    Public New_ID_Library_Catagory(-1) As Integer
    Public New_ID_Library_Resource_Mac(-1) As String
    Public Old_ID_Library_Resource(-1) As Integer
    Public New_ID_Library_Resource(-1) As Integer
    Public New_ID_Library_History_Mac(-1) As String
    Public Old_ID_Library_History(-1) As Integer
    Public New_ID_Library_History(-1) As Integer
    Public New_ID_Filters_Sort_Mac(-1) As String
    Public Old_ID_Filters_Sort(-1) As Integer
    Public New_ID_Filters_Sort(-1) As Integer
    Public New_ID_Filters_Mac(-1) As String
    Public Old_ID_Filters(-1) As Integer
    Public New_ID_Filters(-1) As Integer
    Public New_ID_Asset_Category_Mac(-1) As String
    Public Old_ID_Asset_Category(-1) As Integer
    Public New_ID_Asset_Category(-1) As Integer
    Public New_ID_Asset_Status_Mac(-1) As String
    Public Old_ID_Asset_Status(-1) As Integer
    Public New_ID_Asset_Status(-1) As Integer
    Public New_ID_Asset_Location_Mac(-1) As String
    Public Old_ID_Asset_Location(-1) As Integer
    Public New_ID_Asset_Location(-1) As Integer
    Public New_ID_Department_Mac(-1) As String
    Public Old_ID_Department(-1) As Integer
    Public New_ID_Department(-1) As Integer
    Public New_ID_Class_Mac(-1) As String
    Public Old_ID_Class(-1) As Integer
    Public New_ID_Class(-1) As Integer
    Public New_ID_Asset_Record_File_Mac(-1) As String
    Public Old_ID_Asset_Record_File(-1) As Integer
    Public New_ID_Asset_Record_File(-1) As Integer
    Public New_ID_Class_Student_id_Mac(-1) As String
    Public Old_ID_Class_Student_id(-1) As Integer
    Public New_ID_Class_Student_id(-1) As Integer
    Public New_ID_Class_Adult_id_Mac(-1) As String
    Public Old_ID_Class_Adult_id(-1) As Integer
    Public New_ID_Class_Adult_id(-1) As Integer
    Public New_ID_Class_Teacher_id_Mac(-1) As String
    Public Old_ID_Class_Teacher_id(-1) As Integer
    Public New_ID_Class_Teacher_id(-1) As Integer
    ''' <summary>
    ''' Indexed by the first number on each Conflict_Decisions.dat line other than 0, which must lie
    ''' from 1 to 31. Lines with index 0 set the Conflict_Decision_Global fields instead, so slot 0
    ''' is never written by Load_In_Setups.
    ''' </summary>
    Public Conflict_Decisions(31) As Integer
    Public Backup_Data(,) As Integer = New Integer(6, 2) {}
    Public Other_Data(4) As Integer
    Public Dtset_S_V As New System.Data.DataSet
    Public Dtset_S_V2 As New System.Data.DataSet
    Public Global_listbox As New ListBox
    ''' <summary>
    ''' CRLF, used to join the lines of the monitor message; Carriage_R_D holds two of them and
    ''' separates paragraphs in this module's message boxes.
    ''' </summary>
    Public Carriage_R As String = Chr(13) & Chr(10)
    Public Carriage_R_D As String = Chr(13) & Chr(10) & Chr(13) & Chr(10)
    Sub main()
        Try
            Dim time_delay As Integer
            ' Timer returns seconds since midnight as a Single. Stored here in an Integer
            ' (rounded) plus 2, it marks the earliest second at which the background window may
            ' open, counted from the start of the checks below.
            time_delay = timer()
            time_delay = time_delay + 2
            Scale_Mode_Determine()
            Test_OS_Version()
            Test_Arial_Font()
            ' Order matters. set_Root_Path fills DB_path, which find_local_drive reads to locate
            ' its override file. set_path1 then builds local_setting_path and
            ' PC_local_Settings_path, which test_Auto_start, Check_If_Standard_Dropbox_Has_Changed
            ' and Setup_Registration_Status read.
            set_Root_Path()
            Set_Startup_Values()
            Register_License()
            ' set_path1 calls find_local_drive again itself, with the same inputs, so both calls
            ' give the same root.
            find_local_drive()
            set_path1()
            Check_If_Standard_Dropbox_Has_Changed()
            test_Auto_start()
            Setup_Registration_Status()
            Open_Splash()

            ' May block in a modal dialog when the computer booted, or the stored stamp was
            ' written, within the last two minutes.
            Check_If_Start_Delay_is_Needed()

            Check_pc_version()
            ' Runs before Test_if_activated, which ends the program if the global database is
            ' still absent after this copy attempt.
            Install_Global_db_if_it_doesnt_exist()
            Get_date_format_for_Roster()
            ' Load_In_Setups also migrates older settings, loads the user list and loads the
            ' conflict decisions. Every file it reads sits under local_setting_path, so it must
            ' come after set_path1.
            Load_In_Setups()
            Test_if_activated()
            Open_Global_Database_first_Time()
            ' Get_Update_Details supplies Updates_Auto and Updates_Check_Days, which
            ' Check_For_Update reads on the next line, so these two calls keep this order.
            Get_Update_Details()
            Check_For_Update()
            Check_for_Startup_registration()
            load_Church_Names()
            save_version_number()

            Retrieve_Monitor()
            Confirm_Time_Startup_program_exists()

            Test_Region_Correct_Date_Format()
            If Developer_Edition = 0 Then
                ' The wait runs only outside the developer edition and keeps the splash up until
                ' Timer passes time_delay. The second condition ends the loop early if Timer wraps
                ' to zero at midnight, because Timer then lies more than four seconds below
                ' time_delay. Example: checks starting at 100.4 s give time_delay 102, so the loop
                ' spins until Timer exceeds 102. Sleep(20) keeps the loop from using a full core
                ' while DoEvents keeps the splash responsive.
                Do While time_delay >= timer() And timer() >= time_delay - 4
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(20)
                Loop
            End If
            ' The background window holds the host's controls and keeps the program running.
            open_background_window_to_load_controls()
            Application.Run(Startup_Background)
        Catch ex As Exception
            ' Any exception from the startup steps lands here, is recorded under code 11 and
            ' reported through err. Because it skips Application.Run, the host does not start.
            Error_Record(11, ex)
            err("Sub Main", ex, "", 0)
        End Try

    End Sub
    Public Dtset_S_E As New System.Data.DataSet

    ''' <summary>
    ''' Detects a fresh boot, or a recent stamp file, and if either falls within the last two
    ''' minutes shows the DropBox_syncing dialog before startup goes on.
    ''' </summary>
    Public Sub Check_If_Start_Delay_is_Needed()
        Try

            ' The check runs only while the tick count is non-negative and at most 1,000,000,000
            ' ms, about 11.6 days of uptime. Outside that range the whole block is skipped,
            ' including the reset of Wait_for_Dropbox_sync.
            If Environment.TickCount <= 1000000000 _
                And Environment.TickCount >= 0 Then
                Dim start_tested As System.DateTime
                Dim new_time As System.DateTime
                Dim time_start_test As Integer
                time_start_test = Environment.TickCount
                ' t - 2t is -t, so this subtracts the milliseconds since boot from now and gives
                ' the moment the computer started.
                start_tested = System.DateTime.Now.AddMilliseconds(time_start_test - time_start_test * 2)
                Try
                    ' The stamp file's first line is converted to a date. A missing file, or one
                    ' whose line fails to convert, counts as an hour ago, which is never recent
                    ' enough to trigger the dialog by itself.
                    If File.Exists(PC_local_Settings_path & "Local_PC_Startup_Time_Stamp.dat") Then
                        Try
                            Dim objReader As New StreamReader(PC_local_Settings_path & "Local_PC_Startup_Time_Stamp.dat")
                            Dim stamp_line As String = objReader.ReadLine
                            objReader.Close()
                            objReader.Dispose()
                            New_Time = stamp_line
                        Catch ex As Exception
                            New_Time = DateAndTime.Now.AddMinutes(-60)
                        End Try
                    Else
                        New_Time = DateAndTime.Now.AddMinutes(-60)
                    End If
                Catch ex As Exception
                    Error_Record(98, ex)
                End Try
                Dim Current_Time As System.DateTime
                Current_Time = DateAndTime.Now
                ' Moving now back two minutes makes the test true when the boot time or the stored
                ' stamp lies within the last two minutes, or in the future. Example: booted 90
                ' seconds ago, start_tested is now-90 s and Current_Time is now-120 s, which is
                ' earlier, so the dialog is shown.
                Current_Time = Current_Time.AddMinutes(-2)
                If Current_Time < start_tested _
                    Or Current_Time < New_Time Then
                    unload_Splash = -1
                    unload_Splash = -1
                    DropBox_syncing.ShowDialog()
                    ' A pass1 of -1 from the dialog returns at once and leaves
                    ' Wait_for_Dropbox_sync unchanged. Any other result falls through and clears
                    ' it.
                    If pass1 = -1 Then
                        CursorFree()
                        Exit Sub
                    End If
                End If
                Wait_for_Dropbox_sync = 0
            End If
        Catch ex As Exception
            Error_Record(99, ex)
        End Try
100:
    End Sub
    ''' <summary>
    ''' Warns without stopping when the culture and its short date pattern disagree: an en-AU
    ''' culture whose pattern starts with M, or an en-US culture whose pattern starts with D. No
    ''' other culture is tested.
    ''' </summary>
    Public Sub Test_Region_Correct_Date_Format()
        Dim Region As String
        Dim date_format As String
        Region = Globalization.CultureInfo.CurrentCulture.ToString
        date_format = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        If Region = "en-AU" Then
            If Left1(date_format.ToUpper, 1) = "M" Then
                unload_Splash = -1
                MsgBox("Currently you have your Windows Regional settings set so that the Country is Australian and the Date format is American." & Carriage_R_D & "This setting will confuse Pastoral Care as it will not be sure if its working in American mode or Australian Mode." & Carriage_R_D & "The solution is go into the Windows Control panel and select from the drop down country list which country you are running this workstation on. Once you select the correct country the date and time formats will be automatically selected for that country.", MsgBoxStyle.Information, Pc)
            End If
        End If
        If Region = "en-US" Then
            If Left1(date_format.ToUpper, 1) = "D" Then
                unload_Splash = -1
                MsgBox("Currently you have your Windows Regional settings set so that the Country is the United States and the Date format set to Australian." & Carriage_R_D & "This setting will confuse Pastoral Care as it will not be sure if its working in American mode or Australian Mode." & Carriage_R_D & "The solution is go into the Windows Control panel and select from the drop down country list which country you are running this workstation on. Once you select the correct country the date and time formats will be automatically selected for that country.", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub
    Public Sub Check_If_Standard_Dropbox_Has_Changed()
        If File.Exists(local_setting_path & "New_Dropbox_Path.dat") Then
            Dim objReader1 As New StreamReader(local_setting_path & "New_Dropbox_Path.dat")
            Dim temp_culture As Integer
            temp_culture = objReader1.ReadLine
            objReader1.Close()
            objReader1.Dispose()
            PC_Cloud_Folder = temp_culture & "_" & PC_Cloud_Folder_memory
        End If
    End Sub
    ''' <summary>
    ''' Loads the monitor settings from three files under local_setting_path, each file with its own
    ''' fallback when it is absent.
    ''' </summary>
    Public Sub Retrieve_Monitor()
        If File.Exists(local_setting_path & "Host_Monitor.dat") Then
            ' Line layout: four e-mail addresses, then the monitor time. A time that fails to
            ' convert becomes now.
            Dim objReader As New StreamReader(local_setting_path & "Host_Monitor.dat")
            Monitor_Email_Address1 = objReader.ReadLine
            Monitor_Email_Address2 = objReader.ReadLine
            Monitor_Email_Address3 = objReader.ReadLine
            Monitor_Email_Address4 = objReader.ReadLine
            Try
                Monitor_Time = objReader.ReadLine
            Catch ex As Exception
                Monitor_Time = DateAndTime.Now
            End Try
            objReader.Close()
            objReader.Dispose()
        Else
            Monitor_Email_Address1 = ""
            Monitor_Email_Address2 = ""
            Monitor_Email_Address3 = ""
            Monitor_Email_Address4 = ""
        End If
        ' Every line of the message file is kept, joined to the previous ones with CRLF. The lines
        ' are appended to whatever Monitor_Email_message already holds.
        If File.Exists(local_setting_path & "Host_Monitor_message.dat") Then
            Dim temp_read As String
            Dim objReader As New StreamReader(local_setting_path & "Host_Monitor_message.dat")
            Do While objReader.Peek <> -1
                temp_read = objReader.ReadLine
                If Len(Monitor_Email_message) > 0 Then
                    Monitor_Email_message = Monitor_Email_message & Carriage_R & temp_read
                Else
                    Monitor_Email_message = temp_read
                End If
            Loop
            objReader.Close()
            objReader.Dispose()
        Else
            Monitor_Email_message = ""
        End If
        ' A missing last-update file, or one that fails to read or convert, sets
        ' Last_Monitor_Update fifty days back.
        If File.Exists(local_setting_path & "Last_Monitor_Time.dat") Then
            Try
                Dim objReader As New StreamReader(local_setting_path & "Last_Monitor_Time.dat")
                Last_Monitor_Update = objReader.ReadLine
                objReader.Close()
                objReader.Dispose()
            Catch ex As Exception
                Last_Monitor_Update = DateAndTime.Now.AddDays(-50)
            End Try
        Else
            Last_Monitor_Update = DateAndTime.Now.AddDays(-50)
        End If
    End Sub
    ''' <summary>
    ''' Copies the stamp program from the program folder into the current user's Startup folder. It
    ''' does so only when neither that program nor the matching .lnk is already there, so an
    ''' existing shortcut also prevents the copy. Lookup or copy errors are logged under code 12 and
    ''' startup continues.
    ''' </summary>
    Public Sub Confirm_Time_Startup_program_exists()
        Dim source_exist As String
        Dim destination_exist As String
        Dim folder_temp As String
        Dim time_stamp_file_path As String
        time_stamp_file_path = Application.StartupPath & "\Pastoral_Care_Start_Time_Stamp.exe"
        Try
            folder_temp = ListFolder(Environment.SpecialFolder.Startup)
            destination_exist = folder_temp & "\Pastoral_Care_Start_Time_Stamp.exe"
            source_exist = folder_temp & "\Pastoral_Care_Start_Time_Stamp_Shortcut.lnk"
            If File.Exists(destination_exist) = False And File.Exists(source_exist) = False Then File.Copy(time_stamp_file_path, destination_exist)
        Catch ex As Exception
            Error_Record(12, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the path of the given special folder from Environment.GetFolderPath. The return type
    ''' is Object, and callers assign it to a String.
    ''' </summary>
    Public Function ListFolder(
    ByVal folder_type As Environment.SpecialFolder) As Object

        Dim folder_path As String = folder_type.ToString & ":"

        Return Environment.GetFolderPath(folder_type)

    End Function

    ''' <summary>
    ''' Migrates host settings files into local_setting_path from older folders. It returns at once
    ''' if Cloud_Host.dat is already there.
    ''' </summary>
    Public Sub Check_Cloud_Conversion()
        ' With On Error Resume Next, a failed path step or copy is skipped and execution goes on
        ' with the next statement.
        On Error Resume Next
        Dim previous_path As String
        Dim temp_path As String
        previous_path = ""
        If File.Exists(local_setting_path & "Cloud_Host.dat") = True Then Exit Sub
        ' Five source folders are tried in order: the settings path and the standalone path with
        ' _14 changed to _12, then the same two with _14 changed to _13, then the standalone host
        ' path unchanged. Each file is copied only while the destination lacks it, so the first
        ' folder in this order that holds a file supplies it, and later folders never overwrite
        ' it.
        For i = 1 To 5
            temp_path = ""
            If i = 1 Then temp_path = local_setting_path.Replace("_14", "_12")
            If i = 2 Then temp_path = Standalone_Local_Host_Path.Replace("_14", "_12")
            If i = 3 Then temp_path = local_setting_path.Replace("_14", "_13")
            If i = 4 Then temp_path = Standalone_Local_Host_Path.Replace("_14", "_13")
            If i = 5 Then temp_path = Standalone_Local_Host_Path
            'first test for the cloud host
            If File.Exists(temp_path & "Cloud_Host.dat") Then
                If File.Exists(local_setting_path & "Cloud_Host.dat") = True Then
                Else
                    File.Copy(temp_path & "Cloud_Host.dat", local_setting_path & "Cloud_Host.dat")
                    ' Flags that Cloud_Host.dat was copied during this run.
                    Host_Update_Done = -1
                End If
            End If
            If File.Exists(temp_path & "Cloud_Host_Auto_Start.dat") Then
                If File.Exists(local_setting_path & "Cloud_Host_Auto_Start.dat") = True Then
                Else
                    File.Copy(temp_path & "Cloud_Host_Auto_Start.dat", local_setting_path & "Cloud_Host_Auto_Start.dat")
                End If
            End If
            If File.Exists(temp_path & "Cloud_Users.dat") Then
                If File.Exists(local_setting_path & "Cloud_Users.dat") = True Then
                Else
                    File.Copy(temp_path & "Cloud_Users.dat", local_setting_path & "Cloud_Users.dat")
                End If
            End If
            If File.Exists(temp_path & "Error_Email.dat") Then
                If File.Exists(local_setting_path & "Error_Email.dat") = True Then
                Else
                    File.Copy(temp_path & "Error_Email.dat", local_setting_path & "Error_Email.dat")
                End If
            End If
            If File.Exists(temp_path & "Error_Full_Email.dat") Then
                If File.Exists(local_setting_path & "Error_Full_Email.dat") = True Then
                Else
                    File.Copy(temp_path & "Error_Full_Email.dat", local_setting_path & "Error_Full_Email.dat")
                End If
            End If
            If File.Exists(temp_path & "Host_Monitor.dat") Then
                If File.Exists(local_setting_path & "Host_Monitor.dat") = True Then
                Else
                    File.Copy(temp_path & "Host_Monitor.dat", local_setting_path & "Host_Monitor.dat")
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets root_path to the program folder with a trailing backslash, and DB_path to that folder's
    ''' parent plus PC_Master_Program. Both separators count when searching. Example: startup path
    ''' C:\Apps\Host has its last backslash at position 8, so DB_path becomes C:\Apps\ followed by
    ''' PC_Master_Program.
    ''' </summary>
    Public Sub set_Root_Path()
        Dim i As Integer
        Dim Working_Path As String
        root_path = Application.StartupPath & "\"
        Working_Path = Application.StartupPath
        For i = Len(Working_Path) To 1 Step -1
            If Mid(Working_Path, i, 1) = "\" OrElse Mid(Working_Path, i, 1) = "/" Then
                DB_path = Left(Working_Path, i) & PC_Master_Program
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds a label with a 10-point Arial font. If that throws, the program shows a message and
    ''' ends through End.
    ''' </summary>
    Public Sub Test_Arial_Font()
        Try
            Dim test_label As New Label
            test_label.Text = "test"
            test_label.Font = New System.Drawing.Font("Arial", 10)
        Catch ex As Exception
            unload_Splash = -1
            MsgBox("This program is unable to start because the Font Arial Regular is not available on this computer." & Carriage_R_D & "Arial Regular is a system font which needs to be reinstalled. To confirm this open a word processor and see if you are able to use the Arial Regular font." & Carriage_R_D & "This program is now going to shutdown.", MsgBoxStyle.Information, Pc)
            End
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites Cloud_Host_Version.dat with the number from find_Version on every start. A write
    ''' failure is logged under code 13 and startup continues.
    ''' </summary>
    Public Sub save_version_number()
        Try
            Dim version As Integer
            version = find_Version()
            Dim file_path As String
            file_path = local_setting_path & "Cloud_Host_Version.dat"
            Dim objWriter As StreamWriter
            objWriter = New StreamWriter(file_path)
            objWriter.WriteLine(version)
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Error_Record(13, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Slot 0 is unused; load_Church_Names fills slots 1 to 7.
    ''' </summary>
    Public Church_Names(7) As String
    ''' <summary>
    ''' Opens Church_DB_Names through OpenGSV, then reads the values for Church1 to Church7 through
    ''' ViewGSV in that order. An exception leaves the remaining slots as they were and is logged
    ''' under code 14.
    ''' </summary>
    Public Sub load_Church_Names()
        Try
            OpenGSV("Church_DB_Names")
            For i = 1 To 7
                Church_Names(i) = ViewGSV("Church" & i, 0)
            Next
        Catch ex As Exception
            Error_Record(14, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Shows the startup registration dialog only when Reseller_Mode is 1 and Cloud_Contact.dat is
    ''' missing. DoEvents first lets pending window messages run before the modal dialog opens.
    ''' </summary>
    Public Sub Check_for_Startup_registration()
        If File.Exists(PC_local_Settings_path & "\Cloud_Contact.dat") = False _
                AndAlso Reseller_Mode = 1 Then
            unload_Splash = -1
            Application.DoEvents()
            Startup_Registration.ShowDialog()
        End If
    End Sub

    Public Sub Get_Update_Details()
        If File.Exists(local_setting_path & "Update.dat") Then
            Dim objReader As New StreamReader(local_setting_path & "Update.dat")
            Updates_Auto = Val(objReader.ReadLine)
            Updates_Check_Days = objReader.ReadLine
            objReader.Close()
            objReader.Dispose()
        Else
            Updates_Auto = 1
            Updates_Check_Days = 14
        End If
    End Sub
    ''' <summary>
    ''' Requires Cloud_Version.dat under PC_local_Settings_path. Without it the not-installed dialog
    ''' is shown and the program ends.
    ''' </summary>
    Public Sub Check_PC_Version()
        If File.Exists(PC_local_Settings_path & "Cloud_Version.dat") = True Then
        Else
            unload_Splash = -1
            PC_Not_Installed.ShowDialog()
            End
        End If
        Dim PC_version As Integer
        Dim objReader As New StreamReader(PC_local_Settings_path & "Cloud_Version.dat")
        Dim temp_version As String
        temp_version = objReader.ReadLine
        objReader.Close()
        objReader.Dispose()
        ' The version number is the text after the last dot, passed through Val. For example, a
        ' line ending in .57 gives 57.
        For i = Len(temp_version) To 0 Step -1
            If Mid(temp_version, i, 1) = "." Then
                pc_version = Val(Mid(temp_version, i + 1, Len(temp_version) - i))
                Exit For
            End If
        Next
        If pc_version < 0 Then
            unload_Splash = -1
            MsgBox("Pastoral Care Host requires the latest edition of Pastoral Care updated on this computer." & Carriage_R_D & "Please press the Update button in the Tool bar of Pastoral Care to update the program and make sure all users that use Pastoral Care Cloud remotely also have their editions of Pastoral Care updated.", MsgBoxStyle.Information, Pc)
            End
        End If
    End Sub
    ''' <summary>
    ''' Sets edition_mode and Registered_Number from the registration files, and ends the program
    ''' when the base record is missing or matches no edition.
    ''' </summary>
    Public Sub Setup_Registration_Status()
        Dim License_Number As Single
        If File.Exists(PC_local_Settings_path & "Initial.Rec") = True Then
        Else
            unload_Splash = -1
            PC_Not_Installed.ShowDialog()
            End
        End If
        ' Reads a Single at byte position 1 of Initial.Rec in binary mode and compares it with
        ' Edition_New, Edition_Temporary and Edition_Permanent, giving edition_mode 1, 2 or 3
        ' respectively.
        FileOpen(1, PC_local_Settings_path & "Initial.Rec", OpenMode.Binary, OpenAccess.Read)
        FileGet(1, License_Number, 1)
        FileClose(1)
        If License_Number = Edition_New Then
            edition_mode = 1
            Registered_Number = 99999
        End If
        If License_Number = Edition_Temporary Then
            edition_mode = 2
            Registered_Number = 99999
        End If
        If License_Number = Edition_Permanent Then
            edition_mode = 3
            Registered_Number = 99999
        End If
        ' When nothing matched, edition_mode keeps its earlier value. On the first call that value
        ' is still 0, so startup ends here.
        If edition_mode = 0 Then
            unload_Splash = -1
            MsgBox("Unable to enter the Pastoral Care Cloud Host program as Pastoral Care currently isn't registered", MsgBoxStyle.Information, Pc)
            End
        End If

        ' For the permanent edition, a host key file is checked against the church code.
        If edition_mode = 3 Then
            Dim Pc_name As String
            Dim Pc_name_serial_code As String
            Dim church_Code As String
            Pc_name = ""
            Pc_name_serial_code = ""
            ' Church_Serial.dat holds four trimmed lines: company, name, telephone, code. The
            ' company becomes church_Reg_name and the code becomes Permanent_Church_Key.
            If File.Exists(PC_local_Settings_path & "Church_Serial.dat") = True Then
                Dim objReader As New StreamReader(PC_local_Settings_path & "Church_Serial.dat")
                Dim Company As String
                Dim Name As String
                Dim Telephone As String
                Company = Trim(objReader.ReadLine)
                church_Reg_name = Company
                Name = Trim(objReader.ReadLine)
                Telephone = Trim(objReader.ReadLine)
                church_Code = Trim(objReader.ReadLine)
                Pc_name = church_Code
                Permanent_Church_Key = church_Code
                objReader.Close()
                objReader.Dispose()
            End If
            ' Without Cloud_Host_Key.dat the method returns with edition_mode still 3 and
            ' Registered_Number 99999.
            If File.Exists(PC_local_Settings_path & "Cloud_Host_Key.dat") = True Then
            Else
                Exit Sub
            End If
            Dim objReader3 As New StreamReader(PC_local_Settings_path & "Cloud_Host_Key.dat")
            Dim registration As String
            registration = Trim(objReader3.ReadLine)
            objReader3.Close()
            objReader3.Dispose()
            ' If Church_Serial.dat was missing, church_Code was never assigned, Len gives 0, and
            ' no key comparison is made.
            If Len(church_Code) > 0 Then
                Dim temp_number As Integer
                Dim temp_val As String
                Dim temp_string As String
                Dim multiplication_code As Integer
                ' A fixed key string, compared after trimming and upper-casing, is accepted at
                ' once with Registered_Number 99999 and edition_mode 0.
                If Trim(UCase(registration)) = "MASTER_KEY_PLACEHOLDER" Then
                    Registered_Number = 99999
                    registration_key = registration
                    edition_mode = 0
                    Exit Sub
                End If
                ' Three candidate keys are built from the church code with multipliers 12, 14 and
                ' 16. A match sets Registered_Number to 2, 3 or 99999 respectively, stores the key
                ' in registration_key and sets edition_mode to 0.
                For i = 1 To 3
                    If i = 1 Then multiplication_code = 12
                    If i = 2 Then multiplication_code = 14
                    If i = 3 Then multiplication_code = 16
                    temp_number = 0
                    ' Sums, over every character, the upper-case character code times its 1-based
                    ' position times the multiplier.
                    For s = 1 To Len(church_Code)
                        temp_number = temp_number + Asc(Mid(UCase(church_Code), s, 1)) * (s * multiplication_code)
                    Next
                    ' Str puts a leading space before a positive number; Trim removes it so only
                    ' digits are walked.
                    temp_val = Trim(Str(temp_number))
                    Pc_name_serial_code = ""
                    ' Digits are emitted from last to first, with 0 replaced by 7. A digit taken
                    ' from positions 1 to 7 is followed by E, A, K, W, Y, X or P respectively, and
                    ' digits beyond position 7 get no letter. Example: code AB with multiplier 12
                    ' gives 65×12 + 66×24 = 2364, which becomes 4W6K3A2E.
                    For s = Len(temp_val) To 1 Step -1
                        temp_string = Mid(temp_val, s, 1)
                        If temp_string = "0" Then temp_string = "7"
                        Pc_name_serial_code = Pc_name_serial_code & temp_string
                        If s = 1 Then Pc_name_serial_code = Pc_name_serial_code & "E"
                        If s = 2 Then Pc_name_serial_code = Pc_name_serial_code & "A"
                        If s = 3 Then Pc_name_serial_code = Pc_name_serial_code & "K"
                        If s = 4 Then Pc_name_serial_code = Pc_name_serial_code & "W"
                        If s = 5 Then Pc_name_serial_code = Pc_name_serial_code & "Y"
                        If s = 6 Then Pc_name_serial_code = Pc_name_serial_code & "X"
                        If s = 7 Then Pc_name_serial_code = Pc_name_serial_code & "P"
                    Next
                    ' This comparison is case-sensitive, unlike the fixed key check above.
                    If registration = Pc_name_serial_code Then
                        Select Case i
                            Case 1
                                Registered_Number = 2
                            Case 2
                                Registered_Number = 3
                            Case 3
                                Registered_Number = 99999
                        End Select
                        registration_key = registration
                        edition_mode = 0
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' When Cloud_Host_Auto_Start.dat exists, sets Auto_Start and Auto_Restart_Go to -1 and reads
    ''' min_Start from its first line. A non-numeric line throws to the caller.
    ''' </summary>
    Public Sub test_Auto_start()
        If File.Exists(local_setting_path & "Cloud_Host_Auto_Start.dat") = True Then
            'delay system by given amount of time
            Auto_Start = -1
            Dim objReader As New StreamReader(local_setting_path & "Cloud_Host_Auto_Start.dat")
            min_Start = objReader.ReadLine
            objReader.Close()
            objReader.Dispose()
            Auto_Restart_Go = -1
        End If
    End Sub

    ''' <summary>
    ''' Ends the program when the global database file is still missing after
    ''' Install_Global_db_if_it_doesnt_exist has run.
    ''' </summary>
    Public Sub Test_if_activated()
        If File.Exists(Global_Path & Global_db) = False Then
            unload_Splash = -1
            MsgBox("Pastoral Care is yet to be activated for the first time, before running the Cloud Host program you need to run Pastoral Care at least once for it to create the required files for Cloud Host" & Carriage_R_D & "Cloud Host is now going to shutdown", MsgBoxStyle.Information, Pc)
            End
        End If
    End Sub
    ''' <summary>
    ''' Sets Windows_XP_Active from the OS version, and also Server_Session_Active for version 5.2.
    ''' On other 5.x systems it ends the program unless the system is 5.1 build 2600 with a
    ''' MajorRevision of at least 3.
    ''' </summary>
    Public Sub Test_OS_Version()
        Dim major As Integer

        ' Get major version.
        major = Environment.OSVersion.Version.Major
        ' Test the type of the major version.
        If major = 5 Then
            If Environment.OSVersion.Version.Minor = 2 Then
                Server_Session_Active = -1
                Windows_XP_Active = -1
                Exit Sub
            End If
            ' Versions 5.0 and 5.1 without that revision reach the message and End below.
            Windows_XP_Active = -1
            If Environment.OSVersion.Version.Minor = 1 Then
                If Environment.OSVersion.Version.Build = 2600 AndAlso Environment.OSVersion.Version.MajorRevision >= 3 Then
                    Exit Sub
                End If
            End If
            unload_Splash = -1
            MsgBox("For Pastoral Care Cloud Host to run on a Windows XP computer you must have at least XP service pack 3 installed, currently it is not installed." & Carriage_R_D & "Service packs are provided by Microsoft as a free service which can be downloaded either from the Windows update program or directly from the Microsoft's web site." & Carriage_R & "Pastoral Care Cloud Host is now going to shut down.", MsgBoxStyle.Information, Pc)
            End
        End If

        ' Vista Setup.
        If major = 6 Then
            ' Version 6.0 is flagged like XP; every other version sets no flag and passes.
            If Environment.OSVersion.Version.Minor = 0 Then
                Windows_XP_Active = -1
            End If
        End If
    End Sub
    ''' <summary>
    ''' DoEvents lets the splash paint before TopMost is set and the next checks run.
    ''' </summary>
    Public Sub Open_Splash()
        Splash.Show()
        Application.DoEvents()
        Splash.TopMost = True
    End Sub

    ''' <summary>
    ''' Reads the host configuration and the conflict decisions from local_setting_path, using
    ''' defaults when either file is missing.
    ''' </summary>
    Public Sub Load_In_Setups()
        Dim temp_string As String
        ' Drop_Box_folder starts as the auto-detected folder. Check_Cloud_Conversion runs before
        ' Cloud_Host.dat is opened, so migrated settings are picked up in this same call.
        Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()
        Check_Cloud_Conversion()
        If File.Exists(local_setting_path & "Cloud_Host.dat") = True Then
            Dim objReader As New StreamReader(local_setting_path & "Cloud_Host.dat")
            Try
            temp_string = objReader.ReadLine
            delay_time = objReader.ReadLine
            For i = 0 To 6
                Dim temp() As String
                temp = Split(objReader.ReadLine, ",")
                Backup_Data(i, 0) = Val(temp(0))
                Backup_Data(i, 1) = Val(temp(1))
                Backup_Data(i, 2) = Val(temp(2))
            Next
            Other_Data(0) = objReader.ReadLine
            Other_Data(1) = objReader.ReadLine
            Other_Data(2) = objReader.ReadLine
            Other_Data(3) = objReader.ReadLine
            Other_Data(4) = objReader.ReadLine
            cloud_password = objReader.ReadLine
            Auto_Run1 = objReader.ReadLine
            Auto_Run2 = objReader.ReadLine
            Auto_Run3 = objReader.ReadLine
            Finally
                objReader.Close()
                objReader.Dispose()
            End Try
            'to allow the user to change the name after its been chosen
            If temp_string = "Drop Box Active" Then
                Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()
            Else
                Drop_Box_folder = temp_string
            End If
            ' Keeps the chosen base folder before the per-church subfolder is appended to
            ' Drop_Box_folder.
            Drop_Box_Top_Folder_memory = Drop_Box_folder
            ' A Cloud_Test_folder result of -1 accepts the folder. Drop_Box_folder then points at
            ' PC_Cloud_Folder inside it, ending with a backslash, and the upload folder sits under
            ' that. Any other result stores NOT SETUP, the same value used when no settings file
            ' exists.
            If Cloud_Test_folder(Drop_Box_folder) = -1 Then
                Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"
                Drop_Box_Upload_folder = Drop_Box_folder & "Upload\"
            Else
                unload_Splash = -1
                MsgBox("Pastoral Care was unable to establish a connection to the Dropbox folder. Please confirm the correct folder is selected in the setup area", MsgBoxStyle.Information, Pc)
                Drop_Box_folder = "NOT SETUP"
            End If
        Else
            Drop_Box_folder = "NOT SETUP"
            ' Without Cloud_Host.dat the delay defaults to 30.
            delay_time = 30
        End If
        Load_in_Users()
        temp_string = ""
        If File.Exists(local_setting_path & "Conflict_Decisions.dat") = True Then
            Dim objReader As New StreamReader(local_setting_path & "Conflict_Decisions.dat")
            ' Each line reads index,value, and lines with index 0 must also carry how,append.
            ' Index 0 sets the global decision, maps how codes 1, 2 and 3 to 0, 1 and 2 (any other
            ' code keeps the previous value), and sets append. Any other index stores value in
            ' Conflict_Decisions. Example: 0,2,3,1 gives global 2, how 2, append 1; 5,1 sets
            ' Conflict_Decisions(5) to 1.
            Do While objReader.Peek() <> -1
                temp_string = objReader.ReadLine()
                Dim temp() As String
                temp = temp_string.Split(New Char() {","})
                If Val(temp(0)) = 0 Then
                    Conflict_Decision_Global = Val(temp(1))
                    Select Case Val(temp(2))
                        Case 1
                            Conflict_Decision_Global_How = 0
                        Case 2
                            Conflict_Decision_Global_How = 1
                        Case 3
                            Conflict_Decision_Global_How = 2
                    End Select
                    Conflict_Decision_Global_Append = Val(temp(3))
                Else
                    Conflict_Decisions(Val(temp(0))) = Val(temp(1))
                End If
            Loop
            objReader.Close()
            objReader.Dispose()
        Else
            ' Defaults without the file: global decision 0, how 1, append 1.
            Conflict_Decision_Global = 0
            Conflict_Decision_Global_How = 1
            Conflict_Decision_Global_Append = 1
        End If
    End Sub

    ''' <summary>
    ''' Parallel arrays: Registered_Users(i) is the name for Registered_Users_ID(i). Both start
    ''' empty and are rebuilt from scratch by Load_in_Users.
    ''' </summary>
    Public Registered_Users(-1) As String
    Public Registered_Users_ID(-1) As String
    Public message_memory As Integer = -1
    ''' <summary>
    ''' Rebuilds the user lists from Cloud_Users.dat, then appends four fixed IDs that are not
    ''' already present.
    ''' </summary>
    Public Sub Load_in_Users()
        Dim temp_data() As String
        Dim Re_struct As Integer
        Dim found As Integer
        ReDim Registered_Users(-1)
        ReDim Registered_Users_ID(-1)
        Dim str_line As String
        If File.Exists(local_setting_path & "Cloud_Users.dat") = True Then
            Dim objReader1 As New StreamReader(local_setting_path & "Cloud_Users.dat")
            ' Each trimmed line must be name,id. Both arrays grow by one per line, so their
            ' indexes stay aligned.
            Do While objReader1.Peek() <> -1
                ReDim Preserve Registered_Users(UBound(Registered_Users) + 1)
                ReDim Preserve Registered_Users_ID(UBound(Registered_Users_ID) + 1)
                str_line = objReader1.ReadLine()
                str_line = Trim(str_line)
                temp_data = str_line.Split(New Char() {","})
                Registered_Users(Re_struct) = temp_data(0)
                Registered_Users_ID(Re_struct) = temp_data(1)
                Re_struct = Re_struct + 1
            Loop
            objReader1.Close()
            objReader1.Dispose()
        End If
        'Here is for my users so when the computer is rebooted the program will autostart
        found = 0
        ' Each fixed ID is searched for across the whole list before it is added, so a file that
        ' already lists it gets no duplicate entry.
        For i = 0 To UBound(Registered_Users_ID)
            If Registered_Users_ID(i) = "902B345ED7BD" Then
                found = -1
            End If
        Next
        If found = 0 Then
            ReDim Preserve Registered_Users(UBound(Registered_Users) + 1)
            Registered_Users(UBound(Registered_Users)) = "Jordan Ellis"
            ReDim Preserve Registered_Users_ID(UBound(Registered_Users_ID) + 1)
            Registered_Users_ID(UBound(Registered_Users_ID)) = "902B345ED7BD"
        End If
        found = 0
        For i = 0 To UBound(Registered_Users_ID)
            If Registered_Users_ID(i) = "B42E993188EF" Then
                found = -1
            End If
        Next
        If found = 0 Then
            ReDim Preserve Registered_Users(UBound(Registered_Users) + 1)
            Registered_Users(UBound(Registered_Users)) = "Jordan Ellis"
            ReDim Preserve Registered_Users_ID(UBound(Registered_Users_ID) + 1)
            Registered_Users_ID(UBound(Registered_Users_ID)) = "B42E993188EF"
        End If
        found = 0
        For i = 0 To UBound(Registered_Users_ID)
            If Registered_Users_ID(i) = "94DE80A61E3D" Then
                found = -1
            End If
        Next
        If found = 0 Then
            ReDim Preserve Registered_Users(UBound(Registered_Users) + 1)
            Registered_Users(UBound(Registered_Users)) = "Morgan Price"
            ReDim Preserve Registered_Users_ID(UBound(Registered_Users_ID) + 1)
            Registered_Users_ID(UBound(Registered_Users_ID)) = "94DE80A61E3D"
        End If
        found = 0
        For i = 0 To UBound(Registered_Users_ID)
            If Registered_Users_ID(i) = "0019D1A9D941" Then
                found = -1
            End If
        Next
        If found = 0 Then
            ReDim Preserve Registered_Users(UBound(Registered_Users) + 1)
            Registered_Users(UBound(Registered_Users)) = "Jordans Test Computer"
            ReDim Preserve Registered_Users_ID(UBound(Registered_Users_ID) + 1)
            Registered_Users_ID(UBound(Registered_Users_ID)) = "0019D1A9D941"
        End If
    End Sub
    Public Update_File() As String
    Public Update_File_Name_Only() As String
    Public New_Data() As String
    Public New_Data2() As String
    Public New_Data3() As String
    Public network As Integer
    Public MaxRowSE As Integer
    Public dataAdapterE As OleDbDataAdapter
    Public adoconnection As OleDbConnection
    Public DB_name_path As String
    Public Update_Conflict_Folder As String
    Public Update_Queue_Folder As String
    Public Update_Unpack_Folder As String
    Public Preview_Path_User As String
    Public Drop_Box_Upload_folder As String
    Public Drop_Box_Lock_Folder As String
    Public church_Reg_name As String
    Public registration_key As String
    ''' <summary>
    ''' 1, 2 or 3 from Initial.Rec; set to 0 once a host key is accepted in
    ''' Setup_Registration_Status.
    ''' </summary>
    Public edition_mode As Integer
    Public Edition_New As Single
    Public Edition_Temporary As Single
    Public Edition_Permanent As Single
    Public Auto_Start As Integer
    Public min_Start As Integer
    Public cloud_password As String
    Public updated_record(7) As Integer
    Public updated_church_names(7) As String
    Public updated_extra(5) As Integer
    Public Data_Folder As String
    Public Force_Refresh As Integer
    Public Process_Records(5000) As String
    Public Process_postion As Integer
    Public Forced_Date_Format As String
    ''' <summary>
    ''' After Load_In_Setups this holds either NOT SETUP or a folder path ending in a backslash.
    ''' End_Program appends a file name to it directly.
    ''' </summary>
    Public Drop_Box_folder As String
    ''' <summary>
    ''' Second line of Cloud_Host.dat, or 30 when that file is missing.
    ''' </summary>
    Public delay_time As Integer
    Public update_in_progress As Integer
    Public Family_DB As String
    Public Global_DB As String
    Public Global_path As String
    Public Error_Log_Path As String
    ''' <summary>
    ''' Sets local_data_drive, the root under which set_path1 builds every local path.
    ''' </summary>
    Sub find_local_drive()
        On Error GoTo err_local_drive
        Dim Path As String
        'get my documents path of the user
        Path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\"
        Dim working_drive As String
        Dim temp_string As String
        Dim local_data_folder As String
        Dim file_location As String
        Dim Working_Path As String
        ' The default is a data folder at the root of the system drive. For example, a system
        ' directory under C:\ gives C:\ followed by that folder name.
        local_data_folder = Left(System.Environment.SystemDirectory, 3) & "Pastoral_Care_Data\"
        file_location = Application.StartupPath & "\USB_Deployment.Dat"
        ' A USB_Deployment.Dat beside the program makes the program folder's parent, with its
        ' trailing backslash, the data root.
        If File.Exists(file_location) = True Then
            Working_Path = Application.StartupPath
            For i = Len(Working_Path) To 0 Step -1
                If Mid(Working_Path, i, 1) = "\" Then
                    local_data_drive = Left(Working_Path, i)
                    Exit Sub
                End If
            Next
            Exit Sub
        End If
        local_data_drive = local_data_folder
        temp_string = DB_path & "local_data_drive.dat"
        ' Otherwise local_data_drive.dat under DB_path can override the root with its first
        ' trimmed line. Anything shorter than 3 characters falls back to the default.
        If File.Exists(temp_string) = True Then
            Dim objReader3 As New StreamReader(temp_string)
            local_data_drive = Trim(objReader3.ReadLine)
            If Len(local_data_drive) < 3 Then local_data_drive = local_data_folder
            objReader3.Close()
            objReader3.Dispose()
            Exit Sub
        End If
        'when not defined so will default to the computer from where you got it
        local_data_drive = local_data_folder
        Exit Sub
' Any runtime error in the method jumps here, resumes at label 1234 and leaves the default root in
' place.
err_local_drive:
        Resume 1234
1234:
        local_data_drive = local_data_folder
    End Sub
    Public Help_File As String
    ''' <summary>
    ''' Builds every path field from local_data_drive. It calls find_local_drive itself, so it does
    ''' not depend on an earlier call.
    ''' </summary>
    Sub set_path1()
        Dim local_drive As String
        Dim temp_string As String
        find_local_drive()
        local_drive = local_data_drive & local_PC_Data_Folder & "\"
        'see if networking has been activated - the program will only run in stand alone mode if not
        temp_string = local_drive & "local_settings\Network.dat"
        ' When Network.dat exists, its whole text names the shared data folder and network becomes
        ' -1. Otherwise data stays on the local drive and network is 0.
        If File.Exists(temp_string) = True Then
            Dim objWriter As New StreamReader(temp_string)
            path = objWriter.ReadToEnd
            objWriter.Close()
            objWriter.Dispose()
            network = -1
            Data_Folder = path & "\"
        Else
            Data_Folder = local_drive
            network = 0
        End If
        ' Standalone_Local_Host_Path and PC_local_Settings_path always stay on the local drive.
        ' local_setting_path and every path built below it follow Data_Folder, so in network mode
        ' they point into the shared folder.
        Standalone_Local_Host_Path = local_drive & "Cloud_Host\"
        PC_local_Settings_path = local_drive & "Local_Settings\"
        local_setting_path = Data_Folder & "Cloud_Host\"
        Update_Path = Data_Folder & Update_Path_Folder
        Backup_Folder = Data_Folder & "Cloud_Host\Backup\"
        Package_Path = local_setting_path & "Package\"
        Update_Conflict_Folder = local_setting_path & "Cloud_Host_Update\Conflict\"
        Update_Queue_Folder = local_setting_path & "Cloud_Host_Update\Queue\"
        Update_Queue_Temp_Folder = local_setting_path & "Cloud_Host_Update\Queue_Temp\"
        Update_Unpack_Folder = local_setting_path & "Cloud_Host_Update\Unpack\"
        Update_Info_Folder = local_setting_path & "Cloud_Host_Update\Log\"
        History_Folder = local_setting_path & "History\"
        Manage_Record_path = local_setting_path & "Cloud_Host_Update\Manage_Records\"
        Compile_Folder = local_setting_path & "Cloud_Host_Compile\"
        Compack_Folder = local_setting_path & "Cloud_Host_Compile\Compact\"
        Preview_Path_User = local_setting_path & "Report_Preview_User\"
        CarePlus_Path = Data_Folder & "CarePlus\"
        Global_Path = Data_Folder & "Global\"
        Error_Log_Path = Data_Folder & "Error_Log\"
        Email_Path = Data_Folder & "Email\"
        Email_Signature_Path = Data_Folder & "Email_Signature\"
        Sms_Path = Data_Folder & "SMS\"
        Custom_Letter_Path = Data_Folder & "letter\"
        Custom_Report_Path = Data_Folder & "Custom\"
        Audio_Path = Data_Folder & "Audio\"
        Exit Sub
    End Sub

    ''' <summary>
    ''' Outside the developer edition, spins with DoEvents until Splash_loaded becomes -1, then
    ''' shows the background window under the busy cursor. In the developer edition nothing is shown
    ''' here, and main passes the form to Application.Run.
    ''' </summary>
    Sub open_background_window_to_load_controls()
        If Developer_Edition = 0 Then
            Do While Splash_loaded <> -1
                Application.DoEvents()
            Loop
            CursorBusy()
            Startup_Background.Show()
            CursorFree()
        End If
    End Sub
    ''' <summary>
    ''' Shutdown steps. When online mode was activated, deletes the Church_Online.dat marker from
    ''' the synced folder, then runs Crypt_Global_Database. A failure while deleting the marker is
    ''' logged under code 15 and does not stop the database step.
    ''' </summary>
    Public Sub End_Program()
        Try
            If Online_Has_Been_Activated = -1 Then
                If File.Exists(Drop_Box_folder & "Church_Online.dat") Then
                    File.Delete(Drop_Box_folder & "Church_Online.dat")
                End If
            End If
        Catch ex As Exception
            Error_Record(15, ex)
        End Try
        Application.DoEvents()
        Crypt_Global_Database()
        GC.Collect()
        Application.DoEvents()
    End Sub
    Public dtset_Global As New DataSet
    Public dataAdapter_Global As OleDbDataAdapter
    Public Global_adoconnection As OleDbConnection
    Public Db_password As String
    Public Forced_Time_Format As String
    Public Roster_Date_Ausy_USA As Integer
    ''' <summary>
    ''' Picks the roster date pattern by whether the current culture accepts a day-first date.
    ''' 31/01/2013 converts only when the day comes first, giving 1 and dd/MM/yyyy. Otherwise the
    ''' failed conversion gives 2 and MM/dd/yyyy. The time format is hh:mm tt in both cases.
    ''' </summary>
    Sub Get_date_format_for_Roster()
        Dim temp_string As String
        Dim Testing_date As Date
        Forced_Time_Format = "hh:mm tt"
        Try
            Testing_date = CDate("31/01/2013")
            Roster_Date_Ausy_USA = 1
            Forced_Date_Format = "dd/MM/yyyy"
        Catch ex As Exception
            Roster_Date_Ausy_USA = 2
            Forced_Date_Format = "MM/dd/yyyy"
        End Try
        ' Turns a date into the culture's short-date text and tests the third character from the
        ' end. 1/01/2013 gives 0, a digit, while 01/01/13 gives a slash, which marks two-digit
        ' years. This method only ever sets the flag to True.
        temp_string = Left(Right(CDate("01/01/2013"), 3), 1)
        If temp_string < "0" Or temp_string > "9" Then
            Year_Date_Format_In_Two_Digits = True
        End If
    End Sub
    Public SE_dsNewRow As DataRow
    ''' <summary>
    ''' Deletes a global database file under 2000 bytes and treats it as missing, then copies the
    ''' master copy from DB_path\master\. With no master copy the program ends. A failed copy is
    ''' logged under 16, and Test_if_activated later stops startup if the file is still absent.
    ''' Other errors are logged under 17 and passed to Startup_Error_Catch.
    ''' </summary>
    Public Sub Install_Global_db_if_it_doesnt_exist()
        Dim temp_global As String
        Try
            If File.Exists(Global_Path & Global_db) = True Then
                Dim file_size As Long
                file_size = FileSystem.FileLen(Global_Path & Global_db)
                If file_size < 2000 Then
                    File.Delete(Global_Path & Global_db)
                End If
            End If
            If File.Exists(Global_Path & Global_db) = False Then
                If File.Exists(DB_path & "master\" & Global_db) = False Then
                    unload_Splash = -1
                    MsgBox("Unable to access your global master database file because it is missing from your system, this could be because either Pastoral Care has not been installed yet or it has not been activated for the first time.", MsgBoxStyle.Information, Pc)
                    End
                Else
                    Try
                        File.Copy(DB_path & "master\" & Global_db, Global_Path & Global_db)
                    Catch ex As Exception
                        Error_Record(16, ex)
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(17, ex)
            Startup_Error_Catch("Install Global DB' area", ex)
        End Try

    End Sub
    Public Process1(11) As String
    ''' <summary>
    ''' Replaces Update_Proceed.txt in Update_Path with 5 and the current version on three lines,
    ''' then starts run_updater with 2. Check_For_Update writes the same file with a single version
    ''' line and starts mode 1.
    ''' </summary>
    Sub Run_Update_Now()
        Dim objWriter As StreamWriter
        Dim Input_Path As String
        Dim Current_Version As Integer
        Current_Version = find_Version()
        Input_Path = Update_Path & "Update_Proceed.txt"
        If File.Exists(Input_Path) Then File.Delete(Input_Path)
        objWriter = New StreamWriter(Input_Path)
        objWriter.WriteLine("5")
        objWriter.WriteLine(Current_Version)
        objWriter.WriteLine(Current_Version)
        objWriter.WriteLine(Current_Version)
        objWriter.Close()
        objWriter.Dispose()
        CursorFree()
        run_updater(2)
    End Sub

    ''' <summary>
    ''' Decides whether an update check is due, downloads the info file, reads the newest host
    ''' version from it, and offers the update window when that version is higher than the running
    ''' one.
    ''' </summary>
    Public Sub Check_For_Update()
        Try
            Dim update_created As Integer
            If Updates_Auto = 0 Then
                Exit Sub
            End If
            If update_created = -1 Then Exit Sub
            Dim Current_Version As Integer
            Dim temp_file_path As String
            Current_Version = find_Version()
            Dim found_num As Integer
            ' Host_Update_Last_Check.dat holds the day number of the last check. Without it,
            ' found_num is 0 and the interval test passes.
            If File.Exists(PC_local_Settings_path & "Host_Update_Last_Check.dat") Then
                temp_file_path = PC_local_Settings_path & "Host_Update_Last_Check.dat"
                Dim StreamReader As New StreamReader(temp_file_path)
                found_num = StreamReader.ReadLine
                StreamReader.Close()
                StreamReader.Dispose()
            End If
            Dim current_day_ticks As Object
            Dim current_date_total_ticks As Integer
            current_day_ticks = Now.Day()
            ' Today's date at midnight as a whole day number through ToOADate. The check is
            ' skipped until this number reaches the last check plus Updates_Check_Days - 1.
            ' Example: a last check on day N with 14 days waits until day N + 13.
            current_date_total_ticks = DateSerial(Year(Now), Month(Now), current_day_ticks).ToOADate
            If current_date_total_ticks < found_num + (Updates_Check_Days - 1) Then Exit Sub
60:
            Do While Splash_loaded <> -1
                Application.DoEvents()
            Loop
            Dim Check_List_Folders_exist As Integer
            ' A Connect(3) result of -1 means the connection failed. The method then exits before
            ' recording a check, so the next start tries again.
            Check_List_Folders_exist = Connect(3)
            If Check_List_Folders_exist = -1 Then Exit Sub
            ChangeCurrentFolder(Update_folder_On_Net)
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()
            Dim temp_version As Integer
            If File.Exists(Update_Path & Update_File_Info) = True Then
                temp_file_path = Update_Path & Update_File_Info
                Dim StreamReader As New StreamReader(temp_file_path)
                Dim Version_Number As String
                ' Scans the info file for a line reading CLOUD_HOST in any case, and takes the
                ' line after it as the version. If that line never appears, temp_version stays 0
                ' and no update is offered.
                Do While StreamReader.Peek <> -1
                    Version_Number = StreamReader.ReadLine
                    If UCase(Version_Number) = "CLOUD_HOST" Then
                        temp_version = StreamReader.ReadLine
                        Exit Do
                    End If
                Loop
                StreamReader.Close()
                StreamReader.Dispose()
            End If
            ' The check day is recorded before the user is asked, so declining the update still
            ' waits a full interval.
            temp_file_path = PC_local_Settings_path & "Host_Update_Last_Check.dat"
            If File.Exists(temp_file_path) Then File.Delete(temp_file_path)
            Dim objWriter As New StreamWriter(temp_file_path)
            objWriter.Write(current_date_total_ticks)
            objWriter.Close()
            objWriter.Dispose()
122:
            PassA = Version_information & Trim(Str(temp_version))
            ' A pass1 of 1 after Update_Window means the user accepted. Update_Proceed.txt then
            ' gets 5 and the current version, and run_updater(1) starts.
            If temp_version > Current_Version Then
                Splash.TopMost = False
                unload_Splash = -1
                Update_Window.ShowDialog()
                If pass1 = 1 Then
                    temp_file_path = Update_Path & "Update_Proceed.txt"
                    If File.Exists(temp_file_path) Then
                        File.Delete(temp_file_path)
                    End If
                    Dim objWriter2 As New StreamWriter(temp_file_path)
                    objWriter2.WriteLine("5")
                    objWriter2.WriteLine(Current_Version)
                    objWriter2.Close()
                    objWriter2.Dispose()
                    run_updater(1)
                End If
            End If
        Catch ex As Exception
            Error_Record(18, ex)
            Dim temp_string As String
            temp_string = "This is not a critical area within Pastoral Care, you can continue using the program safely"
            err("Checking for Updates", ex, temp_string, 0)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same download and scan as Check_For_Update, without the interval test or the
    ''' window. Returns -1 when the server's host version is higher. Otherwise it returns 0,
    ''' including on connection failure, a missing CLOUD_HOST entry or any exception.
    ''' </summary>
    Public Function Check_Version_If_Update_Needed() As Integer
        Try
            Dim Current_Version As Integer
            Dim Version_Number As String
            Dim temp_file_path As String
            Current_Version = find_Version()
            Dim new_version As Integer
            Dim Check_List_Folders_exist As Integer
            Check_List_Folders_exist = Connect(3)
            If Check_List_Folders_exist = -1 Then Exit Function
            ChangeCurrentFolder(Update_folder_On_Net)
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()
            If File.Exists(Update_Path & Update_File_Info) = True Then
                temp_file_path = Update_Path & Update_File_Info
                Dim StreamReader As New StreamReader(temp_file_path)
                Do While StreamReader.Peek <> -1
                    Version_Number = StreamReader.ReadLine
                    If UCase(Version_Number) = "CLOUD_HOST" Then
                        new_version = StreamReader.ReadLine
                        Exit Do
                    End If
                Loop
                StreamReader.Close()
                StreamReader.Dispose()
            End If
            If new_version = 0 Then Exit Function
            Version_Number = Version_information & Trim(Str(new_version))
            ' Pads the version label to three characters: 7 becomes 007 and 42 becomes 042, and
            ' PassA receives the result.
            If Len(Version_Number) = 1 Then Version_Number = "00" & Version_Number
            If Len(Version_Number) = 2 Then Version_Number = "0" & Version_Number
            PassA = Version_Number
            If new_version > Current_Version Then
                Return -1
            End If
        Catch ex As Exception
            Return 0
        End Try
        Return 0
    End Function

    Public dtset_S_E4 As New System.Data.DataSet
    Public SE_dsNewRow4 As DataRow
    Public dataAdapterE4 As OleDbDataAdapter
    Public dtset_S_E2 As New System.Data.DataSet
    Public SE_dsNewRow2 As DataRow
    Public dataAdapterE2 As OleDbDataAdapter
    Public dtset_S_E3 As New System.Data.DataSet
    Public SE_dsNewRow3 As DataRow
    Public dataAdapterE3 As OleDbDataAdapter
    Public MaxRowSV As Integer
    Public MaxRowSV2 As Integer
    Public MaxRowSE2 As Integer
    Public MaxRowSE3 As Integer
    Public MaxRowSE4 As Integer
    Public Windows_XP_Active As Integer
    Public License_Number As String
    Public Pc As String
    Public local_PC_Data_Folder As String
    ''' <summary>
    ''' Receives the version label built by the update checks above.
    ''' </summary>
    Public PassA As String
    Public PassB As String
    Public PassC As String
    Public PassD As String
    Public PassE As String
    Public PassF As String
    Public PassG As String
    Public PassH As String
    ''' <summary>
    ''' Result code set by the modal dialogs. This module reads -1 after DropBox_syncing and 1 after
    ''' Update_Window.
    ''' </summary>
    Public pass1 As Integer
    Public pass2 As Integer
    Public pass3 As Integer
    Public pass4 As Integer
    Public pass5 As Integer
    Public path As String
    Public local_setting_path As String
    Public root_path As String
    Public Help_ID_To_Load As String
    ''' <summary>
    ''' A value of 0 turns on the splash wait in main and the background window in
    ''' open_background_window_to_load_controls.
    ''' </summary>
    Public Developer_Edition As Integer
    Public failed_to_Send As Integer
    Public Auto_Start_Send As Integer
    Public Dummy As EventArgs
    Public Splash_loaded As Integer
    ''' <summary>
    ''' Set to -1 before each message box or modal dialog shown by this module's startup checks.
    ''' </summary>
    Public unload_Splash As Integer
    Public local_data_drive As String
    Public UniqueAdapterE As OleDbDataAdapter
    Public MaxRowUnique As Integer
    Public UniqueNewRow As DataRow
    Public Dtset_Unique As New DataSet
    ''' <summary>
    ''' -1 is the on value for this module's Integer flags, such as found, network, Auto_Start,
    ''' Windows_XP_Active and Host_Update_Done.
    ''' </summary>
    Public Const NegativeOne As Integer = -1
    Public Pre_Release As Integer
    ''' <summary>The id tables of get_unique_id that the update code names (Update_Get_Unique_Id).</summary>
    Public Enum Uid
        Group_history = 22
        Relationship = 62
    End Enum
    ''' <summary>
    ''' Puts Cloud_Host_Auto_Startup.lnk, naming this program, in the user's Startup folder (Cloud_Setup
    ''' removes the same file when auto start is turned off).
    ''' </summary>
    Public Sub Create_Auto_Start_ShortCut()
        ' ListFolder returns the Startup folder path as an Object, which is converted to String
        ' here.
        Dim folder As String = ListFolder(Environment.SpecialFolder.Startup)
        If folder = "" Then Exit Sub
        ' CreateDirectory does nothing when the folder already exists. The file then written holds
        ' the executable path as plain text.
        Directory.CreateDirectory(folder)
        File.WriteAllText(folder & "\Cloud_Host_Auto_Startup.lnk", Application.ExecutablePath)
    End Sub
End Module
