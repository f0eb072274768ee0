' Stand-in for the Xceed.Ftp client (members 004 RalvoZo calls): an FTP server is a local folder. The file ftp_root.dat beside
' the program names a folder on this machine; the server "host" is its sub-folder of that name. No file, no connection.
Imports Xceed.FileSystem

Namespace Xceed.Ftp

    Public Enum FtpClientState
        NotConnected = 0
        Connected = 1
    End Enum

    Public Class AuthenticationMethod
    End Class

    Public Class FileTransferStatusEventArgs
        Inherits EventArgs
        Public ReadOnly Property RemoteFilename As String
        Public ReadOnly Property BytesTransferred As Long
        Public Sub New(remote As String, bytes As Long)
            RemoteFilename = remote : BytesTransferred = bytes
        End Sub
    End Class

    ''' <summary>Lines of a folder listing; reading past the last line throws.</summary>
    Public Class StringList
        Inherits List(Of String)
    End Class

    Public Class FtpClient
        Public Event FileTransferStatus As EventHandler(Of FileTransferStatusEventArgs)
        Public Property Timeout As Integer
        Public ReadOnly Property State As FtpClientState = FtpClientState.NotConnected
        Private m_root As String
        Private m_current As String = "/"

        ''' <summary>The folder that stands for the server: (ftp_root.dat's folder)/host.</summary>
        Public Sub Connect(host As String)
            Dim setting = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ftp_root.dat")
            If Not File.Exists(setting) Then Throw New IO.IOException("Unable to connect to " & host)
            Dim root = Path.Combine(File.ReadAllLines(setting)(0).Trim(), host)
            If Not Directory.Exists(root) Then Throw New IO.IOException("Unable to connect to " & host)
            m_root = root : m_current = "/" : _State = FtpClientState.Connected
        End Sub

        Public Sub Login(userName As String, password As String)
            Check()
        End Sub

        Public Sub Disconnect()
            _State = FtpClientState.NotConnected
        End Sub

        Private Sub Check()
            If State <> FtpClientState.Connected Then Throw New InvalidOperationException("Not connected")
        End Sub

        Private Function Local(remote As String) As String
            Dim p = If(remote.StartsWith("/"), remote, m_current.TrimEnd("/"c) & "/" & remote)
            Return Path.Combine(m_root, p.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
        End Function

        Public Sub ChangeCurrentFolder(folderName As String)
            Check()
            If Not Directory.Exists(Local(folderName)) Then Throw New IO.DirectoryNotFoundException(folderName)
            m_current = If(folderName.StartsWith("/"), folderName, m_current.TrimEnd("/"c) & "/" & folderName)
        End Sub

        ''' <summary>Copies the server's file to localPath, from byte offset on.</summary>
        Public Sub ReceiveFile(remoteFile As String, offset As Long, localPath As String)
            Check()
            Dim data = File.ReadAllBytes(Local(remoteFile))
            Using fs As New FileStream(localPath, If(offset > 0, FileMode.OpenOrCreate, FileMode.Create))
                fs.Position = offset
                fs.Write(data, CInt(offset), data.Length - CInt(offset))
            End Using
            RaiseEvent FileTransferStatus(Me, New FileTransferStatusEventArgs(remoteFile, data.Length))
        End Sub

        Public Sub SendFile(localPath As String, remoteFile As String, append As Boolean)
            Check()
            Dim data = File.ReadAllBytes(localPath)
            Using fs As New FileStream(Local(remoteFile), If(append, FileMode.Append, FileMode.Create))
                fs.Write(data, 0, data.Length)
            End Using
            RaiseEvent FileTransferStatus(Me, New FileTransferStatusEventArgs(remoteFile, data.Length))
        End Sub

        Public Sub DeleteFile(remoteFile As String)
            Check()
            File.Delete(Local(remoteFile))
        End Sub

        Public Function GetFolderContents(fileMask As String) As StringList
            Check()
            Dim list As New StringList
            list.AddRange(Directory.GetFiles(Local(""), fileMask).Select(Function(f) Path.GetFileName(f)))
            Return list
        End Function

        ''' <summary>A listing in the usual server form, the name last after a space.</summary>
        Public Function GetRawFolderContents(fileMask As String, namesOnly As Boolean) As StringList
            Check()
            Dim list As New StringList
            For Each f In Directory.GetFiles(Local(""), fileMask)
                Dim fi As New FileInfo(f)
                list.Add("-rw-r--r-- 1 ftp ftp " & fi.Length & " " & fi.LastWriteTime.ToString("MMM dd HH:mm", Globalization.CultureInfo.InvariantCulture) & " " & fi.Name)
            Next
            Return list
        End Function
    End Class

End Namespace

Namespace Xceed.FileSystem

    Partial Public MustInherit Class AbstractFolder
        ''' <summary>The sub-folder of the given name.</summary>
        Public Function GetFolder(name As String) As AbstractFolder
            Return New DiskFolder(Path.Combine(FullName, name))
        End Function
    End Class

End Namespace
