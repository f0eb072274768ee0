Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' Visitation Management worked from 002's start (Visit_Roll_Roster_Host) on a fresh data
''' folder whose training database holds two families and a visitation team (Elders: Ann Brown).
''' </summary>
Public Class Visitation_Tests

    <Fact>
    Public Sub Requests_for_two_families_then_a_visit_completed_is_recorded_in_the_family_file()
        Dim data As String = Lay_Out()
        Dim file As String = data & "Training/" & Family_DB
        Run_Sql(file, "INSERT INTO [tbl_visitation_setup] ([Team_Id], [Team], [Team_position]) VALUES (1, 'Elders', 1)",
                "INSERT INTO [tbl_visitation_team_members] ([Person_id], [team_id], [position1]) VALUES (3, 1, 1)")
        Dim output As String = Work_Job(data, "visit")
        Dim line = Function(head As String) output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) l.StartsWith(head & " "))

        Assert.DoesNotContain("ERROR", output)
        Assert.Equal("PEOPLE Brown Ann;2|Smith John & Mary;1", line("PEOPLE"))
        Assert.Equal("TEAM Brown Ann", line("TEAM"))
        Assert.Contains("MESSAGE Currently there are no 'Visitation Requests' for this family", output) ' completing before any request
        Assert.Contains("MESSAGE The Visitation Request has now been completed", output)
        Assert.Equal("VISITS Brown Ann;;1|Smith John & Mary;1;", line("VISITS")) ' Brown visited this year, Smith's request open
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim visits As New DataTable
            Call New OleDb.OleDbDataAdapter("SELECT * FROM [tbl_visitation]", con).Fill(visits)
            Assert.Equal(1, visits.Rows.Count)
            Assert.Equal(2, CInt(visits.Rows(0)("Surname_ID")))
            Assert.Equal(New Date(2026, 12, 20), CDate(visits.Rows(0)("Date1")))
            Assert.Equal("Before visit 0|Visited, all well|Ann Brown", visits.Rows(0)("Pre_comments") & "|" & visits.Rows(0)("Comments") & "|" & visits.Rows(0)("visitor"))
            Dim requests As New DataTable
            Call New OleDb.OleDbDataAdapter("SELECT * FROM [qry_visitation_request_load]", con).Fill(requests)
            Assert.Equal("1 3 Ann Brown", requests.Rows.Count & " " & requests.Rows(0)("Person_id") & " " & requests.Rows(0)("name") & " " & requests.Rows(0)("surname"))
            Assert.Equal(1, CInt(New OleDb.OleDbCommand("SELECT COUNT(*) FROM [tbl_visitation_history] WHERE [person_id] = 3", con).ExecuteScalar()))
        End Using
        Directory.Delete(FilePath.GetFullPath(data & "../../"), True) ' the test's own folder (solterel-<guid>) only
    End Sub

    ''' <summary>A request for the Smiths given to Mary, the Elders' second member, is edited and Updated as it opens: it stays Mary's.</summary>
    <Fact>
    Public Sub An_edited_request_updated_as_it_opens_stays_with_its_member()
        Dim data As String = Lay_Out()
        Dim file As String = data & "Training/" & Family_DB
        Run_Sql(file, "INSERT INTO [tbl_visitation_setup] ([Team_Id], [Team], [Team_position]) VALUES (1, 'Elders', 1)",
                "INSERT INTO [tbl_visitation_team_members] ([Person_id], [team_id], [position1]) VALUES (3, 1, 1)",
                "INSERT INTO [tbl_visitation_team_members] ([Person_id], [team_id], [position1]) VALUES (2, 1, 2)",
                "INSERT INTO [tbl_visitation_request] ([Person_id], [surname_id], [team_id], [Pre_notes], [Request_Date], [Requested_by]) VALUES (2, 1, 1, 'Call first', #12/20/2026#, 'Ann Office')")
        Dim output As String = Work_Job(data, "edit")
        Assert.DoesNotContain("ERROR", output)
        Assert.Contains("EDIT Smith Mary" & vbLf, output.Replace(vbCr, ""))
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Assert.Equal(2, CInt(New OleDb.OleDbCommand("SELECT [Person_id] FROM [tbl_visitation_request]", con).ExecuteScalar())) ' Mary's, not Ann's (3), the grid's first row
        End Using
        Directory.Delete(FilePath.GetFullPath(data & "../../"), True) ' the test's own folder (solterel-<guid>) only
    End Sub

    <Fact>
    Public Sub Team_members_and_family_targets_are_set_and_the_team_report_prints_them()
        Dim data As String = Lay_Out()
        Dim file As String = data & "Training/" & Family_DB
        Run_Sql(file, "INSERT INTO [tbl_visitation_setup] ([Team_Id], [Team], [Team_position]) VALUES (1, 'Elders', 1)")
        Dim output As String = Work_Job(data, "teams")
        Dim line = Function(head As String) output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) l.StartsWith(head & " "))
        Assert.DoesNotContain("ERROR", output)
        Assert.DoesNotContain("EXCEPTION", output)
        Assert.Contains("MESSAGE Please select the person that you would like to add to the visitation team", output) ' Add before anyone is chosen
        Assert.Contains("MESSAGE This person is already a member of this visitation team", output)
        Assert.Equal("MEMBERS Brown Ann|Smith John", line("MEMBERS"))
        Assert.Equal("TARGETS Brown Ann;2|Smith John & Mary;3", line("TARGETS"))
        Assert.StartsWith("PAGE 1 Teams with Personal Information|Elders|Ann Brown|John Smith|", line("PAGE 1"))
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim rows = Function(sql As String)
                           Dim t As New DataTable
                           Call New OleDb.OleDbDataAdapter(sql, con).Fill(t)
                           Return String.Join("|", t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
                       End Function
            Assert.Equal("1 3 1|1 1 2", rows("SELECT [team_id], [person_id], [position1] FROM [tbl_visitation_team_members] ORDER BY [position1]"))
            Assert.Equal("1 3|2 2", rows("SELECT [surname_id], [target] FROM [tbl_visitation_target] ORDER BY [surname_id]"))
        End Using
        Directory.Delete(FilePath.GetFullPath(data & "../../"), True)
    End Sub

    <Fact>
    Public Sub Visitation_settings_teams_are_typed_sorted_and_saved_on_close()
        Dim data As String = Lay_Out()
        Dim file As String = data & "Training/" & Family_DB
        Dim output As String = Work_Job(data, "settings")
        Assert.DoesNotContain("ERROR", output)
        Assert.DoesNotContain("EXCEPTION", output)
        Assert.Contains("MESSAGE You need more than two items entered before you can sort them", output) ' Sort asked with one team
        Assert.Contains("SETUP Deacons|Elders", output)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim teams As New DataTable
            Call New OleDb.OleDbDataAdapter("SELECT [Team], [Team_position], [Team_Id] FROM [tbl_visitation_setup] ORDER BY [Team_position]", con).Fill(teams)
            Assert.Equal("Deacons 1|Elders 2", String.Join("|", teams.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1))))
            Assert.NotEqual(teams.Rows(0)(2), teams.Rows(1)(2))
        End Using
        Directory.Delete(FilePath.GetFullPath(data & "../../"), True)
    End Sub

    <Fact>
    Public Sub A_request_made_from_Family_Search_is_filed_against_the_family_chosen()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Visitation_Tests).FullName & " Search_Request", {"Abbott", "Adam", "Alice"}, {"Baker", "Bob", "Beth"})
        Assert.Contains("FOR Abbott A && A", output)
        Assert.Contains("REQUESTS 1", output) ' Abbott's id, the family chosen
        Assert.Contains("VISIT LIST True 1", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>Family Search: Abbott chosen, Visitation, a request assigned to the Elders' member Bob; the search closed.</summary>
    Public Shared Sub Search_Request(menu As MainMenu)
        Families_Tests.Query("INSERT INTO [tbl_visitation_setup] ([Team_Id], [Team], [Team_position]) VALUES (1, 'Elders', 1)")
        Families_Tests.Query("INSERT INTO [tbl_visitation_team_members] ([Person_id], [team_id], [position1]) VALUES (3, 1, 1)")
        Dim answered As New HashSet(Of Form)
        Start_Host.Start_Host.Job_Answer =
            Function(window As Form) As Boolean
                If Not (TypeOf window Is Editor_Search OrElse TypeOf window Is Pastoral_Visitation_Request) Then Return False
                If Not answered.Add(window) Then Return True
                Dim search = TryCast(window, Editor_Search)
                If search IsNot Nothing Then
                    search.BeginInvoke(New MethodInvoker(Sub()
                                                             search.Available_Members.SelectedIndex = 0
                                                             search.Btn_Family_Visitation.PerformClick()
                                                             search.Button2.PerformClick()
                                                         End Sub))
                    Return True
                End If
                Dim request = CType(window, Pastoral_Visitation_Request)
                request.BeginInvoke(New MethodInvoker(Sub()
                                                          Console.WriteLine("FOR " & request.Family_label.Text)
                                                          request.visit_Team.SelectedIndex = 0
                                                          Dim members = CType(request.Controls.Find("Team_member", True)(0), DataGridView)
                                                          members.CurrentCell = members.Rows(0).Cells(1)
                                                          request.btn_Request.PerformClick()
                                                          request.Btn_Close.PerformClick()
                                                      End Sub))
                Return True
            End Function
        Families_Tests.Choose(menu, menu.menu_List0, "Search For a Family")
        Start_Host.Start_Host.Job_Answer = Nothing
        Console.WriteLine("REQUESTS " & String.Join("|", Families_Tests.Query("SELECT [surname_id] FROM [tbl_visitation_request]").Select(Function(r) r(0))))
        Families_Tests.Pump(1500)
        Dim requests = CType(menu.Controls.Find("visitation_list", True)(0), DataGridView)
        Console.WriteLine("VISIT LIST " & requests.Enabled & " " & requests.Rows.Count)
    End Sub

    <Fact>
    Public Sub A_visited_familys_file_closes_straight_after_opening()
        Using run As New Areas_Run()
            run.Run(1, "family", "Green|Peter|Tim|27 Wattle Street|Parramatta|2150")
            Dim output As String = run.Run(0, "visited", "Elders|Green Peter|Green")
            Assert.Equal("Peter Green Visited, all well", String.Join("|", run.Query("SELECT [visitor], [Comments] FROM [tbl_visitation]").Select(Function(r) r(0) & " " & r(1))))
            Assert.Contains("FILE Green", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("CLOSED True menu True", output)
        End Using
    End Sub

    ''' <summary>Thornbury added in the Editor with Isolde's business phone, Isolde on the Elders; "Teams with Personal Information" prints her business phone and the street apart from the suburb.</summary>
    <Fact>
    Public Sub The_team_report_prints_a_members_business_phone()
        Using run As New Areas_Run()
            run.Run(1, "family", "Thornbury|Isolde|Gareth|21 Quoll Street|Wattle Grove|2173|0287770101")
            Dim output As String = run.Run(0, "visited", "Elders|Thornbury Isolde")
            Assert.Contains("|Isolde Thornbury|21 Quoll Street Wattle Grove 2173|Business Phone:|0287770101|", output)
        End Using
    End Sub

    ''' <summary>Isolde visits her family, is asked again, and that request is edited with its email asked for and the email cancelled: the update stands, and closing asks nothing more.</summary>
    <Fact>
    Public Sub An_edited_request_whose_email_is_cancelled_is_still_updated()
        Using run As New Areas_Run()
            run.Run(1, "family", "Thornbury|Isolde|Gareth|21 Quoll Street|Wattle Grove|2173")
            run.Execute("INSERT INTO [tbl_email_memory] ([person_id], [personal_email]) SELECT [Person_ID], 'isolde@home.test' FROM [tbl_people] WHERE [Name] = 'Isolde'") ' where the visitation's email search looks; nothing in the program writes it
            Dim output As String = run.Run(0, "visited", "Elders|Thornbury Isolde|Thornbury|edit")
            Assert.Contains("about the visit has been canceled", output)
            Assert.Contains("has been updated to visit", output)
            Assert.DoesNotContain("An alteration has been made", output)
        End Using
    End Sub

    ''' <summary>Isolde's personal and business emails typed in the Editor; the team report prints each under its own label.</summary>
    <Fact>
    Public Sub The_team_report_prints_a_members_business_email_apart_from_her_personal_one()
        Using run As New Areas_Run()
            run.Run(1, "family", "Thornbury|Isolde|Gareth|21 Quoll Street|Wattle Grove|2173|0287770101|isolde@home.test|isolde@work.test")
            Dim output As String = run.Run(0, "visited", "Elders|Thornbury Isolde")
            Assert.Contains("|isolde@home.test|Personal Email:|Business Email:|isolde@work.test|", output)
        End Using
    End Sub

    ''' <summary>A fresh installation (Areas_Run.Install), its training database holding Smith (John, Mary) and Brown (Ann); returns the data folder.</summary>
    Friend Shared Function Lay_Out() As String
        Dim root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
        Dim data As String = root & "data/Pastoral_Care_14_Data/"
        Areas_Run.Install(root)
        Run_Sql(data & "Training/" & Family_DB,
                "INSERT INTO [tbl_address] ([surname_id]) VALUES (1)", "INSERT INTO [tbl_address] ([surname_id]) VALUES (2)",
                "INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')", "INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')",
                "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (1, 1, 'John', 1, 1)",
                "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (1, 2, 'Mary', 2, 1)",
                "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (2, 3, 'Ann', 1, 1)",
                "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (1, 'Smith')", "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (2, 'Smith')",
                "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (3, 'Brown')")
        Return data
    End Function

    ''' <summary>Starts the host beside the laid-out program and works the job; returns what it printed.</summary>
    Friend Shared Function Work_Job(data As String, job As String) As String
        Dim app As String = FilePath.GetFullPath(data & "../../app/")
        Dim start As New ProcessStartInfo("mono", """" & app & "Visit_Roll_Roster_Host.exe"" " & job) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = app}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using host As Process = Process.Start(start)
            Dim reading = host.StandardOutput.ReadToEndAsync()
            If Not host.WaitForExit(180000) Then host.Kill()
            Assert.DoesNotContain("STRANDED", reading.Result) ' a dialog that left the window under it disabled
            Return reading.Result
        End Using
    End Function

    Friend Shared Sub Run_Sql(file As String, ParamArray statements As String())
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            For Each statement In statements
                Using command As New OleDb.OleDbCommand(statement, con)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class
