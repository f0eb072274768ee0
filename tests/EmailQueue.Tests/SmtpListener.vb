' An SMTP listener on 127.0.0.1 for the tests that send email (006's, and 002's that send through 006).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>A small SMTP server on 127.0.0.1 that keeps what it receives; with Reject set it refuses every recipient.</summary>
Public Class SmtpListener
    Implements IDisposable
    Private ReadOnly _listener As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Recipients As New List(Of String)
    Public ReadOnly Messages As New List(Of String)
    Public Reject As Boolean

    Public Sub New()
        _listener.Start()
        Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Do
            Dim client As TcpClient
            Try
                client = _listener.AcceptTcpClient()
            Catch ex As Exception
                Exit Sub
            End Try
            Using client
                Dim stream = client.GetStream()
                Dim reader As New StreamReader(stream, Text.Encoding.ASCII)
                Dim writer As New StreamWriter(stream, Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                writer.WriteLine("220 localhost ready")
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim command = line.ToUpperInvariant()
                    If command.StartsWith("RCPT") Then
                        If Reject Then
                            writer.WriteLine("550 5.1.1 Mailbox unavailable")
                        Else
                            SyncLock Recipients
                                Recipients.Add(line.Substring(line.IndexOf("<"c) + 1).Split(">"c)(0))
                            End SyncLock
                            writer.WriteLine("250 OK")
                        End If
                    ElseIf command = "DATA" Then
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim data As New Text.StringBuilder
                        Do
                            Dim d = reader.ReadLine()
                            If d Is Nothing OrElse d = "." Then Exit Do
                            data.AppendLine(d)
                        Loop
                        SyncLock Messages
                            Messages.Add(data.ToString())
                        End SyncLock
                        writer.WriteLine("250 OK queued")
                    ElseIf command.StartsWith("QUIT") Then
                        writer.WriteLine("221 Bye")
                        Exit Do
                    ElseIf command.StartsWith("EHLO") OrElse command.StartsWith("HELO") Then
                        writer.WriteLine("250 localhost")
                    Else
                        writer.WriteLine("250 OK")
                    End If
                Loop
            End Using
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _listener.Stop()
    End Sub
End Class
