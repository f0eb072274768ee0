''' <summary>
''' Venue Booking (main-menu entry 44) and its settings (Setup "Venue Booking", 47), run in Areas_Host from
''' 002's start. Two bookings stand in the database as saved ones; a third is made in the area; a report prints them.
''' </summary>
Public Class Venue_Tests

    <Fact>
    Public Sub Venues_and_rooms_are_set_up_a_clash_is_found_a_booking_made_and_the_bookings_shown()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(44)
            Assert.Contains("MESSAGE Please note no Venues have been added", output)
            output = run.Run(0, "venues", "Main Hall|Hall A,Hall B|Wedding,Choir|Ann Office", "Chapel|Side Room|Prayer|Bob Clerk")
            Assert.Contains("SETUP Main Hall|Chapel", output) ' the blank name is ignored
            Dim rooms = run.Query("SELECT p.[Venue_project_Name], r.[Room_Name], r.[Room_Id], p.[Venue_project_id] FROM [tbl_venue_room_setup] AS r INNER JOIN [tbl_venue_project_setup] AS p ON r.[Venue_Project_Id] = p.[Venue_project_id] ORDER BY r.[Room_Id]")
            Assert.Equal({"Main Hall Hall A", "Main Hall Hall B", "Chapel Side Room"}, rooms.Select(Function(r) r(0) & " " & r(1)))
            Assert.Equal(2, run.Query("SELECT * FROM [qry_venue_load_administrator]").Count)
            Dim hall = rooms(0)(3)
            Dim admin = run.Query("SELECT [Administrator_Id] FROM [tbl_venue_administrator_setup] WHERE [Venue_Project_Id] = ?", hall)(0)(0)
            Booked(run, 1, hall, rooms(0)(2), admin, "Wedding", New Date(2027, 3, 10, 10, 0, 0))
            Booked(run, 2, hall, rooms(1)(2), admin, "Choir", New Date(2027, 3, 17, 18, 0, 0))
            output = run.Run(44, "book", "Hall A|Choir|Ann Office|2027-03-10 11:00|1|check", "Hall B|  |Ann Office|2027-03-10 11:00|1|book",
                             "Hall B|Choir|Ann Office|2027-03-10 11:00|1|check", "Hall B|Choir|Ann Office|2027-03-10 11:00|1|book")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("VENUES Main Hall|Chapel new True", output)
            output = output.Replace(vbCr, "")
            Assert.Contains("CHECK Hall A Choir Ann Office 2027-03-10 11:00" & vbLf & "DIALOG Make_Booking_Conflict Booking Conflict" & vbLf & "CONFLICTS 1: Wedding in Hall A", output)
            Assert.Contains("MESSAGE Before Saving a booking you need to enter the Event of the booking first.", output)
            Assert.Contains("MESSAGE No Conflicts Exist", output)
            Assert.Contains("MESSAGE Success! New Booking Completed", output)
            Dim saved = run.Query("SELECT b.[Booking_ID], b.[Booking_Start], b.[Booking_Finish], d.[Event], r.[Room_Name] FROM ([tbl_venue_booking] AS b INNER JOIN [tbl_venue_booking_details] AS d ON b.[Booking_ID] = d.[Booking_ID]) INNER JOIN [qry_venue_booking_find_room_name] AS r ON b.[Booking_ID] = r.[Booking_ID] ORDER BY b.[Booking_ID]")
            Assert.Equal({"1 Wedding Hall A", "2 Choir Hall B", "3 Choir Hall B"}, saved.Select(Function(r) r(0) & " " & r(3) & " " & r(4)))
            Assert.All(run.Query("SELECT [Time_Stamp] FROM [tbl_venue_booking] WHERE [Booking_ID] < 3"), Sub(r) Assert.True(IsDBNull(r(0))))
            Assert.Equal({New Date(2027, 3, 10, 11, 0, 0), New Date(2027, 3, 10, 12, 0, 0)}, {CDate(saved(2)(1)), CDate(saved(2)(2))})
            Assert.Matches("CALENDAR 03/10/2027 \(Wed\) 10:00 AM 12:00 PM \d+ Hall A Wedding.*\|03/10/2027 \(Wed\) 11:00 AM 12:00 PM \d+ Hall B Choir.*\|03/17/2027 .* Hall B Choir", output)
            Dim listed = output.Split(CChar(vbLf)).First(Function(l) l.StartsWith("ALL ")).Split("|"c)
            Assert.Equal({"Hall A Wedding", "Hall B Choir", "Hall B Choir"}, listed.Select(Function(r) Text.RegularExpressions.Regex.Match(r, "Hall \w \w+").Value).OrderBy(Function(r) r))
        End Using
    End Sub

    <Fact>
    Public Sub A_pattern_booking_clashes_unless_the_date_is_excluded_and_is_refused_once_the_evaluation_is_used_up()
        Using run As New Areas_Run({"Smith", "John"})
            For Each file In Directory.GetFiles(run.App & "master", "SOLTEREL_Family.*").Append(run.Family_File) ' the evaluation's twenty starts are used up
                Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file), command As New OleDb.OleDbCommand("UPDATE [tbl_startup] SET [booked_out_code] = 20", con)
                    con.Open()
                    command.ExecuteNonQuery()
                End Using
            Next
            run.Execute("INSERT INTO [tbl_venue_project_setup] ([Venue_project_id], [Venue_project_Name]) VALUES (1, 'Main Hall')")
            run.Execute("INSERT INTO [tbl_venue_room_setup] ([Room_Id], [Venue_Project_Id], [Room_Name]) VALUES (1, 1, 'Hall A')")
            run.Execute("INSERT INTO [tbl_venue_event_setup] ([Event_Id], [Venue_Project_Id], [Event_Name]) VALUES (1, 1, 'Choir')")
            run.Execute("INSERT INTO [tbl_venue_administrator_setup] ([Administrator_Id], [Venue_Project_Id], [Administrator_Name]) VALUES (1, 1, 'Ann Office')")
            Booked(run, 1, 1, 1, 1, "Wedding", New Date(2027, 3, 10, 10, 0, 0))
            ' Choir, 10:30 for an hour on the second Wednesday of each month in March: the Wedding (Wednesday 10 March) clashes
            Dim output As String = run.Run(44, "book", "Hall A|Choir|Ann Office|2027-03-03 10:30|1|check|2|2027-03-31|",
                                           "Hall A|Choir|Ann Office|2027-03-03 10:30|1|check|2|2027-03-31|2027-03-08~2027-03-12",
                                           "Hall A|Choir|Ann Office|2027-03-03 10:30|1|book|2|2027-03-31|")
            Assert.DoesNotContain("ERROR", output)
            output = output.Replace(vbCr, "")
            Assert.Contains("MESSAGE You have used Pastoral Care at least twenty times for evaluation", output)
            Assert.Contains("CHECK Hall A Choir Ann Office 2027-03-03 10:30 2 2027-03-31 " & vbLf & "DIALOG Make_Booking_Conflict Booking Conflict" & vbLf & "CONFLICTS 1: Wedding in Hall A", output)
            Assert.Contains("2027-03-08~2027-03-12" & vbLf & "DIALOG MessageBoxForm Pastoral Care 14" & vbLf & "MESSAGE No Conflicts Exist", output)
            Assert.Contains("MESSAGE Unable to save this Booking while this program is in 'Evaluation' mode.", output)
            Assert.Single(run.Query("SELECT * FROM [tbl_venue_booking]"))
        End Using
    End Sub

    ''' <summary>A weekly Wednesday booking from 22:00 to midnight stands; a weekly Wednesday booking at 23:00 for an hour clashes with it.</summary>
    <Fact>
    Public Sub A_weekly_booking_clashes_with_a_weekly_booking_running_to_midnight_on_the_same_day()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            run.Execute("UPDATE [tbl_venue_booking] SET [Booking_Start] = ?, [Booking_Finish] = ?, [Booking_Type] = 3, [Pattern2_Week] = 0, [Pattern2_Day] = 3, [Pattern2_Date_Start] = ?, [Pattern2_Date_Finish] = ? WHERE [Booking_ID] = 1",
                        New Date(2027, 3, 3, 22, 0, 0), New Date(2027, 3, 4), New Date(2027, 3, 3), New Date(2027, 3, 31))
            Dim output As String = run.Run(44, "book", "Hall A|Choir|Ann Office|2027-03-03 23:00|1|check|weekly|2027-03-31").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("CONFLICTS 1: Wedding in Hall A", output)
        End Using
    End Sub

    <Fact>
    Public Sub A_venue_report_prints_the_bookings_of_the_rooms_chosen()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            Dim output As String = run.Run(44, "vreport", "Brief Report - Portrait")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Before Running a Report you need to first choose the Room(s) you wish to load.", output)
            Assert.Matches("PAGE 1 All Booking Brief Report\|Venue: Main Hall\|.*\|Hall A\|10:00 AM\|12:00 PM\|Wednesday, March 10, 2027\|Wedding\|John Smith\|.*\|Hall B\|06:00 PM\|08:00 PM\|Wednesday, March 17, 2027\|Choir\|", output)
        End Using
    End Sub

    ''' <summary>
    ''' Hillside Centre set up, two bookings of today made with their contacts; Brief Report - Portrait and the
    ''' calendar's Brief Report Portrait Style 1 show every column within the page; Brief Report - Landscape within its A4 page.
    ''' </summary>
    <Fact>
    Public Sub The_brief_reports_show_every_column_within_the_printable_width()
        Using run As New Areas_Run()
            Dim day As String = Today.ToString("yyyy-MM-dd")
            run.Run(0, "venues", "Hillside Centre|Chapel,Meeting Room|Wedding Rehearsal,Prayer|Ann Office")
            run.Run(44, "book", "Chapel|Wedding Rehearsal|Ann Office|" & day & " 10:00|2|book|Smith,John,john@smith.test")
            run.Run(44, "book", "Chapel,Meeting Room|Prayer|Ann Office|" & day & " 13:00|2|book|Carter,Ruth,ruth@carter.test")
            For Each report In {"Brief Report - Portrait|Contact Person\|.*\|John Smith\|.*\|Ruth Carter\|", "Brief Report Portrait Style 1|Contact Person\|Type\|.*\|John Smith\|Fixed\|.*\|Ruth Carter\|Fixed\|", "Brief Report - Landscape|John Smith\|.*\|Ruth Carter\|"}
                Dim output As String = run.Run(44, "vreport", report.Split("|"c)(0))
                Assert.DoesNotContain("ERROR", output)
                Assert.Matches("PAGE 1 .*" & report.Substring(report.IndexOf("|") + 1), output)
                Dim edge = Text.RegularExpressions.Regex.Match(output, "EDGE 1 ([0-9.]+) of ([0-9.]+)")
                Assert.InRange(CSng(edge.Groups(1).Value), 0!, CSng(edge.Groups(2).Value) - 0.6! / 2.54! + 0.001!)
            Next
        End Using
    End Sub

    ''' <summary>Forty bookings: Brief Report - Landscape lists every one across its pages, each page with its footer.</summary>
    <Fact>
    Public Sub A_landscape_report_lists_every_booking_on_its_pages_with_their_footers()
        Using run As New Areas_Run()
            run.Run(0, "venues", "Hillside Centre|Chapel|Prayer|Ann Office")
            run.Run(44, {"book"}.Concat(Enumerable.Range(1, 40).SelectMany(Function(d) {"Chapel|Prayer|Ann Office|" & Today.AddDays(d).ToString("yyyy-MM-dd") & " 10:00|1|book", "new"})).ToArray())
            Dim booked As Integer = run.Query("SELECT * FROM [tbl_venue_booking_details]").Count
            Dim output As String = run.Run(44, "vreport", "Brief Report - Landscape")
            Dim pages = output.Split(CChar(vbLf)).Where(Function(l) l.StartsWith("PAGE ")).ToList()
            Assert.True(pages.Count > 1)
            Assert.Equal(booked, pages.Sum(Function(p) Text.RegularExpressions.Regex.Matches(p, "\|Prayer\|").Count))
            Assert.All(pages, Sub(p) Assert.Matches("Page: \d+$", p))
        End Using
    End Sub

    <Fact>
    Public Sub The_full_booking_report_prints_each_booking_once()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            Dim output As String = run.Run(44, "vreport", "Full Booking Report")
            Assert.DoesNotContain("ERROR", output)
            Dim pages = String.Join("|", output.Split(CChar(vbLf)).Where(Function(l) l.StartsWith("PAGE ")))
            Assert.Equal({"Wedding", "Choir"}, Text.RegularExpressions.Regex.Matches(pages, "Wedding|Choir").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Value))
        End Using
    End Sub

    <Fact>
    Public Sub The_month_display_shows_each_booking_on_its_day()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            Dim output As String = run.Run(44, "month", "2027-03")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("MONTH 2027-03 Data11: 1 Booking +Start 10:00am +Finish 12:00pm\|Data18: 1 Booking +Start 06:00pm +Finish 08:00pm\r?\n", output)
        End Using
    End Sub

    ''' <summary>The month display of March 2027 (its 1st a Monday): a double-click on Sunday's cell, which shows no day, opens nothing.</summary>
    <Fact>
    Public Sub A_double_click_on_a_cell_outside_the_month_opens_nothing()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            Dim output As String = run.Run(44, "month", "2027-03", "blank")
            Assert.Contains("MONTH 2027-03 Data11: 1 Booking", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("DIALOG Venue_Month_Bookings", output)
        End Using
    End Sub

    ''' <summary>A booking from before March to after it is on each day of the March calendar and of the month display.</summary>
    <Fact>
    Public Sub A_booking_spanning_the_whole_range_is_shown_on_its_days()
        Using run As New Areas_Run({"Smith", "John"})
            Two_Bookings(run)
            run.Execute("UPDATE [tbl_venue_booking] SET [Booking_Start] = ?, [Booking1_Date_To] = ? WHERE [Booking_ID] = 2", New Date(2027, 2, 20, 18, 0, 0), New Date(2027, 4, 5))
            Dim output As String = run.Run(44, "book") & run.Run(44, "month", "2027-03")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("CALENDAR 03/01/2027 \(Mon\) 06:00 PM 08:00 PM \d+ Hall B Choir", output)
            Assert.Matches("MONTH 2027-03 Data2: 1 Booking +Start 06:00pm", output) ' 1 March
        End Using
    End Sub

    ''' <summary>Make New Booking: after a booking is made, New starts another one, whose Book makes a new booking too.</summary>
    <Fact>
    Public Sub New_after_a_booking_starts_a_new_booking_that_Book_reports_as_made()
        Using run As New Areas_Run()
            run.Run(0, "venues", "Main Hall|Hall A,Hall B|Choir|Ann Office")
            Dim output As String = run.Run(44, "book", "Hall A|Choir|Ann Office|2027-03-10 10:00|2|book", "new", "Hall B|Choir|Ann Office|2027-03-10 10:00|2|book")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("NEW Make New Booking", output)
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(output, "MESSAGE Success! New Booking Completed").Count)
            Assert.DoesNotContain("Booking Updated", output)
            Assert.Equal(2, run.Query("SELECT * FROM [tbl_venue_booking]").Count)
        End Using
    End Sub

    ''' <summary>Main Hall with rooms Hall A and Hall B, booked for a Wedding on 10 March 2027 and a Choir on 17 March.</summary>
    Friend Shared Sub Two_Bookings(run As Areas_Run)
        run.Execute("INSERT INTO [tbl_venue_project_setup] ([Venue_project_id], [Venue_project_Name]) VALUES (1, 'Main Hall')")
        run.Execute("INSERT INTO [tbl_venue_room_setup] ([Room_Id], [Venue_Project_Id], [Room_Name]) VALUES (1, 1, 'Hall A')")
        run.Execute("INSERT INTO [tbl_venue_room_setup] ([Room_Id], [Venue_Project_Id], [Room_Name]) VALUES (2, 1, 'Hall B')")
        run.Execute("INSERT INTO [tbl_venue_administrator_setup] ([Administrator_Id], [Venue_Project_Id], [Administrator_Name]) VALUES (1, 1, 'Ann Office')")
        Booked(run, 1, 1, 1, 1, "Wedding", New Date(2027, 3, 10, 10, 0, 0))
        Booked(run, 2, 1, 2, 1, "Choir", New Date(2027, 3, 17, 18, 0, 0))
    End Sub

    ''' <summary>A fixed booking of two hours as Make_Booking saves one.</summary>
    Private Shared Sub Booked(run As Areas_Run, id As Integer, venue As Object, room As Object, admin As Object, title As String, start As Date)
        run.Execute("INSERT INTO [tbl_venue_booking] ([Booking_ID], [Venue_Project_Id], [Booking_Type], [Pattern_Day], [Booking_Start], [Booking1_Date_To], [Booking1_Date_Finish], [Booking_Finish], [Pattern_1], [Pattern_2], [Pattern_3], [Pattern_4], [Pattern_5], [Pattern2_Date_Start], [Pattern2_Date_Finish]) VALUES (?, ?, 1, ?, ?, ?, ?, ?, 0, 0, 0, 0, 0, ?, ?)",
                    id, venue, CInt(start.DayOfWeek), start, start.Date.AddSeconds(59), start.AddHours(2), start.AddHours(2), start.Date, start.Date)
        run.Execute("INSERT INTO [tbl_venue_booking_details] ([Booking_ID], [Event], [Contact_Surname], [Contact_Given], [Created]) VALUES (?, ?, 'Smith', 'John', ?)", id, title, start.AddDays(-30))
        run.Execute("INSERT INTO [tbl_venue_booking_room] ([Booking_ID], [Room_ID], [Venue_Project_ID]) VALUES (?, ?, ?)", id, room, venue)
        run.Execute("INSERT INTO [tbl_venue_booking_administrator] ([Booking_ID], [Administrator_ID]) VALUES (?, ?)", id, admin)
        run.Execute("INSERT INTO [tbl_id_venue_booking] ([Id_found]) VALUES (?)", id) ' as the save left it
    End Sub
End Class
