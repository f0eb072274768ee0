Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' A fresh installation (Areas_Run.Install), with families in the training database that the
''' start opens; Run starts 002 in Jobs_Host on it and runs one main-menu job there.
''' </summary>
Public Class Job_Host_Run
    Implements IDisposable
    Public ReadOnly Root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
    Public ReadOnly App As String = Root & "app/"
    Public ReadOnly Data As String = Root & "data/Pastoral_Care_14_Data/"

    ''' <summary>Each family: its surname, then its members' given names.</summary>
    Public Sub New(ParamArray families As String()())
        Areas_Run.Install(Root)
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
            Assert.DoesNotContain("STRANDED", reading.Result) ' a dialog that left the window under it disabled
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
