Imports SOLTEREL

''' <summary>
''' Issue 10: 002's own start (MainMenu's constructor runs Startup_Shutdown.main, then its Load
''' event) on a fresh data folder. The runner's folder holds no local_data_drive.dat, so the
''' program takes its default data drive, which on a machine with no Windows system folder is
''' Pastoral_Care_Data\ in the current folder: the test makes that folder as an installation
''' leaves it and gives it the databases the start opens.
''' </summary>
Public Class Start_Tests

    Private ReadOnly Families As String()() = {New String() {"Smith", "John", "Mary"}, New String() {"Brown", "Ann"}}

    <Fact>
    Public Sub Start_on_a_fresh_data_folder_opens_MainMenu_with_its_four_lists_and_the_given_families()
        Dim root As String = Path.Combine(Path.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N"))
        Dim data As String = Path.Combine(root, "Pastoral_Care_Data", "Pastoral_Care_14_Data")
        Directory.CreateDirectory(root)
        Environment.CurrentDirectory = root
        Set_Startup_Values()
        ' The installation's folders. The code names the settings folder Local_settings, Local_Settings
        ' and local_settings (one folder on Windows): the two other spellings link to it.
        For Each folder In {"Local_settings", "Global", "Church1", "Training/Global"}
            Directory.CreateDirectory(Path.Combine(data, folder))
        Next
        For Each spelling In {"Local_Settings", "local_settings"}
            Process.Start("ln", "-s Local_settings " & Path.Combine(data, spelling)).WaitForExit()
        Next
        ' A new installation (Initial.Rec holds Edition_New): the start asks for the edition.
        Dim rec As Integer = FreeFile()
        FileOpen(rec, Path.Combine(data, "Local_settings/Initial.Rec"), OpenMode.Binary)
        FilePut(rec, Edition_New, 1)
        FileClose(rec)
        ' Contact details a user gave before, so the contact form is not asked again.
        File.WriteAllLines(Path.Combine(data, "Local_settings/Update_contact.dat"), {"Ann Office", "office@church.test", "St Test", "Uniting Church"})
        Dim master As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master")
        For Each folder In {"Global", "Training/Global"}
            File.Copy(Path.Combine(master, Global_DB), Path.Combine(data, folder, Global_DB))
        Next
        For Each folder In {"Church1", "Training"}
            File.Copy(Path.Combine(master, Family_DB), Path.Combine(data, folder, Family_DB))
        Next
        Give_Families(Path.Combine(data, "Training", Family_DB))

        ' The user's answers: Evaluation, then Enter; any error window is recorded and closed.
        Dim errors As New List(Of String)
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If TypeOf window Is A_Startup_Mode Then
                                            CType(window, A_Startup_Mode).btn_Evaluation.PerformClick()
                                        ElseIf TypeOf window Is R_Internet_Evaluation Then
                                            CType(window, R_Internet_Evaluation).btn_Enter.PerformClick()
                                        ElseIf TypeOf window Is General_Error Then
                                            errors.Add(PassA & ": " & PassB)
                                            window.Close()
                                        ElseIf window.GetType().Name = "MessageBoxForm" Then
                                            window.Close()
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Dim menu As MainMenu = My.MyProject.Forms.MainMenu
        menu.Show()
        Application.DoEvents()
        answer.Stop()

        Assert.Empty(errors)
        Assert.Equal("Training Mode", Church_DB_Name) ' the evaluation runs on the training database
        Assert.Equal("Evaluation Edition", Engraved_Name)
        For Each list In {menu.menu_List0, menu.menu_List1, menu.menu_List2, menu.menu_List3}
            Assert.NotEmpty(list.Items)
            Assert.Equal(0, list.SelectedIndex)
        Next
        Assert.Contains("Add a Family", menu.menu_List0.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        Assert.Equal({"Brown Ann", "Smith John & Mary"}, menu.Address_Book.Items.Cast(Of Object).Select(Function(i) i.ToString()).OrderBy(Function(s) s).ToArray())
        menu.Dispose()
    End Sub

    ''' <summary>Each family: surname, then its members' given names (the first one position 1).</summary>
    Private Sub Give_Families(file As String)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim person As Integer = 0
            For family As Integer = 0 To Families.Length - 1
                For member As Integer = 1 To Families(family).Length - 1
                    person += 1
                    Run(con, "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (?, ?, ?, ?, 1)", family + 1, person, Families(family)(member), member)
                    Run(con, "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (?, ?)", person, Families(family)(0))
                Next
            Next
        End Using
    End Sub

    Private Sub Run(con As OleDb.OleDbConnection, sql As String, ParamArray values() As Object)
        Using command As New OleDb.OleDbCommand(sql, con)
            For Each value In values
                command.Parameters.AddWithValue("?", value)
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
