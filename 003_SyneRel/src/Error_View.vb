' Shows the error log kept in Error_Record.dat under local_setting_path, and lets the user clear
' the log or open one entry in a detail dialog. Three settings are kept as files beside the log:
' Error_Watch.dat, Error_Email.dat and Error_Full_Email.dat. Load reads them into the check boxes
' and text fields, and FormClosing writes them back or deletes them. The field loaded stays 0
' until Shown, so check-box events raised while Load restores state do not rewrite files. Two
' buttons send a test email through MailBee SMTP using settings from Load_In_Server_Details; the
' second first calls Package_up_Data and attaches Error_Package.zip. Button2 does the reverse: it
' extracts a chosen zip with Xceed into Package_Path, copies its files into the history, settings
' and data folders, and reloads the log.
Imports MailBee.SmtpMail
Imports MailBee.ImapMail
Imports MailBee.Security
Imports MailBee

Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem

Public Class Error_View
    ''' <summary>
    ''' Reused for every line in Load_Log_File; after loading it holds only the fields of the first
    ''' line in the file, which is the last one processed.
    ''' </summary>
    Private Error_Stuff As String() = {}
    ''' <summary>
    ''' Starts at 0 and is set to -1 in Error_View_Shown. CheckBox1_CheckedChanged exits while it is
    ''' 0, and CheckBox3_CheckedChanged creates its file only when it is -1. This stops Load's
    ''' programmatic Checked changes from writing files or showing the message.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Declared WithEvents so the handler below is attached; Button2 passes this object to
    ''' CopyFilesTo during extraction.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents

    ''' <summary>
    ''' Receives byte-progress notifications while Button2 extracts the archive; the body is empty,
    ''' so no progress is shown.
    ''' </summary>
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression

    End Sub

    Public Sub New()
        ' The two scaling calls bracket InitializeComponent: one runs before the designer creates
        ' the controls and the other runs after they exist.
        Call Scale_Mode_Auto_Set(Me) ' <-- Windows AutoScaling set for Font Size & Screen Resolution
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Set the form to be no resolution dependent :-) 
        Call Scale_Mode_Rescale_Set(Me) ' <-- Windows ReScaling set for Font Size & Screen Resolution
    End Sub
    
    Private Sub Error_View_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        
    End Sub

    ''' <summary>
    ''' Saves the email options each time the form closes. A checked box rewrites its file from the
    ''' current fields, and an unchecked box deletes the file. Load treats a file's mere presence as
    ''' "option on", so the file must be deleted, not just left empty.
    ''' </summary>
    Private Sub Error_View_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim swplace As StreamWriter

        If CheckBox2.Checked = True Then
            If File.Exists(local_setting_path + "Error_Email.dat") = True Then
                File.Delete(local_setting_path + "Error_Email.dat")
            End If
            ' One line holding the trimmed address, which Load reads back with a single ReadLine.
            swplace = New StreamWriter(local_setting_path + "Error_Email.dat")
            swplace.WriteLine(Trim(Email_address_Sendto.Text))
            swplace.Close()
            swplace.Dispose()
            swplace = Nothing
        Else
            If File.Exists(local_setting_path + "Error_Email.dat") = True Then
                File.Delete(local_setting_path + "Error_Email.dat")
            End If
        End If

        If CheckBox3.Checked = True Then
            If File.Exists(local_setting_path + "Error_Full_Email.dat") = True Then
                File.Delete(local_setting_path + "Error_Full_Email.dat")
            End If
            ' Three lines in a fixed order: address, contact, church index. Load reads them back
            ' with three ReadLine calls in this same order, so the order here must not change.
            swplace = New StreamWriter(local_setting_path + "Error_Full_Email.dat")
            swplace.WriteLine(Trim(Email_address_Sendto2.Text))
            swplace.WriteLine(Trim(Contact.Text))
            ' Written as the integer index into the seven-item Church list, not as the item text;
            ' Load converts it back with Val.
            swplace.WriteLine(Church.SelectedIndex)
            swplace.Close()
            swplace.Dispose()
            swplace = Nothing
        Else
            If File.Exists(local_setting_path + "Error_Full_Email.dat") = True Then
                File.Delete(local_setting_path + "Error_Full_Email.dat")
            End If
        End If

        Call MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the church list and the grid, then restores settings from the marker files. Any
    ''' exception goes to the empty Catch, so a failure partway leaves the remaining controls at
    ''' their designer defaults.
    ''' </summary>
    Private Sub Error_View_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Change_To_Arial_10_Font(Log)

        Try
            ' The stored index in Error_Full_Email.dat points at positions in this list. For
            ' example, a saved "2" selects "Church 3". Reordering or inserting items changes what
            ' saved indexes mean.
            Church.Items.Add("Church 1")
            Church.Items.Add("Church 2")
            Church.Items.Add("Church 3")
            Church.Items.Add("Church 4")
            Church.Items.Add("Church 5")
            Church.Items.Add("Church 6")
            Church.Items.Add("Church 7")
            ' Selecting index 0 means FormClosing writes a valid index even when no saved file
            ' exists.
            Church.SelectedIndex = 0

            Call Load_Log_File()

            If File.Exists(local_setting_path + "Error_Watch.dat") = True Then
                ' Setting Checked raises CheckBox1_CheckedChanged, but loaded is still 0 here, so
                ' the file is neither rewritten nor the warning shown.
                CheckBox1.Checked = True
            End If

            If File.Exists(local_setting_path + "Error_Email.dat") = True Then
                ' Raising CheckBox2_CheckedChanged here enables the address field and test button
                ' before the saved address is filled in.
                CheckBox2.Checked = True
                Dim srAns As StreamReader = New StreamReader(local_setting_path + "Error_Email.dat")
                Email_address_Sendto.Text = srAns.ReadLine
                srAns.Close()
                srAns.Dispose()
                srAns = Nothing
            End If

            If File.Exists(local_setting_path + "Error_Full_Email.dat") = True Then
                ' CheckBox3_CheckedChanged runs now with loaded = 0, so it only enables the
                ' related controls and does not touch the file.
                CheckBox3.Checked = True
                Dim srAns As StreamReader = New StreamReader(local_setting_path + "Error_Full_Email.dat")
                Email_address_Sendto2.Text = srAns.ReadLine
                Contact.Text = srAns.ReadLine
                ' Val reads leading digits and gives 0 for non-numeric text. A number outside 0–6
                ' makes SelectedIndex throw, which lands in the Catch above.
                Church.SelectedIndex = CInt(Val(srAns.ReadLine))
                srAns.Close()
                srAns.Dispose()
                srAns = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from Error_Record.dat and is also called after Button2 restores a package.
    ''' Each line is split on the "☺" character into at least four fields for the four grid columns;
    ''' extra fields are ignored. A missing file leaves the grid empty.
    ''' </summary>
    Sub Load_Log_File()
        Dim A As String
        Dim ArrayNumber As Integer

        Log.Rows.Clear()

        If File.Exists(local_setting_path + "Error_Record.dat") = True Then
            Dim sLines() As String = System.IO.File.ReadAllLines(local_setting_path + "Error_Record.dat")
            ' Walks the lines backwards so the last line in the file becomes the top row. For
            ' example, with 3 lines the order is index 2, 1, 0. For an empty file UBound is -1 and
            ' the loop does not run.
            For ArrayNumber = UBound(sLines) To 0 Step -1
                A = sLines(ArrayNumber)
                Error_Stuff = A.Split("☺"c)

                ' A line with fewer than four fields raises an index exception. This method has no
                ' Try of its own, so the caller's handler decides what happens.
                Log.Rows.Add(Error_Stuff(0), Error_Stuff(1), Error_Stuff(2), Error_Stuff(3))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Closing is refused while an enabled email option has a blank address. Otherwise Me.Close
    ''' triggers FormClosing, which saves the options.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If (CheckBox2.Checked = True) And (Len(Trim(Email_address_Sendto.Text)) = 0) Then
            MsgBox("Unable to exit this area until you either enter a email address or disable the Send Email option", MsgBoxStyle.Information, Pc)
        Else
            If (CheckBox3.Checked = True) And (Len(Trim(Email_address_Sendto2.Text)) = 0) Then
                MsgBox("Unable to exit this area until you either enter a email address or disable the Package up for an email option.", MsgBoxStyle.Information, Pc)
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected log entry in Error_Detail, passing columns 2 and 3 through the shared
    ''' PassA and PassB. The "#$%^" marker in stored text is turned back into Carriage_R line
    ''' breaks. Any exception, such as no current row, is swallowed silently.
    ''' </summary>
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try
            If Log.Rows.Count > 0 Then
                ' CurrentRow can be Nothing when no cell is current; the resulting exception falls
                ' to the empty Catch.
                If Log.CurrentRow.Index > -1 Then
                    PassA = CStr(Log.Rows.Item(Log.CurrentRow.Index).Cells(2).Value).Replace("#$%^", Carriage_R)
                    PassB = CStr(Log.Rows.Item(Log.CurrentRow.Index).Cells(3).Value).Replace("#$%^", Carriage_R)
                    Call Error_Detail.ShowDialog()
                End If
            Else
                MsgBox("No errors Exist", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Log_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Log.CellContentClick

    End Sub

    Private Sub Log_DoubleClick(sender As Object, e As EventArgs) Handles Log.DoubleClick
        ' Double-clicking the grid takes the same path as the button, so both open the same detail
        ' dialog.
        Btn_Delete.PerformClick()
    End Sub

    ''' <summary>
    ''' After a Yes answer, removes the log file and empties the grid. There is no copy kept, so the
    ''' records cannot be recovered from this form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If MsgBox("Please confirm that you wish to remove all error records", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            If File.Exists(local_setting_path + "Error_Record.dat") = True Then
                File.Delete(local_setting_path + "Error_Record.dat")
            End If
            Log.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Turns the Error_Watch.dat marker on or off. Only the file's existence is read back by Load;
    ''' its content is just the time it was created.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim sw5 As StreamWriter

        ' Skips changes made before Shown, which are Load restoring the saved state.
        If loaded = 0 Then Exit Sub

        If CheckBox1.Checked = True Then
            MsgBox("This function will pause the Host program when an error occurs.", MsgBoxStyle.Information, Pc)
            sw5 = New StreamWriter(local_setting_path + "Error_Watch.dat")
            sw5.WriteLine(Now)
            sw5.Close()
            sw5.Dispose()
            sw5 = Nothing
        Else
            If File.Exists(local_setting_path + "Error_Watch.dat") = True Then
                File.Delete(local_setting_path + "Error_Watch.dat")
            End If
        End If
    End Sub

    Private Sub Error_View_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires after Load has finished, so from here on check-box changes come from the
        ' user.
        loaded = -1
    End Sub

    ''' <summary>
    ''' Only switches controls on or off; the address itself is saved to file by FormClosing, not
    ''' here.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Address.Enabled = True
            Email_address_Sendto.Enabled = True
            btn_Email_Test.Enabled = True
        Else
            Address.Enabled = False
            Email_address_Sendto.Enabled = False
            btn_Email_Test.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends a plain test message to Email_address_Sendto. It loads the SMTP settings, rejects
    ''' incomplete ones with a message, builds a MailBee SmtpServer from them, sends, then reports
    ''' success or a likely cause.
    ''' </summary>
    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click
        Dim error_general As Integer
        Dim Progress As Integer
        Dim error_local As Integer
        Dim Email_Details As String = ""
        Dim Fixed_address As String
        Dim Set_To As String
        Dim Server_port As Integer
        Dim server_username As String = ""
        Dim server_password As String = ""

        Dim server_authentication As Integer
        Dim Server_SASL As Integer
        Dim Server_SASLmethod As Integer
        Dim Server_Autodetect As Integer
        Dim Server_SSL_TLS As Integer
        Dim Server_SSL_TLS_Mode As Integer
        Dim server_from_address As String = ""
        Dim server_displayname As String = ""
        Dim reply_address_name As String = ""
        Dim reply_address_line As String = ""
        Dim server_type As Integer
        Dim Server_Always_Sends_Priority As Integer
        Dim Default_Email_Signature As Integer
        Dim purge_next_time As Integer

        Try
            Fixed_address = Trim(Email_address_Sendto.Text)

            ' Email_Details is used below as the SMTP host name, and the other variables drive
            ' authentication, port and SSL choices. None of them is set in this method apart from
            ' this call.
            Call Load_In_Server_Details(Email_Details, server_authentication, server_username, server_password, Server_SASL, Server_SASLmethod, Server_Autodetect, Server_SSL_TLS, Server_SSL_TLS_Mode, Server_port, Server_Always_Sends_Priority, server_from_address, server_displayname, server_type, reply_address_name, reply_address_line,
                                        Default_Email_Signature, purge_next_time)

            ' An empty host means the email setup has not been completed, so nothing else is
            ' tried.
            If Len(Email_Details) = 0 Then
                MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' When authentication is on, both username and password must be non-empty; either one
            ' missing sets error_local and stops.
            If server_authentication = 1 Then
                If Len(server_username) = 0 Then
                    error_local = -1
                End If

                If Len(server_password) = 0 Then
                    error_local = -1
                End If

                If error_local = -1 Then
                    MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' A port is required only when autodetection is off, because autodetection lets
            ' MailBee choose the port.
            If (Server_Autodetect = 0) And (Server_port = 0) Then
                MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Email_address_Sendto.Text)) = 0 Then
                MsgBox("Unable to create a email because the 'Email Address' has not been entered yet", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            Call CursorBusy()

            ' The license key is assigned on MailBee's Global object before any Smtp object is
            ' created.
            MailBee.[Global].LicenseKey = Mailbee_license

            Dim smtp As New Smtp

            Set_To = Email_Details

            Dim smtpServer As SmtpServer

            ' Setting value 0 builds the server without credentials; any other value passes the
            ' username and password.
            If server_authentication = 0 Then
                smtpServer = New SmtpServer(Set_To)
            Else
                smtpServer = New SmtpServer(Set_To, server_username, server_password)
            End If

            ' Maps the stored SASL choice 0–8 to an AuthenticationMethods value built from an
            ' integer. Choice 1 also sets AuthOptions. A value outside 0–8 leaves the library's
            ' defaults in place.
            If Server_SASL = 1 Then
                Select Case Server_SASLmethod
                    Case 0
                        smtpServer.AuthMethods = CType(4095, AuthenticationMethods)
                    Case 1
                        smtpServer.AuthMethods = CType(4095, AuthenticationMethods)
                        smtpServer.AuthOptions = CType(4, AuthenticationOptions)
                    Case 2
                        smtpServer.AuthMethods = CType(128, AuthenticationMethods)
                    Case 3
                        smtpServer.AuthMethods = CType(32, AuthenticationMethods)
                    Case 4
                        smtpServer.AuthMethods = CType(64, AuthenticationMethods)
                    Case 5
                        smtpServer.AuthMethods = CType(512, AuthenticationMethods)
                    Case 6
                        smtpServer.AuthMethods = CType(16, AuthenticationMethods)
                    Case 7
                        smtpServer.AuthMethods = CType(8, AuthenticationMethods)
                    Case 8
                        smtpServer.AuthMethods = CType(0, AuthenticationMethods)
                End Select
            End If

            ' AutodetectPortAndSslMode is a global MailBee setting, so each send sets it again
            ' rather than relying on an earlier value. With autodetect off and host
            ' smtp.office365.com, the global flag and SslMode are left as they were while port and
            ' protocol are still applied.
            If Server_Autodetect = 0 Then
                If Set_To <> "smtp.office365.com" Then
                    MailBee.[Global].AutodetectPortAndSslMode = False
                End If
                smtpServer.Port = Server_port
                If Server_SSL_TLS = 1 Then
                    ' SSL mode 4 skips all SSL setup. Modes 0–3, 5 and 6 select an SslProtocol
                    ' value built from an integer, and any other mode keeps the default protocol.
                    If Server_SSL_TLS_Mode <> 4 Then
                        If Set_To <> "smtp.office365.com" Then
                            smtpServer.SslMode = CType(1, SslStartupMode)
                        End If
                        Select Case Server_SSL_TLS_Mode
                            Case 0
                                smtpServer.SslProtocol = CType(0, SecurityProtocol)

                            Case 1
                                smtpServer.SslProtocol = CType(192, SecurityProtocol)
                            Case 2
                                smtpServer.SslProtocol = CType(12, SecurityProtocol)
                            Case 3
                                smtpServer.SslProtocol = CType(48, SecurityProtocol)
                            Case &H5
                                smtpServer.SslProtocol = CType(768, SecurityProtocol)
                            Case &H6
                                smtpServer.SslProtocol = CType(3072, SecurityProtocol)
                        End Select
                    End If
                End If
            Else
                MailBee.[Global].AutodetectPortAndSslMode = True
            End If

            ' -1 is Visual Basic's True value, so this flag is stored as a Boolean converted to an
            ' integer.
            If Server_Always_Sends_Priority = -1 Then
                smtpServer.SmtpOptions = CType(1, ExtendedSmtpOptions)
            End If
            smtp.SmtpServers.Add(smtpServer)


            ' The display name is fixed text wrapped around the configured from address in angle
            ' brackets.
            smtp.Message.From.AsString = "Pastoral Care Host <" + server_from_address + ">"
            smtp.Message.To.AddFromString(Fixed_address)
            smtp.Message.Subject = "Test Email form the Pastoral Care Host Program"
            smtp.Message.BodyPlainText = "This is a test email sent from Pastoral Care Host at " & Now



            Dim Error_Text_General As String = ""
            ' The inner Try separates failures of the send itself from failures while building the
            ' message. Only a completed Send sets error_general to -1, which picks the success
            ' message below.
            Try
                ' Attempt to send the email.

                smtp.Send()

                error_general = -1

            Catch exception As MailBeeSmtpNegativeResponseException
                Error_Text_General = Error_Text_General + "Exception message: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.Message + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Error code: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ErrorCode.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "SMTP response code: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ResponseCode.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "SMTP reply: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ResponseString + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Server IP: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.RemoteEndPoint.Address.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R

            Catch exception As MailBeeException

                ' Specific MailBee error codes add a plain-language explanation ahead of the
                ' technical details.
                If exception.ErrorCode = 52 Then
                    Error_Text_General = Error_Text_General + "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " + Carriage_R + Carriage_R
                End If

                If exception.ErrorCode = 50 Then
                    Error_Text_General = Error_Text_General + "This error might have occurred because internet access is not available or the Email settings for your internet provider are incorrect. " + Carriage_R + Carriage_R
                End If

                Error_Text_General = Error_Text_General + "Message : " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.Message + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "StackTrace : " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.StackTrace + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Exception :" + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ToString + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                ' Progress is never assigned in this method, so it stays 0 and the full text is
                ' shown for every general MailBee failure.
                If Progress = 0 Then
                    MsgBox(Error_Text_General)
                End If

            End Try
            ' The Smtp object is disposed and the cursor restored whether or not the send
            ' succeeded, before any result message appears.
            smtp.Dispose()
            smtp = Nothing
            Call CursorFree()

            If error_general = -1 Then
                MsgBox("The email has successfully been sent", MsgBoxStyle.Information, Pc)
            Else
                ' Plain substring checks on the collected text. Each match shows its own message,
                ' so more than one hint can appear for a single failure.
                If InStr(Error_Text_General, "The requested name is valid, but no data of the requested type was found") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by this computer not being able to access the internet." + Carriage_R_D + "Please confirm that an active internet connection is available.", MsgBoxStyle.Information, Pc)
                End If

                If InStr(Error_Text_General, "No such host is known") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." + Carriage_R_D + "1) The internet connection is not active on this computer" + Carriage_R_D + "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                End If

                If InStr(Error_Text_General, "The requested name is valid and was found in the database, but it does not have") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." + Carriage_R_D + "1) The internet connection is not active on this computer" + Carriage_R_D + "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                End If
                If InStr(Error_Text_General, "501") > 0 Then
                    MsgBox("This error could have been caused because you have a firewall program not allowing Pastoral Care through", MsgBoxStyle.Information, Pc)
                End If
            End If
        Catch ex As Exception
            ' Catches failures outside the send itself, such as building the server or message,
            ' and shows only a generic message.
            MsgBox("An error occurred while attempting to send a test email", MsgBoxStyle.Information, Pc)

        End Try
        Exit Sub


    End Sub

    ''' <summary>
    ''' When the box is ticked after Shown and the file is missing, it creates Error_Full_Email.dat
    ''' holding a timestamp as a marker. FormClosing later rewrites it with the three saved fields.
    ''' In every case the related controls follow the check state.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        Dim sw4 As StreamWriter

        If CheckBox3.Checked = True Then
            If (loaded = -1) Then
                If File.Exists(local_setting_path + "Error_Full_Email.dat") = False Then
                    sw4 = New StreamWriter(local_setting_path + "Error_Full_Email.dat")
                    sw4.WriteLine(Now)
                    sw4.Close()
                    sw4.Dispose()
                    sw4 = Nothing
                End If
            End If

            Email_address_Sendto2.Enabled = True
            Address2.Enabled = True
            btn_Email_Test2.Enabled = True

            Label4.Enabled = True
            Church.Enabled = True
            Label1.Enabled = True
            Contact.Enabled = True
        Else
            Address2.Enabled = False
            Email_address_Sendto2.Enabled = False
            btn_Email_Test2.Enabled = False

            Label4.Enabled = False
            Church.Enabled = False
            Label1.Enabled = False
            Contact.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks, server setup and result handling as btn_Email_Test_Click. The differences are:
    ''' it asks first, refuses hosts containing GMAIL, packages data with Package_up_Data, attaches
    ''' Error_Package.zip, and shows the raw error text when no hint matched.
    ''' </summary>
    Private Sub btn_Email_Test2_Click(sender As Object, e As EventArgs) Handles btn_Email_Test2.Click
        Dim error_general As Integer
        Dim error_local As Integer
        Dim Email_Details As String = ""
        Dim Fixed_address As String
        Dim Set_To As String
        Dim Server_port As Integer
        Dim server_username As String = ""
        Dim server_password As String = ""
        Dim server_authentication As Integer
        Dim Server_SASL As Integer
        Dim Server_SASLmethod As Integer
        Dim Server_Autodetect As Integer
        Dim Server_SSL_TLS As Integer
        Dim Server_SSL_TLS_Mode As Integer
        Dim server_from_address As String = ""
        Dim server_displayname As String = ""
        Dim reply_address_name As String = ""
        Dim reply_address_line As String = ""
        Dim server_type As Integer
        Dim Server_Always_Sends_Priority As Integer
        Dim Default_Email_Signature As Integer
        Dim purge_next_time As Integer
        Dim warning As Integer

        ' Cancel stops before any setting is read or any package is built.
        If MsgBox("Because the program is sending a large attachment it could take a couple of minutes to send the entire email before you get a success message", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Pc) = MsgBoxResult.Cancel Then
            Exit Sub
        End If


        Try
            Fixed_address = Trim(Email_address_Sendto2.Text)

            Call Load_In_Server_Details(Email_Details, server_authentication, server_username, server_password, Server_SASL, Server_SASLmethod, Server_Autodetect, Server_SSL_TLS, Server_SSL_TLS_Mode, Server_port, Server_Always_Sends_Priority, server_from_address, server_displayname, server_type, reply_address_name, reply_address_line,
                                        Default_Email_Signature, purge_next_time)

            ' UCase makes the test case-insensitive, so any host name containing "gmail" is
            ' refused. An empty host does not match and falls to the next check.
            If InStr(UCase(Email_Details), "GMAIL") > 0 Then
                MsgBox("Unable to send an email from a Gmail account as Gmail doesn't handle database attachments", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Email_Details) = 0 Then
                MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If server_authentication = 1 Then
                If Len(server_username) = 0 Then
                    error_local = -1
                End If

                If Len(server_password) = 0 Then
                    error_local = -1
                End If

                If error_local = -1 Then
                    MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            If (Server_Autodetect = 0) And (Server_port = 0) Then
                MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." + Carriage_R_D + "Please setup the email program correctly within Pastoral Care before attempting to sending an email from the Pastoral Care Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Email_address_Sendto2.Text)) = 0 Then
                MsgBox("Unable to create a email because the 'Email Address' has not been entered yet", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Call CursorBusy()

            ' Runs after validation and before the SMTP setup, so the package is built only when
            ' the settings passed every check above.
            Call Package_up_Data()

            MailBee.[Global].LicenseKey = Mailbee_license

            Dim smtp As New Smtp

            Set_To = Email_Details

            Dim smtpServer As SmtpServer

            If server_authentication = 0 Then
                smtpServer = New SmtpServer(Set_To)
            Else
                smtpServer = New SmtpServer(Set_To, server_username, server_password)
            End If


            If Server_SASL = 1 Then
                Select Case Server_SASLmethod
                    Case 0
                        smtpServer.AuthMethods = CType(4095, AuthenticationMethods)
                    Case 1
                        smtpServer.AuthMethods = CType(4095, AuthenticationMethods)
                        smtpServer.AuthOptions = CType(4, AuthenticationOptions)
                    Case 2
                        smtpServer.AuthMethods = CType(128, AuthenticationMethods)
                    Case 3
                        smtpServer.AuthMethods = CType(32, AuthenticationMethods)
                    Case 4
                        smtpServer.AuthMethods = CType(64, AuthenticationMethods)
                    Case 5
                        smtpServer.AuthMethods = CType(512, AuthenticationMethods)
                    Case 6
                        smtpServer.AuthMethods = CType(16, AuthenticationMethods)
                    Case 7
                        smtpServer.AuthMethods = CType(8, AuthenticationMethods)
                    Case 8
                        smtpServer.AuthMethods = CType(0, AuthenticationMethods)
                End Select
            End If

            If Server_Autodetect = 0 Then
                If Set_To <> "smtp.office365.com" Then
                    MailBee.[Global].AutodetectPortAndSslMode = False
                End If
                smtpServer.Port = Server_port
                If Server_SSL_TLS = 1 Then
                    If Server_SSL_TLS_Mode <> 4 Then
                        If Set_To <> "smtp.office365.com" Then
                            smtpServer.SslMode = CType(1, SslStartupMode)
                        End If
                        Select Case Server_SSL_TLS_Mode
                            Case 0
                                smtpServer.SslProtocol = CType(0, SecurityProtocol)

                            Case 1
                                smtpServer.SslProtocol = CType(192, SecurityProtocol)
                            Case 2
                                smtpServer.SslProtocol = CType(12, SecurityProtocol)
                            Case 3
                                smtpServer.SslProtocol = CType(48, SecurityProtocol)
                            Case &H5
                                smtpServer.SslProtocol = CType(768, SecurityProtocol)
                            Case &H6
                                smtpServer.SslProtocol = CType(3072, SecurityProtocol)
                        End Select
                    End If
                End If
            Else
                MailBee.[Global].AutodetectPortAndSslMode = True
            End If

            If Server_Always_Sends_Priority = -1 Then
                smtpServer.SmtpOptions = CType(1, ExtendedSmtpOptions)
            End If
            smtp.SmtpServers.Add(smtpServer)


            smtp.Message.From.AsString = "Pastoral Care Host <" + server_from_address + ">"
            smtp.Message.To.AddFromString(Fixed_address)
            smtp.Message.Subject = "Test Email form the Pastoral Care Host Program"
            ' The Contact field is appended to the body so the recipient sees who sent the
            ' package.
            smtp.Message.BodyPlainText = "This is a test email sent from Pastoral Care Host at " & Now & Carriage_R_D & "This email is sending all the appropriate files to duplicate an error" & Carriage_R_D & Contact.Text

            ' When the zip is missing the message is still sent, just without an attachment.
            If File.Exists(local_setting_path + "Error_Package.zip") Then
                smtp.AddAttachment(local_setting_path + "Error_Package.zip")
            End If

            Dim Error_Text_General As String = ""
            Try
                ' Attempt to send the email.

                smtp.Send()

                error_general = -1

            Catch exception As MailBeeSmtpNegativeResponseException
                Error_Text_General = Error_Text_General + "Exception message: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.Message + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Error code: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ErrorCode.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "SMTP response code: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ResponseCode.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "SMTP reply: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ResponseString + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Server IP: " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.RemoteEndPoint.Address.ToString() + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R

            Catch exception As MailBeeException

                If exception.ErrorCode = 52 Then
                    Error_Text_General = Error_Text_General + "This error has been caused by a Timeout issue meaning the most likely cause is that either another workstation or this workstation is using all the bandwidth of your Internet so Pastoral Care is unable to connect to your Internet providers mail server. It is recommended you confirm first to see that this workstation as well as any other workstation on your network is not either downloading or uploading before trying again. " + Carriage_R + Carriage_R
                End If

                If exception.ErrorCode = 50 Then
                    Error_Text_General = Error_Text_General + "This error might have occurred because internet access is not available or the Email settings for your internet provider are incorrect. " + Carriage_R + Carriage_R
                End If

                Error_Text_General = Error_Text_General + "Message : " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.Message + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "StackTrace : " + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.StackTrace + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + "Exception :" + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R
                Error_Text_General = Error_Text_General + exception.ToString + Carriage_R
                Error_Text_General = Error_Text_General + Carriage_R

            End Try
            smtp.Dispose()
            smtp = Nothing
            Call CursorFree()
            If error_general = -1 Then
                MsgBox("The email has successfully been sent", MsgBoxStyle.Information, Pc)
            Else
                ' warning records whether any keyword hint was shown; if none was, the full
                ' collected text is displayed instead.
                warning = 0
                If InStr(Error_Text_General, "The requested name is valid, but no data of the requested type was found") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by this computer not being able to access the internet." + Carriage_R_D + "Please confirm that an active internet connection is available.", MsgBoxStyle.Information, Pc)
                    warning = -1
                End If

                If InStr(Error_Text_General, "No such host is known") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." + Carriage_R_D + "1) The internet connection is not active on this computer" + Carriage_R_D + "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                    warning = -1
                End If

                If InStr(Error_Text_General, "The requested name is valid and was found in the database, but it does not have") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." + Carriage_R_D + "1) The internet connection is not active on this computer" + Carriage_R_D + "2) The SMTP Server name in the email setup area is incorrect", MsgBoxStyle.Information, Pc)
                    warning = -1
                End If
                If InStr(Error_Text_General, "501") > 0 Then
                    MsgBox("This error could have been caused because you have a firewall program not allowing Pastoral Care through", MsgBoxStyle.Information, Pc)
                    warning = -1
                End If
                If warning = 0 Then
                    MsgBox(Error_Text_General)
                End If
            End If
        Catch ex As Exception
            MsgBox("An error occurred while attempting to send a test email", MsgBoxStyle.Information, Pc)

        End Try
        Exit Sub


    End Sub

    Private Sub Church_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Church.SelectedIndexChanged

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Restores a received error package. Restore_Path supplies the zip path, and -1 means stop.
    ''' Failures while opening or extracting show a message but still continue to the copy stage
    ''' below. Only a failure to delete the live database returns early without reloading the log.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click 'open zip

        Dim filePattern As Object
        Dim zipPath As String

        Try
            zipPath = ""

            If Restore_Path(zipPath) = -1 Then
                Exit Sub
            End If
            ' Empties Package_Path first so files left from an earlier package are not copied
            ' along with the new one.
            Call RemoveFiles(Package_Path, "*.*")

            Call CursorBusy()

            'Open the Zip file  
            Dim fileWithPath As New Xceed.FileSystem.DiskFile(zipPath)
            Dim archive As New Xceed.Zip.ZipArchive(fileWithPath)

            ' The archive is opened with an empty default decryption password.
            archive.DefaultDecryptionPassword = ""

            Dim targetFolder As New Xceed.FileSystem.DiskFolder(Package_Path)

            filePattern = "*.*"

            Try
                ' Extracts every file matching "*.*" into Package_Path, reporting progress through
                ' m_zipEvents.
                archive.CopyFilesTo(m_zipEvents, "Extracting", targetFolder, True, True, filePattern)
            Catch ex As Exception
                MsgBox("An Error Occurred 1 ")
            End Try
        Catch ex As Exception
            MsgBox("An Error Occurred 2")
        End Try

        Try
            ' The .CLT files in History_Folder are replaced by those from the package; if the
            ' package has none, the folder is left without them.
            Call RemoveFiles(History_Folder, "*.CLT")
            Call CopyFiles(Package_Path, History_Folder, "*.CLT")
            ' The local Cloud_Users.dat is deleted even when the package has no copy, in which
            ' case it stays absent afterwards.
            If File.Exists(local_setting_path + "Cloud_Users.dat") = True Then
                File.Delete(local_setting_path + "Cloud_Users.dat")
            End If
            If File.Exists(Package_Path + "Cloud_Users.dat") = True Then
                File.Copy(Package_Path + "Cloud_Users.dat", local_setting_path + "Cloud_Users.dat")
            End If

            ' Replaced in the same way as Cloud_Users.dat; Load_Log_File at the end then shows the
            ' package's log.
            If File.Exists(local_setting_path + "Error_Record.dat") = True Then
                File.Delete(local_setting_path + "Error_Record.dat")
            End If
            If File.Exists(Package_Path + "Error_Record.dat") = True Then
                File.Copy(Package_Path + "Error_Record.dat", local_setting_path + "Error_Record.dat")
            End If
            Dim Test_server1 As String
            Dim Live_Server1 As String

            ' If the live database cannot be deleted, this returns with a message. Files already
            ' copied above stay replaced, and the log is not reloaded.
            Try
                If File.Exists(Data_Folder + "Church1\" + Family_DB) = True Then
                    File.Delete(Data_Folder + "Church1\" + Family_DB)
                End If
            Catch ex As Exception
                Call CursorFree()
                MsgBox("Unable to Restore all the files because Pastoral Care is active." + Carriage_R + "Shut down Pastoral Care then reload the error package file.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try

            ' The packaged database is restored only into the Church1 data folder.
            Test_server1 = Package_Path + Family_DB
            Live_Server1 = Data_Folder + "Church1\" + Family_DB
            If File.Exists(Test_server1) Then
                File.Copy(Test_server1, Live_Server1)
            End If

        Catch ex As Exception
            MsgBox("An Error Occurred 3")
        End Try
        ' Runs after every path except the early return above, so "All Files are Unpacked" is
        ' shown even when an error message appeared earlier.
        Call Load_Log_File()
        Call CursorFree()

        MsgBox("All Files are Unpacked", MsgBoxStyle.Information, Pc)

    End Sub

    Private Sub Email_address_Sendto_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto.TextChanged

    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the field while a non-empty address fails Test_Email_Format. An
    ''' empty field passes here, and Btn_Close_Click enforces non-empty when the option is on.
    ''' </summary>
    Private Sub Email_address_Sendto_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto.Validating
        If Len(Email_address_Sendto.Text) > 0 Then
            If Test_Email_Format(Trim(Email_address_Sendto.Text)) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Email_address_Sendto2_TextChanged(sender As Object, e As EventArgs) Handles Email_address_Sendto2.TextChanged

    End Sub

    ''' <summary>
    ''' Same rule as the first address field: non-empty text must pass Test_Email_Format, and empty
    ''' text is allowed.
    ''' </summary>
    Private Sub Email_address_Sendto2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Email_address_Sendto2.Validating
        If Len(Email_address_Sendto2.Text) > 0 Then
            If Test_Email_Format(Trim(Email_address_Sendto2.Text)) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

End Class
