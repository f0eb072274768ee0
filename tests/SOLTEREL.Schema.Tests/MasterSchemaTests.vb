' Both master files, as the build makes them from 002_SOLTEREL/src/Schema, opened through the Jet stand-in,
' answer a select of every table and saved query that the files' SQL names, with the columns that the files name with
' it (named_columns.txt: database, table or query, columns; worked out from the SQL strings and the fields the callers
' read). Prints what still fails.
Imports Xunit
Imports Xunit.Abstractions

Public Class MasterSchemaTests

    Private ReadOnly output As ITestOutputHelper

    Public Sub New(output As ITestOutputHelper)
        Me.output = output
    End Sub

    <Fact>
    Public Sub Every_named_table_and_query_selects_its_named_columns_from_the_master_files()
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim connections As New Dictionary(Of String, OleDb.OleDbConnection)
        For Each db As String In {"Family", "Global"}
            Dim con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(folder, "master", "SOLTEREL_" & db & ".Pas"))
            con.Open()
            connections(db) = con
        Next
        Dim failures As New List(Of String)
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(folder, "named_columns.txt"))
            Dim part As String() = line.Split(ControlChars.Tab)
            Dim columns = part(2).Split(","c).Where(Function(c) c <> "").Select(Function(c) "[" & c & "]").ToList()
            Dim sql As String = "SELECT " & If(columns.Count = 0, "*", String.Join(", ", columns)) & " FROM [" & part(1) & "];"
            Try
                Using command As New OleDb.OleDbCommand(sql, connections(part(0)))
                    Using reader = command.ExecuteReader()
                        reader.Read()
                    End Using
                End Using
            Catch ex As Exception
                failures.Add(part(0) & " " & part(1) & ": " & ex.Message)
            End Try
        Next
        For Each con In connections.Values
            con.Close()
        Next
        For Each failure In failures
            output.WriteLine(failure)
            Console.WriteLine(failure)
        Next
        Assert.True(failures.Count = 0, failures.Count & " still fail:" & vbLf & String.Join(vbLf, failures))
    End Sub

End Class
