''' <summary>
''' Once a day, after a configured time of day, the check pauses its timer, emails a report to each
''' non-empty address of up to four, and records today's date both in Last_Monitor_Time.dat and in
''' Last_Monitor_Update before restarting the timer. Each email loads SMTP settings through
''' Load_In_Server_Details and builds a MailBee server from numeric option codes. The body lists the
''' Cloud_Log rows from the last 24 hours. Day_convert strips the time from a date, and Fix_Time
''' moves a time of day onto today.
''' </summary>
Module Monitoring_Module

    Public Sub Monitoring_Check(ByVal Cloud_Log As DataGridView, ByVal timer1 As Timer)
        ' Example: if Last_Monitor_Update is yesterday at midnight and Monitor_Time holds 08:30,
        ' Fix_Time gives today at 08:30, so a tick at 09:00 passes. Afterwards Last_Monitor_Update
        ' equals today, so nothing is sent again until tomorrow.
        If (Last_Monitor_Update < Day_convert(Now()) AndAlso (Fix_Time(Monitor_Time) < Now())) Then
            ' It's time to send a Repor
            timer1.Enabled = False
            ' One timestamp is shared by all recipients, so every report shows the same creation
            ' time.
            Dim Current_Date_Time As Date = Now()
            If Len(Monitor_Email_Address1) > 0 Then
                Send_Monitor_Email(Cloud_Log, Monitor_Email_Address1, Current_Date_Time)
            End If
            If Len(Monitor_Email_Address2) > 0 Then
                Send_Monitor_Email(Cloud_Log, Monitor_Email_Address2, Current_Date_Time)
            End If
            If Len(Monitor_Email_Address3) > 0 Then
                Send_Monitor_Email(Cloud_Log, Monitor_Email_Address3, Current_Date_Time)
            End If
            If Len(Monitor_Email_Address4) > 0 Then
                Send_Monitor_Email(Cloud_Log, Monitor_Email_Address4, Current_Date_Time)
            End If
            ' The file is overwritten with just the day, matching the in-memory value set below.
            Dim Time_writer As New IO.StreamWriter(local_setting_path & "Last_Monitor_Time.dat")
            Time_writer.WriteLine(Day_convert(Now()))
            Time_writer.Close()
            Time_writer.Dispose()
            Last_Monitor_Update = Day_convert(Now())
            timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns midnight of the given day, for example 14:25 on a date becomes 00:00 on that same
    ''' date.
    ''' </summary>
    Public Function Day_convert(Date_In As Date)

        Return New Date(Date_In.Year, Date_In.Month, Date_In.Day)
    End Function
    ''' <summary>
    ''' Keeps only the hour and minute of Date_In and places them on today. For example, 08:30:45 on
    ''' any date becomes today at 08:30:00.
    ''' </summary>
    Public Function Fix_Time(Date_In As Date)
        Return New Date(Now.Year, Now.Month, Now.Day, Date_In.Hour, Date_In.Minute, 0)
    End Function
    Public Sub Send_Monitor_Email(Cloud_Log As DataGridView, ByVal email_address_to_Send As String, ByVal Current_Date_Time As Date)
        Dim smtp1 As MailBee.SmtpMail.Smtp = Nothing
        ' Any exception, including a bad date in a log cell, is swallowed, so that recipient gets
        ' no email. The Finally block still disposes smtp1.
        Try
            Dim i, Port_No, UseAuth, AuthMethod, SSL_Type, EnableSSL, UseSSLTLS, SSL_PROTOCOL, Handshake, security_Protocol, UseDigest, EnablePipelining As Integer
            Dim SMTP_Server_Address As String = ""
            Dim User_Id As String = ""
            Dim Password As String = ""
            Dim email_address As String = ""
            Dim email_from_name As String = ""
            Dim headers_format As String = ""
            Dim EmailBodyBodyOnly As String = ""
            i = 0
            ' The values are filled by Load_In_Server_Details. If the server address is empty, the
            ' send ends before any MailBee object is created.
            Load_In_Server_Details(SMTP_Server_Address, Port_No, User_Id, Password, UseAuth, AuthMethod, SSL_Type, EnableSSL, UseSSLTLS, SSL_PROTOCOL, Handshake, email_address, email_from_name, security_Protocol, headers_format, EmailBodyBodyOnly, UseDigest, EnablePipelining)
            If Len(SMTP_Server_Address) = 0 Then Exit Sub
            ' We will use the MailBee SMTP Classes.
            MailBee.Global.LicenseKey = Mailbee_license
            smtp1 = New MailBee.SmtpMail.Smtp
            Dim Server As String
            Server = SMTP_Server_Address
            Dim SMTP_Server As MailBee.SmtpMail.SmtpServer
            ' Port_No only chooses whether credentials are passed. The port actually used comes
            ' from SSL_PROTOCOL below.
            If Port_No = 0 Then
                SMTP_Server = New MailBee.SmtpMail.SmtpServer(Server)
            Else
                SMTP_Server = New MailBee.SmtpMail.SmtpServer(Server, User_Id, Password)
            End If
            ' AuthMethod codes 0 to 8 each map to a MailBee method. Any other code leaves the
            ' server's default. Code 1 also sets option value 4.
            If UseAuth = 1 Then
                Select Case AuthMethod
                    Case 0
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.All
                    Case 1
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.All
                        SMTP_Server.AuthOptions = CType(4, MailBee.AuthenticationOptions)
                    Case 2
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslUserDefined
                    Case 3
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslCramMD5
                    Case 4
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslNtlm
                    Case 5
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslOAuth2
                    Case 6
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslPlain
                    Case 7
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.SaslLogin
                    Case 8
                        SMTP_Server.AuthMethods = MailBee.AuthenticationMethods.None
                End Select

            End If
            ' SSL_Type 0 means manual settings: autodetection is turned off except for one named
            ' host, and STARTTLS is used when EnableSSL is 1 and UseSSLTLS is not 4. UseSSLTLS 4
            ' or an unlisted code leaves the protocol at its default. Any other SSL_Type turns on
            ' autodetection.
            If SSL_Type = 0 Then
                If Server <> "smtp.office365.com" Then MailBee.Global.AutodetectPortAndSslMode = False
                SMTP_Server.Port = SSL_PROTOCOL
                If EnableSSL = 1 AndAlso UseSSLTLS <> 4 Then
                    If Server <> "smtp.office365.com" Then SMTP_Server.SslMode = MailBee.Security.SslStartupMode.UseStartTls
                    Select Case UseSSLTLS
                        Case 0
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Auto
                        Case 1
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Tls1
                        Case 2
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Ssl2
                        Case 3
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Ssl3
                        Case 5
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Tls11
                        Case 6
                            SMTP_Server.SslProtocol = MailBee.Security.SecurityProtocol.Tls12
                    End Select
                End If

            Else
                MailBee.Global.AutodetectPortAndSslMode = True

            End If
            If Handshake = -1 Then
                SMTP_Server.SmtpOptions = CType(1, MailBee.SmtpMail.ExtendedSmtpOptions)
            End If
            smtp1.SmtpServers.Add(SMTP_Server)
            smtp1.Message.From.AsString = "Pastoral Care Host <" & email_address & ">"
            smtp1.Message.To.AddFromString(email_address_to_Send)
            smtp1.Message.Subject = "Pastoral Care Cloud Host Monitoring Email"
            Dim NW_ As String
            NW_ = ""
            ' An optional custom message goes after the header lines.
            If Len(Monitor_Email_message) > 0 Then
                NW_ = Monitor_Email_message & Carriage_R_D
            End If

            Dim sendtext As String
            sendtext = "The Following Processes happened over the last 24 hours within Pastoral Care Cloud Host." & Carriage_R_D &
                        "This report was created at " & CStr(Current_Date_Time) & Carriage_R_D & NW_
            Dim Search_Date As Date
            ' Rows must be newer than exactly 24 hours before the send.
            Search_Date = Now.AddDays(-1)
            Dim Date_of_File As Date
            Dim Text_Box_String As String
            ' The loop stops at the first row dated at or before the cutoff, so only the leading
            ' run of newer rows is reported. For example, rows dated 2h, 30h and 1h ago give only
            ' the 2h row. Setting i to -1 marks that at least one row was added.
            For x As Integer = 0 To Cloud_Log.Rows.Count - 1
                Date_of_File = CDate(Cloud_Log.Rows(x).Cells(0).Value)
                Text_Box_String = CStr(Cloud_Log.Rows(x).Cells(1).Value)
                If Date_of_File <= Search_Date Then Exit For
                sendtext = sendtext & CStr(Date_of_File) & " " & Text_Box_String & Carriage_R
                i = -1
            Next
            If i = 0 Then
                sendtext = sendtext & "No Cloud Processes have taken place in the last 24 hours"
            End If
            smtp1.Message.BodyPlainText = sendtext
            smtp1.Send()
        Catch EX As Exception

        Finally
            If smtp1 IsNot Nothing Then smtp1.Dispose()
        End Try
    End Sub

End Module
