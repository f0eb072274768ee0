Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' 002's own start on a fresh data folder, in a process of its own (Start_Host) beside
''' local_data_drive.dat and master\ as the installation leaves them: the program copies its
''' databases from master\, asks for the edition (the host answers Evaluation, as a user does, so
''' the registration check stays in force) and opens MainMenu on the training database, which the
''' test gives with two families.
''' </summary>
Public Class Start_Tests

    <Fact>
    Public Sub Start_on_a_fresh_data_folder_opens_MainMenu_with_its_four_lists_and_the_given_families()
        Dim root As String = Nothing
        Dim output As String = Start_Program(root, "", {"Smith", "John", "Mary"}, {"Brown", "Ann"})
        Dim data As String = root & "data/Pastoral_Care_14_Data/"
        Dim lines As String() = output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim line = Function(head As String) lines.FirstOrDefault(Function(l) l.StartsWith(head & " "))

        Assert.True(IO.File.Exists(data & "Global/" & Global_DB), "global database copied from master\: " & output)
        Assert.True(IO.File.Exists(data & "Church1/" & Family_DB), "family database copied from master\")
        Assert.Contains("DIALOG A_Startup_Mode", output) ' a new installation asks for the edition
        Assert.DoesNotContain("ERROR", output)
        Assert.Equal("DATABASE Training Mode | Evaluation Edition", line("DATABASE"))
        Assert.Equal("ENABLED True", line("ENABLED"))
        Assert.StartsWith("menu_List0 0 Add a Family|Search For a Family|", line("menu_List0"))
        Assert.StartsWith("menu_List1 0 Create Reports|", line("menu_List1"))
        Assert.StartsWith("menu_List2 0 Custom Directory Designer|", line("menu_List2"))
        Assert.StartsWith("menu_List3 0 Global Settings|", line("menu_List3"))
        Assert.Equal({"Brown Ann", "Smith John & Mary"}, line("ADDRESS").Substring(8).Split("|"c).OrderBy(Function(f) f)) ' a couple on one line
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' Starts 002 in Start_Host on a fresh data folder under root (set here) whose training database
    ''' holds the given families, runs the named job ("full class name, space, shared method" of this assembly, or "")
    ''' on the started program, and returns what the host printed.
    ''' </summary>
    Public Shared Function Start_Program(ByRef root As String, job As String, ParamArray families As String()()) As String
        root = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
        Dim app As String = root & "app/"
        Areas_Run.Install(root)
        Give_Families(root & "data/Pastoral_Care_14_Data/Training/" & Family_DB, families)

        Dim arguments As String = """" & app & "Start_Host.exe"" " & job
        Dim start As New ProcessStartInfo("mono", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = app}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' A home and desktop of its own: Mono's file dialogs open in the last folder ~/.mono/mwf_config names, else on the
        ' desktop, and make thumbnails of the pictures there in a thread that deadlocks with an Open pressed meanwhile.
        start.EnvironmentVariables("HOME") = root
        start.EnvironmentVariables("XDG_DESKTOP_DIR") = root
        Using host As Process = Process.Start(start)
            Dim reading = host.StandardOutput.ReadToEndAsync()
            If Not host.WaitForExit(120000) Then host.Kill() ' a window left unanswered holds the start
            Start_Program = reading.Result
        End Using
        Assert.DoesNotContain("STRANDED", Start_Program) ' a dialog that left the window under it disabled
    End Function

    ''' <summary>Each family (its surname and address records and its people): its surname, then its members' given names (the first at position 1).</summary>
    Private Shared Sub Give_Families(file As String, ParamArray families As String()())
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim person As Integer = 0
            For family As Integer = 0 To families.Length - 1
                Run(con, "INSERT INTO [tbl_address] ([surname_id]) VALUES (?)", family + 1)
                Run(con, "INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", family + 1, families(family)(0))
                For member As Integer = 1 To families(family).Length - 1
                    person += 1
                    Run(con, "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (?, ?, ?, ?, 1)", family + 1, person, families(family)(member), member)
                    Run(con, "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (?, ?)", person, families(family)(0))
                Next
            Next
            ' The ids given, as the program's get_unique_id keeps them, so that a family added later takes the next ones.
            Run(con, "INSERT INTO [tbl_id_surname] ([Id_found]) VALUES (?)", families.Length)
            Run(con, "INSERT INTO [tbl_id_person] ([Id_found]) VALUES (?)", person)
        End Using
    End Sub

    Public Shared Sub Run(con As OleDb.OleDbConnection, sql As String, ParamArray values() As Object)
        Using command As New OleDb.OleDbCommand(sql, con)
            For Each value In values
                command.Parameters.AddWithValue("?", value)
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub
End Class
