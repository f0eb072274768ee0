''' <summary>Backup, restore, clearance, export, smartphone, date alerts and upload.</summary>
Public Class Backup_Tests

    <Fact>
    Public Sub Backup_Data_to_the_hard_drive_writes_the_archive_and_records_where()
        Using run As New Job_Host_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim backup As String = run.Run("backup")
            Assert.False(backup.Contains("ERROR"), backup)
            Assert.True(backup.Contains("MESSAGE Success - The Pastoral Care data has been saved to the hard drive"), backup)
            Assert.True(IO.File.Exists(run.Data & "Training/Backup1/" & Backup_file), backup) ' the first free rotation slot
            Dim recorded = Job_Host_Run.Query(run.Family_File, "SELECT [backup_where] FROM [tbl_backup_archive]")
            Assert.Single(recorded)
            Assert.EndsWith("Backup1\" & Backup_file, CStr(recorded(0)(0)))
            Assert.Equal("1", CStr(Job_Host_Run.Query(run.Data & "Training/Global/SOLTEREL_Global.Pas", "SELECT [Auto_Backup] FROM [tbl_startup]").Single()(0)))
            Assert.DoesNotContain("ERROR", run.Run("start")) ' the next start reads the Backup options back
        End Using
    End Sub

    <Fact>
    Public Sub Restore_Data_puts_back_the_families_that_were_backed_up()
        Using run As New Job_Host_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Assert.DoesNotContain("ERROR", run.Run("backup"))
            run.Add_Family({"White", "Sue"}, 3)
            Dim restore As String = run.Run("restore")
            Assert.DoesNotContain("ERROR", restore)
            Assert.Contains("MESSAGE Please select which backup archive you would like to restore first", restore)
            Assert.Contains("MESSAGE Success - The backup file has now been restored.", restore)
            Assert.Equal({"John", "Mary", "Ann"}, Job_Host_Run.Query(run.Family_File, "SELECT [Name] FROM [tbl_people] ORDER BY [Person_ID]").Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    ''' <summary>
    ''' A family's note written in the Editor's notebook, the history of an email the Email Manager made and
    ''' that email saved there as a template, backed up with Family Notes, History and Global Data ticked, are there again,
    ''' the same, after Restore Data, the template deleted in between.
    ''' </summary>
    <Fact>
    Public Sub A_family_note_and_an_email_history_backed_up_are_back_after_Restore()
        Using run = Email_Tests.Choir()
            Email_Tests.Email_Setup(run)
            Dim made As String = run.Run(0, "note", "Smith|Visited on Sunday") & run.Run(0, "email template", "Choir news", "Dear [Given], see the roster.", run.Root & "roster.txt", "Choir")
            Dim kept = Function() Directory.GetFiles(run.Data & "Training/NBook", "*.fll").Concat(Directory.GetFiles(run.Data & "Training/email_history")).Concat(Directory.GetFiles(run.Data & "Training/Email", "*.Erc")).ToDictionary(Function(f) IO.Path.GetFileName(f), Function(f) IO.File.ReadAllText(f))
            Dim before = kept()
            Assert.Matches("^G\d+\.fll \d+\.eml Choir\.Erc$", String.Join(" ", before.Keys))
            Dim restore As String = run.Run(24, "backup") & run.Run(0, "delete template", "Choir")
            Assert.False(kept().ContainsKey("Choir.Erc"))
            restore &= run.Run(25, "restore")
            Assert.DoesNotContain("ERROR", made & restore)
            Assert.Contains("MESSAGE Please confirm that you wish to delete this email", restore)
            Assert.Contains("MESSAGE Success - The backup file has now been restored.", restore)
            Assert.Equal(before, kept())
        End Using
    End Sub

    <Fact>
    Public Sub File_Clearance_clears_the_ticked_history_only()
        Using run As New Job_Host_Run({"Smith", "John"})
            For Each record In {"Newsletter", "Roster"}
                Job_Host_Run.Execute(run.Family_File, "INSERT INTO [tbl_email_history] ([history_id], [Record]) VALUES (1, ?)", record)
            Next
            Job_Host_Run.Execute(run.Family_File, "INSERT INTO [tbl_sms_history] ([history_id], [Record]) VALUES (1, 'Reminder')")
            Dim clear As String = run.Run("clear")
            Assert.DoesNotContain("ERROR", clear)
            Assert.Contains("MESSAGE Please tick the areas to clear.", clear)
            Assert.Contains("MESSAGE The ticked areas have been cleared.", clear)
            Assert.Empty(Job_Host_Run.Query(run.Family_File, "SELECT * FROM [tbl_email_history]"))
            Assert.Single(Job_Host_Run.Query(run.Family_File, "SELECT * FROM [tbl_sms_history]"))
        End Using
    End Sub

    <Fact>
    Public Sub Date_Alerts_birthday_alert_counts_the_birthdays_within_its_days_at_the_next_start()
        Using run As New Job_Host_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            For Each family In {"1 Smith", "2 Brown"}
                Job_Host_Run.Execute(run.Family_File, "INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", CInt(family.Split(" "c)(0)), family.Split(" "c)(1))
            Next
            For Each born In {New Object() {1, 3}, New Object() {2, 20}, New Object() {3, 5}} ' John in 3 days, Mary in 20, Ann (archived) in 5
                Job_Host_Run.Execute(run.Family_File, "UPDATE [tbl_personal_details] SET [Birthdate] = ? WHERE [Person_ID] = ?", Today.AddDays(CInt(born(1))).AddYears(-40), born(0))
            Next
            Job_Host_Run.Execute(run.Family_File, "UPDATE [tbl_people] SET [Active] = 0, [Archive] = 1 WHERE [Person_ID] = 3")
            Dim configure As String = run.Run("alerts")
            Assert.DoesNotContain("ERROR", configure)
            Assert.Contains("MESSAGE Please enter an Alert period to watch for first", configure)
            Assert.Equal("7", CStr(Job_Host_Run.Query(run.Family_File, "SELECT [days] FROM [tbl_alerts_birthday]").Single()(0)))
            Dim start As String = run.Run("start")
            Assert.DoesNotContain("ERROR", start)
            Assert.Contains("ALERTS Birth Date 1", start)
        End Using
    End Sub

    <Fact>
    Public Sub Date_alert_window_is_month_day_keys_and_wraps_over_the_year_end()
        Set_Startup_Values()
        Dim from_key As String = "", to_key As String = ""
        Get_Alert_Dates(7, Date_Short_Time(New Date(2026, 3, 5)), from_key, to_key)
        Assert.Equal({"305", "312"}, {from_key, to_key})
        Get_Alert_Dates(14, Date_Short_Time(New Date(2026, 12, 25)), from_key, to_key) ' Collect_Date_Alerts then takes From OR To
        Assert.Equal({"1225", "108"}, {from_key, to_key})
    End Sub
End Class
