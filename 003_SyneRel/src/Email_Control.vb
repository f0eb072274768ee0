' Sends error reports by email and, for the fuller report, bundles diagnostic files into a zip to
' attach. Send_Email and Send_Email_With_Data each read a recipient file, load SMTP settings
' through Load_In_Server_Details, build a MailBee server from those settings and send.
' Send_Email_With_Data also calls Package_up_Data first, which empties the package folder, copies
' history, error and database files into it, and calls Zip_up_Package to write Error_Package.zip.
' Each sender has its own flag, so it sends at most once per session, and each catches every
' exception raised inside its Try block.
Imports Xceed.Zip
Imports System.IO
Imports Xceed.FileSystem

Module Email_Control
    ''' <summary>
    ''' Event sink handed to the folder copy, so that its ByteProgression event reaches the handler
    ''' below while Zip_up_Package runs.
    ''' </summary>
    Dim WithEvents m_zipEvents As ZipEvents = New ZipEvents()

    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' Pumps the Windows message queue on each progress report, so the form stays responsive
        ' while a large package is compressed.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Rebuilds the package folder and zips it. Errors are recorded with code 164 and not rethrown,
    ''' so the caller carries on and attaches whatever zip exists.
    ''' </summary>
    Public Sub Package_up_Data()
        Try
            'Delete all package files
            Common_All.RemoveFiles(Package_Path, "*.*")
            ' Clearing the folder and the old archive first keeps files from an earlier report out
            ' of this package.
            If File.Exists(local_setting_path & "Error_Package.zip") Then File.Delete(local_setting_path & "Error_Package.zip")
            'Copy over assessment and reporting files.
            Common_All.CopyFiles(History_Folder, Package_Path, "*.CLT")
            'Error record files.
            If File.Exists(local_setting_path & "Error_Record.dat") Then File.Copy(local_setting_path & "Error_Record.dat", Package_Path & "Error_Record.dat")
            ' File.Copy is called without overwrite, so it relies on the package folder having
            ' been cleared above. A file of the same name still there would throw into the Catch
            ' and skip the rest of the packaging.
            If File.Exists(local_setting_path & "Cloud_Users.dat") Then File.Copy(local_setting_path & "Cloud_Users.dat", Package_Path & "Cloud_Users.dat")
            Dim SR As StreamReader
            'Copy over any database and backups to assist checking for problems.
            If File.Exists(local_setting_path & "Error_Full_Email.dat") Then
                ' The third line of Error_Full_Email.dat picks which church database to include;
                ' Send_Email_With_Data reads the first two lines.
                SR = New StreamReader(local_setting_path & "Error_Full_Email.dat")
                SR.ReadLine()
                SR.ReadLine()
                ' Val yields 0 for a blank or non-numeric line, so a missing number falls back to
                ' the Church1 folder.
                Dim dummy As Integer = Val(SR.ReadLine())
                SR.Close()
                SR.Dispose()
                ' The stored number is offset by one from the folder number: a value of 2 gives
                ' Data_Folder & "Church3\" & Family_DB.
                Dim file_to_move As String = Data_Folder & "Church" & dummy + 1 & "\" + Family_DB
                ' A missing database is skipped quietly, so the package is still built without it.
                If File.Exists(file_to_move) Then
                    File.Copy(file_to_move, Package_Path & Family_DB)
                End If
            End If
            'Zip up the folder for easy transmission
            If Zip_up_Package() = 0 AndAlso File.Exists(local_setting_path & "Error_Package.zip") Then File.Delete(local_setting_path & "Error_Package.zip")
        Catch ex As Exception
            ' Code 164 is shared with the copy failure inside Zip_up_Package, so the log alone
            ' does not show which step failed.
            Error_Record(164, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 on success and 0 on failure, because the Boolean results convert to Integer that
    ''' way. Package_up_Data treats 0 as failure and deletes the zip so that it is not attached.
    ''' </summary>
    Public Function Zip_up_Package() As Integer
        Try
            ' Lets pending UI messages run before the blocking archive work starts.
            Application.DoEvents()
            'Lets create the archive on disk
            Dim archiveFile As Xceed.FileSystem.DiskFile = New Xceed.FileSystem.DiskFile(local_setting_path & "Error_Package.zip")

            ' An existing file is opened rather than replaced, which is why Package_up_Data
            ' deletes the old zip before calling here.
            If (Not archiveFile.Exists) Then archiveFile.Create()

            Dim archive As Xceed.Zip.ZipArchive = New Xceed.Zip.ZipArchive(archiveFile)

            ' Keeps the archive in a single file, so one attachment carries the whole package.
            archive.AllowSpanning = False

            ' Lets copy the files of the package folder to the archive
            Dim folder As Xceed.FileSystem.DiskFolder = New Xceed.FileSystem.DiskFolder(Package_Path)

            ' We declare variables and assign some optional arguments

            Dim filter As Object = "*.*"
            ' Only files directly in the package folder are zipped, which covers everything
            ' Package_up_Data copies, since it copies only to the folder's top level.
            Dim includeSubfolders As Object = False
            ' The inner handler logs copy failures with code 164. The outer one catches failures
            ' in opening or creating the archive and returns 0 without logging.
            Try
                ' We open the folder and copy files to archive, ignoring 
                ' the invalid file names.
                folder.CopyFilesTo(m_zipEvents, "Zipping", archive, includeSubfolders, True, _
                       filter)
                Return True
            Catch ex As Exception
                Error_Record(164, ex)
                Return False
            End Try

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills every ByRef argument from row 0 of Tbl_Email_Setup, converting each value implicitly
    ''' to the parameter's type. Column names differ from parameter names in places (Enable_SSL
    ''' fills SSL_Mode, SSL_Mode fills SSL_Option, Mode fills Mail_Option), so match by column when
    ''' adding settings.
    ''' </summary>
    Public Sub Load_In_Server_Details(ByRef Smtp_server As String, ByRef Server_Authentication As Integer, ByRef Mail_User_Name As String, ByRef Mail_Password As String,
                                      ByRef mail_Authentication As Integer, ByRef Mail_Option As Integer, ByRef Auto_Port_SSL As Integer, ByRef SSL_Mode As Integer, ByRef SSL_Option As Integer, ByRef Port As Integer, ByRef Chunking As Integer,
                                      ByRef Email_Address As String, ByRef Email_Name As String, ByRef Email_Delay As Integer, ByRef Email_Delay_Email As String, ByRef Email_delay_Time As String,
                                      ByRef Email_Restriction As Integer, ByRef Email_Restriction_Amount As Integer)
        OpenGSV("Tbl_Email_Setup")
        Smtp_server = ViewGSV("SMTP", 0)
        Server_Authentication = ViewGSV("Server_Authentication", 0)
        Mail_User_Name = ViewGSV("UserName", 0)
        Mail_Password = ViewGSV("PassWord1", 0)
        mail_Authentication = ViewGSV("Mail_Authentication", 0)
        Mail_Option = ViewGSV("Mode", 0)
        Auto_Port_SSL = ViewGSV("Auto_Port_SSL", 0)
        SSL_Mode = ViewGSV("Enable_SSL", 0)
        SSL_Option = ViewGSV("SSL_Mode", 0)
        Port = ViewGSV("Port", 0)
        Chunking = ViewGSV("Chunking", 0)
        Email_Address = ViewGSV("Email_Address", 0)
        Email_Name = ViewGSV("Your_Name", 0)
        Email_Delay = ViewGSV("Email_Delay", 0)
        Email_Delay_Email = ViewGSV("Delay_After", 0)
        Email_delay_Time = ViewGSV("Delay_Time", 0)
        Email_Restriction = ViewGSV("Email_Restriction", 0)
        Email_Restriction_Amount = ViewGSV("Email_Restriction_Amount", 0)
    End Sub
    ''' <summary>
    ''' Sends a plain-text report holding ms1 as the error message and ms2 as the stack text to the
    ''' address on the first line of Error_Email.dat, with no attachment.
    ''' </summary>
    Public Sub Send_Email(ByVal ms1 As String, ByVal ms2 As String)
        Try
            ' The flag is set before any sending, so only the first call in a session tries to
            ' send, and a failed send is not retried later in that session.
            If Email_Sent_Current_Session = -1 Then
                Exit Sub
            Else
                Email_Sent_Current_Session = -1
            End If
            CursorBusy()
            Dim Email_Recipient_2, Email_Recipient As String
            Dim Smtp_server, Mail_User_Name, Mail_Password, Email_Address, Email_Name, Email_Delay_Email, Email_delay_Time As String
            Dim Server_Authentication, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Delay, Email_Restriction, Email_Restriction_Amount As Integer
            Smtp_server = "" : Mail_User_Name = "" : Mail_Password = "" : Email_Address = "" : Email_Name = "" : Email_Delay_Email = "" : Email_delay_Time = ""
            ' A missing Error_Email.dat throws here, and the outer Catch drops the report
            ' silently.
            Dim SR As New StreamReader(local_setting_path & "Error_Email.dat")
            Email_Recipient = SR.ReadLine
            SR.Close()
            SR.Dispose()
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option,
                                   Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            ' CursorFree is called before leaving because Exit Sub skips the CursorFree at the end
            ' of the method.
            If Len(Smtp_server) = 0 Then CursorFree() : Exit Sub 'Cannot send email if there is no server.

            MailBee.Global.LicenseKey = Mailbee_license

            Dim m_smtp As New MailBee.SmtpMail.Smtp()
            ' This variable holds the SMTP host, not a recipient, and passes it to the server
            ' constructor.
            Email_Recipient_2 = Smtp_server
            Dim m_server As MailBee.SmtpMail.SmtpServer
            ' Credentials are attached only when server authentication is on; a value of 0 builds
            ' the server from the host alone.
            If Server_Authentication = 0 Then
                m_server = New MailBee.SmtpMail.SmtpServer(Email_Recipient_2)
            Else
                m_server = New MailBee.SmtpMail.SmtpServer(Email_Recipient_2, Mail_User_Name, Mail_Password)
            End If
            ' The authentication mode is applied only when mail_Authentication is 1. Any other
            ' value, or a Mail_Option outside 0 to 8, leaves the server's defaults.
            If mail_Authentication = 1 Then
                Select Case Mail_Option
                    Case 0
                        'best
                        m_server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                    Case 1
                        'AuthOption = detect
                        m_server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                        m_server.AuthOptions = CType(4, MailBee.AuthenticationOptions)
                    Case 2
                        'Clear Text
                        m_server.AuthMethods = CType(128, MailBee.AuthenticationMethods)
                    Case 3
                        'MD5 Digicet
                        m_server.AuthMethods = CType(32, MailBee.AuthenticationMethods)
                    Case 4
                        'CramMD5
                        m_server.AuthMethods = CType(64, MailBee.AuthenticationMethods)
                    Case 5
                        'NTLM
                        m_server.AuthMethods = CType(512, MailBee.AuthenticationMethods)
                    Case 6
                        'Kerberos 4
                        m_server.AuthMethods = CType(16, MailBee.AuthenticationMethods)
                    Case 7
                        'Kerberos 5
                        m_server.AuthMethods = CType(8, MailBee.AuthenticationMethods)
                    Case 8
                        'off
                        m_server.AuthMethods = CType(0, MailBee.AuthenticationMethods)
                End Select
            End If
            'Lets setup the port.
            If Auto_Port_SSL = 0 Then
                ' smtp.office365.com is exempt, so for it the global autodetect switch and the SSL
                ' startup mode are left as they were. The switch is library-wide, so a value set
                ' by an earlier call in this session carries over.
                If Smtp_server <> "smtp.office365.com" Then MailBee.Global.AutodetectPortAndSslMode = False
                m_server.Port = Port
                ' Option 4 skips this block entirely. An unlisted value such as 7 still sets the
                ' startup mode but leaves SslProtocol unchanged.
                If SSL_Mode = 1 And SSL_Option <> 4 Then
                    If Smtp_server <> "smtp.office365.com" Then m_server.SslMode = CType(1, MailBee.Security.SslStartupMode)
                    Select Case SSL_Option
                        Case 0
                            m_server.SslProtocol = CType(0, MailBee.Security.SecurityProtocol)
                        Case 1
                            m_server.SslProtocol = CType(192, MailBee.Security.SecurityProtocol)
                        Case 2
                            m_server.SslProtocol = CType(12, MailBee.Security.SecurityProtocol)
                        Case 3
                            m_server.SslProtocol = CType(48, MailBee.Security.SecurityProtocol)
                        Case 5
                            m_server.SslProtocol = CType(768, MailBee.Security.SecurityProtocol)
                        Case 6
                            m_server.SslProtocol = CType(3072, MailBee.Security.SecurityProtocol)
                    End Select
                End If
            Else
                ' Auto mode ignores the stored Port and SSL values and lets MailBee choose them.
                MailBee.Global.AutodetectPortAndSslMode = True
            End If
            ' -1 is the stored "on" value for chunking; any other value leaves SmtpOptions as the
            ' server was created.
            If Chunking = -1 Then
                m_server.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
            Else
                'do nothing, Chunking is already switched off.
            End If
            m_smtp.SmtpServers.Add(m_server)
            m_smtp.Message.From.AsString = "Pastoral Care Host <" & Email_Address & ">"
            m_smtp.Message.To.AddFromString(Email_Recipient)
            m_smtp.Message.Subject = "Error Report from the Pastoral Care Host Program"
            ' Carriage_R_D separates the labelled sections, and Now() stamps the local send time.
            m_smtp.Message.BodyPlainText = "This is a Pastoral Care Host error report sent " & Now() & Carriage_R_D & "Error Message:" & Carriage_R_D & ms1 & Carriage_R_D & "Error Stack Message:" & Carriage_R_D & ms2
            ' Dispose runs in Finally, so the mailer is released even when Send throws; that
            ' exception then reaches the outer Catch and is dropped.
            Try
                m_smtp.Send()
            Finally
                m_smtp.Dispose()
            End Try
        Catch
            'Do nothing
        End Try
        ' Runs after the Try, so the busy cursor is restored after a failed send as well.
        CursorFree()
    End Sub

    ''' <summary>
    ''' Takes the same sending steps as Send_Email, but uses its own once-per-session flag, takes
    ''' the recipient from Error_Full_Email.dat and attaches the zipped package when it exists.
    ''' Changes to the server setup must be made in both methods.
    ''' </summary>
    Public Sub Send_Email_With_Data(ByVal ms1 As String, ByVal ms2 As String)
        Try
            If Email_Sent_Current_Session_Full = -1 Then
                Exit Sub
            Else
                Email_Sent_Current_Session_Full = -1
            End If
            CursorBusy()
            Dim Email_Recipient_2, Email_Recipient, attachment As String
            Dim Smtp_server, Mail_User_Name, Mail_Password, Email_Address, Email_Name, Email_Delay_Email, Email_delay_Time As String
            Dim Server_Authentication, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Delay, Email_Restriction, Email_Restriction_Amount As Integer
            Smtp_server = "" : Mail_User_Name = "" : Mail_Password = "" : Email_Address = "" : Email_Name = "" : Email_Delay_Email = "" : Email_delay_Time = ""
            Dim SR As New StreamReader(local_setting_path & "Error_Full_Email.dat")
            Email_Recipient = SR.ReadLine
            ' The second line is written into the message body as text, not attached as a file.
            attachment = SR.ReadLine
            SR.Close()
            SR.Dispose()
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option,
                                   Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            If Len(Smtp_server) = 0 Then CursorFree() : Exit Sub 'Cannot send email if there is no server.

            ' Packaging runs only once a server is configured, so nothing is zipped when email is
            ' not set up. Packaging failures are logged inside it and do not stop the send.
            Package_up_Data()

            MailBee.Global.LicenseKey = Mailbee_license

            Dim m_smtp As New MailBee.SmtpMail.Smtp()
            Email_Recipient_2 = Smtp_server
            Dim m_server As MailBee.SmtpMail.SmtpServer
            If Server_Authentication = 0 Then
                m_server = New MailBee.SmtpMail.SmtpServer(Email_Recipient_2)
            Else
                m_server = New MailBee.SmtpMail.SmtpServer(Email_Recipient_2, Mail_User_Name, Mail_Password)
            End If
            If mail_Authentication = 1 Then
                Select Case Mail_Option
                    Case 0
                        'best
                        m_server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                    Case 1
                        'AuthOption = detect
                        m_server.AuthMethods = CType(4095, MailBee.AuthenticationMethods)
                        m_server.AuthOptions = CType(4, MailBee.AuthenticationOptions)
                    Case 2
                        'Clear Text
                        m_server.AuthMethods = CType(128, MailBee.AuthenticationMethods)
                    Case 3
                        'MD5 Digicet
                        m_server.AuthMethods = CType(32, MailBee.AuthenticationMethods)
                    Case 4
                        'CramMD5
                        m_server.AuthMethods = CType(64, MailBee.AuthenticationMethods)
                    Case 5
                        'NTLM
                        m_server.AuthMethods = CType(512, MailBee.AuthenticationMethods)
                    Case 6
                        'Kerberos 4
                        m_server.AuthMethods = CType(16, MailBee.AuthenticationMethods)
                    Case 7
                        'Kerberos 5
                        m_server.AuthMethods = CType(8, MailBee.AuthenticationMethods)
                    Case 8
                        'off
                        m_server.AuthMethods = CType(0, MailBee.AuthenticationMethods)
                End Select
            End If
            'Lets setup the port.
            If Auto_Port_SSL = 0 Then
                ' Same office365 exemption and global-switch carry-over as in Send_Email.
                If Smtp_server <> "smtp.office365.com" Then MailBee.Global.AutodetectPortAndSslMode = False
                m_server.Port = Port
                If SSL_Mode = 1 And SSL_Option <> 4 Then
                    If Smtp_server <> "smtp.office365.com" Then m_server.SslMode = CType(1, MailBee.Security.SslStartupMode)
                    Select Case SSL_Option
                        Case 0
                            m_server.SslProtocol = CType(0, MailBee.Security.SecurityProtocol)
                        Case 1
                            m_server.SslProtocol = CType(192, MailBee.Security.SecurityProtocol)
                        Case 2
                            m_server.SslProtocol = CType(12, MailBee.Security.SecurityProtocol)
                        Case 3
                            m_server.SslProtocol = CType(48, MailBee.Security.SecurityProtocol)
                        Case 5
                            m_server.SslProtocol = CType(768, MailBee.Security.SecurityProtocol)
                        Case 6
                            m_server.SslProtocol = CType(3072, MailBee.Security.SecurityProtocol)
                    End Select
                End If
            Else
                MailBee.Global.AutodetectPortAndSslMode = True
            End If
            If Chunking = -1 Then
                m_server.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
            Else
                'do nothing, Chunking is already switched off.
            End If
            m_smtp.SmtpServers.Add(m_server)
            m_smtp.Message.From.AsString = "Pastoral Care Host <" & Email_Address & ">"
            m_smtp.Message.To.AddFromString(Email_Recipient)
            m_smtp.Message.Subject = "Error Report from the Pastoral Care Host Program"
            m_smtp.Message.BodyPlainText = "This is a Pastoral Care Host error report sent " & Now() & Carriage_R_D & "Error Message:" & Carriage_R_D & ms1 & Carriage_R_D & "Error Stack Message:" & Carriage_R_D & ms2 &
                Carriage_R_D & "This Email has the attached files to recreate the Error" & Carriage_R_D & attachment
            ' If there is no zip, for example after a failed Zip_up_Package, the report is still
            ' sent without the attachment.
            If File.Exists(local_setting_path & "Error_Package.zip") Then m_smtp.AddAttachment(local_setting_path & "Error_Package.zip")
            Try
                m_smtp.Send()
            Finally
                m_smtp.Dispose()
            End Try
        Catch
            'Do nothing
        End Try
        CursorFree()
    End Sub

End Module
