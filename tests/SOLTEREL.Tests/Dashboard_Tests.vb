Imports SOLTEREL

''' <summary>
''' The Dashboard's gauges and charts (on the chart stand-in), worked in Areas_Host (Dashboard_Steps) on 002
''' started as the installation leaves it.
''' </summary>
Public Class Dashboard_Tests

    <Fact>
    Public Sub Dashboard_gauges_at_its_start_and_its_church_chart_show_the_figures_computed_from_the_people()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
            run.Execute("UPDATE [tbl_personal_details] SET [Gender] = [Person_ID] WHERE [Person_ID] < 3") ' John male, Mary female
            run.Execute("UPDATE [tbl_personal_details] SET [Birthdate] = ? WHERE [Person_ID] = 3", "3/03/2019") ' Ann a child
            ' Gauges shown at the start on one scale: Total People, Adults, Children; the chart a pie
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "1", "2", "0", "5"})
            Dim output As String = run.Run(41, "charts")
            Assert.DoesNotContain("ERROR", output)
            Assert.True(output.IndexOf("DIALOG Dashboard_Gauge_Church") < output.IndexOf("OPEN "), output) ' at the Dashboard's start
            Assert.Contains("GAUGES 3/50|2/50|1/50", output) ' one scale for all three
            Assert.Contains("CHART gauges  Column: 0 - 5=0|5 - 10=1|10 - 15=0|", output) ' Ann is 7; no birth date for the Smiths
            Assert.Contains("CHART chart Church Analysis Pie: Total People=3|Adults=2|Children=1|Adult Male=1|Adult Female=1|", output)
            Assert.Contains("CHART chart Church Analysis Bar: Total People=3|Adults=2|", output) ' redrawn as the type is changed
            Assert.Contains("DASHBOARD enabled True", output) ' the chart closed
        End Using
    End Sub

    <Fact>
    Public Sub Dashboard_groups_chart_shows_the_ticked_groups_counts_and_refuses_none()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
            run.Execute("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (1, 'Choir'), (2, 'Youth')")
            run.Execute("INSERT INTO [tbl_group] ([Group_ID], [Person_ID]) VALUES (1, 1), (1, 3), (2, 3)")
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "2", "0", "4"})
            Dim output As String = run.Run(41, "group charts")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("GROUPS Choir=2|Youth=1", output) ' the Individual Group analysis the chart takes its groups from
            Assert.Matches("CHART chart Individual Group Column: Choir=2\r?\n", output) ' Youth unticked
            Assert.Contains("MESSAGE No groups are available for charting", output) ' none ticked the second time
        End Using
    End Sub

    <Fact>
    Public Sub Dashboard_weekly_chart_shows_each_figures_average_over_the_dates()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_weekly_date] ([Weekly_date_id], [Weekly_project_id], [Weekly_date]) VALUES (1, 1, #2026-12-06#), (2, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_weekly_amount] ([date_id], [Group_id], [amount]) VALUES (1, 1, 100), (1, 2, 40), (2, 1, 50), (2, 2, 20)")
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "2", "0", "4"})
            Dim output As String = run.Run(0, "weekly chart", "2|Sunday|Offering;1|Adults;2")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("WEEKLY Offering=$150.00;$75.00 / Adults=60;30", output) ' each Sunday's figures counted once
            Assert.Contains("Weekly Financial Analysis 12/06/2026 to 12/13/2026 (Average Analysis) Column: Offering=75", output)
            Assert.Contains("Weekly Attendance Analysis 12/06/2026 to 12/13/2026 (Average Analysis) Column: Adults=30", output) ' switched to
        End Using
    End Sub

    <Fact>
    Public Sub Dashboard_weekly_finance_category_double_clicked_lists_its_records()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_weekly_date] ([Weekly_date_id], [Weekly_project_id], [Weekly_date]) VALUES (1, 1, #2026-12-06#), (2, 1, #2026-12-13#)")
            run.Execute("INSERT INTO [tbl_weekly_amount] ([date_id], [Group_id], [amount]) VALUES (1, 1, 100), (2, 1, 50)")
            IO.File.WriteAllLines(run.Data & "Local_settings/Dashboard.dat", {"0", "0", "0", "0", "0", "0", "0", "0", "0", "1", "1", "0", "2", "0", "4"})
            Dim output As String = run.Run(0, "weekly records", "2|Sunday|Offering;1")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("There are no records to show", output) ' its total shown as $150.00
            Assert.Contains("RECORDS 12/06/2026=$100.00|12/13/2026=$50.00", output)
        End Using
    End Sub

    ''' <summary>
    ''' The Venue page's figures for two bookings made in Venue Setup and Make Booking, one of them in both rooms, at a venue
    ''' with two administrators, and the bookings windows its totals open: each booking counted, listed and mailed once.
    ''' </summary>
    <Fact>
    Public Sub Dashboard_venue_counts_two_bookings_in_their_rooms_and_opens_them()
        Using run As New Areas_Run({"Smith", "John"})
            run.Run(0, "venues", "Main Hall|Hall A,Hall B|Wedding,Choir|Ann Office,Bob Clerk")
            Dim day = Date.Today.AddDays(1) ' within the page's first week
            run.Run(44, "book", "Hall A,Hall B|Wedding|Ann Office|" & day.ToString("yyyy-MM-dd") & " 10:00|2|book|Smith,John,john@church.test")
            run.Run(44, "book", "Hall B|Choir|Ann Office|" & day.AddDays(1).ToString("yyyy-MM-dd") & " 18:00|2|book")
            Dim output As String = run.Run(41, "dashboard venue figures").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("VENUE BOOKINGS Hall A" & vbLf & "Hall B Wedding|Hall B Choir ROOMS Hall A 1|Hall B 2 TYPES All Fixed Bookings 2|", output)
            Assert.Contains("SHOWN Dashboard_Venue_Room Hall A" & vbLf & "Hall B Wedding" & vbLf, output)
            Assert.Contains("VENUE EMAIL Smith John john@church.test" & vbLf, output) ' its Email
            Assert.Contains("SHOWN Dashboard_Venue_Global Hall A" & vbLf & "Hall B Wedding|Hall B Choir" & vbLf, output)
        End Using
    End Sub

    ''' <summary>The venue email (C_Flexible_Email_Control) reached from the Dashboard's Venue page through its bookings window, as a user reaches it.</summary>
    <Fact>
    Public Sub Dashboard_venue_bookings_open_their_email()
        Using run As New Areas_Run({"Smith", "John"})
            Venue_Tests.Two_Bookings(run)
            run.Execute("UPDATE [tbl_venue_booking_details] SET [Contact_Email] = ?", "john@church.test")
            Dim output As String = run.Run(41, "venue email")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output) ' the Venue page's button, the bookings, their Email and Close
            Assert.Contains("VENUE EMAIL Smith John john@church.test", output) ' the bookings' contact in the venue email
        End Using
    End Sub

    ''' <summary>
    ''' Two families given one family group in Add a Family (the group typed in Setup > Family File); the Dashboard's
    ''' people list of that Family Group names every member of both families once.
    ''' </summary>
    <Fact>
    Public Sub Dashboard_family_group_people_list_names_every_member_of_its_families_once()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Family Groups|Riverside Cell")
            Dim output As String = run.Run(0, "family group people", "Ashby|Tobias|Vera", "Brook|Wendell|Yusuf")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("PEOPLE Ashby Tobias|Ashby Vera|Brook Wendell|Brook Yusuf (Total = 4)", output)
        End Using
    End Sub

    ''' <summary>
    ''' The people behind each risk rating on the Child Safe page, for a family made in Add a Family, the risks set
    ''' up in Setup > Child Safe and given in Child Safe (each saved as another person is chosen), Oswin's then changed from
    ''' High to Low: each lists who has it now.
    ''' </summary>
    <Fact>
    Public Sub Dashboard_child_safe_lists_the_people_who_have_each_risk_rating_now()
        Using run As New Areas_Run()
            run.Run(1, "family members", "Fairweather|Oswin|Marguerite")
            run.Run(31, "setup", "compliance:Youth Leaders", "select:Youth Leaders", "risk:High", "risk:Low")
            Dim output As String = run.Run(7, "dashboard child safe", "Fairweather Marguerite|High", "Fairweather Oswin|High", "Fairweather Marguerite|High", "Fairweather Oswin|Low").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("PEOPLE Child Safe Risk Rating - High Total = 1: Fairweather Marguerite" & vbLf, output) ' not Oswin, whose High was changed
            Assert.Contains("PEOPLE Child Safe Risk Rating - Low Total = 1: Fairweather Oswin" & vbLf, output)
        End Using
    End Sub

    ''' <summary>
    ''' Two Baptisms saved in the Registry (the type typed in Registry Settings); from the Dashboard's Registry
    ''' page, Registry Records opens the second, and the Registry shows it.
    ''' </summary>
    <Fact>
    Public Sub Dashboard_registry_records_open_the_chosen_record_in_the_registry()
        Using run As New Areas_Run()
            run.Run(42, "settings", "0|Baptism")
            Dim output As String = run.Run(39, "dashboard registry open", "Lowther|Ada|11/08/2026|Baptism", "Pryce|Bram|11/15/2026|Baptism")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("RECORDS Lowther Ada|Pryce Bram", output)
            Assert.Contains("REGISTRY tab 0 Pryce Bram", output)
        End Using
    End Sub
End Class

