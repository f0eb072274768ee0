Imports SOLTEREL
Imports System.Reflection

''' <summary>
''' Groups. Each job runs in Start_Host on 002 started from its own start (Start_Tests.Start_Program),
''' through the main-menu entry a user chooses, and prints what it reads back.
''' </summary>
Public Class Groups_Tests

    <Fact>
    Public Sub People_To_Group_lists_a_persons_groups_and_the_groups_members()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Groups_Tests).FullName & " People_In_Groups", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("DISABLED Members False", output) ' nothing to show before a person is chosen
        Assert.Contains("PEOPLE Brown Ann|Smith John|Smith Mary", output)
        Assert.Contains("GROUPS Mary: Individual Group Choir,Individual Group Youth", output)
        Assert.Contains("GROUPS Ann: Individual Group Choir", output)
        Assert.Contains("MEMBERS Choir Members: Brown Ann|Smith Mary", output) ' the window is titled with the group's name
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>People To Group Relationship's Report, the first report of a program run, prints the people.</summary>
    <Fact>
    Public Sub People_To_Group_s_Report_prints_the_people_as_a_run_s_first_report()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Relationships|Godparent")
            run.Run(1, "family related", "Quillfeather|Ansel|Godparent")
            Dim output As String = run.Run(14, "people report", "Quillfeather Ansel")
            Assert.DoesNotContain("ERROR", output) ' "People to Group create report: Object reference not set to an instance of an object"
            Assert.Matches("PAGE 1: .*Quillfeather.*Ansel", output)
        End Using
    End Sub

    ''' <summary>The job "People To Group Relationship": Mary is in Choir and Youth, Ann in Choir.</summary>
    Public Shared Sub People_In_Groups(menu As MainMenu)
        For Each setup In {"1, 'Choir'", "2, 'Youth'"}
            Families_Tests.Query("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (" & setup & ")")
        Next
        For Each member In {({1, 2, 1}), ({2, 2, 1}), ({1, 3, 2})} ' the Editor saves a person's group ids alone; the names are the setup's
            Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID], [surname_id]) VALUES (" & member(0) & ", " & member(1) & ", " & member(2) & ")")
        Next
        Families_Tests.Choose(menu, menu.menu_List1, "People To Group Relationship")
        Dim window As People_To_Group = Application.OpenForms.OfType(Of People_To_Group)().First()
        Console.WriteLine("DISABLED Members " & window.Display_group.Enabled)
        Dim members As String = ""
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                If TypeOf dialog Is Build_Master_Table_Progress Then Return True ' it closes itself when the list is built
                Dim list = TryCast(dialog, Editor_Members)
                If list Is Nothing Then Return False
                members = dialog.Text & ": " & String.Join("|", list.Members_list.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p))
                dialog.BeginInvoke(New MethodInvoker(AddressOf list.btn_close.PerformClick))
                Return True
            End Function
        window.ToolStripButton_Load.PerformClick()
        Families_Tests.Pump(500)
        Console.WriteLine("PEOPLE " & String.Join("|", window.People.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p)))
        For Each person In {"Smith Mary", "Brown Ann"}
            window.People.SelectedIndex = window.People.Items.Cast(Of Object).ToList().FindIndex(Function(p) p.ToString() = person)
            Families_Tests.Pump(300)
            Console.WriteLine("GROUPS " & person.Split(" "c)(1) & ": " & String.Join(",", CType(window.Controls.Find("Relationship", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value).OrderBy(Function(g) g)))
        Next
        window.Display_group.PerformClick() ' Ann's group: Choir
        Families_Tests.Pump(500)
        Console.WriteLine("MEMBERS " & members)
    End Sub

    <Fact>
    Public Sub Group_To_Group_links_the_groups_that_share_members_and_lists_a_members_groups()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Groups_Tests).FullName & " Group_To_Group_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("SELECTED (Individual Group) Bells|(Individual Group) Choir|(Individual Group) Youth", output)
        Assert.Contains("RELATED Choir: (Individual Group) Youth", output) ' Bells shares no member with Choir
        Assert.Contains("BOTH Smith Mary | YOUTH Smith John|Smith Mary", output)
        Assert.Contains("MESSAGE Please select a persons name first", output) ' Link with no one chosen
        Assert.Contains("LINK Smith Mary: (Individual Group) Choir|(Individual Group) Youth", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' The job "Group To Group Relationship": Choir (Mary, Ann), Youth (Mary, John) and Bells (John) are loaded
    ''' through Group_Selection; Choir relates to Youth through Mary, whose groups Link lists.
    ''' </summary>
    Public Shared Sub Group_To_Group_Job(menu As MainMenu)
        For Each setup In {"1, 'Choir'", "2, 'Youth'", "3, 'Bells'"}
            Families_Tests.Query("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (" & setup & ")")
        Next
        For Each member In {"1, 2", "1, 3", "2, 2", "2, 1", "3, 1"}
            Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID]) VALUES (" & member & ")")
        Next
        Dim link As String = ""
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                If TypeOf dialog Is Group_Load Then Return True ' it closes itself when the groups are loaded
                If Not First_Time(dialog) Then Return True
                Dim choice = TryCast(dialog, Group_Selection)
                If choice IsNot Nothing Then
                    For i = 0 To choice.in_group.Items.Count - 1
                        choice.in_group.SetItemChecked(i, True)
                    Next
                    choice.BeginInvoke(New MethodInvoker(AddressOf choice.btn_Load.PerformClick))
                    Return True
                End If
                Dim groups = TryCast(dialog, Group_Link)
                If groups Is Nothing Then Return False
                link = String.Join("|", groups.Groups_a_part_off.Items.Cast(Of Object))
                groups.BeginInvoke(New MethodInvoker(AddressOf groups.Btn_Close.PerformClick))
                Return True
            End Function
        Families_Tests.Choose(menu, menu.menu_List1, "Group To Group Relationship")
        Dim window As Group_To_Group = Application.OpenForms.OfType(Of Group_To_Group)().First()
        window.ToolStripButton_Load.PerformClick()
        Families_Tests.Pump(1500)
        Console.WriteLine("SELECTED " & String.Join("|", window.Selected_Group.Items.Cast(Of Object).Select(Function(g) g.ToString()).OrderBy(Function(g) g)))
        window.Selected_Group.SelectedIndex = window.Selected_Group.FindStringExact("(Individual Group) Choir")
        Console.WriteLine("RELATED Choir: " & String.Join("|", window.Relationship_Group.Items.Cast(Of Object)))
        window.Relationship_Group.SelectedIndex = 0
        Console.WriteLine("BOTH " & String.Join("|", window.both_groups.Items.Cast(Of Object)) & " | YOUTH " & String.Join("|", window.All_members_Relationship.Items.Cast(Of Object).Select(Function(p) p.ToString()).OrderBy(Function(p) p)))
        window.ToolStripButton_Link.Enabled = True ' as the list's focus enables it
        window.ToolStripButton_Link.PerformClick()
        Families_Tests.Pump(500)
        window.both_groups.SelectedIndex = 0
        window.ToolStripButton_Link.PerformClick()
        Families_Tests.Pump(500)
        Console.WriteLine("LINK " & window.both_groups.Text & ": " & link)
    End Sub

    <Fact>
    Public Sub School_Year_Manager_moves_everyone_at_school_up_a_year_and_saves_the_years_changed()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Groups_Tests).FullName & " School_Year_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("LISTED Brown Ann 7|Smith John 3|Smith Mary 0", output)
        Assert.Contains("KEPT Brown Ann 7|Smith John 3|Smith Mary 0", output) ' Next Year answered No
        Assert.Contains("SAVED 1:4|2:1|3:8", output) ' Next Year, and Mary starting school by hand
        Assert.Contains("REOPENED Brown Ann 8|Smith John 4|Smith Mary 1", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job "School Year Manager": John in year 3, Ann in year 7, Mary not at school.</summary>
    Public Shared Sub School_Year_Job(menu As MainMenu)
        Families_Tests.Query("UPDATE [tbl_personal_details] SET [School_Year] = 3 WHERE [Person_ID] = 1")
        Families_Tests.Query("UPDATE [tbl_personal_details] SET [School_Year] = 7 WHERE [Person_ID] = 3")
        Families_Tests.Choose(menu, menu.menu_List1, "School Year Manager")
        Dim window As School_Year_Manager = Application.OpenForms.OfType(Of School_Year_Manager)().First()
        Dim years = Function() String.Join("|", window.Students.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value))
        Console.WriteLine("LISTED " & years())
        window.Btn_Next_Year.PerformClick() ' answered No
        Families_Tests.Pump(500)
        Console.WriteLine("KEPT " & years())
        Start_Host.Start_Host.Job_Answer = Function(dialog) Answer_Yes(dialog, "Move everyone")
        window.Btn_Next_Year.PerformClick()
        Families_Tests.Pump(500)
        Start_Host.Start_Host.Job_Answer = Function(dialog) TypeOf dialog Is School_Year_Update ' it closes itself when saved
        window.Students.Rows(2).Cells(2).Value = 1
        window.Btn_Save.PerformClick()
        Families_Tests.Pump(1500)
        Console.WriteLine("SAVED " & String.Join("|", Families_Tests.Query("SELECT [Person_ID], [School_Year] FROM [tbl_personal_details] ORDER BY [Person_ID]").Select(Function(r) r(0) & ":" & r(1))))
        window.Btn_Close.PerformClick()
        Families_Tests.Pump(500)
        Families_Tests.Choose(menu, menu.menu_List1, "School Year Manager")
        Console.WriteLine("REOPENED " & String.Join("|", Application.OpenForms.OfType(Of School_Year_Manager)().Last().Students.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value)))
    End Sub

    Private Shared ReadOnly answered As New HashSet(Of Form)

    ''' <summary>True the first time a job's answer sees the dialog (the host asks again at each tick while it is open).</summary>
    Friend Shared Function First_Time(dialog As Form) As Boolean
        Return answered.Add(dialog)
    End Function

    ''' <summary>Answers Yes to the message box whose text starts so (the host answers the rest).</summary>
    Friend Shared Function Answer_Yes(window As Form, start As String) As Boolean
        If window.GetType().Name <> "MessageBoxForm" Then Return False
        Dim text = CStr(window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(window))
        If text Is Nothing OrElse Not text.StartsWith(start) Then Return False
        Console.WriteLine("MESSAGE " & text)
        Dim yes As Button = window.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Yes")
        window.BeginInvoke(New MethodInvoker(AddressOf yes.PerformClick))
        Return True
    End Function

    <Fact>
    Public Sub Group_History_Manager_shows_who_was_in_the_group_and_when()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Groups_Tests).FullName & " Group_History_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("MESSAGE To view the group history please select a group first", output)
        Assert.Contains("GROUPS Choir|Youth", output)
        Assert.Contains("FIND Choir|Smith Mary|Brown Ann", output)
        Assert.Contains("HISTORY Choir: Smith Mary 01/05/2026 03/01/2026|Brown Ann 02/10/2026 ", output)
        Assert.Contains("HISTORY Smith Mary: Choir 01/05/2026 03/01/2026|Youth 03/02/2026 ", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' The job "Group History Manager": Mary was in Choir from January to March and then joined Youth; Ann joined
    ''' Choir in February. The group's history, then Mary's, as Group_History shows them.
    ''' </summary>
    Public Shared Sub Group_History_Job(menu As MainMenu)
        For Each setup In {"1, 'Choir'", "2, 'Youth'"}
            Families_Tests.Query("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (" & setup & ")")
        Next
        For Each stay In {"1, 1, 2, #2026-01-05#, #2026-03-01#", "2, 1, 3, #2026-02-10#, Null", "3, 2, 2, #2026-03-02#, Null"}
            Families_Tests.Query("INSERT INTO [tbl_group_history] ([history_id], [group_id], [Person_id], [date_in], [date_out]) VALUES (" & stay & ")")
        Next
        Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID]) VALUES (1, 2)")
        Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID]) VALUES (1, 3)")
        Families_Tests.Choose(menu, menu.menu_List1, "Group History Manager")
        Dim window As Group_History_Manager = Application.OpenForms.OfType(Of Group_History_Manager)().First()
        Console.WriteLine("GROUPS " & String.Join("|", window.Group_List.Items.Cast(Of Object)))
        window.Btn_History.PerformClick() ' no group chosen
        Families_Tests.Pump(500)
        Dim rows = Function(history As Group_History) String.Join("|", CType(history.Controls.Find("DataGridView1", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Format("{0} {1} {2}", r.Cells(0).Value, r.Cells(1).Value, r.Cells(2).Value)))
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                Dim history = TryCast(dialog, Group_History)
                If history Is Nothing Then Return False
                If Not First_Time(dialog) Then Return True
                history.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                        Console.WriteLine("FIND " & String.Join("|", history.Record_Find.Items.Cast(Of Object)))
                        Console.WriteLine("HISTORY " & history.Record_Find.Text & ": " & rows(history))
                        history.Record_Find.SelectedIndex = 1
                        Console.WriteLine("HISTORY " & history.Record_Find.Text & ": " & rows(history))
                        history.Button2.PerformClick()
                        Catch ex As Exception
                        Console.WriteLine("ERROR answer " & ex.ToString())
                        End Try
                    End Sub))
                Return True
            End Function
        window.Group_List.SelectedIndex = 0
        window.Btn_History.PerformClick()
        Families_Tests.Pump(500)
    End Sub

    <Fact>
    Public Sub Each_legend_of_the_Groups_tab_lists_what_the_Editor_gave_and_a_date_or_flexi_field_is_saved_once()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Status|Member", "Ministry|Music", "Medical|Asthma", "Relationships|Sister", "Occupation|Teacher",
                    "Individual Dates|Baptism", "Flexi Fields|Shirt Size", "Family Groups|Northside", "Family Dates|Anniversary")
            Dim output As String = run.Run(1, "legend give", "Corbett|Clara|Colin|03/15/2020")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("SAVED individual_date 1:1" & vbLf, output) ' one row, with its date id
            Assert.Contains("SAVED flexi 1:1" & vbLf, output)
            For Each legend In {"Status Member: Corbett Clara (Total = 1)", "Active Ministry Music: Corbett Clara (Total = 1)", "Medical Asthma: Corbett Clara (Total = 1)",
                                "Relationship Sister: Corbett Clara (Total = 1)", "Occupation Teacher: Corbett Clara (Total = 1)", "Individual Dates Baptism: Corbett Clara (Total = 1)",
                                "Flexi Fields Shirt Size: Corbett Clara (Total = 1)", "Family Group Northside: Corbett Clara (Total = 1)", "Family Dates Anniversary: Corbett Clara (Total = 1)"} ' the family by its adult
                Assert.Contains("LEGEND " & legend, output)
            Next
        End Using
    End Sub
End Class
