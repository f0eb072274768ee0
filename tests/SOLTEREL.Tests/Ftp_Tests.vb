Imports SOLTEREL

''' <summary>
''' The upload to support and the update check, against an FTP server on this machine (Debian's
''' pyftpdlib, with the user and password that FTP_Tools.Connect sends), which Update_Server.dat beside the program names.
''' </summary>
Public Class Ftp_Tests

    ''' <summary>Serves <paramref name="folder"/> on a free port for the user and names it in the program's Update_Server.dat.</summary>
    Private Shared Function Serve(run As Areas_Run, folder As String, user As String, password As String) As Process
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        IO.File.WriteAllText(run.App & "Update_Server.dat", "127.0.0.1:" & port)
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3", $"-m pyftpdlib -i 127.0.0.1 -p {port} -w -d {folder} -u {user} -P {password}") With {.UseShellExecute = False, .RedirectStandardError = True})
        server.BeginErrorReadLine() ' its log, not kept
        For wait As Integer = 1 To 50
            Try
                Using probe As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return server
    End Function

    <Fact>
    Public Sub Upload_Data_sends_a_new_backup_named_as_support_asked_to_the_server_and_keeps_it_when_the_server_is_down()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim served As String = run.Root & "ftp/"
            Directory.CreateDirectory(served & "user_family_data_upload")
            Dim server = Serve(run, served, "upload@vendor-files.example", "UPLOAD_PASSWORD_PLACEHOLDER")
            Dim output As String
            Try
                output = run.Run(46, "upload", "", "StTest42")
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
            Dim failed As String = run.Run(46, "upload", "StTest43") ' the server gone
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please enter the name support gave you", output) ' the empty name refused
            Assert.Contains("MESSAGE Success! The backup file has been uploaded to the Pastoral Care Server.", output)
            Assert.Contains("LEFT " & vbLf, output.Replace(vbCr, "")) ' the local copy went once sent
            Assert.DoesNotContain("ERROR", failed)
            Assert.Contains("MESSAGE Unable to connect to the Pastoral Care Server, upload failed", failed)
            Assert.Matches("LEFT StTest43_\S+\.zip", failed) ' a failed upload keeps its local copy
            Dim sent As String = Directory.GetFiles(served & "user_family_data_upload").Single()
            Assert.Matches("StTest42_\d\d_\d\d_\d{4}_\d\d_\d\d_\d\d\.zip$", sent)
            Dim copy As String = run.Root & Family_DB
            Using zipped = New Xceed.Zip.ZipArchive(New Xceed.FileSystem.DiskFile(sent)).GetFile(Family_DB).OpenRead(), target = IO.File.Create(copy)
                zipped.CopyTo(target)
            End Using
            Assert.Equal({"John", "Mary", "Ann"}, Job_Host_Run.Query(copy, "SELECT [Name] FROM [tbl_people] ORDER BY [Person_ID]").Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Check_for_Updates_offers_only_a_newer_edition_from_the_server_and_says_when_it_cannot_reach_it()
        Using run As New Areas_Run({"Smith", "John"}, {"Brown", "Ann"})
            Dim served As String = run.Root & "ftp/"
            Directory.CreateDirectory(served & "SOLTEREL")
            Dim server = Serve(run, served, "download@vendor-files.example", "DOWNLOAD_PASSWORD_PLACEHOLDER")
            Dim latest, newer As String
            Try
                IO.File.WriteAllLines(served & "SOLTEREL/" & Update_File_Info, {"CLOUD_HOST", "3", "PC", "0"}) ' this build's own edition
                latest = run.Run(0, "update")
                IO.File.WriteAllLines(served & "SOLTEREL/" & Update_File_Info, {"PC", "7"})
                newer = run.Run(0, "update")
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
            Dim down As String = run.Run(0, "update")
            Assert.DoesNotContain("ERROR", latest & newer & down)
            Assert.Contains("MESSAGE You have the latest edition of Pastoral Care.", latest)
            Assert.Contains("FETCHED True edition 0 proceed False", latest)
            Assert.DoesNotContain("OFFERED", latest)
            Assert.Contains("OFFERED 14.0.0.007", newer) ' left for later: the updater does not run
            Assert.DoesNotContain("latest edition", newer)
            Assert.Contains("FETCHED True edition 0 proceed False", newer)
            Assert.Contains("MESSAGE Unable to connect to the Pastoral Care update server.", down)
            Assert.DoesNotContain("OFFERED", down)
        End Using
    End Sub

    <Fact>
    Public Sub Dropbox_download_that_the_server_cannot_give_says_the_installer_is_not_found()
        Using run As New Areas_Run({"Smith", "John"})
            Dim served As String = run.Root & "ftp/"
            Directory.CreateDirectory(served & "DropBox") ' without the installer
            Dim server = Serve(run, served, "download@vendor-files.example", "DOWNLOAD_PASSWORD_PLACEHOLDER")
            Dim output As String
            Try
                output = run.Run(28, "dropbox")
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
            Assert.Contains("MESSAGE Unable to find the Dropbox installation program", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
End Class
