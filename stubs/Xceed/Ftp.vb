' Stand-in for Xceed.Ftp (the members the suite calls): an FTP client handed on to the framework's FtpWebRequest,
' and the licence key that the programs set at start (the stand-in needs none).
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Sockets

Namespace Xceed.Ftp

    Public Class Licenser
        Public Shared Property LicenseKey As String
    End Class

    Public Enum FtpClientState
        NotConnected
        Connected
        Busy
    End Enum

    Public Enum AuthenticationMethod
        None
        Ssl
        Tls
    End Enum

    ''' <summary>Lines of a folder listing; reading past the end throws, as the callers expect.</summary>
    Public Class StringList
        Inherits List(Of String)
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Me)
        End Function
    End Class

    Public Class FileTransferStatusEventArgs
        Inherits EventArgs
        Public Property RemoteFilename As String
        Public Property LocalFilename As String
        Public Property AllBytesTransferred As Long
        Public Property AllBytesTotal As Long
        Public Property AllBytesPerSecond As Integer
        Public ReadOnly Property BytesPercent As Integer
            Get
                If AllBytesTotal <= 0 Then Return 0
                Return CInt(Math.Min(100L, AllBytesTransferred * 100L \ AllBytesTotal))
            End Get
        End Property
    End Class

    Public Class FtpClient
        Private m_host As String
        Private m_port As Integer = 21
        Private m_credentials As NetworkCredential
        Private m_folder As String = "/"
        Private m_request As FtpWebRequest

        Public Event FileTransferStatus(sender As Object, e As FileTransferStatusEventArgs)

        ''' <summary>Seconds to wait for the server.</summary>
        Public Property Timeout As Integer = 60
        Public Property SynchronizingObject As ISynchronizeInvoke
        Public Property State As FtpClientState = FtpClientState.NotConnected

        Public ReadOnly Property Connected As Boolean
            Get
                Return State <> FtpClientState.NotConnected
            End Get
        End Property

        Public Sub Connect(hostName As String)
            Connect(hostName, 21)
        End Sub

        ''' <summary>Checks that the server answers on its port; the transfers open their own connections.</summary>
        Public Sub Connect(hostName As String, port As Integer)
            Using probe As New TcpClient
                If Not probe.ConnectAsync(hostName, port).Wait(Timeout * 1000) Then Throw New TimeoutException("No answer from " & hostName)
            End Using
            m_host = hostName
            m_port = port
            m_folder = "/"
            State = FtpClientState.Connected
        End Sub

        Public Sub Login(userName As String, password As String)
            m_credentials = New NetworkCredential(userName, password)
            Run(Request("", WebRequestMethods.Ftp.PrintWorkingDirectory), Nothing)
        End Sub

        Public Sub Disconnect()
            State = FtpClientState.NotConnected
            m_credentials = Nothing
        End Sub

        Public Sub Abort()
            Dim r As FtpWebRequest = m_request
            If r IsNot Nothing Then r.Abort()
        End Sub

        Public Sub ChangeCurrentFolder(folderName As String)
            Dim target As String = If(folderName.StartsWith("/"), folderName, m_folder & folderName)
            If Not target.EndsWith("/") Then target &= "/"
            Dim previous As String = m_folder
            m_folder = target
            Try
                Run(Request("", WebRequestMethods.Ftp.ListDirectory), Nothing)
            Catch
                m_folder = previous
                Throw
            End Try
        End Sub

        Public Sub ReceiveFile(remoteFilename As String, remoteOffset As Long, localFilename As String)
            Dim req As FtpWebRequest = Request(remoteFilename, WebRequestMethods.Ftp.DownloadFile)
            req.ContentOffset = remoteOffset
            Using target As New FileStream(localFilename, If(remoteOffset > 0, FileMode.Append, FileMode.Create))
                Run(req, Sub(r) Transfer(r.GetResponseStream(), target, r.ContentLength, remoteFilename, localFilename))
            End Using
        End Sub

        Public Sub SendFile(localFilename As String, remoteFilename As String, append As Boolean)
            Dim req As FtpWebRequest = Request(remoteFilename, If(append, WebRequestMethods.Ftp.AppendFile, WebRequestMethods.Ftp.UploadFile))
            Using source As New FileStream(localFilename, FileMode.Open, FileAccess.Read)
                m_request = req
                Using target As Stream = req.GetRequestStream()
                    Transfer(source, target, source.Length, remoteFilename, localFilename)
                End Using
                Run(req, Nothing)
            End Using
        End Sub

        Public Sub DeleteFile(remoteFilename As String)
            Run(Request(remoteFilename, WebRequestMethods.Ftp.DeleteFile), Nothing)
        End Sub

        Public Function GetFolderContents(fileMask As String) As StringList
            Return GetRawFolderContents(fileMask, True)
        End Function

        Public Function GetRawFolderContents(fileMask As String, namesOnly As Boolean) As StringList
            Dim list As New StringList
            Run(Request("", If(namesOnly, WebRequestMethods.Ftp.ListDirectory, WebRequestMethods.Ftp.ListDirectoryDetails)),
                Sub(r)
                    Using reader As New StreamReader(r.GetResponseStream())
                        Do While reader.Peek() <> -1
                            Dim line As String = reader.ReadLine()
                            Dim name As String = line.Substring(line.LastIndexOf(" "c) + 1)
                            If fileMask = "" OrElse fileMask = "*" OrElse fileMask = "*.*" OrElse LCase(name) Like LCase(fileMask) Then list.Add(line)
                        Loop
                    End Using
                End Sub)
            Return list
        End Function

        Private Function Request(name As String, method As String) As FtpWebRequest
            If State = FtpClientState.NotConnected Then Throw New InvalidOperationException("Not connected to an FTP server.")
            Dim req As FtpWebRequest = CType(WebRequest.Create(New Uri("ftp://" & m_host & ":" & m_port & m_folder & name)), FtpWebRequest)
            req.Method = method
            req.Credentials = m_credentials
            req.Timeout = Timeout * 1000
            req.UseBinary = True
            Return req
        End Function

        Private Sub Run(req As FtpWebRequest, work As Action(Of FtpWebResponse))
            m_request = req
            State = FtpClientState.Busy
            Try
                Using r As FtpWebResponse = CType(req.GetResponse(), FtpWebResponse)
                    If work IsNot Nothing Then work(r)
                End Using
            Finally
                m_request = Nothing
                If State = FtpClientState.Busy Then State = FtpClientState.Connected
            End Try
        End Sub

        Private Sub Transfer(source As Stream, target As Stream, total As Long, remoteName As String, localName As String)
            Dim e As New FileTransferStatusEventArgs With {.RemoteFilename = remoteName, .LocalFilename = localName, .AllBytesTotal = total}
            Dim clock As Stopwatch = Stopwatch.StartNew()
            Dim buffer(32767) As Byte
            Do
                Dim n As Integer = source.Read(buffer, 0, buffer.Length)
                If n <= 0 Then Exit Do
                target.Write(buffer, 0, n)
                e.AllBytesTransferred += n
                e.AllBytesPerSecond = CInt(e.AllBytesTransferred / Math.Max(0.001, clock.Elapsed.TotalSeconds))
                Raise_Status(e)
            Loop
        End Sub

        Private Sub Raise_Status(e As FileTransferStatusEventArgs)
            If SynchronizingObject IsNot Nothing AndAlso SynchronizingObject.InvokeRequired Then
                SynchronizingObject.Invoke(New Action(Sub() RaiseEvent FileTransferStatus(Me, e)), Nothing)
            Else
                RaiseEvent FileTransferStatus(Me, e)
            End If
        End Sub
    End Class

End Namespace
