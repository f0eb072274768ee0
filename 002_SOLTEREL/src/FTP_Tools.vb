Imports System.IO
Imports Xceed.Ftp.Licensing
Imports Xceed.Ftp
Imports Xceed.FileSystem


Module FTP_Tools

    Dim m_localFolder As AbstractFolder = New DiskFolder(".")
    Public WithEvents m_client As New FtpClient()
    Dim m_method As AuthenticationMethod = AuthenticationMethod.None
    Dim m_debug As Boolean = True
    Dim m_prompt As Boolean = True
    Dim m_verbose As Boolean = True

    Sub New()
        If Upload_Backup_File = True Then
            m_client.SynchronizingObject = Backup_Upload_Progress
        End If
    End Sub

    Public Sub Sync_Progress_Bar()

        If Dropbox_Download_Installation = True Then
            m_client.SynchronizingObject = Dropbox_Download
        ElseIf Anydesk_Download_Installation = True Then
            m_client.SynchronizingObject = Anydesk_Download
        Else
            m_client.SynchronizingObject = Backup_Upload_Progress
        End If
    End Sub

    Public Sub Remove_Old_Local_File(ByVal fl As String)
        ' Check that the file exists.
        If Not FTP_Failed Then
            If File.Exists(fl) Then
                File.Delete(fl)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Connects to the named update server, or to the one Update_Server.dat beside the program
    ''' names as host or host:port, so a run can point it at this machine.
    ''' </summary>
    Private Sub Connect_Server(host As String)
        Dim setting As String = root_path & "Update_Server.dat"
        If File.Exists(setting) Then
            Dim parts() As String = Trim(File.ReadAllLines(setting)(0)).Split(":"c)
            m_client.Connect(parts(0), If(parts.Length > 1, CInt(parts(1)), 21))
        Else
            m_client.Connect(host)
        End If
    End Sub

    Public Sub Connect(ByVal provider As Integer)
        Dim the_username As String
        Dim the_password As String

        FTP_Failed = 0
        If Not m_client Is Nothing Then
            If m_client.Connected = True Then
                m_client.Disconnect()
            End If
        End If

        If provider = 3 Then
            Try
                Connect_Server("ftp.vendor-files.example")
                the_username = "download@vendor-files.example"
                the_password = "DOWNLOAD_PASSWORD_PLACEHOLDER"
                m_client.Login(the_username, the_password)
            Catch ex As Exception
                FTP_Failed = True
            End Try
        End If

        If provider = 4 Then
            Try
                Connect_Server("ftp.vendor-files.example")
                the_username = "upload@vendor-files.example"
                the_password = "UPLOAD_PASSWORD_PLACEHOLDER"
                m_client.Login(the_username, the_password)
            Catch ex As Exception
                FTP_Failed = True
            End Try
        End If
    End Sub

    Public Sub Disconnect()
        If m_client.State = FtpClientState.Connected Then
            Try
                m_client.Disconnect()

            Catch ex As Exception
                FTP_Failed = True
            End Try
        End If
    End Sub

    Public Sub ChangeCurrentFolder(ByVal folderName As String)
        If Not FTP_Failed Then
            Try
                m_client.ChangeCurrentFolder(folderName)
            Catch ex As Exception
                FTP_Failed = True
            End Try
        End If
    End Sub

    Public Sub ReceiveFile(ByVal fileName As String)
        If Not FTP_Failed Then
            Dim localFile As AbstractFile = m_localFolder.GetFile(fileName)

            Try
                If localFile IsNot Nothing Then
                    m_client.ReceiveFile(fileName, 0, localFile.FullName)
                End If
            Catch ex As Exception
                FTP_Failed = True
            End Try
        End If
    End Sub

    Public Sub ChangeLocalFolder(ByVal folderName As String)
        If Not FTP_Failed Then
            If Left(folderName, 2) = "\\" Then
                Try
                    m_localFolder = New DiskFolder(folderName)
                Catch ex As Exception
                    FTP_Failed = True
                End Try
            Else
                Try
                    m_localFolder = m_localFolder.GetFolder(folderName)
                Catch
                    Try
                        m_localFolder = New DiskFolder(folderName)
                    Catch
                        FTP_Failed = True
                    End Try
                End Try
            End If
        End If
    End Sub

    Public Sub SendFile(ByVal fileName As String, ByVal append As Boolean)

        If Not FTP_Failed Then
            Try
                Dim localFile As AbstractFile = m_localFolder.GetFile(fileName)
                Try
                    m_client.SendFile(localFile.FullName, localFile.Name, append)
                Catch ex As Exception
                    FTP_Failed = True
                End Try
            Catch
                FTP_Failed = True
            End Try
        End If
    End Sub

    Public Sub OnFileTransferStatus(ByVal sender As Object, ByVal e As FileTransferStatusEventArgs) Handles m_client.FileTransferStatus


        Try

            Dim size As Long
            Dim speed As Integer
            Dim per_cent As Integer

            If Dropbox_Download_Installation = True Then
                size = 54500
                speed = e.AllBytesPerSecond / 1000
                Dropbox_Download.speed.Text = "Download Speed: " & Trim(Str(speed)) & "KB/sec"
                per_cent = ((e.AllBytesTransferred \ 1024) / size) * 100
                Dropbox_Download.done_s.Text = "Downloaded: " & CStr((e.AllBytesTransferred \ 1024)) & "K of " & CStr(size) & "K"
                Dropbox_Download.Progressbar.Value = per_cent
            ElseIf Anydesk_Download_Installation = True Then
                size = 1400
                speed = e.AllBytesPerSecond / 1000
                Anydesk_Download.speed.Text = "Download Speed: " & Trim(Str(speed)) & "KB/sec"
                per_cent = ((e.AllBytesTransferred \ 1024) / size) * 100
                Anydesk_Download.done_s.Text = "Downloaded: " & CStr((e.AllBytesTransferred \ 1024)) & "K of " & CStr(size) & "K"
                Anydesk_Download.Progressbar.Value = per_cent
            Else
                If Upload_Backup_File = True Or manual_upload = True Then
                    Backup_Upload_Progress.Progressbar.Style = ProgressBarStyle.Blocks
                    Backup_Upload_Progress.done_s.Text = "Processed: " & CStr((e.AllBytesTransferred \ 1024)) & "K of " & CStr(e.AllBytesTotal \ 1024) & "K"
                    speed = e.AllBytesPerSecond / 1000
                    Backup_Upload_Progress.speed.Text = "Current Speed: " & Trim(Str(speed)) & "KB/sec"
                    Backup_Upload_Progress.Progressbar.Value = e.BytesPercent
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub DisplayFolderContents(ByVal fileMask As String, ByVal namesOnly As Boolean, ByVal list_box As ListBox)

        Try
            Dim i As Integer
            Dim X As Integer
            list_box.Items.Clear()

            ' Use the GetFolderContents method.
            Dim contents As StringList = m_client.GetFolderContents(fileMask)
            Dim x_contents As String = contents.ToString()


            Dim raw_stringlist As String

            'Using the GetRawFolderContents, you specify if you want to see only the file name or
            'the complete information as the server returns them.

            Dim raw_contents As StringList = m_client.GetRawFolderContents(fileMask, namesOnly)
            raw_stringlist = raw_contents.ToString()

            i = 0

            Try
                Dim test As String = raw_contents(i)
            Catch ex As Exception
                MsgBox("No Records available for Downloading", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try


            Do Until raw_contents(i) = Nothing

                For X = Len(raw_contents(i)) To 0 Step -1
                    Dim K As String = If(X > 0, Mid(raw_contents(i), X, 1), " ")
                    Dim m As Integer = Asc(K)
                    If K = " " Then
                        list_box.Items.Add(Trim(Right(raw_contents(i), Len(raw_contents(i)) - X + 1)))
                        i = i + 1
                        Exit For
                    End If
                Next

                Try
                    Dim test As String = raw_contents(i)
                Catch
                    Exit Do
                End Try

            Loop

        Catch ex As Exception
            MsgBox("Error loading in files from server" & Chr(13) & Chr(13) & ex.Message, MsgBoxStyle.Information, Pc)
        End Try

    End Sub

    Public Sub FTP_DeleteFile(ByVal fileName As String)

        Try
            m_client.DeleteFile(fileName)

            If m_verbose = True Then
                Console.WriteLine("Deleted file {0}", fileName)
            End If

        Catch ex As Exception
            MsgBox("Unable to Delete file", MsgBoxStyle.Information, Pc)
        End Try
    End Sub
End Module
