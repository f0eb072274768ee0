Imports SOLTEREL

''' <summary>
''' Tagging (menu_List1 "Tagging"): people loaded, tagged and processed into a group and an email list, then
''' untagged from the group; the email list tagged is the one the main window's groups panel then lists for email.
''' Runs in Start_Host on 002 started from its own start (Start_Tests.Start_Program).
''' </summary>
Public Class Tagging_Tests

    <Fact>
    Public Sub Tagging_adds_and_removes_the_tagged_people_and_the_email_list_is_then_offered()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Tagging_Tests).FullName & " Tagging_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("LOADED Brown Ann|Smith John|Smith Mary", output)
        Assert.Contains("MESSAGE Currently no one has been tagged to attach any information to", output) ' Process with no one tagged
        Assert.Contains("MESSAGE Please select a group you wish to add to the tagged people first", output)
        Assert.Contains("GROUP Choir 2,3 history 2,3", output)
        Assert.Contains("UNTAGGED Choir 2 history out 3", output)
        Assert.Contains("EMAIL LIST 1,2", output)
        Assert.Contains("PANEL Newsletter: Smith John|Smith Mary", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job: Mary and Ann tagged into Choir, Ann untagged from it, John and Mary tagged into the Newsletter email list.</summary>
    Public Shared Sub Tagging_Job(menu As MainMenu)
        Families_Tests.Query("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (1, 'Choir')")
        Families_Tests.Query("INSERT INTO [tbl_list_name] ([list_id], [list_name], [list_type]) VALUES (5, 'Newsletter', 1)")
        Families_Tests.Choose(menu, menu.menu_List1, "Tagging")
        Dim window As Tagging = Application.OpenForms.OfType(Of Tagging)().First()
        Dim process = Sub()
                          Families_Tests.Handler(window, "ToolStripButton1_process_Click").Invoke(window, {window, EventArgs.Empty})
                          Families_Tests.Pump(500)
                      End Sub
        Dim tag = Sub(names As String())
                      For i = 0 To window.people.Items.Count - 1
                          window.people.SetItemChecked(i, names.Contains(window.people.Items(i).ToString()))
                      Next
                  End Sub
        Dim ids = Function(sql As String) String.Join(",", Families_Tests.Query(sql).Select(Function(r) r(0)))
        Families_Tests.Handler(window, "ToolStripButton_Load_Click").Invoke(window, {window, EventArgs.Empty})
        Families_Tests.Pump(1000)
        Console.WriteLine("LOADED " & String.Join("|", window.people.Items.Cast(Of Object)))
        window.Item_list_in.SelectedIndex = window.Item_list_in.FindStringExact("Individual Groups")
        process() ' no one tagged
        tag({"Smith Mary", "Brown Ann"})
        process() ' no group chosen
        window.in_group.SelectedIndex = window.in_group.FindStringExact("Choir")
        window.Add_group.Checked = True
        process()
        Console.WriteLine("GROUP Choir " & ids("SELECT [Person_ID] FROM [tbl_group] WHERE [Group_ID] = 1 ORDER BY [Person_ID]") &
                          " history " & ids("SELECT [Person_id] FROM [tbl_group_history] WHERE [group_id] = 1 ORDER BY [Person_id]"))
        tag({"Brown Ann"})
        window.Remove_group.Checked = True
        process()
        Console.WriteLine("UNTAGGED Choir " & ids("SELECT [Person_ID] FROM [tbl_group] WHERE [Group_ID] = 1 ORDER BY [Person_ID]") &
                          " history out " & ids("SELECT [Person_id] FROM [tbl_group_history] WHERE [group_id] = 1 AND [date_out] IS NOT NULL"))
        window.Item_list_in.SelectedIndex = window.Item_list_in.FindStringExact("Email List")
        tag({"Smith John", "Smith Mary"})
        window.Email_list.SelectedIndex = window.Email_list.FindStringExact("Newsletter")
        window.add_email.Checked = True
        process()
        Console.WriteLine("EMAIL LIST " & ids("SELECT [Person_ID] FROM [tbl_list_groups] WHERE [List_id] = 5 ORDER BY [Person_ID]"))
        window.Close()
        Families_Tests.Pump(500)
        menu.Group_Choice.SelectedIndex = menu.Group_Choice.FindStringExact("Email List")
        menu.Group_List.SelectedIndex = menu.Group_List.FindStringExact("Newsletter")
        Families_Tests.Pump(300)
        Console.WriteLine("PANEL Newsletter: " & String.Join("|", menu.Group_people.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p)))
    End Sub

    <Fact>
    Public Sub A_visitation_request_emailed_from_Tagging_offers_the_familys_earlier_visits()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Tagging_Tests).FullName & " Visit_Request_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("VISITS 1", output)
        Assert.Contains("MESSAGE The visitation request has been made. Sending an email to Ann Brown about the visit has been canceled", output) ' the visits window's Cancel
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job: the Smith family tagged with a completed visit by the Elders' Ann, then with a request to her, emailed.</summary>
    Public Shared Sub Visit_Request_Job(menu As MainMenu)
        Families_Tests.Query("INSERT INTO [tbl_visitation_setup] ([Team_Id], [Team], [Team_position]) VALUES (1, 'Elders', 1)")
        Families_Tests.Query("INSERT INTO [tbl_visitation_team_members] ([Person_id], [team_id], [position1]) VALUES (3, 1, 1)")
        Families_Tests.Query("INSERT INTO [tbl_email_memory] ([person_id], [personal_email]) VALUES (3, 'ann@example.net')")
        Families_Tests.Choose(menu, menu.menu_List1, "Tagging")
        Dim window As Tagging = Application.OpenForms.OfType(Of Tagging)().First()
        window.load_families.Checked = True
        window.ToolStripButton_Load.PerformClick()
        Families_Tests.Pump(1000)
        window.Item_list_Fam.SelectedIndex = window.Item_list_Fam.FindStringExact("Visitation")
        window.Visit_Team.SelectedIndex = window.Visit_Team.FindStringExact("Elders")
        window.Team_member.CurrentCell = window.Team_member.Rows(0).Cells(1)
        For i = 0 To window.people.Items.Count - 1
            window.people.SetItemChecked(i, window.people.Items(i).ToString().StartsWith("Smith"))
        Next
        window.Opt_visit_complete.Checked = True
        window.ToolStripButton1_process.PerformClick()
        Families_Tests.Pump(500)
        Console.WriteLine("VISITS " & String.Join(",", Families_Tests.Query("SELECT [Surname_ID] FROM [tbl_visitation]").Select(Function(r) r(0))))
        window.opt_Visit_request.Checked = True
        window.Send_email.Checked = True
        window.ToolStripButton1_process.PerformClick()
        Families_Tests.Pump(500)
        window.Close()
        Families_Tests.Pump(500)
    End Sub
End Class
