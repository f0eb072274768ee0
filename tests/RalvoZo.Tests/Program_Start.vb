' Test helpers: start RalvoZo as its Sub Main does (data folder named by local_data_drive.dat), answer its message boxes,
' reach its Friend members, and run the SMTP listener and SMS gateway stand-in on 127.0.0.1 that its setup files name.
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text

''' <summary>RalvoZo's Friend modules, forms' controls and private routines, by name.</summary>
Public Module Program
    Public ReadOnly App As Assembly = GetType(RalvoZo.Main_Menu).Assembly
    Private Const Any As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.IgnoreCase

    ''' <summary>A global of the Startup_Shutdown module, e.g. G("History_path").</summary>
    Public Function G(name As String) As Object
        Return App.GetType("RalvoZo.Startup_Shutdown").GetField(name, Any).GetValue(Nothing)
    End Function

    Public Sub SetG(name As String, value As Object)
        App.GetType("RalvoZo.Startup_Shutdown").GetField(name, Any).SetValue(Nothing, value)
    End Sub

    ''' <summary>A control or field of a form, e.g. Ctl(Of TextBox)(menu, "Subject").</summary>
    Public Function Ctl(Of T)(owner As Object, name As String) As T
        Dim p = owner.GetType().GetProperty(name, Any)
        If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
        Return CType(owner.GetType().GetField(name, Any).GetValue(owner), T)
    End Function

    Public Function Run(owner As Object, name As String, ParamArray args() As Object) As Object
        Return owner.GetType().GetMethod(name, Any).Invoke(owner, args)
    End Function

    ''' <summary>The program's default instance of a form (My.Forms), as its code uses it.</summary>
    Public Function DefaultForm(name As String) As Form
        Dim forms = App.GetType("RalvoZo.My.MyProject").GetProperty("Forms", Any).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(name, Any).GetValue(forms), Form)
    End Function

    Public Sub Pump(Optional times As Integer = 20)
        For i = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>Lets the program run until the condition holds, at most the given seconds.</summary>
    Public Function Pump_Until(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Pump(5)
        Loop
        Return condition()
    End Function

    ''' <summary>Exceptions the window system reports on the program's thread (Mono raises one when a dialog disposes itself while shown).</summary>
    Public ReadOnly Window_Errors As New List(Of String)

    Public Data As String
    Public Smtp As Smtp_Listener
    Public Gateway As SmsGateway.Gateway
    Public Main_Menu As RalvoZo.Main_Menu

    ''' <summary>004's start script, found above the test's folder.</summary>
    Public Function Start_Script() As String
        Dim project As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(project, "004_RalvoZo/start.sh"))
            project = Path.GetDirectoryName(project.TrimEnd("/"c))
        Loop
        Return Path.Combine(project, "004_RalvoZo/start.sh")
    End Function

    ''' <summary>
    ''' Once per run: a data folder with the program's setup files (email through the listener, SMS through the gateway
    ''' stand-in with a registered account holding 5.00 credit), then the main menu made as the program makes it.
    ''' </summary>
    Public Sub Start()
        If Main_Menu IsNot Nothing Then Exit Sub
        AddHandler Application.ThreadException, Sub(s, e) Window_Errors.Add(e.Exception.Message)
        Data = Path.Combine(Path.GetTempPath(), "ralvozo-" & Guid.NewGuid().ToString("N"))
        Dim folder = Path.Combine(Data, "Pastoral_Care_14_Data", "Pastoral_Care_Communicator")
        Directory.CreateDirectory(folder)
        ' The data folder as the start script lays it out (its settings and update folders).
        Process.Start("bash", Start_Script() & " --layout " & Data).WaitForExit()
        File.WriteAllText(Path.Combine(Application.StartupPath, "local_data_drive.dat"), Data & "/") ' beside the program (the test runner)
        File.WriteAllLines(Path.Combine(Data, "Pastoral_Care_14_Data", "Local_settings", "Update_contact.dat"), {"Tester", "Test Church", "tester@example.org"})
        File.WriteAllLines(Path.Combine(folder, "Update.dat"), {"0", "14"})
        Smtp = New Smtp_Listener()
        File.WriteAllLines(Path.Combine(folder, "Email_Setup.dat"), {"127.0.0.1", "False", "", "", "False", "0", "False", "False", "0", Smtp.Port.ToString(), "False", "church@example.org", "Church Office", "False", "10", "60", "False", "100"})
        File.WriteAllLines(Path.Combine(folder, "Sms_Setup.dat"), {"1", "church", "secret", "0400000000", "10", "61", "02", "04", "1", "", "", "", ""})
        Gateway = New SmsGateway.Gateway(Free_Port(), Path.Combine(Data, "gateway"))
        Gateway.Start()
        Post("register", "user=church&password=secret")
        Post("topup", "user=church&amount=5")
        Main_Menu = CType(DefaultForm("Main_Menu"), RalvoZo.Main_Menu)
        Main_Menu.Show()
        Pump(40)
        ' The program's folder: where it looks for Sms_Gateway.dat and its dictionaries.
        Dim root = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
        SetG("root_path", root)
        File.WriteAllText(root & "Sms_Gateway.dat", Gateway.Address)
    End Sub

    Public Function Post(page As String, form As String) As String
        Using web As New WebClient
            web.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Return web.UploadString(Gateway.Address & page, form)
        End Using
    End Function

    Private Function Free_Port() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>A file of the program's data folder, by its parts.</summary>
    Public Function Data_File(ParamArray parts() As String) As String
        Return Path.Combine({Data, "Pastoral_Care_14_Data", "Pastoral_Care_Communicator"}.Concat(parts).ToArray())
    End Function
End Module

''' <summary>
''' Answers the program's message boxes (Yes, which also closes an OK box) and keeps their text, and its error
''' windows likewise (by their own button); a window left disabled once no dialog is open is kept as STRANDED; a form named in Answers gets that action once no other dialog is the active window. Runs on the test's thread while the program waits in a dialog.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly Tick As New Timer With {.Interval = 100}
    Private grey As Integer
    Private ReadOnly waited As New Dictionary(Of Form, Integer)

    Public Sub New()
        AddHandler Tick.Tick, AddressOf On_Tick
        Tick.Start()
    End Sub

    Private Sub On_Tick(sender As Object, e As EventArgs)
        ' Once no dialog is open, every window on screen takes clicks again: one still disabled three ticks on was stranded.
        Dim shown = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        grey = If(shown.Any(Function(f) f.Modal) OrElse shown.All(Function(f) f.Enabled), 0, grey + 1)
        If grey = 3 Then Messages.Add("STRANDED " & String.Join(" ", shown.Where(Function(f) Not f.Enabled).Select(Function(f) f.GetType().Name)))
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            Dim name = f.GetType().Name
            If name = "MessageBoxForm" Then
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text IsNot Nothing, CStr(text.GetValue(f)), f.Text))
                f.DialogResult = DialogResult.Yes
            ElseIf name = "General_Error" OrElse name = "Exception_Error" Then
                Messages.Add("Error in " & CStr(G("PassA")) & ": " & CStr(G("PassB")))
                Dim own = CType(f.Controls.Find(If(name = "General_Error", "btn_continue", "btn_exit"), True)(0), Button) ' its way back to the program
                f.BeginInvoke(New Action(AddressOf own.PerformClick))
            ElseIf Answers.ContainsKey(name) Then
                ' Answered once the window manager has activated it, as a user clicks a window shown: Mono closes no form while
                ' another modal one is still the active one (under load Setup still was, and Create Account's Close did
                ' nothing); after 5 seconds answered anyway.
                Dim active = Form.ActiveForm
                waited(f) = If(waited.ContainsKey(f), waited(f), 0) + 1
                If active IsNot Nothing AndAlso active IsNot f AndAlso active.Modal AndAlso waited(f) < 50 Then Continue For
                Dim answer = Answers(name)
                Answers.Remove(name)
                ' Answered after this tick ends, so that the dialogs the answer opens get answered too.
                f.BeginInvoke(New Action(Sub() answer(f)))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
        Tick.Dispose()
    End Sub
End Class

''' <summary>An SMTP server on 127.0.0.1 that takes every message and keeps its envelope and text.</summary>
Public Class Smtp_Listener
    Public ReadOnly Port As Integer
    Public ReadOnly Received As New Concurrent.ConcurrentQueue(Of Smtp_Message)
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)

    Public Class Smtp_Message
        Public From As String
        Public ReadOnly [To] As New List(Of String)
        Public Data As String
    End Class

    Public Sub New()
        Listener.Start()
        Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Do
            Using client = Listener.AcceptTcpClient(), stream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                writer.WriteLine("220 localhost ESMTP")
                Dim msg As New Smtp_Message
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim cmd = line.ToUpperInvariant()
                    If cmd.StartsWith("EHLO") OrElse cmd.StartsWith("HELO") Then
                        writer.WriteLine("250 localhost")
                    ElseIf cmd.StartsWith("MAIL FROM:") Then
                        msg = New Smtp_Message With {.From = line.Substring(10).Trim(" "c, "<"c, ">"c)}
                        writer.WriteLine("250 OK")
                    ElseIf cmd.StartsWith("RCPT TO:") Then
                        msg.To.Add(line.Substring(8).Trim(" "c, "<"c, ">"c))
                        writer.WriteLine("250 OK")
                    ElseIf cmd = "DATA" Then
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim data As New StringBuilder
                        Do
                            Dim d = reader.ReadLine()
                            If d Is Nothing OrElse d = "." Then Exit Do
                            data.AppendLine(If(d.StartsWith(".."), d.Substring(1), d))
                        Loop
                        msg.Data = data.ToString()
                        Received.Enqueue(msg)
                        writer.WriteLine("250 OK queued")
                    ElseIf cmd = "QUIT" Then
                        writer.WriteLine("221 Bye")
                        Exit Do
                    Else
                        writer.WriteLine("250 OK")
                    End If
                Loop
            End Using
        Loop
    End Sub
End Class

''' <summary>An FTP server on 127.0.0.1 serving a folder (passive mode, reading only): the records server of the update check.</summary>
Public Class Ftp_Server
    Public ReadOnly Port As Integer
    Private ReadOnly Root As String
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)

    Public Sub New(root As String)
        Me.Root = root
        Listener.Start()
        Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Serve()
        Do
            Dim client = Listener.AcceptTcpClient()
            Dim t As New Threading.Thread(Sub() Session(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Private Sub Session(client As TcpClient)
        Using stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim folder As String = "/"
            Dim passive As TcpListener = Nothing
            writer.WriteLine("220 ready")
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim sp = line.IndexOf(" "c)
                Dim cmd = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
                Dim arg = If(sp < 0, "", line.Substring(sp + 1))
                Dim target = If(arg.StartsWith("/"), arg, folder.TrimEnd("/"c) & "/" & arg)
                Dim local = Path.Combine(Root, target.TrimStart("/"c))
                Select Case cmd
                    Case "USER" : writer.WriteLine("331 password please")
                    Case "PASS" : writer.WriteLine("230 logged in")
                    Case "PWD" : writer.WriteLine("257 """ & folder & """")
                    Case "CWD"
                        If Directory.Exists(local) Then folder = target : writer.WriteLine("250 ok") Else writer.WriteLine("550 no such folder")
                    Case "PASV"
                        passive = New TcpListener(IPAddress.Loopback, 0)
                        passive.Start()
                        Dim p = CType(passive.LocalEndpoint, IPEndPoint).Port
                        writer.WriteLine("227 Entering Passive Mode (127,0,0,1," & (p \ 256) & "," & (p Mod 256) & ")")
                    Case "RETR", "NLST", "LIST"
                        Dim data As Byte()
                        If cmd = "RETR" Then
                            If Not File.Exists(local) Then writer.WriteLine("550 no such file") : Continue Do
                            data = File.ReadAllBytes(local)
                        Else
                            Dim dir = If(Directory.Exists(local), local, Path.Combine(Root, folder.TrimStart("/"c)))
                            data = Encoding.ASCII.GetBytes(String.Join("", Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f) & vbCrLf)))
                        End If
                        writer.WriteLine("150 sending")
                        Using d = passive.AcceptTcpClient(), ds = d.GetStream()
                            ds.Write(data, 0, data.Length)
                        End Using
                        passive.Stop()
                        writer.WriteLine("226 done")
                    Case "QUIT" : writer.WriteLine("221 bye") : Exit Do
                    Case Else : writer.WriteLine("200 ok")
                End Select
            Loop
        End Using
        client.Close()
    End Sub
End Class
