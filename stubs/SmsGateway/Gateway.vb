' Stand-in for the SMS gateway server that RalvoZo posts to (send, credit balance, sign-up): a small HTTP server on
' 127.0.0.1. Accounts, their credit and every message taken are kept in files of a data folder:
'   accounts.txt  user <TAB> password <TAB> credit          sent.txt  id <TAB> user <TAB> from <TAB> to <TAB> schedule <TAB> text
' A new account has no credit; only a call to /topup (made by a test, never by the program) adds some.
Imports System.Net
Imports System.Text

Namespace SmsGateway

    Public Class Gateway
        Private ReadOnly m_listener As New HttpListener
        Private ReadOnly m_folder As String
        Private ReadOnly m_price As Decimal
        Private ReadOnly m_lock As New Object

        ''' <summary>The address the program's Sms_Gateway.dat names, e.g. http://127.0.0.1:8025/.</summary>
        Public ReadOnly Property Address As String

        Public Sub New(port As Integer, dataFolder As String, Optional pricePerPart As Decimal = 0.1D)
            Address = "http://127.0.0.1:" & port & "/"
            m_folder = dataFolder
            m_price = pricePerPart
            Directory.CreateDirectory(dataFolder)
            m_listener.Prefixes.Add(Address)
        End Sub

        Public Sub Start()
            m_listener.Start()
            Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Public Sub [Stop]()
            m_listener.Close()
        End Sub

        Private Sub Serve()
            Do While m_listener.IsListening
                Dim ctx As HttpListenerContext
                Try
                    ctx = m_listener.GetContext()
                Catch ex As Exception
                    Exit Do
                End Try
                Dim reply As String
                Try
                    Dim form = ReadForm(ctx.Request)
                    SyncLock m_lock
                        reply = Answer(ctx.Request.Url.AbsolutePath.Trim("/"c).ToLowerInvariant(), form)
                    End SyncLock
                Catch ex As Exception
                    reply = "ERROR: " & ex.Message
                End Try
                Dim data = Encoding.UTF8.GetBytes(reply)
                ctx.Response.ContentType = If(reply.StartsWith("<"), "text/html", "text/plain")
                ctx.Response.ContentLength64 = data.Length
                ctx.Response.OutputStream.Write(data, 0, data.Length)
                ctx.Response.Close()
            Loop
        End Sub

        ''' <summary>The query string and the posted form, decoded.</summary>
        Private Shared Function ReadForm(req As HttpListenerRequest) As Dictionary(Of String, String)
            Dim body As String = ""
            If req.HasEntityBody Then
                Using r As New StreamReader(req.InputStream, Encoding.UTF8)
                    body = r.ReadToEnd()
                End Using
            End If
            Dim form As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part In (req.Url.Query.TrimStart("?"c) & "&" & body).Split("&"c)
                Dim eq = part.IndexOf("="c)
                If eq > 0 Then form(WebUtility.UrlDecode(part.Substring(0, eq))) = WebUtility.UrlDecode(part.Substring(eq + 1))
            Next
            Return form
        End Function

        Private Function Answer(page As String, form As Dictionary(Of String, String)) As String
            Dim user = Field(form, "user"), password = Field(form, "password")
            Select Case page
                Case "en-au/solutions/signup_page.php"
                    Return "<html><body><form method=""post"" action=""/register"">User <input name=""user""> Password <input name=""password"" type=""password""> <input type=""submit"" value=""Sign up""></form></body></html>"
                Case "register"
                    If user = "" Or password = "" Then Return "ERROR: user and password are needed"
                    Dim accounts = Load_Accounts()
                    If accounts.ContainsKey(user) Then Return "ERROR: user already registered"
                    accounts(user) = New Account With {.Password = password}
                    Save_Accounts(accounts)
                    Return "OK: registered " & user
                Case "topup"
                    Dim accounts = Load_Accounts()
                    If Not accounts.ContainsKey(user) Then Return "ERROR: Invalid username"
                    accounts(user).Credit += Decimal.Parse(Field(form, "amount"), Globalization.CultureInfo.InvariantCulture)
                    Save_Accounts(accounts)
                    Return "OK: credit " & accounts(user).Credit.ToString(Globalization.CultureInfo.InvariantCulture)
            End Select
            Dim account = Find_Account(user, password)
            If account Is Nothing Then Return "ERROR: Invalid username or password"
            Select Case page
                Case "credit-api.php"
                    Return "CREDITS:" & account.Credit.ToString("0.00", Globalization.CultureInfo.InvariantCulture) & ";COUNTRY:" & Field(form, "country") & ";SMS:" & If(m_price > 0, Math.Floor(account.Credit / m_price), 0) & ";"
                Case "http-api.php"
                    If Field(form, "action") <> "sendsms" Then Return "ERROR: Unknown action"
                    Dim [to] = Field(form, "to"), text = Field(form, "text")
                    If [to] = "" OrElse Not [to].All(AddressOf Char.IsDigit) Then Return "ERROR: Invalid destination " & [to]
                    If text = "" Then Return "ERROR: Empty message"
                    ' One part holds 160 characters; a longer message goes in parts of 153.
                    Dim parts As Integer = If(text.Length <= 160, 1, CInt(Math.Ceiling(text.Length / 153.0)))
                    Dim maxsplit As Integer
                    If Integer.TryParse(Field(form, "maxsplit"), maxsplit) AndAlso parts > maxsplit Then Return "ERROR: Message too long"
                    If account.Credit < parts * m_price Then Return "ERROR: Insufficient credit"
                    Dim accounts = Load_Accounts()
                    accounts(user).Credit -= parts * m_price
                    Save_Accounts(accounts)
                    Dim id = If(File.Exists(SentFile), File.ReadAllLines(SentFile).Length, 0) + 1
                    File.AppendAllText(SentFile, String.Join(vbTab, {id.ToString(), user, Field(form, "from"), [to], Field(form, "scheduledatetime"), text.Replace(vbCr, "\r").Replace(vbLf, "\n")}) & vbLf)
                    Return "OK: 0; Sent queued message ID: " & id & " SMSGlobalMsgID:" & (6000000 + id)
            End Select
            Return "ERROR: Unknown request " & page
        End Function

        Private Shared Function Field(form As Dictionary(Of String, String), name As String) As String
            Dim v As String = Nothing
            Return If(form.TryGetValue(name, v), v, "")
        End Function

        Private Class Account
            Public Password As String
            Public Credit As Decimal
        End Class

        Private ReadOnly Property SentFile As String
            Get
                Return Path.Combine(m_folder, "sent.txt")
            End Get
        End Property

        Private Function Load_Accounts() As Dictionary(Of String, Account)
            Dim list As New Dictionary(Of String, Account)
            Dim f = Path.Combine(m_folder, "accounts.txt")
            If File.Exists(f) Then
                For Each line In File.ReadAllLines(f)
                    Dim p = line.Split(ControlChars.Tab)
                    If p.Length = 3 Then list(p(0)) = New Account With {.Password = p(1), .Credit = Decimal.Parse(p(2), Globalization.CultureInfo.InvariantCulture)}
                Next
            End If
            Return list
        End Function

        Private Sub Save_Accounts(list As Dictionary(Of String, Account))
            File.WriteAllLines(Path.Combine(m_folder, "accounts.txt"), list.Select(Function(a) a.Key & vbTab & a.Value.Password & vbTab & a.Value.Credit.ToString(Globalization.CultureInfo.InvariantCulture)))
        End Sub

        Private Function Find_Account(user As String, password As String) As Account
            Dim list = Load_Accounts()
            Dim a As Account = Nothing
            If list.TryGetValue(user, a) AndAlso a.Password = password Then Return a
            Return Nothing
        End Function
    End Class

    ''' <summary>Runs the gateway from the command line: SmsGateway.exe [port] [data folder] [price per part].</summary>
    Public Module Program
        Public Sub Main(args As String())
            Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8025)
            Dim folder As String = If(args.Length > 1, args(1), Path.Combine(Path.GetTempPath(), "SmsGateway"))
            Dim price As Decimal = If(args.Length > 2, Decimal.Parse(args(2), Globalization.CultureInfo.InvariantCulture), 0.1D)
            Dim gw As New Gateway(port, folder, price)
            gw.Start()
            Console.WriteLine("SMS gateway stand-in on " & gw.Address & " (data in " & folder & "); Enter stops it.")
            Console.ReadLine() ' a line, or the end of its standard input (the starts end its feed with their program)
            gw.Stop()
        End Sub
    End Module

End Namespace
