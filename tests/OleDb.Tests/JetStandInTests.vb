' Tests of the Jet OLE DB stand-in (stubs/OleDb) as the suite's parts call it.
Public Class JetStandInTests
    Implements IDisposable

    Private ReadOnly _folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "jet-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _file As String

    Public Sub New()
        IO.Directory.CreateDirectory(_folder)
        _file = IO.Path.Combine(_folder, "SOLTEREL_Family.Pas")
        Dim schema As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & _file)
        schema.Open()
        Using c = schema.CreateCommand()
            c.CommandText = "CREATE TABLE Tbl_roll (roll_id INTEGER PRIMARY KEY AUTOINCREMENT, surname TEXT, roll_date DATETIME, present YESNO);" &
                "INSERT INTO Tbl_roll (surname, roll_date, present) VALUES ('Smith', '2026-12-06 00:00:00', -1), ('Jones', '2026-12-13 00:00:00', 0), ('Brown', '2026-11-29 00:00:00', -1);"
            c.ExecuteNonQuery()
        End Using
        schema.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(_folder, True)
    End Sub

    ''' <summary>The connection as the parts open it: Jet provider, password, and a Windows-style path.</summary>
    Private Function Connect() As OleDb.OleDbConnection
        Dim con As New OleDb.OleDbConnection
        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=pw;Data Source=" & _folder.Replace("/", "\") & "\solterel_family.pas"
        con.Open()
        Return con
    End Function

    Private Function Fill(con As OleDb.OleDbConnection, sql As String) As DataTable
        Dim ds As New DataSet
        Dim adapter As New OleDb.OleDbDataAdapter(sql, con)
        adapter.Fill(ds, "QRY_1")
        Return ds.Tables("QRY_1")
    End Function

    <Fact>
    Public Sub FillAndUpdateThroughCommandBuilderRoundTrip()
        Using con = Connect()
            Dim ds As New DataSet
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Tbl_roll;", con)
            adapter.Fill(ds, "QRY_1")
            Dim builder As New OleDb.OleDbCommandBuilder(adapter)
            Dim t As DataTable = ds.Tables("QRY_1")
            Assert.Equal({GetType(Integer), GetType(String), GetType(Date), GetType(Boolean)}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.DataType))
            t.Rows(0)("surname") = "Smyth"
            t.Rows(1)("present") = True
            t.Rows(2).Delete()
            Dim added As DataRow = t.NewRow()
            added("surname") = "Green"
            added("roll_date") = #12/20/2026#
            added("present") = False
            t.Rows.Add(added)
            adapter.Update(ds, "QRY_1")

            Dim again As DataTable = Fill(con, "SELECT surname FROM Tbl_roll ORDER BY roll_id")
            Assert.Equal({"Smyth", "Jones", "Green"}, again.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("surname"))))
            ' What the builder wrote answers Jet's True and #date# as the parts send them.
            Assert.Equal(2, Fill(con, "SELECT * FROM Tbl_roll WHERE [present] = True").Rows.Count)
            Assert.Equal("Green", Fill(con, "SELECT surname FROM Tbl_roll WHERE [roll_date] = #12/20/2026#").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub JetDialectSelectWithDateLiteralBooleanAndFunctions()
        Using con = Connect()
            ' As the parts build it: #m/d/yyyy# literals, a True, Jet's & and its Month, Day, IIf, IsNull and DateDiff.
            Dim t As DataTable = Fill(con, "SELECT [surname] & ', ' & Format([roll_date],""dd/MM"") As label, IIf(IsNull([surname]),'-',[surname]) As s, " &
                "DateDiff(""d"", [roll_date], ""12/14/2026"") As age FROM [Tbl_roll] WHERE ([roll_date] >=#12/01/2026# AND [roll_date] <= #12/31/2026#) " &
                "AND [present] = True AND ((month([roll_date])*100)+ day([roll_date]))>=1201;")
            Assert.Equal(1, t.Rows.Count)
            Assert.Equal("Smith, 06/12", t.Rows(0)("label"))
            Assert.Equal("Smith", t.Rows(0)("s"))
            Assert.Equal(8, CInt(t.Rows(0)("age")))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseAnswersWithTheProgramsHeaderBytes()
        ' The program's own routines (006's Email_Edit_Names_DB) write bytes 66 and 82, also while the database is open.
        SOLTEREL_Email_Queue.DB_Path = _file
        SOLTEREL_Email_Queue.Decrypt_Database()
        Using con = Connect()
            SOLTEREL_Email_Queue.Crypt_Database()
            Dim ds As New DataSet
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM Tbl_roll WHERE [present] = -1", con)
            adapter.Fill(ds, "QRY_1")
            Dim builder As New OleDb.OleDbCommandBuilder(adapter)
            ds.Tables("QRY_1").Rows(0)("surname") = "Smyth"
            adapter.Update(ds, "QRY_1")
            SOLTEREL_Email_Queue.Decrypt_Database()
            Assert.Equal(AscW("N"c), CInt(IO.File.ReadAllBytes(_file)(65)))
            Assert.Equal("Smyth", Fill(con, "SELECT surname FROM Tbl_roll WHERE roll_id = 1").Rows(0)(0))
        End Using
        Using con = Connect()
            Assert.Equal(2, Fill(con, "SELECT * FROM Tbl_roll WHERE [present] = True").Rows.Count)
        End Using
    End Sub

End Class
