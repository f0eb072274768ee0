Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' A fresh installation (Install; the host answers Evaluation to the new installation), with families in the training database that
''' the start opens; Run starts 002 in Areas_Host, opens one main-menu area and works the job's steps there.
''' </summary>
Public Class Areas_Run
    Implements IDisposable
    Public ReadOnly Root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
    Public ReadOnly App As String = Root & "app/"
    Public ReadOnly Data As String = Root & "data/Pastoral_Care_14_Data/"
    ''' <summary>When set, the host finds no print server (CUPS_SERVER names a socket where none listens): no printer is installed.</summary>
    Public No_Printer As Boolean
    ''' <summary>The test assembly's folder (the build's output, holding master\ and the hosts), which is not the domain's base folder when the runner runs the tests in its own domain.</summary>
    Public Shared ReadOnly Tests_Folder As String = FilePath.GetDirectoryName(GetType(Areas_Run).Assembly.Location) & "/"

    ''' <summary>Each family: its surname, then its members' given names.</summary>
    Public Sub New(ParamArray families As String()())
        Install(Root)
        Dim person As Integer = 0
        For family As Integer = 0 To families.Length - 1
            Execute("INSERT INTO [tbl_address] ([surname_id]) VALUES (?)", family + 1)
            For member As Integer = 1 To families(family).Length - 1
                person += 1
                Execute("INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (?, ?, ?, ?, 1)", family + 1, person, families(family)(member), member)
                Execute("INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (?, ?)", person, families(family)(0))
            Next
        Next
    End Sub

    ''' <summary>
    ''' A fresh installation under root: the program's files and master\ in app\ (with the Master link the build lays out),
    ''' local_data_drive.dat, the data folder as the start script lays it out (002_SOLTEREL/start.sh --layout: the churches'
    ''' folders, the settings folder's queues and templates, the code's other spellings linked, Initial.Rec holding
    ''' Edition_New), a user who gave the contact details before, and the training database.
    ''' </summary>
    Public Shared Sub Install(root As String)
        Dim app As String = root & "app/"
        Dim data As String = root & "data/Pastoral_Care_14_Data/"
        Set_Startup_Values()
        Directory.CreateDirectory(app & "master")
        For Each file In Directory.GetFiles(Tests_Folder).Where(Function(n) n.EndsWith(".dll") OrElse n.EndsWith(".exe"))
            IO.File.Copy(file, app & FilePath.GetFileName(file))
        Next
        For Each file In Directory.GetFiles(FilePath.Combine(Tests_Folder, "master"), "*.Pas")
            IO.File.Copy(file, app & "master/" & FilePath.GetFileName(file))
        Next
        Process.Start("ln", "-s master " & app & "Master").WaitForExit()
        IO.File.WriteAllText(app & "local_data_drive.dat", root & "data/")
        Layout("002_SOLTEREL/start.sh", root & "data/")
        IO.File.WriteAllLines(data & "Local_settings/Update_contact.dat", {"Ann Office", "office@church.test", "St Test", "Uniting Church"})
        IO.File.Copy(app & "master/" & Family_DB, data & "Training/" & Family_DB)
    End Sub

    ''' <summary>Lays out a data folder as the start script (a path from the project's root) does with --layout.</summary>
    Public Shared Sub Layout(script As String, folder As String)
        Process.Start("bash", Script_Path(script) & " --layout " & folder).WaitForExit()
    End Sub

    ''' <summary>The full path of a script given from the project's root, found above the test's folder.</summary>
    Public Shared Function Script_Path(script As String) As String
        Dim project As String = Tests_Folder
        Do Until IO.File.Exists(FilePath.Combine(project, script))
            project = FilePath.GetDirectoryName(project.TrimEnd("/"c))
        Loop
        Return FilePath.Combine(project, script)
    End Function

    ''' <summary>The training database, which the start opens.</summary>
    Public ReadOnly Property Family_File As String
        Get
            Return Data & "Training/" & Family_DB
        End Get
    End Property

    ''' <summary>Opens main-menu entry <paramref name="entry"/> in the host, works the job's steps, and returns what it printed.</summary>
    Public Function Run(entry As Integer, ParamArray steps As String()) As String
        IO.File.WriteAllLines(App & "job.txt", {CStr(entry)}.Concat(steps))
        Dim start As New ProcessStartInfo("mono", """" & App & "Areas_Host.exe""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = App}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        If No_Printer Then start.EnvironmentVariables("CUPS_SERVER") = Root & "no-printer.sock"
        start.EnvironmentVariables("MONO_PATH") = App ' where the programs 002 starts (006) find their assemblies, as 002's start names it
        Using host As Process = Process.Start(start)
            Dim reading = host.StandardOutput.ReadToEndAsync()
            If Not host.WaitForExit(120000) Then host.Kill() ' a window left unanswered holds the host
            Assert.DoesNotContain("STRANDED", reading.Result) ' a dialog that left the window under it disabled
            Return reading.Result
        End Using
    End Function

    ''' <summary>The rows a query of the training database returns.</summary>
    Public Function Query(sql As String, ParamArray values() As Object) As List(Of Object())
        Dim rows As New List(Of Object())
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Family_File)
            con.Open()
            Using command As New OleDb.OleDbCommand(sql, con)
                For Each value In values
                    command.Parameters.AddWithValue("?", value)
                Next
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        rows.Add(row)
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Family_File)
            con.Open()
            Using command As New OleDb.OleDbCommand(sql, con)
                For Each value In values
                    command.Parameters.AddWithValue("?", value)
                Next
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Root, True)
    End Sub
End Class
