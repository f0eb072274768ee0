Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' A fresh installation as Start_Tests lays it out (the program's files and master\, local_data_drive.dat, the data
''' folders, a new installation that the host answers Evaluation), with families in the training database that the
''' start opens; Run starts 002 in Jobs_Host on it and runs one main-menu job there.
''' </summary>
Public Class Job_Host_Run
    Implements IDisposable
    Public ReadOnly Root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
    Public ReadOnly App As String = Root & "app/"
    Public ReadOnly Data As String = Root & "data/Pastoral_Care_14_Data/"

    ''' <summary>Each family: its surname, then its members' given names.</summary>
    Public Sub New(ParamArray families As String()())
        Set_Startup_Values()
        Directory.CreateDirectory(App & "master")
        For Each file In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) n.EndsWith(".dll") OrElse n.EndsWith(".exe"))
            IO.File.Copy(file, App & FilePath.GetFileName(file))
        Next
        For Each file In Directory.GetFiles(FilePath.Combine(AppDomain.CurrentDomain.BaseDirectory, "master"), "*.Pas")
            IO.File.Copy(file, App & "master/" & FilePath.GetFileName(file))
        Next
        Process.Start("ln", "-s master " & App & "Master").WaitForExit()
        IO.File.WriteAllText(App & "local_data_drive.dat", Root & "data/")
        ' The training church's folders as an installation lays them out (Networking_Make_Network makes the same).
        For Each folder In {"Local_settings", "Global", "Church1", "Training/Global", "Training/Backup1", "Training/Backup2", "Training/Backup3",
                            "Training/Backup4", "Training/Backup5", "Training/Compact/Backup", "Training/Nbook", "Training/Portrait",
                            "Training/Email_History", "Training/Roster_History", "Training/Sms_History", "Training/Audio", "Training/Custom/Export",
                            "Training/Export", "Training/Reports", "Training/CarePlus", "Training/Letter", "Training/Email",
                            "Training/Email_Signature", "Training/SMS", "Training/Logo"}
            Directory.CreateDirectory(Data & folder)
        Next
        For Each spelling In {"Local_Settings", "local_settings"}
            Process.Start("ln", "-s Local_settings " & Data & spelling).WaitForExit()
        Next
        Process.Start("ln", "-s Backup " & Data & "Training/Compact/backup").WaitForExit() ' the restore's spelling of it
        Dim rec As Integer = FreeFile()
        FileOpen(rec, Data & "Local_settings/Initial.Rec", OpenMode.Binary)
        FilePut(rec, Edition_New, 1)
        FileClose(rec)
        IO.File.WriteAllLines(Data & "Local_settings/Update_contact.dat", {"Ann Office", "office@church.test", "St Test", "Uniting Church"})
        IO.File.Copy(App & "master/" & Family_DB, Family_File)
        Dim person As Integer = 0
        For Each family In families
            Add_Family(family, person)
        Next
    End Sub

    ''' <summary>The training database, which the start opens.</summary>
    Public ReadOnly Property Family_File As String
        Get
            Return Data & "Training/" & Family_DB
        End Get
    End Property

    Public Sub Add_Family(family As String(), ByRef person As Integer)
        Dim id As Integer = CInt(Query(Family_File, "SELECT COUNT(*) FROM [tbl_address]").Single()(0)) + 1
        Execute(Family_File, "INSERT INTO [tbl_address] ([surname_id]) VALUES (?)", id)
        For member As Integer = 1 To family.Length - 1
            person += 1
            Execute(Family_File, "INSERT INTO [tbl_people] ([Surname_ID], [Person_ID], [Name], [Position1], [Active]) VALUES (?, ?, ?, ?, 1)", id, person, family(member), member)
            Execute(Family_File, "INSERT INTO [tbl_personal_details] ([Person_ID], [Surname]) VALUES (?, ?)", person, family(0))
        Next
    End Sub

    ''' <summary>Runs the job in the host and returns what it printed.</summary>
    Public Function Run(job As String) As String
        IO.File.WriteAllText(App & "job.txt", job)
        Dim start As New ProcessStartInfo("mono", """" & App & "Jobs_Host.exe""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = App}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using host As Process = Process.Start(start)
            Dim reading = host.StandardOutput.ReadToEndAsync()
            If Not host.WaitForExit(120000) Then host.Kill() ' a window left unanswered holds the host
            Return reading.Result
        End Using
    End Function

    Public Shared Function Query(file As String, sql As String) As List(Of Object())
        Dim rows As New List(Of Object())
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Using command As New OleDb.OleDbCommand(sql, con), reader = command.ExecuteReader()
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    Public Shared Sub Execute(file As String, sql As String, ParamArray values() As Object)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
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
