' Build tool: makes a master database file from a schema file (plain SQLite DDL), the form of database file that the
' Jet stand-in (stubs/OleDb) opens. Usage: mono MakeMaster.exe <schema.sql> <master file>
Imports Mono.Data.Sqlite

Module MakeMaster

    Function Main(args As String()) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("usage: MakeMaster <schema.sql> <master file>")
            Return 2
        End If
        Dim target As String = IO.Path.GetFullPath(args(1))
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
        Dim work As String = target & ".tmp"
        If IO.File.Exists(work) Then IO.File.Delete(work)
        Using con As New SqliteConnection("Data Source=" & work)
            con.Open()
            Using cmd As SqliteCommand = con.CreateCommand()
                cmd.CommandText = IO.File.ReadAllText(args(0))
                cmd.ExecuteNonQuery()
            End Using
        End Using
        If IO.File.Exists(target) Then IO.File.Delete(target)
        IO.File.Move(work, target)
        Return 0
    End Function

End Module
