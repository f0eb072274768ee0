Imports SOLTEREL
Imports System.Reflection

''' <summary>
''' Issue 13: groups. Each job runs in Start_Host on 002 started from its own start (Start_Tests.Start_Program),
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
        Assert.Contains("MEMBERS Choir: Brown Ann|Smith Mary", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>The job "People To Group Relationship": Mary is in Choir and Youth, Ann in Choir.</summary>
    Public Shared Sub People_In_Groups(menu As MainMenu)
        For Each member In {({1, 2, 1, "Choir"}), ({2, 2, 1, "Youth"}), ({1, 3, 2, "Choir"})}
            Families_Tests.Query("INSERT INTO [tbl_group] ([Group_ID], [Person_ID], [surname_id], [Group1]) VALUES (" & member(0) & ", " & member(1) & ", " & member(2) & ", '" & member(3) & "')")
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
        Console.WriteLine("MEMBERS " & members.Replace(" Members:", ":"))
    End Sub
End Class
