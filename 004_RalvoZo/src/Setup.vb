' Edits the program's SMS and email sending settings. It loads them from shared globals when the
' form opens, and when it closes it writes them back to the globals and to Sms_Setup.dat and
' Email_Setup.dat under path. The edit handlers only raise SMS_Change or email_change and enable
' or disable related controls. Setup_Load fills the controls and then clears both flags, so
' loading does not count as an edit. Setup_FormClosing does all validation and saving: a failed
' check shows a message and cancels the close, and btn_cancel sets p_cancel so that closing skips
' both saves.
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports TXTextControl
Imports System.ComponentModel.Design
Imports System.Drawing.Text
Imports System.Runtime.InteropServices.Marshal
Imports TXSpell
Imports TXTextControl.ReadWrite
Imports TXTextControl.DocumentServer

Public Class Setup
    ''' <summary>
    ''' Set to -1 (True as an Integer) by any SMS field edit and reset to 0 at the end of
    ''' Setup_Load; Setup_FormClosing rewrites Sms_Setup.dat only while it equals True.
    ''' </summary>
    Dim SMS_Change As Integer
    ''' <summary>
    ''' Plays the same role for the email tab; handlers assign True, which stores -1, and
    ''' Setup_FormClosing compares it with True.
    ''' </summary>
    Dim email_change As Integer
    ''' <summary>
    ''' Set to -1 only by btn_cancel_Click; while it stays 0, closing saves any changed settings.
    ''' </summary>
    Dim p_cancel As Integer
    ''' <summary>
    ''' Although named for SMS, this handles btn_Help and passes the form's Tag to the help loader.
    ''' </summary>
    Private Sub btn_sms_setup_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        RalvoZo.Help_Setup.LoadHelpButton(Tag)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button losing the check as well as the one gaining it, which is
    ''' why the flag is set before the If. Australia fixes the country code at 61 and needs a
    ''' landline area code. The mobile prefix is set to "04".
    ''' </summary>
    Private Sub Option1_CheckedChanged(sender As Object, e As EventArgs) Handles Option1.CheckedChanged
        SMS_Change = -1
        If Option1.Checked = True Then
            Area_code1.MaxLength = 2
            SMS_Change = -1
            Area_code1.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Label21.Enabled = True
            Local_Area1.Enabled = True
            Label20.Enabled = True
            ' MaxLength limits only what the user types, so these values set from code go in
            ' whole.
            Area_code1.Text = 61
            First_digits1.Text = "04"
            First_digits1.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For New Zealand the country code is fixed at 64 and the mobile prefix at "02", and the
    ''' landline area field is disabled because only the Australian option requires it on close.
    ''' </summary>
    Private Sub Option2_CheckedChanged(sender As Object, e As EventArgs) Handles Option2.CheckedChanged
        SMS_Change = -1
        If Option2.Checked = True Then
            SMS_Change = -1
            Area_code1.MaxLength = 2
            Area_code1.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Label21.Enabled = False
            Local_Area1.Enabled = False
            Label20.Enabled = False
            Area_code1.Text = 64
            First_digits1.Text = "02"
            First_digits1.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two options, this one leaves the current text in place. It unlocks the
    ''' country code (up to three typed digits) and the mobile prefix for editing.
    ''' </summary>
    Private Sub Option3_CheckedChanged(sender As Object, e As EventArgs) Handles Option3.CheckedChanged
        SMS_Change = -1
        If Option3.Checked = True Then
            SMS_Change = -1
            Area_code1.Enabled = True
            Label18.Enabled = True
            Label19.Enabled = True
            Area_code1.MaxLength = 3
            Label21.Enabled = False
            Local_Area1.Enabled = False
            Label20.Enabled = False
            First_digits1.Enabled = True
            Label23.Enabled = True
            Label22.Enabled = True
        End If
    End Sub

    Private Sub sms_name_TextChanged(sender As Object, e As EventArgs) Handles sms_name1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub sms_password_TextChanged(sender As Object, e As EventArgs) Handles sms_password1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Sms_address1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sms_address1.KeyPress
        ' Character code 32 is a space; marking it handled drops the key.
        If Asc(e.KeyChar) = 32 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Sms_address_TextChanged(sender As Object, e As EventArgs) Handles Sms_address1.TextChanged
        SMS_Change = -1
    End Sub

    ''' <summary>
    ''' Accepts only the digits 0 to 9 (codes 48 to 57), backspace (8) and one '.' (46). A dot is
    ''' refused as the first character or when one is already present, so typing "8", ".", "5" gives
    ''' "8.5", but a leading or second dot is dropped. Every other key, including the comma (44) and
    ''' other control characters, is marked handled.
    ''' </summary>
    Private Sub Cost1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cost1.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 46 Then
            If Len(Trim(Cost1.Text)) = 0 Then
                e.Handled = True
                Exit Sub
            End If
            If InStr(Cost1.Text, ".") > 0 Then
                e.Handled = True
                Exit Sub
            End If
        End If
        ' A dot that passed the checks above leaves here, because the range test below would
        ' reject code 46 as less than 48.
        If Asc(e.KeyChar) = 46 Then Exit Sub
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 44 Then e.Handled = True
        If Asc(e.KeyChar) < 48 Then
            e.Handled = True
        ElseIf Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Cost_TextChanged(sender As Object, e As EventArgs) Handles Cost1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Area_code1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Area_code1.KeyPress
        Common_All.Numbers_Only(e)
    End Sub

    Private Sub Area_code_TextChanged(sender As Object, e As EventArgs) Handles Area_code1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Local_Area1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Local_Area1.KeyPress
        Common_All.Numbers_Only(e)
    End Sub

    Private Sub Local_Area_TextChanged(sender As Object, e As EventArgs) Handles Local_Area1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub First_digits1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles First_digits1.KeyPress
        Common_All.Numbers_Only(e)
    End Sub

    Private Sub First_digits_TextChanged(sender As Object, e As EventArgs) Handles First_digits1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub low_amount1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles low_amount1.KeyPress
        Common_All.Numbers_Only(e)
    End Sub

    Private Sub low_amount_TextChanged(sender As Object, e As EventArgs) Handles low_amount1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Releases the form's controls once it has closed.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs three stages in order: SMS validation and save, email validation and save, then the
    ''' conversion of Sms_Cost. A failed email check cancels the close after Sms_Setup.dat has
    ''' already been rewritten. Because SMS_Change is still -1, the next close attempt rewrites the
    ''' SMS file again.
    ''' </summary>
    Private Sub Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Cleared first so that after this call it reads -1 only if the SMS settings were
            ' saved.
            pass1 = 0
            If SMS_Change = True And p_cancel = 0 Then
                ' The field checks run only when a user name or password was entered; with both
                ' blank, the other fields are saved unchecked.
                If Len(Trim(sms_name1.Text)) > 0 Or Len(Trim(sms_password1.Text)) > 0 Then
                    If Len(Trim(sms_name1.Text)) = 0 Then
                        MsgBox("You need to enter a SMS User Name before exiting this setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(sms_password1.Text)) = 0 Then
                        MsgBox("You need to enter a SMS Password before exiting this setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Sms_address1.Text)) = 0 Then
                        MsgBox("You need to enter a return mobile number in the SMS area before saving this file, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Cost1.Text)) = 0 Then
                        MsgBox("You need to enter the cost amount per SMS sent", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Area_code1.Text)) = 0 Then
                        MsgBox("You need to enter your international area code in the SMS setup area, Australia is 61, New Zealand is 64", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Val gives 0 for blank or non-numeric text, so "" and "abc" both fail while
                    ' "5" passes.
                    If Val(low_amount1.Text) = 0 Then
                        MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Option1 is the Australian option, the only one that needs a landline area
                    ' code.
                    If Option1.Checked = True Then
                        If Len(Trim(Local_Area1.Text)) = 0 Then
                            MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area", 64, Pc)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                End If
                ' The file is rebuilt each time as 13 lines: option number, user name, password,
                ' return number, cost, country code, local area, mobile prefix and low-credit
                ' amount, followed by four empty lines.
                If File.Exists(path & "Sms_Setup.dat") = True Then File.Delete(path & "Sms_Setup.dat")
                Dim writer_emailserver As StreamWriter = New StreamWriter(path & "Sms_Setup.dat")
                ' Stays 0 when no option button is checked, so 0 is both written and stored.
                Dim a As Integer
                If Option1.Checked = True Then a = 1
                If Option2.Checked = True Then a = 2
                If Option3.Checked = True Then a = 3
                writer_emailserver.WriteLine(a)
                Dim send_number As String
                send_number = Trim(Sms_address1.Text)
                ' Pasting can still bring in spaces, because Sms_address1_KeyPress blocks only
                ' typed ones.
                send_number = send_number.Replace(" ", "")
                writer_emailserver.WriteLine(Trim(sms_name1.Text))
                writer_emailserver.WriteLine(Trim(sms_password1.Text))
                writer_emailserver.WriteLine(send_number)
                writer_emailserver.WriteLine(Trim(Cost1.Text))
                writer_emailserver.WriteLine(Trim(Area_code1.Text))
                writer_emailserver.WriteLine(Trim(Local_Area1.Text))
                writer_emailserver.WriteLine(Trim(First_digits1.Text))
                writer_emailserver.WriteLine(Trim(low_amount1.Text))
                writer_emailserver.WriteLine("")
                writer_emailserver.WriteLine("")
                writer_emailserver.WriteLine("")
                writer_emailserver.WriteLine("")
                writer_emailserver.Close()
                writer_emailserver.Dispose()
                ' Str puts a leading space before a non-negative number, so option 1 is stored as
                ' " 1"; Setup_Load reads it back through Val, which skips the space.
                Sms_Option = Str(a)
                Sms_Name = (Trim(sms_name1.Text))
                Sms_Password = Trim(sms_password1.Text)
                Sms_Return_Mobile = send_number
                Sms_International_Area = Trim(Area_code1.Text)
                Sms_Cost_fixed = Trim(Cost1.Text)
                Sms_First_Digits = Trim(First_digits1.Text)
                Sms_Local_Area = Trim(Local_Area1.Text)
                Sms_Low_Amount = Trim(low_amount1.Text)
                pass1 = -1
            End If
            ' Address and name are required only when an SMTP host is given, while the
            ' authentication and port checks below apply even with a blank host.
            If email_change = True And p_cancel = 0 Then
                If Len(Trim(SMTP.Text)) > 0 Then
                    If Len(Trim(Email_Address.Text)) = 0 Then
                        MsgBox("You need to enter 'Your Email' address setting for email'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Email_Name.Text)) = 0 Then
                        MsgBox("You need to enter 'Your Name' in the setting for email'", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                If Server_Authentication.Checked = True Then
                    If Len(Trim(Mail_User_Name.Text)) = 0 Then
                        MsgBox("Please enter the Username needed to access your internet mail server in the email setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Mail_Password.Text)) = 0 Then
                        MsgBox("Please enter the 'Password' needed to access your internet mail server in the email setup area", 64, Pc)
                        ' Of these checks, only the password check also moves focus to the missing
                        ' field.
                        Mail_Password.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' A port is required only when automatic port and SSL is off; otherwise the
                ' disabled port box is saved as it stands.
                If Auto_Port_SSL.Checked = False Then
                    If Len(Trim(Port.Text)) = 0 Then
                        MsgBox("Please enter the 'Port' number used for sending emails through in the email setup area", 64, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' Writes Email_Setup.dat, updates the _D globals and shows the firewall notice.
                save_email_settings()
            End If
            ' Converts the cents in Cost1 into a dollar string. For example, "8" gives "0.08",
            ' "10" gives "0.10", and "8.5" gives "0.085". For "8.5" the dot is removed and the digits after
            ' it are taken off the length check. This runs on every close that reaches it, including
            ' Cancel. It uses the stored Sms_Cost_fixed, not the text box.
            Sms_Cost = Sms_Cost_fixed
            If Len(Trim(Sms_Cost)) > 0 Then
                Dim Cost_check As String
                Cost_check = Sms_Cost
                Dim add As Integer
                If InStr(Cost_check, ".") > 0 Then
                    add = Len(Cost_check) - InStr(Cost_check, ".")
                    Cost_check = Cost_check.Replace(".", "")
                Else
                    add = 0
                End If
                ' Only the count of digits before the dot chooses the prefix: "12.5" gives add 1
                ' and "125", and 3 minus 1 is 2, so the result is "0.125".
                If Len(Cost_check) - add = 1 Then
                    Sms_Cost = "0.0" + Cost_check
                Else
                    Sms_Cost = "0." + Cost_check
                End If
            Else
                ' A blank stored cost leaves Sms_Cost blank rather than a zero amount.
                Sms_Cost = ""
            End If
        Catch ex As Exception
            ' Any exception from the checks or file writing is reported through err under the
            ' label "Setup closing", and the close goes ahead because e.Cancel is not set on this
            ' path.
            Dim a As String
            a = ""
            Dim ex1 As New System.Exception
            ex1 = ex
            err("Setup closing", ex1, a, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes 18 lines in a fixed order that any loader must match. Booleans are written as True or
    ''' False text, Mail_Option as its list index, and the SSL choice as the value from ComboItemD.
    ''' The port and the three delay and limit amounts go through Val, so non-numeric text is stored
    ''' as 0. The same settings are then copied into the _D globals that email_setup reads the next
    ''' time the form loads.
    ''' </summary>
    Sub save_email_settings()
        If File.Exists(path & "Email_Setup.dat") = True Then File.Delete(path & "Email_Setup.dat")
        Dim writer_emailserver As StreamWriter = New StreamWriter(path & "Email_Setup.dat")
        writer_emailserver.WriteLine(Trim(SMTP.Text))
        writer_emailserver.WriteLine(Server_Authentication.Checked)
        writer_emailserver.WriteLine(Trim(Mail_User_Name.Text))
        writer_emailserver.WriteLine(Trim(Mail_Password.Text))
        writer_emailserver.WriteLine(Mail_Authentication.Checked)
        writer_emailserver.WriteLine(Mail_Option.SelectedIndex)
        writer_emailserver.WriteLine(Auto_Port_SSL.Checked)
        writer_emailserver.WriteLine(SSL_Mode.Checked)
        ' Here ComboItemD is called with -1, where email_setup passes a list position; email_setup
        ' matches the stored result against each position on load.
        Dim SSL_POS As Integer = ComboItemD(SSL_Option, -1)
        writer_emailserver.WriteLine(SSL_POS)
        writer_emailserver.WriteLine(Val(Port.Text))
        writer_emailserver.WriteLine(Chunking.Checked)
        writer_emailserver.WriteLine(Trim(Email_Address.Text))
        writer_emailserver.WriteLine(Trim(Email_Name.Text))
        writer_emailserver.WriteLine(Email_Delay.Checked)
        writer_emailserver.WriteLine(Val(Email_Delay_Email.Text))
        writer_emailserver.WriteLine(Val(Email_delay_Time.Text))
        writer_emailserver.WriteLine(Email_Restriction.Checked)
        writer_emailserver.WriteLine(Val(Email_Restriction_Amount.Text))
        writer_emailserver.Close()
        writer_emailserver.Dispose()
        ' The globals keep untrimmed text while the file holds trimmed text, and Port_D keeps the
        ' text rather than the Val result.
        Smtp_server_D = SMTP.Text
        Server_Authentication_D = Server_Authentication.Checked
        Mail_User_Name_D = Mail_User_Name.Text
        Mail_Password_D = Mail_Password.Text
        mail_Authentication_D = Mail_Authentication.Checked
        Mail_Option_D = Mail_Option.SelectedIndex
        Auto_Port_SSL_D = Auto_Port_SSL.Checked
        SSL_Mode_D = SSL_Mode.Checked
        SSL_Option_D = ComboItemD(SSL_Option, -1)
        Port_D = Port.Text
        Chunking_D = Chunking.Checked
        Email_Address_D = Email_Address.Text
        Email_Name_D = Email_Name.Text
        Email_Delay_D = Email_Delay.Checked
        Email_Delay_Email_D = Email_Delay_Email.Text
        Email_delay_Time_D = Email_delay_Time.Text
        Email_Restriction_D = Email_Restriction.Checked
        Email_Restriction_Amount_D = Email_Restriction_Amount.Text
        ' Shown on every email save, not just the first.
        MsgBox("Please Note: For email to work correctly you must allow this program access through any firewalls or security programs that have been installed that blocks programs from sending emails from this computer." + Carriage_R_D + "The programs that need permission is..." + Carriage_R_D + Email_Notice + Carriage_R_D + "The programs path is..." + Carriage_R_D + root_path, 64, Pc)
    End Sub

    Private Sub Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes each key-down to the help loader along with the form's Tag.
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' The scaling calls sit on either side of InitializeComponent, one before the controls are
    ''' created and one after, so their order matters.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Setting the controls fires their change handlers, which apply the option defaults and raise
    ''' both flags. The stored values are loaded after the option buttons, so any non-blank stored
    ''' code or prefix replaces the fixed one. The flags are cleared last.
    ''' </summary>
    Private Sub Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Help_Setup.LoadHelp(Me)
            Dim sms_option1 As Double
            ' Any value other than 1, 2 or 3 leaves all three option buttons unchecked.
            sms_option1 = Val(Sms_Option)
            If sms_option1 = 1 Then
                Option1.Checked = True
            ElseIf sms_option1 = 2 Then
                Option2.Checked = True
            ElseIf sms_option1 = 3 Then
                Option3.Checked = True
            End If
            sms_name1.Text = Sms_Name
            sms_password1.Text = Sms_Password
            Sms_address1.Text = Sms_Return_Mobile
            ' Tests the derived dollar string Sms_Cost but shows Sms_Cost_fixed, the value as
            ' typed; any nonzero length counts as True.
            If Len(Sms_Cost) Then
                Cost1.Text = Sms_Cost_fixed
            End If
55:         If Len(Trim(Sms_International_Area)) > 0 Then Area_code1.Text = Sms_International_Area
            If Len(Trim(Sms_Local_Area)) > 0 Then Local_Area1.Text = Sms_Local_Area
            If Len(Trim(Sms_First_Digits)) > 0 Then First_digits1.Text = Sms_First_Digits
            If Len(Trim(Sms_Low_Amount)) > 0 Then low_amount1.Text = Sms_Low_Amount
            ' Must run before the flags are cleared, since filling the email controls fires their
            ' TextChanged and CheckedChanged handlers.
            email_setup()
            ' Cleared here so that only edits made after loading trigger the save in
            ' Setup_FormClosing.
            SMS_Change = 0
            email_change = 0
        Catch ex As Exception
            Dim a As String
            a = ""
            Dim ex1 As New System.Exception
            ex1 = ex
            err("Setup load", ex1, a, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Both lists are built on every load, then the email globals are copied into the controls.
    ''' Each SSL entry is given a number that differs from its place in the call order; for example
    ''' "TLs 1.1" is added third with 5.
    ''' </summary>
    Sub email_setup()
        ComboBuild(SSL_Option, "Auto Detect", 0)
        ComboBuild(SSL_Option, "TLs 1", 1)
        ComboBuild(SSL_Option, "TLs 1.1", 5)
        ComboBuild(SSL_Option, "TLs 1.2 (Gmail & Office365)", 6)
        ComboBuild(SSL_Option, "SSl2", 2)
        ComboBuild(SSL_Option, "SSl3", 3)
        ComboBuild(SSL_Option, "None", 4)
        ' Mail_Option has no separate values, so its list index is what gets stored, and
        ' reordering these entries changes what saved indexes mean.
        Mail_Option.Items.Add("Auto Detect - Highest to Lowest Search")
        Mail_Option.Items.Add("Auto Detect - Lowest to Highest Search")
        Mail_Option.Items.Add("SaslNtlm (Also known as SPA)")
        Mail_Option.Items.Add("SaslCramMD5")
        Mail_Option.Items.Add("SaslDigestMD5")
        Mail_Option.Items.Add("SaslGssApi")
        Mail_Option.Items.Add("SaslPlain")
        Mail_Option.Items.Add("SaslLogin")
        Mail_Option.Items.Add("None")
        ' A default that the stored index replaces below.
        Mail_Option.SelectedIndex = 0
        'load email global variables to the setup form
        SMTP.Text = Smtp_server_D
        Server_Authentication.Checked = Server_Authentication_D
        Mail_User_Name.Text = Mail_User_Name_D
        Mail_Password.Text = Mail_Password_D
        Mail_Authentication.Checked = mail_Authentication_D
        Mail_Option.SelectedIndex = Mail_Option_D
        Auto_Port_SSL.Checked = Auto_Port_SSL_D
        SSL_Mode.Checked = SSL_Mode_D
        ' The stored value is first used directly as a position. The loop below then selects the
        ' entry whose ComboItemD value equals it, and if several match, the last one wins.
        SSL_Option.SelectedIndex = SSL_Option_D
        Dim ssl_opt As Integer
        ssl_opt = SSL_Option_D
        If ssl_opt = -1 Then
            SSL_Option.SelectedIndex = -1
        Else
            For C As Integer = 0 To SSL_Option.Items.Count - 1
                If ssl_opt = ComboItemD(SSL_Option, C) Then
                    SSL_Option.SelectedIndex = C
                End If
            Next
        End If
        Port.Text = Port_D
        Chunking.Checked = Chunking_D
        Email_Address.Text = Email_Address_D
        Email_Name.Text = Email_Name_D
        Email_Delay.Checked = Email_Delay_D
        Email_Delay_Email.Text = Email_Delay_Email_D
        Email_delay_Time.Text = Email_delay_Time_D
        Email_Restriction.Checked = Email_Restriction_D
        Email_Restriction_Amount.Text = Email_Restriction_Amount_D
        ' For a Gmail or Office365 host the address box is locked, because
        ' Mail_User_Name_TextChanged copies the user name into it.
        If InStr(UCase(SMTP.Text), "GMAIL") Or InStr(UCase(Trim(SMTP.Text)), "SMTP.OFFICE365.COM") > 0 Then
            Email_Address.Enabled = False
        End If
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_sms_account_Click(sender As Object, e As EventArgs) Handles btn_sms_account.Click
        sms_Register.ShowDialog()
    End Sub
    ''' <summary>
    ''' When focus leaves the host box, Gmail and Office365 hosts lock the address box and fill it
    ''' with the user name, and Gmail also shows Gmail_Issue. Any other host unlocks the address
    ''' box.
    ''' </summary>
    Private Sub SMTP_LostFocus(sender As Object, e As EventArgs) Handles SMTP.LostFocus
        If InStr(UCase(SMTP.Text), "GMAIL") <> 0 Then
            Server_Authentication.Focus()
            Email_Address.Enabled = False
            Email_Address.Text = Mail_User_Name.Text
            Gmail_Issue.ShowDialog()
        ElseIf InStr(UCase(Trim(SMTP.Text)), "SMTP.OFFICE365.COM") > 0 Then
            Email_Address.Enabled = False
            Email_Address.Text = Mail_User_Name.Text
        Else
            Email_Address.Enabled = True
        End If
    End Sub
    Private Sub SMTP_TextChanged(sender As Object, e As EventArgs) Handles SMTP.TextChanged
        email_change = True
    End Sub
    Private Sub Server_Authentication_CheckedChanged(sender As Object, e As EventArgs) Handles Server_Authentication.CheckedChanged
        email_change = True
        ' The user name and password fields are usable only while server authentication is
        ' checked.
        If Server_Authentication.Checked = True Then
            Label_Username.Enabled = True
            Label_Password.Enabled = True
            Mail_User_Name.Enabled = True
            Mail_Password.Enabled = True
        Else
            Label_Username.Enabled = False
            Label_Password.Enabled = False
            Mail_User_Name.Enabled = False
            Mail_Password.Enabled = False
        End If
    End Sub
    Private Sub Mail_User_Name_TextChanged(sender As Object, e As EventArgs) Handles Mail_User_Name.TextChanged
        email_change = True
        ' Keeps the address equal to the user name for the two hosts whose address box is locked.
        If InStr(UCase(Trim(SMTP.Text)), "SMTP.OFFICE365.COM") > 0 Or InStr(UCase(Trim(SMTP.Text)), "GMAIL") > 0 Then
            Email_Address.Text = Mail_User_Name.Text
        End If
    End Sub
    Private Sub Mail_Password_TextChanged(sender As Object, e As EventArgs) Handles Mail_Password.TextChanged
        email_change = True
    End Sub
    Private Sub Mail_Authentication_CheckedChanged(sender As Object, e As EventArgs) Handles Mail_Authentication.CheckedChanged
        email_change = True
        If Mail_Authentication.Checked = True Then
            Label_Mode.Enabled = True
            Mail_Option.Enabled = True
        Else
            Label_Mode.Enabled = False
            Mail_Option.Enabled = False
        End If
    End Sub
    Private Sub Mail_Option_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Mail_Option.SelectedIndexChanged
        email_change = True
    End Sub
    Private Sub Auto_Port_SSL_CheckedChanged(sender As Object, e As EventArgs) Handles Auto_Port_SSL.CheckedChanged
        email_change = True
        ' Automatic mode disables every manual port and SSL control. Turning it off re-enables the
        ' port and SSL mode, and enables the SSL list only when SSL_Mode is already checked.
        If Auto_Port_SSL.Checked = True Then
            SSL_Mode.Enabled = False
            Label_ssl.Enabled = False
            SSL_Option.Enabled = False
            Label_port.Enabled = False
            Port.Enabled = False
        Else
            SSL_Mode.Enabled = True
            Label_port.Enabled = True
            Port.Enabled = True
            If SSL_Mode.Checked = True Then
                Label_ssl.Enabled = True
                SSL_Option.Enabled = True
            Else
                Label_ssl.Enabled = False
                SSL_Option.Enabled = False
            End If
        End If
    End Sub
    Private Sub SSL_Mode_CheckedChanged(sender As Object, e As EventArgs) Handles SSL_Mode.CheckedChanged
        ' While automatic mode is on, this returns before touching the SSL controls or the change
        ' flag, so they stay disabled.
        If Auto_Port_SSL.Checked = True Then Exit Sub
        email_change = True
        If SSL_Mode.Checked = True Then
            Label_ssl.Enabled = True
            SSL_Option.Enabled = True
        Else
            Label_ssl.Enabled = False
            SSL_Option.Enabled = False
        End If
    End Sub
    Private Sub SSL_Option_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSL_Option.SelectedIndexChanged
        email_change = True
    End Sub
    Private Sub Port_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Port.KeyPress
        Common_All.Numbers_Only(e)
    End Sub
    Private Sub Port_TextChanged(sender As Object, e As EventArgs) Handles Port.TextChanged
        email_change = True
    End Sub
    Private Sub Chunking_CheckedChanged(sender As Object, e As EventArgs) Handles Chunking.CheckedChanged
        email_change = True
    End Sub
    Private Sub Email_Address_TextChanged(sender As Object, e As EventArgs) Handles Email_Address.TextChanged
        email_change = True
    End Sub
    Private Sub Email_Name_TextChanged(sender As Object, e As EventArgs) Handles Email_Name.TextChanged
        email_change = True
    End Sub
    Private Sub Email_Delay_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Delay.CheckedChanged
        email_change = True
        If Email_Delay.Checked = True Then
            Label_delay1.Enabled = True
            Email_Delay_Email.Enabled = True
            Label_delay2.Enabled = True
            Email_delay_Time.Enabled = True
            Label_delay3.Enabled = True
        Else
            Label_delay1.Enabled = False
            Email_Delay_Email.Enabled = False
            Label_delay2.Enabled = False
            Email_delay_Time.Enabled = False
            Label_delay3.Enabled = False
        End If
    End Sub
    Private Sub Email_Delay_Email_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Delay_Email.KeyPress
        Common_All.Numbers_Only(e)
    End Sub
    Private Sub Email_Delay_Email_TextChanged(sender As Object, e As EventArgs) Handles Email_Delay_Email.TextChanged
        email_change = True
    End Sub
    Private Sub Email_delay_Time_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_delay_Time.KeyPress
        Common_All.Numbers_Only(e)
    End Sub
    Private Sub Email_delay_Time_TextChanged(sender As Object, e As EventArgs) Handles Email_delay_Time.TextChanged
        email_change = True
    End Sub
    Private Sub Email_Restriction_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Restriction.CheckedChanged
        email_change = True
        If Email_Restriction.Checked = True Then
            Label1_Restriction.Enabled = True
            Email_Restriction_Amount.Enabled = True
        Else
            Label1_Restriction.Enabled = False
            Email_Restriction_Amount.Enabled = False
        End If
    End Sub
    Private Sub Email_Restriction_Amount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Restriction_Amount.KeyPress
        Common_All.Numbers_Only(e)
    End Sub
    Private Sub Email_Restriction_Amount_TextChanged(sender As Object, e As EventArgs) Handles Email_Restriction_Amount.TextChanged
        email_change = True
    End Sub
    Private Sub btn_test_sms_Click(sender As Object, e As EventArgs) Handles btn_test_sms.Click
        ' The same checks as in Setup_FormClosing, but here a failure only stops the test; they
        ' are skipped when both user name and password are blank.
        If Len(Trim(sms_name1.Text)) > 0 Or Len(Trim(sms_password1.Text)) > 0 Then
            If Len(Trim(sms_name1.Text)) = 0 Then
                MsgBox("You need to enter a SMS User Name before sending a test SMS", 64, Pc)
                Exit Sub
            End If
            If Len(Trim(sms_password1.Text)) = 0 Then
                MsgBox("You need to enter a SMS Password before sending a test SMS", 64, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_address1.Text)) = 0 Then
                MsgBox("You need to enter a return mobile number in the SMS area before sending a test SMS, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", 64, Pc)
                Exit Sub
            End If
            If Len(Trim(Cost1.Text)) = 0 Then
                MsgBox("You need to enter the cost amount per SMS sent", 64, Pc)
                Exit Sub
            End If
            If Len(Trim(Area_code1.Text)) = 0 Then
                MsgBox("You need to enter your international area code in the SMS setup area before sending a test SMS. Australia is 61, New Zealand is 64", 64, Pc)
                Exit Sub
            End If
            If Val(low_amount1.Text) = 0 Then
                MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$ before sending a test SMS", 64, Pc)
                Exit Sub
            End If
            If Option1.Checked = True Then
                If Len(Trim(Local_Area1.Text)) = 0 Then
                    MsgBox("You need to enter your local area code for landline telephones in Australia before sending a test SMS", 64, Pc)
                    Exit Sub
                End If
            End If
        End If
        ' The return number is passed through the shared PassA only when Val reads a positive
        ' number from it; a text description gives 0, which clears PassA.
        If Val(Sms_address1.Text) > 0 Then
            PassA = Trim(Sms_address1.Text)
        Else
            PassA = ""
        End If
        Global_SMS_Test.ShowDialog()
        ' pass1 is shared with Setup_FormClosing; the contact dialog opens only when pass1 is 0
        ' after the test dialog closes.
        If pass1 = 0 Then
            SMS_Contact.ShowDialog()
        End If
    End Sub
    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click
        Global_Test_Email()
    End Sub
    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Only the visible tab's test button is enabled: tab 0 for SMS, any other tab for email.
        If TabControl1.SelectedIndex = 0 Then
            btn_test_sms.Enabled = True
            btn_Email_Test.Enabled = False
        Else
            btn_Email_Test.Enabled = True
            btn_test_sms.Enabled = False
        End If
    End Sub
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Makes Setup_FormClosing skip both the SMS and email saves.
        p_cancel = -1
        Me.Close()
    End Sub
    Private Sub Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Refresh and DoEvents let the form paint before the modal message appears; the
        ' introduction is shown whenever the SMS user name is empty.
        Me.Refresh()
        Application.DoEvents()
        If Len(sms_name1.Text) = 0 Then
            MsgBox("The Pastoral Care SMS area is yet to be configured." + Carriage_R_D + "Pastoral Care sends SMS messages through the internet to a SMS provider who then sends the messages to the appropriate telecommunication company." + Carriage_R_D + "To enter the appropriate setup information firstly create an account with SmsGlobal (www.smsglobal.com) which is Pastoral Care's SMS Provider." + Carriage_R_D + "At the time of the release of this edition of Pastoral Care SMS messages cost 8 cents to any mobile phone." + Carriage_R_D + "Further information is available by pressing the 'Create Account' button.", 64, Pc)
        End If
    End Sub

    Private Sub Email_Address_Validating(sender As Object, e As CancelEventArgs) Handles Email_Address.Validating
        ' A non-empty address that Test_Email_Format scores as 0 cancels validation, which keeps
        ' focus in the box; an empty address is accepted.
        If Len(Trim(Email_Address.Text)) > 0 Then
            If Email_common.Test_Email_Format(Trim(Email_Address.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub sms_name1_Validating(sender As Object, e As CancelEventArgs) Handles sms_name1.Validating
        ' The name is trimmed, then refused if it is longer than 20 characters, contains '@', or
        ' gets -1 from Test_Email_Format called with -1. A refusal shows Sms_Setup_Message and
        ' keeps focus in the box, while an empty name is accepted.
        sms_name1.Text = Trim(sms_name1.Text)
        If Len(sms_name1.Text) Then
            Dim problem As Integer
            If Len(sms_name1.Text) > 20 Then problem = True
            If InStr(sms_name1.Text, "@") > 0 Then problem = True
            If Len(Trim(sms_name1.Text)) > 0 Then
                If Email_common.Test_Email_Format(Trim(sms_name1.Text), -1) = -1 Then
                    problem = True
                End If
            End If
            If problem = True Then
                Sms_Setup_Message.ShowDialog()
                e.Cancel = True
                Exit Sub
            End If
            If Len(sms_name1.Text) > 20 Then sms_name1.Text = Left1(sms_name1.Text, 20)
        End If
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub Btn_Common_Click(sender As Object, e As EventArgs) Handles Btn_Common.Click
        ' Email_Providers returns the chosen host in the shared PassA, and an empty PassA leaves
        ' every setting untouched. Gmail and Office365 hosts get preset port, SSL and
        ' authentication settings. Any other host is reset to port 25 with automatic port and SSL,
        ' and with authentication and chunking off.
        Email_Providers.ShowDialog()
        If Len(PassA) > 0 Then
            SMTP.Text = PassA
            Dim exit_n As Integer
            If InStr(UCase(PassA), "GMAIL") > 0 Then
                Server_Authentication.Checked = True
                ' Auto_Port_SSL is cleared before SSL_Mode is set, because SSL_Mode_CheckedChanged
                ' does nothing while automatic mode is on and the SSL list would stay disabled.
                Auto_Port_SSL.Checked = False
                SSL_Mode.Checked = True
                Port.Text = 465
                SSL_Option.SelectedIndex = 3
                Email_Address.Enabled = False
                Email_Address.Text = Mail_User_Name.Text
                MsgBox("Gmail has been setup, all you need to do to complete the setup is enter your Username and Password",
                           64, Pc)
                Mail_User_Name.Focus()
                Gmail_Issue.ShowDialog()
                ' exit_n is used as a flag: True stores -1, so the later tests against 0 skip the
                ' other presets.
                exit_n = True
            End If
            If exit_n = 0 Then
                If InStr(UCase(PassA), "SMTP.OFFICE365.COM") > 0 Then
                    Server_Authentication.Checked = True
                    Auto_Port_SSL.Checked = False
                    SSL_Mode.Checked = True
                    Port.Text = 587
                    SSL_Option.SelectedIndex = 3
                    Email_Address.Enabled = False
                    Email_Address.Text = Mail_User_Name.Text
                    exit_n = True
                End If
            End If
            If exit_n = 0 Then
                SSL_Option.SelectedIndex = -1
                Email_Address.Enabled = True
                Port.Text = 25
                ' Turning automatic mode on first disables the port and SSL controls, so clearing
                ' SSL_Mode afterwards returns early in its handler.
                Auto_Port_SSL.Checked = True
                SSL_Mode.Checked = False
                Server_Authentication.Checked = False
                Mail_Authentication.Checked = False
                Chunking.Checked = False
            End If
        End If
    End Sub
End Class
