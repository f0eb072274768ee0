Imports SOLTEREL

''' <summary>
''' The setup entries of main-menu list 3, each worked in Areas_Host (Setup_Steps) on 002 started as the
''' installation leaves it, through the entry's number as the main menu runs it.
''' </summary>
Public Class Settings_Tests

    <Fact>
    Public Sub Global_Settings_saves_the_church_names_and_email_setup_after_refusing_a_missing_sender()
        Using run As New Areas_Run({"Smith", "John"}, {"Brown", "Ann"})
            Dim output As String = run.Run(33, "global", "St Peter", "St Paul", "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE You need to enter 'Your Email' address setting for email'", output) ' an SMTP server with no sender
            Assert.Contains("STILL OPEN True", output)
            Assert.Contains("CHURCHES St Peter|St Paul|Church 3|", output) ' an empty name takes its default
            Dim global_file As String = run.Data & "Training/Global/" & Global_DB
            Dim names = Job_Host_Run.Query(global_file, "SELECT [church1], [church2], [church3] FROM [Church_DB_Names]")
            Assert.Equal({"St Peter", "St Paul", "Church 3"}, names(0).Select(Function(n) CStr(n)))
            Dim mail = Job_Host_Run.Query(global_file, "SELECT [SMTP], [Email_Address], [Your_Name], [Port] FROM [Tbl_Email_Setup]")
            Assert.Equal({"127.0.0.1", "office@church.test", "Church Office", "2525"}, mail(0).Select(Function(n) CStr(n)))
            ' The ticks as the email windows read them (Email_Module.Load_In_Server_Details), into whole numbers.
            Dim ticks = Job_Host_Run.Query(global_file, "SELECT [Server_Authentication], [Mail_Authentication], [Auto_Port_SSL], [Chunking], [Email_Delay], [Email_Restriction] FROM [Tbl_Email_Setup]")
            Assert.All(ticks(0), Sub(tick) CInt(tick).ToString())
            ' Typed through controls a user can reach on the pages the options list shows, and read back when opened again.
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("NAMES St Peter|St Paul|Church 3", output)
            Assert.Contains("EMAIL 127.0.0.1|2525|office@church.test|Church Office", output)
            Assert.Contains("SMS RETURN 0421555999", output) ' the SMS return number, a phone number, with its 0
        End Using
    End Sub

    <Fact>
    Public Sub Vision_is_saved_with_OK_shown_on_the_main_menu_and_left_as_it_was_by_Cancel()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(35, "vision", "Making disciples", "Changed my mind")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("VISION 1 shows ''", output)
            Assert.Contains("TOOLBAR | Making disciples", output)
            Assert.Contains("VISION 2 shows 'Making disciples'", output)
            Assert.Contains("VISION 3 shows 'Making disciples'", output) ' the cancelled edit is not kept
            Assert.Equal("Making disciples", CStr(run.Query("SELECT [vision] FROM [tbl_format_default]")(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Multi_User_License_shows_its_notice_and_closes_back_to_the_main_menu()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(36, "licence")
            Assert.Contains("DIALOG MultiUser_Licence", output)
            Assert.Contains("LICENCE", output)
            Assert.Contains("OPEN Startup_Background|MainMenu", output) ' its Close button ended the dialog
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
    <Fact>
    Public Sub Network_Configuration_keeps_Wi_Fi_mode_and_warns_that_network_mode_needs_a_folder()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(37, "network")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("NETWORK 1 network False wifi False path {This edition is yet to be configured for network mode}", output)
            Assert.Contains("MESSAGE Please note, although the Network Mode option has been chosen Pastoral Care is still in standalone mode", output)
            Assert.Contains("WIFI -1 True", output) ' Wifi_Active.dat written; the dialog closed
            Assert.Contains("NETWORK 2 network False wifi True", output) ' reopened: Wi-Fi read back, still standalone
            Assert.False(IO.File.Exists(run.Data & "Local_settings/Network.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Network_Configuration_creates_a_new_network_folder_and_restarts_in_network_mode()
        Using run As New Areas_Run({"Smith", "John"})
            Dim shared_folder As String = run.Root & "server"
            Directory.CreateDirectory(shared_folder)
            Dim output As String = run.Run(37, "network folder", shared_folder)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("FOLDER server", output)
            Assert.Contains("MESSAGE Please confirm that you wish to create a new Pastoral Care network folder", output)
            Assert.Contains("MESSAGE Success - This edition of Pastoral Care now has its data files setup on your network.", output)
            Assert.Equal(shared_folder & "\PC_14", IO.File.ReadAllText(run.Data & "Local_settings/Network.dat")) ' what the restart reads
            Assert.True(IO.File.Exists(shared_folder & "/PC_14/Global/" & Global_DB))
            Assert.True(IO.File.Exists(shared_folder & "/PC_14/Church1/" & Family_DB))
            Assert.DoesNotContain("DONE", output) ' the program restarted
            Areas_Run.Layout("002_SOLTEREL/start.sh", run.Root & "data/") ' as the start script lays out the data folder at the restart
            Dim tagging As String = run.Run(15)
            Assert.Contains("OPEN Startup_Background|Tagging", tagging)
            Assert.DoesNotContain("ERROR", tagging)
        End Using
    End Sub

    <Fact>
    Public Sub A_family_left_open_in_network_mode_is_listed_by_name_in_Network_Locked_Files_and_unlocked()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            Dim shared_folder As String = run.Root & "server"
            Directory.CreateDirectory(shared_folder)
            Assert.Contains("MESSAGE Success - This edition of Pastoral Care now has its data files setup on your network.", run.Run(37, "network folder", shared_folder))
            Dim open As String = run.Run(0, "lock")
            Assert.DoesNotContain("ERROR", open)
            Assert.Contains("(Network Mode)", open) ' the family file open in network mode
            Dim locks = Function() Job_Host_Run.Query(shared_folder & "/PC_14/Training/" & Family_DB, "SELECT [surname_id] FROM [tbl_locked_family_files]")
            Assert.Single(locks())
            Dim output As String = run.Run(38, "unlock")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LOCKS Smith John  Family File", output)
            Assert.Contains("MESSAGE Success - All chosen locks have been removed", output)
            Assert.Empty(locks())
        End Using
    End Sub

    <Fact>
    Public Sub A_venue_left_locked_in_network_mode_is_unlocked_in_Network_Locked_Files()
        Using run As New Areas_Run({"Smith", "John"})
            Dim shared_folder As String = run.Root & "server"
            Directory.CreateDirectory(shared_folder)
            Assert.Contains("MESSAGE Success - This edition of Pastoral Care now has its data files setup on your network.", run.Run(37, "network folder", shared_folder))
            Dim family As String = shared_folder & "/PC_14/Training/" & Family_DB
            Job_Host_Run.Execute(family, "INSERT INTO [tbl_venue_locked] ([Venue_Project_Id], [Venue_Project_Name]) VALUES (2, 'Hall')")
            Dim output As String = run.Run(38, "unlock")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LOCKS Hall Venue", output)
            Assert.Contains("MESSAGE Success - All chosen locks have been removed", output)
            Assert.Empty(Job_Host_Run.Query(family, "SELECT [Venue_Project_Id] FROM [tbl_venue_locked]"))
        End Using
    End Sub

    <Fact>
    Public Sub A_roll_left_loaded_in_network_mode_is_listed_by_name_in_Network_Locked_Files_and_unlocked()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
            Dim shared_folder As String = run.Root & "server"
            Directory.CreateDirectory(shared_folder)
            Assert.Contains("MESSAGE Success - This edition of Pastoral Care now has its data files setup on your network.", run.Run(37, "network folder", shared_folder))
            Dim open As String = run.Run(0, "roll open", "0|Sunday|Morning", "2026-12-13") ' the roll's own lock, taken as the date loads
            Assert.DoesNotContain("ERROR", open)
            Dim locks = Function() Job_Host_Run.Query(shared_folder & "/PC_14/Training/" & Family_DB, "SELECT [roll_locked] FROM [tbl_roll_locked]")
            Assert.Single(locks())
            Dim output As String = run.Run(38, "unlock")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LOCKS Sunday Roll Project", output)
            Assert.Contains("MESSAGE Success - All chosen locks have been removed", output)
            Assert.Empty(locks())
        End Using
    End Sub

    <Fact>
    Public Sub Network_Locked_Files_outside_network_mode_says_so_and_closes()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(38, "locks")
            Assert.Contains("MESSAGE The network locks area is only needed when Pastoral Care is in network mode", output)
            Assert.Contains("OPEN Startup_Background|MainMenu", output) ' its Close button ended the dialog
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
    <Fact>
    Public Sub Toolbar_Registration_refuses_a_made_up_serial_key_and_About_shows_the_copy_unregistered()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(0, "toolbar", "ZZ-1234-5678")
            Assert.Contains("MESSAGE This is not a correct Pastoral Care Serial Key", output)
            Assert.Contains("CAPTION Pastoral Care 14 Main Menu (Training Mode) (Evaluation Edition) | Evaluation Edition", output) ' still behind the check
            Assert.Contains("ABOUT Edition Released:", output)
            Assert.Contains("| This product is yet to be registered", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
    <Fact>
    Public Sub Security_saves_its_users_with_their_permissions_once_someone_may_open_Security_Setup()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(34, "security", "Pastor Ann", "Office Bob")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("USERS Pastor Ann|Office Bob", output)
            Assert.Contains("MESSAGE A least one User-name 'Must' have the security level 'Security Setup'", output)
            Assert.Contains("STILL OPEN True", output)
            Assert.Contains("MESSAGE The security changes will take effect the next time you enter", output)
            Dim users = run.Query("SELECT [UserName], [area0], [area1], [area2], [passwrd] FROM [tbl_security] ORDER BY [UserName]")
            Assert.Equal(2, users.Count)
            Dim flags = Function(row As Object()) String.Join(",", row.Skip(1).Take(3).Select(Function(v) CBool(v)))
            Assert.Equal("Office Bob", CStr(users(0)(0)))
            Assert.Equal("False,False,True", flags(users(0))) ' Read/Write Family Files only
            Assert.Equal("Pastor Ann", CStr(users(1)(0)))
            Assert.Equal("True,True,False", flags(users(1))) ' Security Setup and Add a Family
            Assert.NotEqual("pw0", CStr(users(1)(4))) ' the password is not kept as typed
            ' Pastor Ann was given Portrait Manager (area 81), not Classroom Manager Delete (area 82).
            Dim second = run.Query("SELECT [area81], [area82] FROM [tbl_security2] ORDER BY [Dummy_Key]")(0) ' rows in list order
            Assert.Equal("-1,0", String.Join(",", second.Select(Function(v) CInt(v))))
        End Using
    End Sub
    <Fact>
    Public Sub Cloud_Guest_Configuration_keeps_the_shared_folder_user_and_password_once_a_password_is_given()
        Using run As New Areas_Run({"Smith", "John"})
            IO.File.WriteAllText(run.Data & "Local_settings/Cloud_Email.Data", "") ' the Cloud email setup done before
            Dim shared_folder As String = run.Root & "Dropbox"
            Dim output As String = run.Run(28, "cloud", shared_folder)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please enter a password used to unlock the Cloud files", output)
            Assert.Contains("STILL OPEN True", output)
            Assert.Contains("MESSAGE When Pastoral Care next starts an option will be made available for entering Cloud mode.", output)
            Assert.Equal({shared_folder, "secret", "1", "Ann Office"}, IO.File.ReadAllLines(run.Data & "Local_settings/Cloud_Active.dat"))
        End Using
    End Sub
End Class
