Imports SOLTEREL
Imports System.Globalization
Imports System.Net.NetworkInformation

''' <summary>
''' The toolbar's Sync Now in Cloud mode, worked in Areas_Host (Cloud_Steps). The church office's Cloud files
''' are published by its Cloud Host program (003): Publish runs its Update Cloud Files Now on the office's
''' church database (002's schema), and the guest reads them back from the shared folder.
''' </summary>
Public Class Cloud_Tests

    <Fact>
    Public Sub Sync_Now_in_Cloud_mode_sends_the_guests_new_person_and_restarts_into_the_offices_new_database()
        Using run As New Areas_Run({"Smith", "John"}, {"Brown", "Ann"})
            Dim cloud As String = Office_And_Guest(run)
            ' The office's next publish, which Dropbox brings while the guest works: two of its records changed.
            Dim office As String = run.Root & "office/"
            Directory.CreateDirectory(office)
            run.Execute("UPDATE [tbl_people] SET [Name] = 'Jon' WHERE [Name] = 'John'")
            run.Execute("UPDATE [tbl_people] SET [Name] = 'Anne' WHERE [Name] = 'Ann'")
            Package(run.Family_File, office & "1_Family_DB.Ntw")
            IO.File.SetLastWriteTime(office & "1_Family_DB.Ntw", Date.Now.AddMinutes(1))
            Dim output As String = run.Run(2, "sync", "john", "Mary", office, "No", "Yes")
            Assert.Contains("MESSAGE Please select a family file to open first", output) ' Open pressed with no family chosen
            Assert.Contains("CLOUD -1 Cloud Mode - St Test | Smith|John|", output)
            Assert.Contains("NEW ID True", output) ' Mary's new person id marks the database as one to reload
            Assert.Contains("SYNC NOW 1" & vbLf & "DIALOG Message_Update_Needed_On_Line Database Update Needed" & vbLf & "SYNC PROMPT answered No", output)
            Assert.Contains("SYNC PROMPT answered Yes", output)
            Assert.DoesNotContain("DONE", output) ' Yes restarted the program
            ' Leaving sent the session, Mary with it, to the office (whose Cloud Host takes it from the Upload folder)
            Dim sent = Directory.GetFiles(cloud & "Upload", "*.CLT")
            Assert.Single(sent)
            Assert.Contains("1_" & Address & "_", sent(0))
            IO.File.Delete(sent(0))
            Dim synced As String = run.Run(2, "synced", "jon")
            Assert.DoesNotContain("DIALOG Cloud_Option", synced) ' the restart goes straight back into Cloud mode
            Assert.Contains("CLOUD -1 Cloud Mode - St Test | Smith|Jon|", synced)
            Dim names = Job_Host_Run.Query(run.Data & "Cloud/Church1/" & Family_DB, "SELECT [Name] FROM [tbl_people] ORDER BY [Person_ID]")
            Assert.Equal({"Jon", "Anne"}, names.Select(Function(n) CStr(n(0))))
            Assert.DoesNotContain("ERROR", output & synced)
        End Using
    End Sub

    <Fact>
    Public Sub Cloud_mode_is_refused_for_a_wrong_password_or_an_unregistered_computer_and_the_local_database_opens()
        Using run As New Areas_Run({"Smith", "John"})
            Dim cloud As String = Office_And_Guest(run)
            IO.File.WriteAllLines(run.Data & "Local_settings/Cloud_Active.dat", {run.Root & "Dropbox/", "wrong", "1", "Ann Office"})
            Dim output As String = run.Run(2, "synced", "john")
            Assert.Contains("MESSAGE Unable to load in Cloud records as you have the incorrect password.", output)
            Assert.Contains("CLOUD 0 Training Mode | Smith|John|", output)
            IO.File.WriteAllLines(run.Data & "Local_settings/Cloud_Active.dat", {run.Root & "Dropbox/", "secret", "1", "Ann Office"})
            Dim names = IO.File.ReadAllLines(cloud & "Church_Names.dat")
            names(1) = "CLD-" & password_encrypt("0A0B0C0D0E0F", 0) ' another computer
            IO.File.WriteAllLines(cloud & "Church_Names.dat", names)
            output &= run.Run(2, "synced", "john")
            Assert.Contains("DIALOG Message_Registration Church office yet to accept this computers registration", output)
            Assert.Equal(2, Split(output, "CLOUD 0 Training Mode | Smith|John|").Length - 1)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    ''' <summary>
    ''' In Cloud mode, with Email Templates enabled at the office: a financial date note waiting to be sent is listed once,
    ''' as itself; an email saved as a template offers to update the office.
    ''' </summary>
    <Fact>
    Public Sub Cloud_mode_lists_a_waiting_date_note_once_and_offers_a_saved_email_template_to_the_office()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("UPDATE [tbl_personal_details] SET [Personal_Email] = 'john@church.test' WHERE [Person_ID] = 1")
            Dim cloud As String = Office_And_Guest(run)
            IO.File.WriteAllLines(cloud & "Last_Update.dat", {"Emails"}) ' as the office's Cloud Host writes it with Email Templates enabled
            Directory.CreateDirectory(run.Data & "Cloud/letter") ' the Cloud copies' letter and email template folders, which the layout leaves out
            Directory.CreateDirectory(run.Data & "Cloud/Email")
            Dim output As String = run.Run(2, "cloud files", "john", "Choir")
            Assert.Contains("CLOUD -1 Cloud Mode - St Test | Smith|John|", output)
            Assert.Contains("WAITING Financial Date Notes" & vbLf, output)
            Assert.Contains("MESSAGE Currently you are in Cloud mode and this Email Template has been saved locally", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    ''' <summary>
    ''' The guest's class-room changes, written by its own cloud writers as its forms write them, taken in by the office's Cloud
    ''' Host (003): a sign-in date moved and one deleted (Sign In / Out Load: records 36 and 35), a pickup person's notes (record 9, stamped).
    ''' </summary>
    <Fact>
    Public Sub Guests_class_date_changes_and_stamped_pickup_notes_are_taken_in_by_the_office()
        Using run As New Areas_Run()
            Dim office As String = run.Root & "office_host/"
            SyneRel.Startup_Config.Set_Startup_Values()
            Areas_Run.Layout("002_SOLTEREL/start.sh", office)
            IO.File.WriteAllText(office & "local_data_drive.dat", office)
            SyneRel.Startup_Shutdown.DB_path = office
            SyneRel.Startup_Shutdown.find_local_drive()
            SyneRel.Startup_Shutdown.set_path1()
            SyneRel.Startup_Shutdown.DB_name_path = office & "Pastoral_Care_14_Data/Global/" & Family_DB
            IO.File.Copy(run.App & "master/" & Family_DB, SyneRel.Startup_Shutdown.DB_name_path)
            Job_Host_Run.Execute(SyneRel.Startup_Shutdown.DB_name_path, "INSERT INTO [tbl_sign_date] ([Sign_date_Id], [Sign_Date]) VALUES (1, '2016-05-08 00:00:00'), (2, '2016-05-31 00:00:00')")
            Job_Host_Run.Execute(SyneRel.Startup_Shutdown.DB_name_path, "INSERT INTO [tbl_Sign_Parent_Online] ([adult_id], [Notes], [Time_Stamp]) VALUES (4, '', '2016-05-01 09:00:00')")
            ' The guest's session file, in the folder the office unpacks it to.
            Cloud_Active = -1
            Drop_Box_Guest_Session_Folder = SyneRel.Startup_Shutdown.Update_Unpack_Folder.Replace("\", "/")
            Cloud_church_pos = 1 : Cloud_File_Id = 1 : Cloud_User_ID = "GUEST"
            Create_Cloud_People_Record("36☺" & Convert_Date_For_Cloud(New Date(2016, 5, 8)) & "☺" & Convert_Date_For_Cloud(New Date(2016, 5, 15))) ' Sign_In_Out_Load_Settings: Change Date
            Create_Cloud_People_Record("35☺" & Convert_Date_For_Cloud(New Date(2016, 5, 31)) & "☺" & "") ' Sign_In_Out_Load_Settings: Delete Date
            Create_Cloud_People_Record("9" & "☺" & 4 & "☺" & Prepare_Comments_For_Cloud("Gate 2, after 3") & "☺" & "" & "☺" & Cloud_Class_Date_TimeStamp(2)) ' Main_Menu_Pickup: Save notes
            SyneRel.DB_Central_Control_Family.Open_Database()
            SyneRel.Startup_Shutdown.Mac_address = "902B345ED7BD"
            SyneRel.A_Properties_Central_Control.Class_Room_People_Properties("Guest", IO.Path.GetFileName(Cloud_File_Class_People()))
            SyneRel.DB_Central_Control_Family.Close_Database()

            Dim dates = Job_Host_Run.Query(SyneRel.Startup_Shutdown.DB_name_path, "SELECT [Sign_date_Id], [Sign_Date] FROM [tbl_sign_date]")
            Assert.Equal({"1 2016-05-15"}, dates.Select(Function(r) r(0) & " " & CDate(r(1)).ToString("yyyy-MM-dd")))
            Dim notes = Job_Host_Run.Query(SyneRel.Startup_Shutdown.DB_name_path, "SELECT [Notes] FROM [tbl_Sign_Parent_Online]")
            Assert.Equal({"Gate 2, after 3"}, notes.Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    ''' <summary>An office whose Cloud Host publishes no list of its areas (Last_Update.dat): Cloud mode opens, with none of them.</summary>
    <Fact>
    Public Sub Cloud_mode_opens_when_the_office_publishes_no_list_of_its_areas()
        Using run As New Areas_Run({"Smith", "John"})
            Dim cloud As String = Office_And_Guest(run)
            IO.File.Delete(cloud & "Last_Update.dat")
            Dim output As String = run.Run(2, "synced", "john")
            Assert.Contains("CLOUD -1 Cloud Mode - St Test | Smith|John|", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    ''' <summary>
    ''' Asset Compliance Alerts: Audio's alert made before Cloud mode (Audio and Furniture named in Asset Setup) and published by
    ''' the office; in Cloud mode Furniture's alert added, then every alert removed; the office's Cloud Host takes in the session's alerts.
    ''' </summary>
    <Fact>
    Public Sub Every_asset_alert_removed_in_Cloud_mode_is_removed_at_the_office()
        Using run As New Areas_Run({"Smith", "John"})
            run.Run(53, "setup", "0|Audio", "0|Furniture")
            run.Run(49, "asset alerts setup", "Audio|30")
            Office_And_Guest(run)
            Dim output As String = run.Run(49, "cloud asset alerts", "Furniture|10")
            Assert.Contains("ALF " & vbLf, output) ' the alerts left: none
            Assert.DoesNotContain("ERROR", output)
            Dim office As String = run.Root & "office_host/Pastoral_Care_14_Data/Church1/" & Family_DB
            Assert.Single(Job_Host_Run.Query(office, "SELECT [Category_id] FROM [Tbl_Alerts_Asset]"))
            Dim sent As String = Directory.GetFiles(run.Data & "Local_settings/Cloud_Guest/Sessions", "*.ALF").Single()
            IO.File.Copy(sent, SyneRel.Startup_Shutdown.Update_Unpack_Folder.Replace("\", "/") & IO.Path.GetFileName(sent))
            SyneRel.Startup_Shutdown.DB_name_path = office
            SyneRel.DB_Central_Control_Family.Open_Database()
            SyneRel.Asset_Manager.Update_Asset_Alerts("Guest", IO.Path.GetFileName(sent))
            SyneRel.DB_Central_Control_Family.Close_Database()
            Assert.Empty(Job_Host_Run.Query(office, "SELECT [Category_id] FROM [Tbl_Alerts_Asset]"))
        End Using
    End Sub

    ''' <summary>The office's database (its families and the person ids it has given) published, and this computer its Cloud guest.</summary>
    Private Shared Function Office_And_Guest(run As Areas_Run) As String
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
        run.Execute("INSERT INTO [tbl_id_person] ([Id_found]) VALUES (1), (2)")
        Dim cloud As String = Guest(run)
        Publish(run, cloud, run.Family_File)
        Return cloud
    End Function

    ''' <summary>
    ''' This computer as a Cloud guest: the settings that Cloud Guest Configuration saves (Settings_Tests), the folders an
    ''' installation lays out for the guest's copies; returns the shared folder's Cloud data folder.
    ''' </summary>
    Private Shared Function Guest(run As Areas_Run) As String
        Dim shared_folder As String = run.Root & "Dropbox/" ' as its Browse button gives it
        IO.File.WriteAllLines(run.Data & "Local_settings/Cloud_Active.dat", {shared_folder, "secret", "1", "Ann Office"})
        Return shared_folder & PC_Cloud_Folder & "/"
    End Function

    ''' <summary>
    ''' The church office's Cloud files, published by its Cloud Host (003) as Update Cloud Files Now does from the tray menu:
    ''' an installation beside the main program's (the church database as church 1, named in the office's Global database),
    ''' the settings Cloud Setup saves (the shared folder, church 1 on the Cloud, password secret) and this computer among
    ''' the office's Cloud users.
    ''' </summary>
    Private Shared Sub Publish(run As Areas_Run, cloud As String, church As String)
        Dim office As String = run.Root & "office_host/"
        Dim data As String = office & "Pastoral_Care_14_Data/"
        SyneRel.Startup_Config.Set_Startup_Values()
        Areas_Run.Layout("002_SOLTEREL/start.sh", office) ' the office's installation
        Directory.CreateDirectory(run.Root & "Dropbox")
        IO.File.WriteAllText(office & "local_data_drive.dat", office)
        IO.File.Copy(church, data & "Church1/" & Family_DB)
        IO.File.Copy(run.App & "master/" & Global_DB, data & "Global/" & Global_DB)
        Job_Host_Run.Execute(data & "Global/" & Global_DB, "UPDATE [Church_DB_Names] SET [Church1] = 'St Test'")
        IO.File.WriteAllLines(data & "Cloud_Host/Cloud_Host.dat", {run.Root & "Dropbox/", "30", "-1,0,0"}.Concat(Enumerable.Repeat("0,0,0", 6)).Concat({"0", "0", "0", "0", "0", "secret", "0"}))
        IO.File.WriteAllLines(data & "Cloud_Host/Cloud_Users.dat", {"Guest," & Address})
        SyneRel.Startup_Shutdown.DB_path = office
        SyneRel.Startup_Shutdown.find_local_drive()
        SyneRel.Startup_Shutdown.set_path1()
        SyneRel.Startup_Shutdown.Setup_Registration_Status()
        SyneRel.Startup_Shutdown.Load_In_Setups()
        SyneRel.DB_Central_Control_Global.Open_Global_Database_first_Time()
        Using host As New SyneRel.Startup_Background
            host.Open_Window(New SyneRel.Update_Cloud_Progress)
        End Using
        Assert.True(IO.File.Exists(cloud & "1_Family_DB.Ntw") AndAlso IO.File.Exists(cloud & "Global_DB.Ntw") AndAlso IO.File.Exists(cloud & "Update_completed.dat"))
    End Sub

    ''' <summary>This computer's network address, which the guest registers with the office.</summary>
    Private Shared ReadOnly Property Address As String
        Get
            Return NetworkInterface.GetAllNetworkInterfaces().Select(Function(n) n.GetPhysicalAddress().ToString()).First(Function(a) a.Trim("0"c) <> "")
        End Get
    End Property

    Private Shared Sub Package(database As String, package_file As String)
        Dim staged As String = package_file & ".db/"
        Directory.CreateDirectory(staged)
        IO.File.Copy(database, staged & IO.Path.GetFileName(database))
        Dim zip As New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(package_file)) With {.DefaultEncryptionPassword = "SECRET"}
        Call New Xceed.FileSystem.DiskFile(staged & IO.Path.GetFileName(database)).CopyTo(zip, True)
        Directory.Delete(staged, True)
        Using stream As New IO.FileStream(package_file, IO.FileMode.Open)
            stream.Position = 2
            stream.WriteByte(AscW("M"c))
        End Using
    End Sub
End Class
