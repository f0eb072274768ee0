Imports Microsoft.VisualBasic.DateAndTime
Imports System.Threading
Imports System.IO
Imports Xceed.FileSystem
Imports Xceed.Ftp
Imports MailBee
Imports MailBee.Mime
Module FTP_Tools
    Private m_localFolder As AbstractFolder = New DiskFolder(".")
    Public WithEvents m_client As New FtpClient()
    Private m_method As AuthenticationMethod = Nothing
    Private m_debug As Boolean = True
    Private m_prompt As Boolean = True
    Private m_verbose As Boolean = True

    Public Sub Sync_Progress_Bar()
    End Sub

    Public Sub Remove_Old_Local_File(ByVal fl As String)

        On Error GoTo Not_successful

        If System.IO.File.Exists(fl) Then
            System.IO.File.Delete(fl)
        End If


        Exit Sub
Not_successful:
    End Sub
    ''' <summary>
    ''' Connects to the named records server, or to the one Update_Server.dat beside the program
    ''' names as host or host:port, so a run can point it at this machine.
    ''' </summary>
    Private Sub Connect_Server(host As String)
        Dim setting As String = root_path & "Update_Server.dat"
        If System.IO.File.Exists(setting) Then
            Dim parts() As String = Trim(System.IO.File.ReadAllLines(setting)(0)).Split(":"c)
            m_client.Connect(parts(0), If(parts.Length > 1, CInt(parts(1)), 21))
        Else
            m_client.Connect(host)
        End If
    End Sub
    Public Function Connect(provider As Integer) As Integer
        m_client.Timeout = 60

        'Connect to FTP Server
        If provider = 3 Then
            Try
                Connect_Server("ftp.records.example")
                Dim username As String = "download@records.example"
                Dim pass As String = "<download-password>"
                m_client.Login(username, pass)
            Catch ex As Exception
                Connect = -1
            End Try
        End If

        If provider = 4 Then
            Try
                Connect_Server("ftp.records.example")
                Dim username As String = "upload@records.example"
                Dim pass As String = "<upload-password>"
                m_client.Login(username, pass)

            Catch ex As Exception
                Connect = -1
            End Try
        End If
    End Function
    Public Sub Disconnect()


        'Disconnect from FTP server
        If m_client.State = FtpClientState.Connected Then
            Try
                m_client.Disconnect()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub ChangeCurrentFolder(folderName As String)

        On Error GoTo fail_

        'Change the current working folder on the FTP server
        m_client.ChangeCurrentFolder(folderName)

        Exit Sub
fail_:
        MsgBox("Unable to change remote folder" & vbCr & vbCr & Information.Err.Description, MsgBoxStyle.Information, Startup_Shutdown.Pc)
    End Sub

    Public Sub ReceiveFile(fileName As String)

        On Error GoTo failed

        'Download a single file
        Dim afLocal As AbstractFile = m_localFolder.GetFile(fileName)

        If (afLocal IsNot Nothing) Then
            m_client.ReceiveFile(fileName, 0, afLocal.FullName)
        End If
        Exit Sub

failed:
    End Sub
    Public Sub ChangeLocalFolder(folderName As String)


        If (Left(folderName, 2) = "\\") Then
            ' If a full UNC path to a network directory is specified,
            ' use it directly to set the local working folder
            m_localFolder = New DiskFolder(folderName)
        Else
            Try
                ' Attempt to change directory using the specified path
                m_localFolder = m_localFolder.GetFolder(folderName)
            Catch

                Try
                    ' Attempt to change directory assuming the path is an absolute path
                    m_localFolder = New DiskFolder(folderName)
                Catch
                End Try
            End Try

        End If
        Exit Sub

fail_:

    End Sub
    Public Sub SendFile(fileName As String, append As Boolean)

        Dim afLocal As AbstractFile = Nothing

        ' Make sure the file exists
        afLocal = m_localFolder.GetFile(fileName)

        ' Upload a single file from the current local directory
        ' to the current directory on the server
        Try
            m_client.SendFile(afLocal.FullName, afLocal.Name, append)
        Catch ex As Exception
            MsgBox("Unable to upload file" & vbCr & vbCr & ex.Message, MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Exit Sub
        End Try

        Exit Sub

failed:

    End Sub
    Public Sub OnFileTransferStatus(sender As Object, e As FileTransferStatusEventArgs) Handles m_client.FileTransferStatus
    End Sub
    Public Sub DisplayFolderContents(fileMask As String, namesOnly As Boolean, list_box As ListBox)

        Try
            list_box.Items.Clear()
            Dim sl As StringList = Nothing
            Dim i As Integer
            Dim x As Integer
            Dim charCode As Integer

            Dim dir As String = Nothing
            dir = m_client.GetFolderContents(fileMask).ToString()
            sl = m_client.GetRawFolderContents(fileMask, namesOnly)
            sl.ToString()
            i = 0
            ' test for twice, fix for lag at startup
            Dim test As String

            Try
                test = sl(i)
            Catch ex As Exception
                MsgBox("No Records available for Downloading", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                Exit Sub
            End Try
            While sl(i) <> Nothing
                For x = Len(sl(i)) To 1 Step -1

                    test = Mid(sl(i), x, 1)
                    charCode = Asc(Mid(sl(i), x, 1))
                    If x = 1 OrElse Mid(sl(i), x, 1) = " " Then
                        list_box.Items.Add(Trim(Microsoft.VisualBasic.Right(sl(i), Len(sl(i)) - x + 1)))
                        i = i + 1
                        Exit For
                    End If
                Next
                Try
                    test = sl(i)
                Catch ex As Exception
                    Exit While

                End Try
            End While
        Catch ex As Exception
            MsgBox("Error loading in files from server" & vbCr & vbCr & ex.Message, MsgBoxStyle.Information, Startup_Shutdown.Pc)
        End Try

    End Sub

    Public Sub FTP_DeleteFile(fileName As String)
        Try

            m_client.DeleteFile(fileName)
            If (m_verbose) Then

                Console.WriteLine("Deleted file {0}", fileName)
            End If
        Catch ex As System.Exception

            MsgBox("Unable to Delete file", MsgBoxStyle.Information, Startup_Shutdown.Pc)
        End Try
    End Sub
    'master file only      
    Public Function file_encrypt(AA As String) As String
        Dim x As Integer
        Dim AN As String
        Dim AB As String
        AN = ""
        AB = ""
        If Len(AA) = 0 Then Return ""
        For x = 1 To Len(AA)
            AB = Mid(AA, x, 1)
            AB = EncryptText(AB)
            AN = AN & AB
        Next x
        Return AN
    End Function
    Private Function EncryptText(strText As String)
        Dim strEncryptionKey As String = "%&gkI(159:Srnv20"
        Dim Count As Integer
        Dim CharValue As Integer
        Dim strBuff As String

        strEncryptionKey = UCase(strEncryptionKey)
        If Len(strEncryptionKey) = 0 Then
            Dim stran As String
            stran = strText
            Return stran
        End If
        strBuff = ""
        For Count = 1 To Len(strText)
            CharValue = Asc(Mid(strText, Count, 1))
            CharValue = CharValue + Asc(Mid(strEncryptionKey, Count Mod Len(strEncryptionKey) + 1, 1))
            strBuff = strBuff & Chr(CharValue And 255)
        Next
        Return strBuff
    End Function

End Module
