Imports SOLTEREL

''' <summary>
''' Sign-in under security, Help, the Dashboard, and Toolbox > Navigate, worked in Areas_Host
''' (Toolbar_Steps) on 002 started as the installation leaves it.
''' </summary>
Public Class Toolbar_Tests

    <Fact>
    Public Sub Security_at_sign_in_takes_a_users_password_and_opens_only_the_areas_that_user_may()
        Using run As New Areas_Run({"Smith", "John"}, {"Brown", "Ann"})
            run.Run(34, "security", "Pastor Ann", "Office Bob")
            Dim output As String = run.Run(34, "password", "", "wrong", "pw1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please enter your password.", output)
            Assert.Contains("MESSAGE An incorrect password has been entered.", output)
            Assert.Contains("LEVELS security 0 add 0 files -1", output) ' Office Bob's
            Assert.Contains("MESSAGE Unable to enter this area as your security level does not allow access.", output) ' Security Setup refused
            Assert.DoesNotContain("DIALOG Security_setup", output)
            Assert.Contains("DIALOG Editor_Search", output) ' his family files open
        End Using
    End Sub

    <Fact>
    Public Sub Help_answers_for_the_main_menu_then_Getting_Started_shows_and_Sync_Now_refuses_outside_Cloud_mode()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(0, "help")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Help id yet to be installed in this area", output) ' the main menu has no help topic
            Assert.Contains("DIALOG Getting_started", output)
            Assert.Contains("MESSAGE Syncing is only done while Pastoral Care is in the Cloud mode.", output)
        End Using
    End Sub

    <Fact>
    Public Sub Dashboard_shows_the_church_figures_computed_from_the_people()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
            run.Execute("UPDATE [tbl_personal_details] SET [Gender] = [Person_ID] WHERE [Person_ID] < 3") ' John male, Mary female
            run.Execute("UPDATE [tbl_personal_details] SET [Birthdate] = ? WHERE [Person_ID] = 3", "3/03/2019") ' Ann a child
            ' The dashboard's settings with its gauges off at the start (Dashboard_Tests shows them)
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "2", "0", "0"})
            Dim output As String = run.Run(41, "dashboard")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("FIGURE Total People|3|100", output)
            Assert.Contains("FIGURE Adults|2|66.7", output)
            Assert.Contains("FIGURE Children|1|33.3", output)
            Assert.Contains("FIGURE Adult Male|1|33.3", output)
            Assert.Contains("FIGURE Adult Female|1|33.3", output)
            Assert.Contains("FIGURE Unknown|1|33.3", output) ' Ann's gender not given
        End Using
    End Sub

    <Fact>
    Public Sub Toolbox_Navigate_closes_the_window_it_was_called_from_and_Main_Menu_shows_the_menu()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(39, "navigate", "Btn_Rosters", "btn_Main")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Dim windows = output.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("WINDOWS ")).ToList()
            Assert.Equal(2, windows.Count)
            Assert.Contains("|Rosters", windows(0))
            Assert.DoesNotContain("Registry_Church", windows(0)) ' closed once Rosters opened
            Assert.Contains("MainMenu hidden", windows(0))
            Assert.DoesNotContain("Rosters", windows(1)) ' closed once the menu shows
            Assert.Contains("MainMenu|", windows(1) & "|")
        End Using
    End Sub
End Class
