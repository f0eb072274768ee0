Imports System.Net
Imports System.Net.Sockets
Imports SyneRel

''' <summary>
''' A Cloud Host installation in a temp folder: the data folder as the start script lays it out (002_SOLTEREL/start.sh
''' --layout, which 003's start runs), the settings files the host reads at start (local_data_drive.dat, Initial.Rec,
''' Cloud_Version.dat, Cloud_Contact.dat, Update.dat) and databases with the tables a job needs, made through the Jet stand-in.
''' </summary>
Friend Class Host_Folder
    Implements IDisposable

    Public ReadOnly Root As String = IO.Path.Combine(IO.Path.GetTempPath(), "synerel-" & Guid.NewGuid().ToString("N")) & "/"
    Public ReadOnly Data As String

    ''' <summary>edition: the Initial.Rec value the main program left (Edition_New is the evaluation).</summary>
    Public Sub New(Optional edition As Func(Of Single) = Nothing)
        Set_Startup_Values()
        Data = Root & "Pastoral_Care_14_Data/"
        Dim project As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(project & "/002_SOLTEREL/start.sh")
            project = IO.Path.GetDirectoryName(project.TrimEnd("/"c))
        Loop
        Process.Start("bash", project & "/002_SOLTEREL/start.sh --layout " & Root).WaitForExit()
        File.WriteAllText(Root & "local_data_drive.dat", Root)
        Dim rec As Integer = FreeFile()
        FileOpen(rec, Data & "Local_Settings/Initial.Rec", OpenMode.Binary)
        FilePut(rec, If(edition, Function() Edition_New)(), 1)
        FileClose(rec)
        File.WriteAllLines(Data & "Local_Settings/Cloud_Version.dat", {"14.0.125"})
        File.WriteAllLines(Data & "Local_Settings/Cloud_Contact.dat", {"Ann Office", "office@church.test", "St Test", "Uniting"})
        ' Automatic update checks off (first line 0), so no start reaches for the update server.
        File.WriteAllLines(Data & "Cloud_Host/Update.dat", {"0", "14"})
    End Sub

    ''' <summary>The first steps of Sub main: values, data drive and paths, as the program sets them.</summary>
    Public Sub Set_Paths()
        Set_Startup_Values()
        DB_path = Root
        find_local_drive()
        set_path1()
    End Sub

    ''' <summary>Makes (or extends) a database file with the given CREATE/INSERT statements.</summary>
    Public Sub Database(file As String, ParamArray sql() As String)
        If Not IO.File.Exists(file.Replace("\", "/")) Then IO.File.WriteAllBytes(file.Replace("\", "/"), {}) ' an empty file opens as an empty database
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            For Each statement In sql
                Using command As New OleDb.OleDbCommand(statement, con)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Function Query(file As String, sql As String) As DataTable
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Dim ds As New DataSet
            Call New OleDb.OleDbDataAdapter(sql, con).Fill(ds, "T")
            Return ds.Tables("T")
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Root, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>A one-message SMTP listener on 127.0.0.1 that keeps what it was sent.</summary>
Friend Class Smtp_Listener
    Private ReadOnly m_listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly m_thread As Threading.Thread
    Public Received As String = ""

    Public Sub New()
        m_listener.Start()
        m_thread = New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        m_thread.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(m_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Using client = m_listener.AcceptTcpClient(), stream = client.GetStream(),
              reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 localhost")
            Dim in_data As Boolean = False
            Do
                Dim line As String = reader.ReadLine()
                If line Is Nothing Then Exit Do
                If in_data Then
                    If line = "." Then
                        in_data = False
                        writer.WriteLine("250 OK")
                    Else
                        Received &= line & vbLf
                    End If
                ElseIf line.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                    in_data = True
                    writer.WriteLine("354 go on")
                ElseIf line.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase) Then
                    writer.WriteLine("221 bye")
                    Exit Do
                Else
                    writer.WriteLine("250 OK")
                End If
            Loop
        End Using
        m_listener.Stop()
    End Sub

    ''' <summary>The message once sent: its headers and its body, decoded when sent as base64.</summary>
    Public Function Wait() As String
        m_thread.Join(20000)
        Dim split As Integer = Received.IndexOf(vbLf & vbLf)
        If split < 0 OrElse Not Received.Substring(0, split).Contains("base64") Then Return Received
        Return Received.Substring(0, split) & vbLf & Text.Encoding.UTF8.GetString(Convert.FromBase64String(Received.Substring(split).Replace(vbLf, "")))
    End Function
End Class
