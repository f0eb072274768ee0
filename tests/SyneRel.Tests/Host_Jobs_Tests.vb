Imports SyneRel

''' <summary>
''' The Cloud Host's jobs, each run through the host's own code on a host folder made by
''' the test, and read back from the files and databases it writes.
''' </summary>
<Collection("host")>
Public Class Host_Jobs_Tests

    Private Const Church_Names_Table As String = "CREATE TABLE Church_DB_Names (id INTEGER PRIMARY KEY, Church1 TEXT, Church2 TEXT, Church3 TEXT, Church4 TEXT, Church5 TEXT, Church6 TEXT, Church7 TEXT)"

    <Fact>
    Public Sub Start_installs_the_global_database_from_master_and_runs_to_the_background_window()
        Using host As New Host_Folder()
            Directory.CreateDirectory(host.Root & "master")
            host.Database(host.Root & "master/SOLTEREL_Global.Pas", Church_Names_Table, "INSERT INTO Church_DB_Names (id, Church1) VALUES (1, 'St Test')")
            Dim app As String = host.Root & "app/"
            Directory.CreateDirectory(app)
            For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) n.EndsWith(".dll") OrElse n.Contains("SyneRel.exe"))
                File.Copy(f, app & IO.Path.GetFileName(f))
            Next
            Dim start As New ProcessStartInfo("mono", """" & app & "SyneRel.exe""") With {.UseShellExecute = False, .WorkingDirectory = app}
            start.EnvironmentVariables("MONO_IOMAP") = "all"
            Using program As Process = Process.Start(start)
                Dim version_file As String = host.Data & "Cloud_Host/Cloud_Host_Version.dat"
                Dim waited As Integer = 0
                Do Until File.Exists(version_file) OrElse program.HasExited OrElse waited > 90
                    Threading.Thread.Sleep(1000)
                    waited += 1
                Loop
                Threading.Thread.Sleep(4000)
                Dim running As Boolean = Not program.HasExited
                If running Then program.Kill()
                Assert.True(File.Exists(host.Data & "Global/SOLTEREL_Global.Pas"), "global database installed from master")
                Assert.True(File.Exists(version_file), "start reached save_version_number")
                Assert.True(running, "the background window keeps the program running")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Registration_check_stays_in_force_evaluation_starts_and_a_made_up_key_is_refused()
        Using host As New Host_Folder()
            host.Set_Paths()
            edition_mode = 0
            Setup_Registration_Status()
            Assert.Equal(1, edition_mode) ' a new installation runs as the evaluation

            Using permanent As New Host_Folder(Function() Edition_Permanent)
                permanent.Set_Paths()
                File.WriteAllLines(PC_local_Settings_path & "Church_Serial.dat", {"St Test", "Ann", "555", "CHURCHCODE"})
                File.WriteAllLines(PC_local_Settings_path & "Cloud_Host_Key.dat", {"1234ABCD"})
                edition_mode = 0
                registration_key = ""
                Setup_Registration_Status()
                Assert.Equal(3, edition_mode) ' not 0: the host stays unregistered
                Assert.Equal("", registration_key)
                Using activate As New Activate_Registration
                    activate.Show()
                    Assert.False(activate.User_Label.Visible) ' no licence is shown
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Update_hands_out_unique_ids_and_stamps_the_family_area()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            host.Database(DB_name_path,
                          "CREATE TABLE tbl_id_person (Id_found INTEGER PRIMARY KEY)", "INSERT INTO tbl_id_person (Id_found) VALUES (41)",
                          "CREATE TABLE tbl_Cloud_Family_Area (id INTEGER PRIMARY KEY, surname_id INTEGER, Location INTEGER, Time_Stamp DATETIME)",
                          "INSERT INTO tbl_Cloud_Family_Area (id, surname_id, Location) VALUES (1, 7, 3)")
            Open_Database()
            Dim id As Integer
            Assert.Equal(-1, get_unique_id(id, 2))
            Assert.Equal(42, id)
            Surname_Id = 7
            Update_Family_Time_Stamp(3)
            Close_Database()

            Assert.Equal({41, 42}, host.Query(DB_name_path, "SELECT Id_found FROM tbl_id_person ORDER BY Id_found").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
            Assert.False(IsDBNull(host.Query(DB_name_path, "SELECT Time_Stamp FROM tbl_Cloud_Family_Area").Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Cloud_update_in_the_folder_the_settings_name_is_applied_to_the_family_file_by_the_update_window()
        Using host As New Host_Folder()
            host.Set_Paths()
            host.Database(Global_Path & Global_DB, Church_Names_Table, "INSERT INTO Church_DB_Names (id, Church1) VALUES (1, 'St Test')")
            Open_Global_Database_first_Time()
            load_Church_Names()
            Dim family As String = host.Data & "Church1/SOLTEREL_Family.Pas"
            host.Database(family, "CREATE TABLE tbl_format_default (id INTEGER PRIMARY KEY, vision TEXT)", "INSERT INTO tbl_format_default (id, vision) VALUES (1, 'old')")
            ' A vision statement sent by the user with id 902B345ED7BD for church 1, edition 14, packed as the senders pack it.
            Dim cloud As String = host.Root & "Dropbox/"
            Dim upload As String = cloud & PC_Cloud_Folder & "/Upload/"
            Directory.CreateDirectory(upload)
            Directory.CreateDirectory(host.Root & "sent")
            File.WriteAllText(host.Root & "sent/1_14_902B345ED7BD_1.VSI", "Serving the city" & vbCrLf)
            Dim archive As New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(upload & "902B345ED7BD_0001.CLT"))
            archive.DefaultEncryptionPassword = "ZIP_PASSWORD_PLACEHOLDER"
            Call New Xceed.FileSystem.DiskFolder(host.Root & "sent").CopyFilesTo(archive, False, True, "*.*")
            File.WriteAllLines(local_setting_path.Replace("\", "/") & "Cloud_Host.dat",
                               {cloud, "30"}.Concat(Enumerable.Repeat("0,0,0", 7)).Concat({"0", "0", "0", "0", "0", "secret", "0", "0", "0"}))
            Load_In_Setups()
            Process_postion = 0

            Using background As New Startup_Background
                background.Open_Window(New Update_Records_Progress)
                Assert.Equal("Vision Statement Added - Updated by Jordan Ellis", CStr(background.Cloud_Log.Rows(0).Cells(1).Value))
            End Using

            Assert.Equal(cloud & PC_Cloud_Folder & "\Upload\", Drop_Box_Upload_folder)
            Assert.Equal("Serving the city", CStr(host.Query(family, "SELECT vision FROM tbl_format_default").Rows(0)(0)))
            Assert.Empty(Directory.GetFiles(upload, "*.CLT"))
        End Using
    End Sub

    <Fact>
    Public Sub Monitor_check_emails_the_days_log_to_the_listener_and_records_the_day()
        Using host As New Host_Folder()
            Dim smtp As New Smtp_Listener
            host.Set_Paths()
            host.Database(Global_Path & Global_DB,
                          "CREATE TABLE Tbl_Email_Setup (id INTEGER PRIMARY KEY, SMTP TEXT, Server_Authentication INTEGER, UserName TEXT, PassWord1 TEXT, Mail_Authentication INTEGER, Mode INTEGER, Auto_Port_SSL INTEGER, Enable_SSL INTEGER, SSL_Mode INTEGER, Port INTEGER, Chunking INTEGER, Email_Address TEXT, Your_Name TEXT, Email_Delay INTEGER, Delay_After TEXT, Delay_Time TEXT, Email_Restriction INTEGER, Email_Restriction_Amount INTEGER)",
                          "INSERT INTO Tbl_Email_Setup (id, SMTP, Server_Authentication, Mail_Authentication, Auto_Port_SSL, Enable_SSL, Port, Email_Address) VALUES (1, '127.0.0.1', 0, 0, 0, 0, " & smtp.Port & ", 'host@church.test')")
            Open_Global_Database_first_Time()
            File.WriteAllLines(local_setting_path.Replace("\", "/") & "Host_Monitor.dat", {"office@church.test", "", "", "", "00:00"})
            Retrieve_Monitor()
            Last_Monitor_Update = Now.AddDays(-1)
            Dim log As New Windows.Forms.DataGridView
            log.Columns.Add("Date", "Date")
            log.Columns.Add("Process", "Process")
            log.AllowUserToAddRows = False
            log.Rows.Add(Now.AddMinutes(-5), "St Test - Smith - Updated by Ann")
            Dim timer As New Windows.Forms.Timer With {.Enabled = True}

            Monitoring_Check(log, timer)

            Dim mail As String = smtp.Wait()
            Assert.Contains("Pastoral Care Cloud Host Monitoring Email", mail)
            Assert.Contains("St Test - Smith - Updated by Ann", mail)
            Assert.Contains("office@church.test", mail)
            Assert.Equal(Now.Date, CDate(File.ReadAllLines(local_setting_path.Replace("\", "/") & "Last_Monitor_Time.dat")(0)).Date)
            Assert.True(timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Backup_packs_the_data_into_an_encrypted_cloud_archive_that_restores()
        Using host As New Host_Folder()
            host.Set_Paths()
            cloud_password = "secret"
            Dim data As String = host.Root & "data/"
            Directory.CreateDirectory(data)
            File.WriteAllText(data & "Roster.CSR", "roster rows")
            File.WriteAllText(data & "Skip.TXT", "not backed up")
            Process_postion = 0
            Using progress As New Update_Cloud_Progress
                progress.Backup_Files(data, "Rosters", "Rosters.Bak", "*.CSR", data & "Rosters.chk")
            End Using

            Dim packed As Byte() = File.ReadAllBytes(host.Data & "Cloud_Host/Cloud_Host_Compile/Rosters.Bak")
            Assert.Equal(AscW("M"c), CInt(packed(2))) ' the header byte the host scrambles
            packed(2) = 3 ' as the reading side puts it back
            File.WriteAllBytes(host.Root & "restore.zip", packed)
            Dim archive As New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(host.Root & "restore.zip"))
            archive.DefaultDecryptionPassword = "SECRET"
            archive.CopyFilesTo(New Xceed.FileSystem.DiskFolder(host.Root & "restored"), True, True, "*.*")
            Assert.Equal("roster rows", File.ReadAllText(host.Root & "restored/Roster.CSR"))
            Assert.False(File.Exists(host.Root & "restored/Skip.TXT"))
        End Using
    End Sub

    <Fact>
    Public Sub Error_and_history_windows_show_what_was_recorded()
        Using host As New Host_Folder()
            host.Set_Paths()
            For Each message In {"Queue folder missing", "Family file locked"}
                Try
                    Dim fail As Action = Sub() Throw New IOException(message)
                    fail() ' two frames: the stack trace spans lines
                Catch ex As Exception
                    Error_Record(31, ex)
                End Try
            Next
            File.WriteAllText(History_Folder.Replace("\", "/") & "0001_902B345ED7BD.His", "history")
            Load_in_Users()
            Using errors As New Error_View
                errors.Show()
                Assert.Equal("31", CStr(Grid(errors, "Log").Rows(0).Cells(0).Value))
                Assert.Equal("Family file locked", CStr(Grid(errors, "Log").Rows(0).Cells(2).Value))
                Assert.Equal(2, Grid(errors, "Log").Rows.Count)
                Dim detail As String = Nothing
                Dim close_detail As New Windows.Forms.Timer With {.Interval = 300}
                AddHandler close_detail.Tick, Sub()
                                                  For Each window In Windows.Forms.Application.OpenForms.OfType(Of Error_Detail).ToList()
                                                      detail = window.E_message.Text
                                                      window.Btn_Close.PerformClick() ' its own Close, as a user leaves it
                                                      If Not window.IsDisposed Then window.DialogResult = Windows.Forms.DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                                  Next
                                              End Sub
                close_detail.Start()
                errors.Btn_Delete.PerformClick()
                close_detail.Stop()
                Assert.Equal("Family file locked", detail)
                Assert.True(errors.Enabled, "the error list takes clicks again after the detail window") ' not stranded by it
            End Using
            Using history As New History_Records
                history.Show()
                Assert.Equal("Jordan Ellis", CStr(Grid(history, "Log").Rows(0).Cells(0).Value))
                Assert.Equal("0001_902B345ED7BD.His", CStr(Grid(history, "Log").Rows(0).Cells(1).Value))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Conflict_setup_is_saved_and_read_back_and_the_conflict_window_lists_the_family()
        Using host As New Host_Folder()
            host.Set_Paths()
            Using setup As New Conflicts_Setup
                setup.Show()
                setup.RadioButton2.Checked = True
                setup.R_Delete.Checked = True
                setup.Btn_Close.PerformClick()
            End Using
            Conflict_Decision_Global = 0
            Conflict_Decision_Global_How = 0
            Load_In_Setups()
            Assert.Equal(1, Conflict_Decision_Global)
            Assert.Equal(2, Conflict_Decision_Global_How)

            host.Database(host.Data & "Church1/SOLTEREL_Family.Pas",
                          "CREATE TABLE qry_Pastoral_address_book_include_decease (person_id INTEGER PRIMARY KEY, surname_id INTEGER, position1 INTEGER, Surname TEXT, Name TEXT, preferred_name TEXT, Preferred_Name_hidden INTEGER)",
                          "INSERT INTO qry_Pastoral_address_book_include_decease VALUES (1, 7, 1, 'Smith', 'John', '', 0)",
                          "INSERT INTO qry_Pastoral_address_book_include_decease VALUES (2, 7, 2, 'Smith', 'Mary', '', 0)")
            File.WriteAllText(History_Folder.Replace("\", "/") & "1_Ann_7.His", "conflict")
            Using conflicts As New Conflict_Display
                conflicts.Show()
                Assert.Equal("Smith John & Mary", CStr(Grid(conflicts, "Conflict_list").Rows(0).Cells(1).Value))
                Assert.Equal("1_Ann_7.His", CStr(Grid(conflicts, "Conflict_list").Rows(0).Cells(2).Value))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Roster_setup_sent_with_new_ids_is_added_under_ids_made_here_and_removed_by_them()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            host.Database(DB_name_path,
                          "CREATE TABLE tbl_id_roster_project (Id_found INTEGER PRIMARY KEY)", "INSERT INTO tbl_id_roster_project (Id_found) VALUES (10)",
                          "CREATE TABLE tbl_roster_project (roster_project_id INTEGER PRIMARY KEY, roster_project TEXT, position1 INTEGER)")
            Open_Database()
            Mac_address = "902B345ED7BD"
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "roster.RSU",
                               {"47" & ChrW(9786) & "3#4" & ChrW(9786) & "Morning" & Chr(179) & "Evening" & ChrW(9786) & "1#2",
                                "46" & ChrW(9786) & "3"})
            A_Roster_Control.Manage_Roster_Records("Ann", "roster.RSU")
            Close_Database()

            Dim rows = host.Query(DB_name_path, "SELECT roster_project_id, roster_project, position1 FROM tbl_roster_project").Rows.Cast(Of DataRow).ToList()
            Assert.Single(rows)
            Assert.Equal(12, CInt(rows(0)(0))) ' 3 became 11 here and was removed by its old id; 4 became 12
            Assert.Equal("Evening", CStr(rows(0)(1)))
            Assert.Equal(2, CInt(rows(0)(2)))
        End Using
    End Sub

    <Fact>
    Public Sub Roster_build_changes_sent_from_the_rosters_and_the_auto_build_are_made_here()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            host.Database(DB_name_path,
                          "INSERT INTO tbl_roster_date (Date_id, Date1) VALUES (5, #05/01/2016#), (6, #06/05/2016#), (8, #07/03/2016#)",
                          "INSERT INTO tbl_roster_people (duty_id, Roster_people_id) VALUES (7, 1), (7, 2), (7, 3)",
                          "INSERT INTO tbl_roster_team (duty_id, team_id, team) VALUES (7, 4, 'Sound')",
                          "INSERT INTO tbl_roster_team_setup (roster_people_id, team_id) VALUES (1, 4), (2, 4), (3, 4)",
                          "INSERT INTO tbl_roster_comment (date_id, Duty_Id, comment) VALUES (5, 7, 'Bring radios'), (6, 7, 'Lock up'), (8, 7, 'Set up')",
                          "INSERT INTO tbl_roster_build (Date_id, Roster_people_id, team_memory1) VALUES (5, 1, '4'), (5, 2, '4'), (6, 3, '0'), (8, 3, '0')")
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As 002 writes them: the auto build puts team 4 on date 6; the roster removes person 1 from date 5 (person 2
            ' still there) and the comment of date 5; the clearance empties July; Add Teams renames team 4.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "build.RSU",
                               {String.Join(ChrW(9786), "19", "4", "3", "6"),
                                String.Join(ChrW(9786), "28", "4", "7", "Audio"),
                                String.Join(ChrW(9786), "15", "1", "7", "2#", "", "3", "5"),
                                String.Join(ChrW(9786), "14", "0", "7", "", "Bring radios", "3", "5"),
                                String.Join(ChrW(9786), "18", "7", " AND ([date1] >=#07/01/2016# AND [date1] <= #07/31/2016#) ")})
            Process_postion = 0
            A_Roster_Control.Manage_Roster_Records("Ann", "build.RSU")
            Close_Database()

            Assert.Equal({"5 2 0", "6 1 4", "6 2 4", "6 3 4"},
                         host.Query(DB_name_path, "SELECT Date_id, Roster_people_id, team_memory1 FROM tbl_roster_build ORDER BY Date_id, Roster_people_id").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
            Assert.Equal({"Audio"}, host.Query(DB_name_path, "SELECT team FROM tbl_roster_team").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            Assert.Equal({"Lock up", "Set up"}, host.Query(DB_name_path, "SELECT comment FROM tbl_roster_comment ORDER BY date_id").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            Assert.Equal("Roster Records Updated - Updated by Ann", Process_Records(0))
        End Using
    End Sub

    <Fact>
    Public Sub Child_Safe_removal_of_one_compliance_keeps_the_persons_other_compliance()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            host.Database(DB_name_path, "INSERT INTO tbl_careplus_store_status (compliance_id, person_id, status_id) VALUES (1, 5, 3), (2, 5, 4)")
            Open_Database()
            ' As 002 writes it when compliance 2 is removed from person 5.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "careplus.CPU", {String.Join(ChrW(9786), "8", "5", "2")})
            ChildSafe.Check_CarePlus_Records("Ann", "careplus.CPU")
            Close_Database()

            Assert.Equal({"1 5 3"}, host.Query(DB_name_path, "SELECT compliance_id, person_id, status_id FROM tbl_careplus_store_status").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        End Using
    End Sub

    <Fact>
    Public Sub Child_Safe_incident_added_then_renamed_in_a_setup_file_is_renamed_here()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' Incident 75 added to compliance 1 as "Fall", then renamed "Trip".
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "setup.CPS",
                               {String.Join(ChrW(9786), "24", "1", "75", "Fall", "1"), String.Join(ChrW(9786), "22", "1", "75", "Trip", "1")})
            ChildSafe_Setup.Check_CarePlus_Application_Setup("Ann", "setup.CPS")
            Close_Database()

            Assert.Equal({"Trip"}, host.Query(DB_name_path, "SELECT Incident FROM tbl_careplus_incident").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Medical_note_sent_for_a_medical_item_added_in_a_setup_file_is_stored_under_the_id_made_here()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' Medical item 76 "Asthma" added, then a note on it for person 5.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "setup.FMS", {String.Join(ChrW(9786), "3", "10", "76", "Asthma", "1", "60")})
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "groups.GRP", {String.Join(ChrW(9786), "5", "2", "5", "76", "Inhaler")})
            Family_File_Setup_Values.Check_Family_File_Setup("Ann", "setup.FMS")
            Group_Individual_Details.Check_Group_Change_Details("Ann", "groups.GRP")
            Close_Database()

            Assert.Equal({"Asthma Inhaler"}, host.Query(DB_name_path, "SELECT tbl_medical_setup.Medical, Medical_Notes FROM tbl_medical_setup INNER JOIN tbl_medical ON tbl_medical_setup.Medical_Id = tbl_medical.Medical_ID").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Asset_stock_count_sent_again_for_the_same_day_replaces_the_first()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            ' Asset 7 counted on 1 May 2026 as 4, then corrected to 6.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "stock.ASU",
                               {String.Join(ChrW(9786), "10", "7", "2026#5#1", "4"), String.Join(ChrW(9786), "10", "7", "2026#5#1", "6")})
            Asset_Control_Centre.Asset_Control_Centre_Routine("Ann", "stock.ASU")
            Close_Database()

            Assert.Equal({"7 6"}, host.Query(DB_name_path, "SELECT Asset_ID, stock_record FROM tbl_asset_stock").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Title_added_then_renamed_in_a_family_setup_file_is_renamed_here()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As 002's Family Setup writes them: title 5 "Dr" added, then renamed "Doctor".
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "setup.FMS",
                               {String.Join(ChrW(9786), "3", "7", "5", "Dr", "1", "10"), String.Join(ChrW(9786), "1", "7", "5", "Doctor", "1")})
            Family_File_Setup_Values.Check_Family_File_Setup("Ann", "setup.FMS")
            Close_Database()

            Assert.Equal({"Doctor"}, host.Query(DB_name_path, "SELECT title FROM tbl_title").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Class_file_sets_the_pin_of_the_offline_parent_it_added()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As a class station writes them: visiting parent 7 added offline with PIN 1111, then her PIN set to 4321.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "class.CRP",
                               {String.Join(ChrW(9786), "6", "7", "1", "Smith", "Ann", "Mrs", "", "", "", "1111", "", "", "", "2016#5#1", "", "P7", "2016,5,1,9,0,0"),
                                String.Join(ChrW(9786), "44", "7", "4321", "2")})
            A_Properties_Central_Control.Class_Room_People_Properties("Ann", "class.CRP")
            Close_Database()

            Assert.Equal({"Smith 4321"}, host.Query(DB_name_path, "SELECT Surname, PIN FROM tbl_Sign_Parent_Offline").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Class_file_deleting_sign_in_dates_by_range_deletes_the_dates_in_the_range_alone()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            host.Database(DB_name_path, "INSERT INTO tbl_sign_date (Sign_date_Id, Sign_Date) VALUES (1, '2016-04-24 00:00:00'), (2, '2016-05-08 00:00:00'), (3, '2016-05-31 00:00:00'), (4, '2016-06-05 00:00:00')")
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As 002's Delete Sign In / Out Records writes it: by date, the range 05/01/2016 to 05/31/2016, no specific date.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "class.CRP",
                               {String.Join(ChrW(9786), "38", "1", "False", "", "True", "False", "True", " (Sign_Date >=#05/01/2016# AND Sign_Date <= #05/31/2016#) ", "False")})
            A_Properties_Central_Control.Class_Room_People_Properties("Ann", "class.CRP")
            Close_Database()

            Assert.Equal({"1", "4"}, host.Query(DB_name_path, "SELECT Sign_date_Id FROM tbl_sign_date ORDER BY Sign_date_Id").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Class_file_edits_of_a_visiting_student_sent_out_of_order_keep_the_newest()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' Visiting student 3 added at 9:00, his notes edited at 11:00, then an edit made at 10:00 arrives late.
            Dim student = Function(added As String, notes As String, stamp As String) String.Join(ChrW(9786), {"2", "3", added, "Brown", "Tom"}.Concat(Enumerable.Repeat("", 8)).Concat({"2016#5#1", "0", "0", "0", "0", notes, "2016,5,1," & stamp & ",0,0"}))
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "class.CRP", {student("1", "first", "9"), student("0", "newest", "11"), student("0", "late", "10")})
            A_Properties_Central_Control.Class_Room_People_Properties("Ann", "class.CRP")
            Close_Database()

            Assert.Equal({"newest"}, host.Query(DB_name_path, "SELECT Notes FROM tbl_Sign_Student_Offline").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Roster_comment_sent_for_a_date_with_none_is_stored_with_its_text()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            Open_Database()
            Mac_address = "902B345ED7BD"
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "comment.RSU", {String.Join(ChrW(9786), "65", "7", "Bring radios", "5", "")})
            A_Roster_Control.Manage_Roster_Records("Ann", "comment.RSU")
            Close_Database()

            Assert.Equal({"5 7 Bring radios"}, host.Query(DB_name_path, "SELECT date_id, Duty_Id, comment FROM tbl_roster_comment").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & r(2)))
        End Using
    End Sub

    <Fact>
    Public Sub Funeral_sent_under_an_id_taken_here_is_deleted_by_its_own_id_and_the_funeral_here_stays()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            host.Database(DB_name_path, "INSERT INTO tbl_id_registry_funeral_record (Id_found) VALUES (5)",
                          "INSERT INTO tbl_registry_funeral_table (Funeral_Record_id, Surname) VALUES (5, 'Here')")
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As 002 sends them: a new funeral (flag -1) under its own id 5, then the deletion of that id.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "funeral.RFN", {String.Join(ChrW(9786), {"-1", "5", "Sent"}.Concat(Enumerable.Repeat("", 27)))})
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "funeral.RFD", {"5"})
            Process_postion = 0
            Registry_Funeral.Check_Registry_Funeral_Commitment("Ann", "funeral.RFN")
            Registry_Funeral.Check_Registry_Funeral_Delete("Ann", "funeral.RFD")
            Close_Database()

            Assert.Equal({"5 Here"}, host.Query(DB_name_path, "SELECT Funeral_Record_id, Surname FROM tbl_registry_funeral_table").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Visitation_team_member_sent_from_002_is_added_after_the_last_member()
        Using host As New Host_Folder()
            host.Set_Paths()
            DB_name_path = host.Data & "Global/SOLTEREL_Family.Pas"
            File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master/SOLTEREL_Family.Pas"), DB_name_path)
            host.Database(DB_name_path, "INSERT INTO tbl_visitation_team_members (team_id, Person_id, position1) VALUES (3, 1, 1), (3, 2, 2)")
            Open_Database()
            Mac_address = "902B345ED7BD"
            ' As 002's Visitation writes it: person 9 added (1) to team 3.
            File.WriteAllLines(Update_Unpack_Folder.Replace("\", "/") & "team.VTA", {"1", "3", "9", "0"})
            Process_postion = 0
            Visitation.Check_Visitation_Team("Ann", "team.VTA")
            Close_Database()

            Assert.Equal({"1 1", "2 2", "9 3"}, host.Query(DB_name_path, "SELECT Person_id, position1 FROM tbl_visitation_team_members ORDER BY Person_id").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Backup_of_two_churches_keeps_a_copy_of_each()
        Using host As New Host_Folder()
            host.Set_Paths()
            File.WriteAllText(host.Data & "Church1/" & Family_DB, "church one")
            File.WriteAllText(host.Data & "Church2/" & Family_DB, "church two")
            Directory.CreateDirectory(host.Root & "Dropbox")
            File.WriteAllLines(local_setting_path.Replace("\", "/") & "Cloud_Host.dat",
                               {host.Root & "Dropbox/", "30", "-1,0,0", "-1,0,0"}.Concat(Enumerable.Repeat("0,0,0", 5)).Concat({"0", "0", "0", "0", "0", "secret", "0", "0", "0"}))
            Load_In_Setups()
            Backup_Data_Files()

            Assert.Equal({"church one", "church two"}, Directory.GetFiles(Backup_Folder.Replace("\", "/"), "*" & Family_DB).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)))
        End Using
    End Sub

    Private Shared Function Grid(window As Windows.Forms.Form, name As String) As Windows.Forms.DataGridView
        Return CType(window.Controls.Find(name, True)(0), Windows.Forms.DataGridView)
    End Function

End Class
