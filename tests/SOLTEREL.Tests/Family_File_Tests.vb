Imports SOLTEREL

''' <summary>
''' Family File settings (Setup, menu_List3 "Family File"): the pick lists saved in Family_Setup are the
''' ones the Editor then offers. Runs in Start_Host on 002 started from its own start (Start_Tests.Start_Program).
''' </summary>
Public Class Family_File_Tests

    <Fact>
    Public Sub The_statuses_and_groups_saved_in_Family_File_are_the_ones_the_Editor_offers()
        Dim root As String = Nothing
        Dim output As String = Start_Tests.Start_Program(root, GetType(Family_File_Tests).FullName & " Family_File_Job", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Assert.Contains("LISTS Member|Visitor / Choir|Youth", output) ' the empty entry typed between them is not added
        Assert.Contains("SAVED Member:1|Visitor:2 / Choir|Youth / Dr:1|Mrs:2|Rev:3", output) ' each entry with its position, none lost to an edit
        Assert.Contains("OFFERED Member|Visitor / Choir|Youth", output)
        Assert.DoesNotContain("ERROR", output)
        Directory.Delete(root, True)
    End Sub

    ''' <summary>A flexi field's predefined descriptions typed in Setup > Family File are saved in order, listed again when it is reopened, and offered in the Editor.</summary>
    <Fact>
    Public Sub Predefined_flexi_descriptions_are_saved_listed_again_and_offered_in_the_Editor()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "legend setup", "Flexi Fields|Blood Group", "Predefined|Blood Group|O Positive", "Predefined|Blood Group|Negative")
            Assert.DoesNotContain("ERROR", output) ' "Column 'Position1' does not belong to table 19."
            Assert.Equal("O Positive:1|Negative:2", String.Join("|", run.Query("SELECT [Flexi_Description], [position1] FROM [tbl_flexi_description] ORDER BY [position1]").Select(Function(r) r(0) & ":" & r(1))))
            Assert.Contains("PREDEFINED O Positive|Negative" & vbLf, run.Run(0, "legend setup", "Predefined|Blood Group"))
            Assert.Contains("OFFERED O Positive|Negative" & vbLf, run.Run(1, "flexi offered", "Corbett|Clara|Blood Group"))
        End Using
    End Sub

    ''' <summary>A relationship to two people of another family, saved in the family file, named again when the family is opened from the address book.</summary>
    <Fact>
    Public Sub A_relationship_s_people_are_named_when_the_family_is_opened_again()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Relationships|Godparent")
            run.Run(1, "family members", "Thornbury|Vivian|Wendell")
            Dim output As String = run.Run(1, "family related", "Marlowe|Quentin|Godparent|Thornbury Vivian|Thornbury Wendell")
            Assert.DoesNotContain("ERROR", output) ' "Editor Load Family: Column 'Preferred_Name_hidden' does not belong to table Table_10."
            Assert.Contains("RELATED Godparent: Thornbury Vivian|Thornbury Wendell" & vbLf, output)
        End Using
    End Sub

    ''' <summary>The Relationship report (Create Reports) names the people of a relationship given in the family file.</summary>
    <Fact>
    Public Sub The_Relationship_report_names_the_people_related()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Relationships|Godparent")
            run.Run(1, "family members", "Thornbury|Vivian|Wendell")
            run.Run(1, "family related", "Marlowe|Quentin|Godparent|Thornbury Vivian|Thornbury Wendell")
            Dim output As String = run.Run(9, "create", "R81")
            Assert.DoesNotContain("EXCEPTION", output) ' "Column 'Preferred_Name_hidden' does not belong to table M.", no pages
            Assert.Contains("Godparent - Thornbury Vivian, Thornbury Wendell", output)
        End Using
    End Sub

    ''' <summary>The job: statuses Member and Visitor (and an empty one), groups Choir and Youth, titles Dr, Mr and Rev entered, Mr renamed Mrs, and saved; Smith's family opened in the Editor.</summary>
    Public Shared Sub Family_File_Job(menu As MainMenu)
        Start_Host.Start_Host.Job_Answer =
            Function(dialog As Form) As Boolean
                Dim setup = TryCast(dialog, Family_Setup)
                If setup Is Nothing Then Return False
                If Not Groups_Tests.First_Time(setup) Then Return True
                setup.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            Section(setup, "Status")
                            For Each entry In {"Member", " ", "Visitor"}
                                Enter(setup, setup.Status_in, entry, "Status_in_KeyDown")
                            Next
                            Section(setup, "Individual Groups")
                            For Each entry In {"Choir", "Youth"}
                                Enter(setup, setup.Group_in, entry, "Group_in_KeyDown")
                            Next
                            Section(setup, "Title")
                            For Each entry In {"Dr", "Mr", "Rev"}
                                Enter(setup, setup.Title_Setup_In, entry, "Title_Setup_In_KeyDown")
                            Next
                            setup.Title_setup.SelectedIndex = 1 ' Mr picked and renamed Mrs
                            Enter(setup, setup.Title_Setup_In, "Mrs", "Title_Setup_In_KeyDown")
                            Console.WriteLine("LISTS " & String.Join("|", setup.Status.Items.Cast(Of Object)) & " / " & String.Join("|", setup.Groups.Items.Cast(Of Object)))
                            setup.Btn_Close.PerformClick()
                        Catch ex As Exception
                            Console.WriteLine("ERROR answer " & ex.ToString())
                        End Try
                    End Sub))
                Return True
            End Function
        Families_Tests.Choose(menu, menu.menu_List3, "Family File")
        Start_Host.Start_Host.Job_Answer = Nothing
        Console.WriteLine("SAVED " & String.Join("|", Families_Tests.Query("SELECT [Status], [Position1] FROM [tbl_status_setup] ORDER BY [Position1]").Select(Function(r) r(0) & ":" & r(1))) &
                          " / " & String.Join("|", Families_Tests.Query("SELECT [group1] FROM [tbl_group_setup] ORDER BY [Position1]").Select(Function(r) r(0))) &
                          " / " & String.Join("|", Families_Tests.Query("SELECT [Title], [Position1] FROM [tbl_title] ORDER BY [Position1]").Select(Function(r) r(0) & ":" & r(1))))
        pass1 = 2
        pass2 = 1
        Dim editor As New Editor
        editor.Show()
        Families_Tests.Pump(1000)
        Console.WriteLine("OFFERED " & String.Join("|", editor.Available_Status.Items.Cast(Of Object)) & " / " & String.Join("|", editor.Available_In_Group.Items.Cast(Of Object)))
    End Sub

    Private Shared Sub Section(setup As Family_Setup, name As String)
        setup.Item_list.SelectedIndex = setup.Item_list.FindStringExact(name)
    End Sub

    ''' <summary>Types an entry into a section's box and presses Enter.</summary>
    Private Shared Sub Enter(setup As Family_Setup, box As TextBox, entry As String, handler As String)
        box.Text = entry
        Families_Tests.Handler(setup, handler).Invoke(setup, {box, New KeyEventArgs(Keys.Enter)})
    End Sub
End Class
