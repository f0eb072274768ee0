' Stand-in for the MailBee mail library (MailBee.SmtpMail): sends a MailBee.Mime.MailMessage through System.Net.Mail.SmtpClient.
Imports System.Net
Imports System.Net.Sockets
Imports MailBee.Mime

Namespace MailBee.SmtpMail

    <Flags>
    Public Enum DsnNotifyCondition
        NotSpecified = 0
        Success = 1
        Failure = 2
        Delay = 4
        Always = 7
        ' Another name for every condition.
        All = 7
        Never = 8
    End Enum

    <Flags>
    Public Enum ExtendedSmtpOptions
        NoChunking = 0
        AllowChunking = 1
    End Enum

    Public Class DeliveryNotificationOptions
        Public Property NotifyCondition As DsnNotifyCondition = DsnNotifyCondition.NotSpecified
    End Class

    ''' <summary>The session log: when Enabled, each step of a send is added to Filename as a line of text.</summary>
    Public Class Logger
        Public Property Enabled As Boolean
        Public Property Filename As String = ""

        Friend Sub WriteLine(text As String)
            If Not Enabled OrElse Filename = "" Then Return
            Try
                File.AppendAllText(Filename, "[" & Date.Now.ToString("HH:mm:ss") & "] " & text & Environment.NewLine)
            Catch ex As IOException
            End Try
        End Sub
    End Class

    Public Class SmtpServer
        Public Property Name As String = ""
        Public Property AccountName As String = ""
        Public Property Password As String = ""
        Public Property Port As Integer = 25
        Public Property AuthMethods As AuthenticationMethods = AuthenticationMethods.None
        Public Property AuthOptions As AuthenticationOptions = AuthenticationOptions.None
        Public Property SslMode As Security.SslStartupMode = Security.SslStartupMode.Manual
        Public Property SslProtocol As Security.SecurityProtocol = Security.SecurityProtocol.Auto
        Public Property SmtpOptions As ExtendedSmtpOptions = ExtendedSmtpOptions.NoChunking
        Public Sub New()
        End Sub

        Public Sub New(serverName As String)
            Name = serverName
        End Sub

        Public Sub New(serverName As String, accountName As String, password As String)
            Name = serverName
            Me.AccountName = accountName
            Me.Password = password
            AuthMethods = AuthenticationMethods.All
        End Sub

        ''' <summary>TLS (STARTTLS) is asked for unless SslMode is Manual.</summary>
        Friend ReadOnly Property UseTls As Boolean
            Get
                Return SslMode <> Security.SslStartupMode.Manual
            End Get
        End Property
    End Class

    Public Class SmtpServerCollection
        Inherits System.Collections.ObjectModel.Collection(Of SmtpServer)
    End Class

    Public Class SmtpMessageDataChunkSentEventArgs
        Inherits EventArgs
        Public ReadOnly Property TotalBytesSent As Long
        Public ReadOnly Property DataTotalLength As Long
        Public Sub New(sent As Long, total As Long)
            TotalBytesSent = sent
            DataTotalLength = total
        End Sub
    End Class

    ''' <summary>The server answered a command with an error reply.</summary>
    Public Class MailBeeSmtpNegativeResponseException
        Inherits MailBeeException
        Public ReadOnly Property ResponseCode As Integer
        Public ReadOnly Property ResponseString As String
        Public ReadOnly Property RemoteEndPoint As IPEndPoint
        Public Sub New(message As String, responseCode As Integer, responseString As String, remote As IPEndPoint, inner As Exception)
            MyBase.New(message, 40, inner)
            Me.ResponseCode = responseCode
            Me.ResponseString = responseString
            Me.RemoteEndPoint = remote
        End Sub
    End Class

    ''' <summary>Sends Message to the first server of SmtpServers.</summary>
    Public Class Smtp
        Public Property Message As New MailMessage
        Public ReadOnly Property SmtpServers As New SmtpServerCollection
        Public ReadOnly Property Log As New Logger
        Public ReadOnly Property DeliveryNotification As New DeliveryNotificationOptions

        Public Event MessageDataChunkSent As EventHandler(Of SmtpMessageDataChunkSentEventArgs)

        Private _client As Mail.SmtpClient
        Private _aborted As Boolean

        Public ReadOnly Property [To] As EmailAddressCollection
            Get
                Return Message.To
            End Get
        End Property

        Public ReadOnly Property Cc As EmailAddressCollection
            Get
                Return Message.Cc
            End Get
        End Property

        Public ReadOnly Property Bcc As EmailAddressCollection
            Get
                Return Message.Bcc
            End Get
        End Property

        Public Property BodyHtmlText As String
            Get
                Return Message.BodyHtmlText
            End Get
            Set(value As String)
                Message.BodyHtmlText = value
            End Set
        End Property

        Public Property Subject As String
            Get
                Return Message.Subject
            End Get
            Set(value As String)
                Message.Subject = value
            End Set
        End Property

        Public Property BodyPlainText As String
            Get
                Return Message.BodyPlainText
            End Get
            Set(value As String)
                Message.BodyPlainText = value
            End Set
        End Property

        Public Sub AddAttachment(path As String)
            Message.Attachments.Add(path)
        End Sub

        ''' <summary>Stops a send in progress; the send then fails with ErrorCode 5.</summary>
        Public Sub Abort()
            _aborted = True
            Dim c = _client
            If c IsNot Nothing Then c.Dispose()
        End Sub

        ''' <summary>Each send closes its own connection; Dispose stops one still going.</summary>
        Public Sub Dispose()
            Abort()
        End Sub

        Public Function Send() As Boolean
            If SmtpServers.Count = 0 Then Throw New MailBeeException("No SMTP server has been set.", 50)
            Dim server = SmtpServers(0)
            Dim port = If(server.Port > 0, server.Port, 25)
            _aborted = False
            Log.WriteLine("Connecting to " & server.Name & ":" & port)
            Dim msg As Mail.MailMessage = Nothing
            Dim total = MessageSize()
            RaiseEvent MessageDataChunkSent(Me, New SmtpMessageDataChunkSentEventArgs(0, total))
            Try
                msg = ToNetMessage()
                Using client As New Mail.SmtpClient(server.Name, port)
                    _client = client
                    client.EnableSsl = server.UseTls
                    If server.AccountName <> "" AndAlso server.AuthMethods <> AuthenticationMethods.None Then
                        client.Credentials = New NetworkCredential(server.AccountName, server.Password)
                    End If
                    If server.SslProtocol <> Security.SecurityProtocol.Auto Then ServicePointManager.SecurityProtocol = CType(server.SslProtocol, SecurityProtocolType)
                    If _aborted Then Throw New MailBeeException("The send was aborted.", 5)
                    ' The caller runs on the UI thread: the message goes out on another thread while this one keeps answering (for Abort).
                    Dim failure As Exception = Nothing
                    Dim worker As New Threading.Thread(Sub()
                                                           Try
                                                               client.Send(msg)
                                                           Catch e As Exception
                                                               failure = e
                                                           End Try
                                                       End Sub) With {.IsBackground = True}
                    worker.Start()
                    Do Until worker.Join(20)
                        Windows.Forms.Application.DoEvents()
                    Loop
                    If _aborted Then Throw New MailBeeException("The send was aborted.", 5)
                    If failure IsNot Nothing Then Throw failure
                End Using
            Catch ex As Mail.SmtpException
                Log.WriteLine("Error: " & ex.Message)
                Throw Translate(ex, server.Name, port)
            Catch ex As Exception When Not TypeOf ex Is MailBeeException
                ' Such as an address that can't be read.
                Log.WriteLine("Error: " & ex.Message)
                Throw New MailBeeException(ex.Message, 1, ex)
            Finally
                _client = Nothing
                If msg IsNot Nothing Then msg.Dispose()
            End Try
            Log.WriteLine("Message sent to " & Message.To.AsString)
            RaiseEvent MessageDataChunkSent(Me, New SmtpMessageDataChunkSentEventArgs(total, total))
            Return True
        End Function

        ''' <summary>An error reply of the server (4xx, 5xx) becomes a negative response; a failed connection ErrorCode 50, a timeout 52.</summary>
        Private Function Translate(ex As Mail.SmtpException, host As String, port As Integer) As Exception
            Dim code = CInt(ex.StatusCode)
            Dim failed = TryCast(ex, Mail.SmtpFailedRecipientsException)
            If failed IsNot Nothing AndAlso failed.InnerExceptions IsNot Nothing AndAlso failed.InnerExceptions.Length > 0 Then code = CInt(failed.InnerExceptions(0).StatusCode)
            If code >= 400 Then
                Dim remote As IPEndPoint
                Try
                    remote = New IPEndPoint(Dns.GetHostAddresses(host)(0), port)
                Catch e As Exception
                    remote = New IPEndPoint(IPAddress.None, port)
                End Try
                Return New MailBeeSmtpNegativeResponseException("The server replied with an error: " & code & " " & ex.Message, code, code & " " & ex.Message, remote, ex)
            End If
            Dim inner = ex.InnerException
            Do While inner IsNot Nothing
                If TypeOf inner Is TimeoutException OrElse (TypeOf inner Is SocketException AndAlso CType(inner, SocketException).SocketErrorCode = SocketError.TimedOut) Then
                    Return New MailBeeException("The server did not answer in time. " & ex.Message, 52, ex)
                End If
                inner = inner.InnerException
            Loop
            Return New MailBeeException("Unable to connect to the server " & host & ":" & port & ". " & ex.Message & If(ex.InnerException Is Nothing, "", " " & ex.InnerException.Message), 50, ex)
        End Function

        Private Function MessageSize() As Long
            Using ms As New MemoryStream
                Message.ToMime().WriteTo(ms)
                Return ms.Length
            End Using
        End Function

        ''' <summary>The message as System.Net.Mail builds it: text and HTML views, inline files linked to the HTML, attachments, priority and notification headers.</summary>
        Private Function ToNetMessage() As Mail.MailMessage
            Dim m As New Mail.MailMessage
            m.From = New Mail.MailAddress(Message.From.Email, Message.From.DisplayName)
            For Each a In Message.To
                m.To.Add(New Mail.MailAddress(a.Email, a.DisplayName))
            Next
            For Each a In Message.Cc
                m.CC.Add(New Mail.MailAddress(a.Email, a.DisplayName))
            Next
            For Each a In Message.Bcc
                m.Bcc.Add(New Mail.MailAddress(a.Email, a.DisplayName))
            Next
            m.Subject = Message.Subject
            m.SubjectEncoding = Text.Encoding.UTF8
            m.BodyEncoding = Text.Encoding.UTF8
            Dim plain = If(Message.BodyPlainText <> "", Message.BodyPlainText, MailMessage.HtmlToText(Message.BodyHtmlText))
            If Message.BodyHtmlText = "" Then
                m.Body = plain
            Else
                ' Mono's SmtpClient opens the multipart/alternative part inside multipart/mixed only for a Body: with
                ' attachments the plain text goes there, beside the HTML view.
                If Message.Attachments.Any(Function(x) Not x.IsInline) Then
                    m.Body = plain
                Else
                    m.AlternateViews.Add(Mail.AlternateView.CreateAlternateViewFromString(plain, Text.Encoding.UTF8, "text/plain"))
                End If
                Dim html = Mail.AlternateView.CreateAlternateViewFromString(Message.BodyHtmlText, Text.Encoding.UTF8, "text/html")
                For Each a In Message.Attachments.Where(Function(x) x.IsInline)
                    html.LinkedResources.Add(New Mail.LinkedResource(New MemoryStream(a.Data), a.ContentType) With {.ContentId = a.ContentID})
                Next
                m.AlternateViews.Add(html)
            End If
            For Each a In Message.Attachments.Where(Function(x) Not x.IsInline)
                m.Attachments.Add(New Mail.Attachment(New MemoryStream(a.Data), a.Filename, a.ContentType))
            Next
            Select Case Message.Importance
                Case Mime.MailPriority.Highest, Mime.MailPriority.High : m.Priority = Mail.MailPriority.High
                Case Mime.MailPriority.Low, Mime.MailPriority.Lowest : m.Priority = Mail.MailPriority.Low
            End Select
            If Message.ConfirmRead <> "" Then m.Headers.Add("Disposition-Notification-To", Message.ConfirmRead)
            If Message.ConfirmReceipt <> "" Then m.Headers.Add("Return-Receipt-To", Message.ConfirmReceipt)
            Dim dsn = DeliveryNotification.NotifyCondition
            If dsn = DsnNotifyCondition.Never Then
                m.DeliveryNotificationOptions = Mail.DeliveryNotificationOptions.Never
            ElseIf dsn <> DsnNotifyCondition.NotSpecified Then
                m.DeliveryNotificationOptions = CType(dsn And DsnNotifyCondition.Always, Mail.DeliveryNotificationOptions)
            End If
            Return m
        End Function
    End Class

End Namespace
