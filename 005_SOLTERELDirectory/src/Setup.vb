' Edits the program's SMS, email, map-location and address-format settings in one form, and writes
' each group to its own .dat file under path when the form closes. Setup_Load copies shared
' setting variables into the controls, then zeroes four change flags that the many TextChanged and
' CheckedChanged handlers raise to -1. Setup_FormClosing handles each raised group in a fixed
' order: format, mapping, SMS, then email. On the first missing field it cancels the close;
' otherwise it rewrites that group's file and pushes the values back into the shared variables.
' The cancel button sets p_cancel so that closing skips every save, while the derived SMS cost
' string is rebuilt on every close.
Imports System.IO
Imports System.ComponentModel
Public Class Setup
    ''' <summary>
    ''' Each of these flags is 0 or -1, the value of True in VB. Load leaves all four at 0, and a
    ''' change handler sets one to -1 so that closing only rewrites files whose group was touched.
    ''' </summary>
    Dim SMS_Change As Integer
    Dim email_change As Integer
    ''' <summary>
    ''' Set to -1 only by the cancel button. While it is -1, every validation and save branch in
    ''' Setup_FormClosing is skipped, but the cost string is still rebuilt.
    ''' </summary>
    Dim p_cancel As Integer
    Dim mapping_Change As Integer
    Dim format_Change As Integer
    ''' <summary>
    ''' Despite its name this handler is wired to btn_Help. It passes the form's Tag to
    ''' LoadHelpButton, the same Tag that Setup_KeyDown uses.
    ''' </summary>
    Private Sub btn_sms_setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Option1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged
        ' The flag is raised whether the option is being checked or unchecked, so switching
        ' between options always marks the SMS group dirty. When checked, this option fixes the
        ' international code at 61 and the first digits at 04 with both boxes locked. It enables
        ' the local area box because closing requires that box for this option.
        SMS_Change = -1
        If Option1.Checked = True Then
            SMS_Change = -1
            Area_code1.Enabled = False
            Label18.Enabled = False
            Label19.Enabled = False
            Area_code1.MaxLength = 2
            Label21.Enabled = True
            Local_Area1.Enabled = True
            Label20.Enabled = True
            ' These assignments fire Area_code_TextChanged and First_digits_TextChanged. During
            ' Setup_Load they are later overwritten by the saved values whenever those are not
            ' blank.
            Area_code1.Text = "61"
            First_digits1.Text = "04"
            First_digits1.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
        End If


    End Sub

    Private Sub Option2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged
        ' Same pattern as Option1 but with 64 and 02, and the local area box is disabled because
        ' only Option1 makes it mandatory on close.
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
            Area_code1.Text = "64"
            First_digits1.Text = "02"
            First_digits1.Enabled = False
            Label23.Enabled = False
            Label22.Enabled = False
        End If


    End Sub

    Private Sub Option3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged
        SMS_Change = -1
        If Option3.Checked = True Then
            SMS_Change = -1
            ' Unlocks the international code (up to 3 characters) and the first digits for free
            ' entry. No text is assigned, so the boxes keep whatever the previously checked option
            ' left in them; the local area box is disabled.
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

    Private Sub sms_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sms_name1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub sms_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sms_password1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Sms_address1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sms_address1.KeyPress
        ' Only typed spaces are blocked. Pasted text can still contain spaces, which is why the
        ' closing handler strips them from this value before saving.
        If Asc(e.KeyChar) = 32 Then e.Handled = True ' PREVENTS TYPING SPACES
    End Sub
    Private Sub Sms_address_TextChanged(sender As Object, e As EventArgs) Handles Sms_address1.TextChanged
        SMS_Change = -1
    End Sub
    Private Sub Cost1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cost1.KeyPress
        ' Filters keystrokes so the cost holds digits and at most one period. A period is refused
        ' while the box is blank or already holds one; otherwise period and backspace (8) pass,
        ' and every other character outside 48-57 is refused. The blank test ignores caret
        ' position, so '.5' cannot be typed but '5.' can. Example: typing '.' into '8' gives '8.',
        ' and a second '.' is refused.
        On Error Resume Next
        If Asc(e.KeyChar) = 46 Then 'Ensure only unique decimal point entered
            If Len(Trim(Cost1.Text)) = 0 Then
                e.Handled = True
                Exit Sub
            End If
            If InStr(Cost1.Text, ".", CompareMethod.Binary) > 0 Then
                e.Handled = True
                Exit Sub
            End If
        End If

        'allow only digits and decimal
        If Asc(e.KeyChar) = 46 Then Exit Sub
        If Asc(e.KeyChar) = 8 Then Exit Sub
        ' Comma (44) is below 48, so the next test would refuse it as well.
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

    Private Sub Area_code1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Area_code1.KeyPress
        ' Key filtering for the numeric boxes is handed to Numbers_Only together with the key
        ' event args.
        Call Numbers_Only(e)
    End Sub
    Private Sub Area_code_TextChanged(sender As Object, e As EventArgs) Handles Area_code1.TextChanged
        SMS_Change = -1
    End Sub

    Private Sub Local_Area1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Local_Area1.KeyPress
        Call Numbers_Only(e)
    End Sub
    Private Sub Local_Area_TextChanged(sender As Object, e As EventArgs) Handles Local_Area1.TextChanged
        SMS_Change = -1
    End Sub
    Private Sub First_digits1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles First_digits1.KeyPress
        Call Numbers_Only(e)
    End Sub
    Private Sub First_digits_TextChanged(sender As Object, e As EventArgs) Handles First_digits1.TextChanged
        SMS_Change = -1
    End Sub
    Private Sub low_amount1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles low_amount1.KeyPress
        Call Numbers_Only(e)
    End Sub
    Private Sub low_amount_TextChanged(sender As Object, e As EventArgs) Handles low_amount1.TextChanged
        SMS_Change = -1
    End Sub
    Private Sub Setup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form once it has closed, so a later opening needs a new instance, which
        ' reruns the constructor and Setup_Load.
        Call Me.Dispose()
        Exit Sub
    End Sub

    Private Sub Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Dim Sms_Radio As Integer
            ' pass1 is a shared value cleared at the start of every close attempt and set to -1
            ' only after the SMS file has been written; btn_test_sms_Click also reads it.
            pass1 = 0
            If format_Change = -1 And p_cancel = 0 Then
                ' Format.dat is deleted first and recreated holding 'Nz' only when Nz is checked.
                ' With Aussy checked the file stays absent and format_address becomes 0, which
                ' Setup_Load maps back to Aussy.
                If File.Exists(path & "Format.dat") = True Then File.Delete(path & "Format.dat")
                If Nz.Checked = True Then
                    Dim Write_Format As StreamWriter = New StreamWriter(path & "Format.dat")
                    Write_Format.WriteLine("Nz")
                    format_address = -1
                    Write_Format.Close()
                    Write_Format.Dispose()
                Else
                    format_address = 0
                End If
            End If
            ' Mapping.dat is written as two lines, country then state, in the order Setup_Load
            ' reads them back. An empty country blocks the close, while an empty state is allowed.
            ' If a later group fails, this file has already been written; since the flag stays -1,
            ' it is rewritten on the next close attempt.
            If mapping_Change = -1 And p_cancel = 0 Then
                If Len(Trim(live_country.Text)) = 0 Then
                    MsgBox("Please enter the country that Pastoral Care is being run in", MsgBoxStyle.Information, Pc)
                    e.Cancel = True
                    Exit Sub
                End If
                If File.Exists(path & "Mapping.dat") = True Then File.Delete(path & "Mapping.dat")
                Dim Write_Map As StreamWriter = New StreamWriter(path & "Mapping.dat")
                Write_Map.WriteLine(Trim(live_country.Text))
                Write_Map.WriteLine(Trim(live_State.Text))
                Write_Map.Close()
                Write_Map.Dispose()
            End If
            If SMS_Change = -1 And p_cancel = 0 Then
                ' The SMS fields are checked only when a user name or password has been entered.
                ' With both blank, the file is still rewritten and carries the empty credentials.
                ' Each failed check shows a message, sets e.Cancel to keep the form open and
                ' leaves the handler.
                If Len(Trim(sms_name1.Text)) > 0 Or Len(Trim(sms_password1.Text)) > 0 Then
                    If Len(Trim(sms_name1.Text)) = 0 Then
                        MsgBox("You need to enter a SMS User Name before exiting this setup area", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(sms_password1.Text)) = 0 Then
                        MsgBox("You need to enter a SMS Password before exiting this setup area", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Sms_address1.Text)) = 0 Then
                        MsgBox("You need to enter a return mobile number in the SMS area before saving this file, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Cost1.Text)) = 0 Then
                        MsgBox("You need to enter the cost amount per SMS sent", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If

                    If Len(Trim(Area_code1.Text)) = 0 Then
                        MsgBox("You need to enter your international area code in the SMS setup area, Australia is 61, New Zealand is 64", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Val turns blank or non-numeric text into 0, so any text that does not start
                    ' with a nonzero number fails this check.
                    If Val(low_amount1.Text) = 0 Then
                        MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' AndAlso confines the local area test to the first option, the only one whose
                    ' local area box is enabled.
                    If Option1.Checked = True AndAlso Len(Trim(Local_Area1.Text)) = 0 Then
                        MsgBox("You need to enter your local area code for landline telephones in Australia in the SMS setup area", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

                ' Sms_Setup.dat has a fixed layout of 13 lines: option number, user name,
                ' password, return address, cost as typed, international code, local area, first
                ' digits, low amount, then four empty lines.
                If File.Exists(path & "Sms_Setup.dat") = True Then File.Delete(path & "Sms_Setup.dat") ' on SMS setup

                Dim Write_sms As StreamWriter = New StreamWriter(path & "Sms_Setup.dat")
                ' Sms_Radio stays 0 if none of the three options is checked. A 0 matches no Case
                ' in Setup_Load, so all options are left unchecked on the next load.
                If Option1.Checked = True Then
                    Sms_Radio = 1
                End If
                If Option2.Checked = True Then
                    Sms_Radio = 2
                End If
                If Option3.Checked = True Then
                    Sms_Radio = 3
                End If

                Write_sms.WriteLine(Sms_Radio)
                Dim a As String = Trim(Sms_address1.Text)
                ' Spaces inside the return address are removed, so '12 34' is stored as '1234'.
                a = a.Replace(" ", "")
                Write_sms.WriteLine(Trim(sms_name1.Text))
                Write_sms.WriteLine(Trim(sms_password1.Text))
                Write_sms.WriteLine(a)
                Write_sms.WriteLine(Trim(Cost1.Text))
                Write_sms.WriteLine(Trim(Area_code1.Text))
                Write_sms.WriteLine(Trim(Local_Area1.Text))
                Write_sms.WriteLine(Trim(First_digits1.Text))
                Write_sms.WriteLine(Trim(low_amount1.Text))
                Write_sms.WriteLine("")
                Write_sms.WriteLine("")
                Write_sms.WriteLine("")
                Write_sms.WriteLine("")
                Write_sms.Close()
                Write_sms.Dispose()
                ' Str puts a leading space before a positive number, so Str(2) gives ' 2';
                ' Setup_Load reads it with Val, which skips that space. The shared variables are
                ' refreshed from the form so the rest of the program sees the new values without
                ' rereading the file.
                Sms_Option = Str(Sms_Radio)
                Sms_Name = Trim(sms_name1.Text)
                Sms_Password = Trim(sms_password1.Text)
                Sms_Return_Mobile = a
                Sms_International_Area = Trim(Area_code1.Text)
                Sms_Cost_fixed = Trim(Cost1.Text)
                Sms_First_Digits = Trim(First_digits1.Text)
                Sms_Local_Area = Trim(Local_Area1.Text)
                Sms_Low_Amount = Trim(low_amount1.Text)
                pass1 = -1
            End If
            ' With an SMTP host set, the sender address and name are required. User name and
            ' password are required whenever server authentication is checked, even with no host.
            ' A port is required only when automatic port and SSL is off.
            If email_change = -1 And p_cancel = 0 Then
                If Len(Trim(SMTP.Text)) > 0 Then
                    If Len(Trim(Email_Address.Text)) = 0 Then
                        MsgBox("You need to enter 'Your Email' address setting for email'", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Email_Name.Text)) = 0 Then
                        MsgBox("You need to enter 'Your Name' in the setting for email'", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                If Server_Authentication.Checked = True Then
                    If Len(Trim(Mail_User_Name.Text)) = 0 Then
                        MsgBox("Please enter the Username needed to access your internet mail server in the email setup area", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If Len(Trim(Mail_Password.Text)) = 0 Then
                        MsgBox("Please enter the 'Password' needed to access your internet mail server in the email setup area", MsgBoxStyle.Information, Pc)
                        ' Unlike the other checks, this one moves focus to the password box before
                        ' cancelling the close.
                        Mail_Password.Focus()
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                If Auto_Port_SSL.Checked = False Then
                    If Len(Trim(Port.Text)) = 0 Then
                        MsgBox("Please enter the 'Port' number used for sending emails through in the email setup area", MsgBoxStyle.Information, Pc)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                ' save_email_settings writes the file, updates the shared values and then shows a
                ' firewall notice, so that notice appears on each close where email settings
                ' changed.
                save_email_settings() 'saves email settings
            End If
            ' Rebuilds Sms_Cost as a dollar string by treating the stored cost as cents. The
            ' period is removed, and FoundChar counts the digits that followed it. When exactly
            ' one digit stood before the period (or the text is one digit), the prefix is '0.0';
            ' otherwise it is '0.'. Examples: '8' gives 0.08, '12' gives 0.12, '8.5' gives
            ' FoundChar 1 and Test_Str '85', so 0.085, and '125' gives 0.125. This runs on every
            ' close, including cancel, and reads the shared Sms_Cost_fixed rather than the text
            ' box.
            Sms_Cost = Sms_Cost_fixed
            If Len(Trim(Sms_Cost)) > 0 Then
                Dim Test_Str As String = Sms_Cost
                Dim FoundChar As Integer
                If InStr(Test_Str, ".", CompareMethod.Binary) > 0 Then
                    FoundChar = Len(Test_Str) - InStr(Test_Str, ".", CompareMethod.Binary)
                    Test_Str = Test_Str.Replace(".", "")
                Else
                    FoundChar = 0
                End If
                If Len(Test_Str) - FoundChar = 1 Then
                    Sms_Cost = "0.0" & Test_Str
                Else
                    Sms_Cost = "0." & Test_Str
                End If
            Else
                Sms_Cost = ""
            End If

        Catch ex As Exception
            ' Any exception is passed to err under the name 'Setup closing'. e.Cancel is not set
            ' here, so the close goes ahead after the report.
            Dim err_Name As String
            err_Name = ""
            Call err("Setup closing", ex, err_Name, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes Email_Setup.dat as 18 lines in a fixed order. Check boxes are written as True or
    ''' False text, and numeric boxes go through Val, so a blank becomes 0. email_setup restores the
    ''' form from the shared _D variables set below, not from this file.
    ''' </summary>
    Sub save_email_settings()
        If File.Exists(path & "Email_Setup.dat") = True Then File.Delete(path & "Email_Setup.dat") ' on Email setup
        Dim Write_Email As StreamWriter = New StreamWriter(path & "Email_Setup.dat")
        Write_Email.WriteLine(Trim(SMTP.Text))
        Write_Email.WriteLine(Server_Authentication.Checked)
        Write_Email.WriteLine(Trim(Mail_User_Name.Text))
        Write_Email.WriteLine(Trim(Mail_Password.Text))
        Write_Email.WriteLine(Mail_Authentication.Checked)
        ' Mail_Option is stored by list index, so reordering the items added in email_setup would
        ' change the meaning of existing saved values.
        Write_Email.WriteLine(Mail_Option.SelectedIndex)
        Write_Email.WriteLine(Auto_Port_SSL.Checked)
        Write_Email.WriteLine(SSL_Mode.Checked)
        ' The SSL choice is stored as the value ComboItemD returns for the current selection.
        ' email_setup later finds the entry by matching that value, not by position.
        Dim SSL_Option_Save As Integer = ComboItemD(SSL_Option, -1)
        Write_Email.WriteLine(SSL_Option_Save)
        Write_Email.WriteLine(Val(Port.Text))
        Write_Email.WriteLine(Chunking.Checked)
        Write_Email.WriteLine(Trim(Email_Address.Text))
        Write_Email.WriteLine(Trim(Email_Name.Text))
        Write_Email.WriteLine(Email_Delay.Checked)
        Write_Email.WriteLine(Val(Email_Delay_Email.Text))
        Write_Email.WriteLine(Val(Email_delay_Time.Text))
        Write_Email.WriteLine(Email_Restriction.Checked)
        Write_Email.WriteLine(Val(Email_Restriction_Amount.Text))
        Write_Email.Close()
        Write_Email.Dispose()
        Smtp_server_D = SMTP.Text
        ' CType of a Boolean to Integer gives -1 for True and 0 for False, the same convention as
        ' this form's flags; email_setup converts back with CType to Boolean.
        Server_Authentication_D = CType(Server_Authentication.Checked, Integer)
        Mail_User_Name_D = Mail_User_Name.Text
        Mail_Password_D = Mail_Password.Text
        mail_Authentication_D = CType(Mail_Authentication.Checked, Integer)
        Mail_Option_D = Mail_Option.SelectedIndex
        Auto_Port_SSL_D = CType(Auto_Port_SSL.Checked, Integer)
        SSL_Mode_D = CType(SSL_Mode.Checked, Integer)
        SSL_Option_D = ComboItemD(SSL_Option, -1)
        ' CInt(Val(...)) turns a blank port into 0.
        Port_D = CInt(Val(Port.Text))
        Chunking_D = CType(Chunking.Checked, Integer)
        Email_Address_D = Email_Address.Text
        Email_Name_D = Email_Name.Text
        Email_Delay_D = CType(Email_Delay.Checked, Integer)
        ' The delay fields are kept as raw text here, while the file receives their Val. A blank
        ' box is therefore saved as 0 in the file but stays blank in memory.
        Email_Delay_Email_D = Email_Delay_Email.Text
        Email_delay_Time_D = Email_delay_Time.Text
        Email_Restriction_D = CType(Email_Restriction.Checked, Integer)
        Email_Restriction_Amount_D = CInt(Val(Email_Restriction_Amount.Text))
        MsgBox("Please Note: For email to work correctly you must allow this program access through any firewalls or security programs that have been installed that blocks programs from sending emails from this computer." & Carriage_R_D & "The programs that need permission is..." & Carriage_R_D & Email_Notice & Carriage_R_D & "The programs path is..." & Carriage_R_D & root_path, MsgBoxStyle.Information, Pc)
    End Sub
    Private Sub Setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' Scale_Mode_Auto_Set runs before the designer creates the controls and
        ' Scale_Mode_Rescale_Set runs after, so only the second call sees the finished control
        ' set.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim err_Name As String
        Try
            Call LoadHelp(Me)
            ' Checking an option fires its CheckedChanged handler, which may overwrite the area
            ' code and first digits; the saved values below are then applied on top when not
            ' blank. A saved option that Val reads as anything but 1, 2 or 3 leaves all three
            ' unchecked.
            Select Case Val(Sms_Option) ' sets SMS preferences
                Case 1
                    Option1.Checked = True
                Case 2
                    Option2.Checked = True
                Case 3
                    Option3.Checked = True
            End Select
            sms_name1.Text = Sms_Name
            sms_password1.Text = Sms_Password
            Sms_address1.Text = Sms_Return_Mobile
            ' Cost1 is filled only when the derived Sms_Cost is non-empty, and it is filled from
            ' Sms_Cost_fixed, the cost as typed, not the derived dollar string.
            If Len(Sms_Cost) <> 0 Then
                Cost1.Text = Sms_Cost_fixed
            End If

55:         If Len(Trim(Sms_International_Area)) > 0 Then ' sets new default parameters
                Area_code1.Text = Sms_International_Area
            End If
            If Len(Trim(Sms_Local_Area)) > 0 Then
                Local_Area1.Text = Sms_Local_Area
            End If
            If Len(Trim(Sms_First_Digits)) > 0 Then
                First_digits1.Text = Sms_First_Digits
            End If
            If Len(Trim(Sms_Low_Amount)) > 0 Then
                low_amount1.Text = Sms_Low_Amount
            End If

            ' A missing Mapping.dat leaves both location boxes as designed. If the file has only
            ' one line, ReadLine returns Nothing for the state, and Trim turns that into an empty
            ' string.
            If File.Exists(path & "Mapping.dat") = True Then
                Dim Mapfile As StreamReader
                Mapfile = New StreamReader(path & "Mapping.dat")
                live_country.Text = Trim(Mapfile.ReadLine())
                live_State.Text = Trim(Mapfile.ReadLine())
                Mapfile.Close()
                Mapfile.Dispose()
            End If
            ' Any nonzero format_address selects Nz. Checking either button fires a CheckedChanged
            ' handler that raises format_Change, which the reset below clears.
            If format_address = 0 Then
                Aussy.Checked = True
            Else
                Nz.Checked = True
            End If
            ' email_setup must run before the flags are reset, because filling its controls raises
            ' email_change.
            Call email_setup()
            ' The change flags are cleared last, after every control has been filled, because the
            ' fills above fire the change handlers. Clearing them earlier would make closes
            ' rewrite files that were never edited.
            SMS_Change = 0
            email_change = 0
            mapping_Change = 0
            format_Change = 0
        Catch ex As Exception
            err_Name = ""
            Call err("Setup load", ex, err_Name, 0)
        End Try

    End Sub
    Sub email_setup()

        ' Adds the list entries, then restores the saved email settings from the shared _D
        ' variables. The numbers passed with the SSL entries are not in list order, and
        ' Btn_Common_Click selects SSL entry 3 by position, so it depends on the order of these
        ' calls, where the fourth adds the TLs 1.2 entry.
        Call ComboBuild(SSL_Option, "Auto Detect", 0)
        Call ComboBuild(SSL_Option, "TLs 1", 1)
        Call ComboBuild(SSL_Option, "TLs 1.1", 5)
        Call ComboBuild(SSL_Option, "TLs 1.2 (Gmail & Office365)", 6)
        Call ComboBuild(SSL_Option, "SSl2", 2)
        Call ComboBuild(SSL_Option, "SSl3", 3)
        Call ComboBuild(SSL_Option, "None", 4)

        Mail_Option.Items.Add("Auto Detect - Highest to Lowest Search")
        Mail_Option.Items.Add("Auto Detect - Lowest to Highest Search")
        Mail_Option.Items.Add("SaslNtlm (Also known as SPA)")
        Mail_Option.Items.Add("SaslCramMD5")
        Mail_Option.Items.Add("SaslDigestMD5")
        Mail_Option.Items.Add("SaslGssApi")
        Mail_Option.Items.Add("SaslPlain")
        Mail_Option.Items.Add("SaslLogin")
        Mail_Option.Items.Add("None")
        ' This default index is replaced by the saved Mail_Option_D further down.
        Mail_Option.SelectedIndex = 0   'Default


        SMTP.Text = Smtp_server_D
        Server_Authentication.Checked = CType(Server_Authentication_D, Boolean)
        Mail_User_Name.Text = Mail_User_Name_D
        Mail_Password.Text = Mail_Password_D
        Mail_Authentication.Checked = CType(mail_Authentication_D, Boolean)
        Mail_Option.SelectedIndex = Mail_Option_D
        Auto_Port_SSL.Checked = CType(Auto_Port_SSL_D, Boolean)
        SSL_Mode.Checked = CType(SSL_Mode_D, Boolean)
        ' -1 means no SSL choice. Otherwise each entry is compared with the saved value; the loop
        ' does not stop early, so the last match is selected, and no match leaves the selection as
        ' it was.
        Dim System_strGetList As Integer = SSL_Option_D
        If System_strGetList = -1 Then
            SSL_Option.SelectedIndex = -1
        Else
            For j As Integer = 0 To SSL_Option.Items.Count - 1 'Search the drop down list
                If System_strGetList = ComboItemD(SSL_Option, j) Then
                    SSL_Option.SelectedIndex = j ' Sets the SSL Mode
                End If
            Next
        End If
        ' Port_D is an Integer assigned to Text by implicit conversion, so a saved 0 appears as
        ' '0'.
        Port.Text = Port_D
        Chunking.Checked = CType(Chunking_D, Boolean)
        Email_Address.Text = Email_Address_D
        Email_Name.Text = Email_Name_D
        Email_Delay.Checked = CType(Email_Delay_D, Boolean)
        Email_Delay_Email.Text = Email_Delay_Email_D
        Email_delay_Time.Text = Email_delay_Time_D
        Email_Restriction.Checked = CType(Email_Restriction_D, Boolean)
        Email_Restriction_Amount.Text = Email_Restriction_Amount_D

        ' For hosts containing GMAIL or SMTP.OFFICE365.COM, the sender address box is locked,
        ' because Mail_User_Name_TextChanged copies the user name into it for those hosts.
        If InStr(UCase(SMTP.Text), "GMAIL") Or InStr(UCase(Trim(SMTP.Text)), "SMTP.OFFICE365.COM") > 0 Then
            Email_Address.Enabled = False
        End If
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close() 'unload form
    End Sub

    Private Sub btn_sms_account_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sms_account.Click
        sms_Register.ShowDialog()
    End Sub

    Private Sub SMTP_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMTP.LostFocus

        ' The host is upper-cased, so the match ignores case. InStr returns 0 when the text is not
        ' found, and 0 converts to False, so any found position counts as a match. In the GMAIL
        ' branch, focus moves to Server_Authentication before the modal Gmail_Issue dialog opens.
        If InStr(UCase(SMTP.Text), "GMAIL") Then ' ensures only gmail if gmail is inserted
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
    Private Sub SMTP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMTP.TextChanged
        email_change = -1
    End Sub

    Private Sub Server_Authentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Server_Authentication.CheckedChanged
        email_change = -1
        ' The user name and password boxes are usable only while server authentication is checked,
        ' matching the closing check that requires them in that case.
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

    Private Sub Mail_User_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mail_User_Name.TextChanged
        email_change = -1
        ' Keeps Email_Address equal to the user name while the host is one of the two whose
        ' address box is locked.
        If InStr(UCase(Trim(SMTP.Text)), "SMTP.OFFICE365.COM") > 0 Or InStr(UCase(Trim(SMTP.Text)), "GMAIL") > 0 Then
            Email_Address.Text = Mail_User_Name.Text
        End If
    End Sub


    Private Sub Mail_Password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mail_Password.TextChanged
        email_change = -1
    End Sub

    Private Sub Mail_Authentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mail_Authentication.CheckedChanged
        email_change = -1
        If Mail_Authentication.Checked = True Then
            Label_Mode.Enabled = True
            Mail_Option.Enabled = True
        Else
            Label_Mode.Enabled = False
            Mail_Option.Enabled = False
        End If
    End Sub

    Private Sub Mail_Option_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mail_Option.SelectedIndexChanged
        email_change = -1
    End Sub

    Private Sub Auto_Port_SSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auto_Port_SSL.CheckedChanged
        email_change = -1
        ' Automatic mode disables the port and SSL controls. Turning it off re-enables the port
        ' and SSL_Mode, and enables the SSL list only if SSL_Mode is checked, so this handler
        ' agrees with SSL_Mode_CheckedChanged.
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


    Private Sub SSL_Mode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSL_Mode.CheckedChanged
        ' While automatic mode is on, this handler does nothing, not even raising email_change.
        ' The SSL controls are disabled then, and Auto_Port_SSL_CheckedChanged sets their state
        ' when automatic mode is turned off.
        If Auto_Port_SSL.Checked = False Then
            email_change = -1
            If SSL_Mode.Checked = True Then
                Label_ssl.Enabled = True
                SSL_Option.Enabled = True
            Else
                Label_ssl.Enabled = False
                SSL_Option.Enabled = False
            End If
        End If
    End Sub

    Private Sub SSL_Option_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSL_Option.SelectedIndexChanged
        email_change = -1
    End Sub

    Private Sub Port_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Port.KeyPress
        Call Numbers_Only(e)
    End Sub


    Private Sub Port_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port.TextChanged
        email_change = -1
    End Sub

    Private Sub Chunking_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chunking.CheckedChanged
        email_change = -1
    End Sub

    Private Sub Email_Address_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Address.TextChanged
        email_change = -1
    End Sub

    Private Sub Email_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Name.TextChanged
        email_change = -1
    End Sub

    Private Sub Email_Delay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Delay.CheckedChanged
        email_change = -1
        ' The delay count and time boxes are usable only while delay is checked; their values are
        ' saved either way.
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


    Private Sub Email_Delay_Email_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Email_Delay_Email.KeyPress
        Call Numbers_Only(e)
    End Sub

    Private Sub Email_Delay_Email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Delay_Email.TextChanged
        email_change = -1
    End Sub

    Private Sub Email_delay_Time_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Email_delay_Time.KeyPress
        Call Numbers_Only(e)
    End Sub

    Private Sub Email_delay_Time_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_delay_Time.TextChanged
        email_change = -1
    End Sub

    Private Sub Email_Restriction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Restriction.CheckedChanged
        email_change = -1
        ' The restriction amount box is usable only while the restriction is checked; its value is
        ' saved either way.
        If Email_Restriction.Checked = True Then
            Label1_Restriction.Enabled = True
            Email_Restriction_Amount.Enabled = True
        Else
            Label1_Restriction.Enabled = False
            Email_Restriction_Amount.Enabled = False
        End If
    End Sub
    Private Sub Email_Restriction_Amount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Email_Restriction_Amount.KeyPress
        Call Numbers_Only(e)
    End Sub

    Private Sub Email_Restriction_Amount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Email_Restriction_Amount.TextChanged
        email_change = -1
    End Sub

    Private Sub btn_test_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_test_sms.Click
        ' Runs the same SMS checks as closing, but nothing is cancelled, and the checks apply only
        ' when a name or password is present.
        If Len(Trim(sms_name1.Text)) > 0 Or Len(Trim(sms_password1.Text)) > 0 Then
            If Len(Trim(sms_name1.Text)) = 0 Then
                MsgBox("You need to enter a SMS User Name before sending a test SMS", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(sms_password1.Text)) = 0 Then
                MsgBox("You need to enter a SMS Password before sending a test SMS", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Sms_address1.Text)) = 0 Then
                MsgBox("You need to enter a return mobile number in the SMS area before sending a test SMS, this can be your Mobile number so receivers can reply to your SMS message or you can enter a description, like 'Church'", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Cost1.Text)) = 0 Then
                MsgBox("You need to enter the cost amount per SMS sent", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Area_code1.Text)) = 0 Then
                MsgBox("You need to enter your international area code in the SMS setup area before sending a test SMS. Australia is 61, New Zealand is 64", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Val(low_amount1.Text) = 0 Then
                MsgBox("You need to enter an amount in dollars in the SMS area to 'Notify when credit falls below' field greater than 0$ before sending a test SMS", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Option1.Checked = True AndAlso Len(Trim(Local_Area1.Text)) = 0 Then
                MsgBox("You need to enter your local area code for landline telephones in Australia before sending a test SMS", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If
        ' PassA is a shared value handed to the test dialog. It gets the return address only when
        ' Val reads the address as a positive number, so a text description such as 'Church' gives
        ' 0 and an empty string is passed.
        If Val(Sms_address1.Text) > 0 Then
            PassA = Trim(Sms_address1.Text)
        Else
            PassA = ""
        End If
        Global_SMS_Test.ShowDialog()
        ' pass1 is read after the modal test dialog returns, and when it is 0 the SMS_Contact
        ' dialog follows.
        If pass1 = 0 Then
            SMS_Contact.ShowDialog()
        End If
    End Sub

    Private Sub btn_Email_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Email_Test.Click
        Call Global_Test_Email()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab 0 allows only the SMS test, tab 1 only the email test, and tab 2 neither. Any other
        ' index leaves both buttons as they were.
        If TabControl1.SelectedIndex = 0 Then
            btn_test_sms.Enabled = True
            btn_Email_Test.Enabled = False
        End If
        If TabControl1.SelectedIndex = 1 Then
            btn_Email_Test.Enabled = True
            btn_test_sms.Enabled = False
        End If
        If TabControl1.SelectedIndex = 2 Then
            btn_Email_Test.Enabled = False
            btn_test_sms.Enabled = False
        End If

    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' p_cancel must be set before Close, because Setup_FormClosing reads it to skip all
        ' validation and saving.
        p_cancel = -1
        Me.Close()
    End Sub

    Private Sub live_country_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles live_country.TextChanged
        mapping_Change = -1
    End Sub

    Private Sub live_State_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles live_State.TextChanged
        mapping_Change = -1
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub Aussy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aussy.CheckedChanged
        ' Checking one format button unchecks the other, so a single click fires both handlers;
        ' either one raises format_Change.
        format_Change = -1
    End Sub

    Private Sub Nz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nz.CheckedChanged
        format_Change = -1
    End Sub

    Private Sub Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Display an SMS setting message
        Me.Refresh()
        ' Refresh and DoEvents let the form paint before the modal message box appears. The notice
        ' shows on each opening while the SMS user name box is empty.
        Application.DoEvents()
        If Len(sms_name1.Text) = 0 Then
            MsgBox("The Pastoral Care SMS area is yet to be configured." & Carriage_R_D &
            "Pastoral Care sends SMS messages through the internet to a SMS provider who then sends the messages to the appropriate telecommunication company." & Carriage_R_D &
             "To enter the appropriate setup information firstly create an account with SmsGlobal (www.smsglobal.com) which is Pastoral Care's SMS Provider." & Carriage_R_D &
             "At the time of the release of this edition of Pastoral Care SMS messages cost 8 cents to any mobile phone." & Carriage_R_D &
             "Further information is available by pressing the 'Create Account' button.",
             MsgBoxStyle.Information, Pc)

        End If
    End Sub

    Private Sub Email_Address_Validating(sender As Object, e As CancelEventArgs) Handles Email_Address.Validating
        If Len(Trim(Email_Address.Text)) > 0 Then
            ' A non-empty address for which Test_Email_Format returns 0 keeps focus in the box; an
            ' empty address passes.
            If Email_common.Test_Email_Format(Trim(Email_Address.Text), 0) = 0 Then
                e.Cancel = True ' stay in name field
            End If
        End If
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub sms_name1_Validating(sender As Object, e As CancelEventArgs) Handles sms_name1.Validating
        ' The name is trimmed in place, and an empty name passes. A name longer than 20
        ' characters, containing '@', or for which Test_Email_Format with -1 returns -1 is
        ' rejected: Sms_Setup_Message is shown and focus stays in the box.
        sms_name1.Text = Trim(sms_name1.Text)
        Dim bad_Name As Integer
        If Len(sms_name1.Text) = 0 Then Exit Sub

        If Len(sms_name1.Text) > 20 Then
            bad_Name = -1
        End If
        If InStr(sms_name1.Text, "@") > 0 Then
            bad_Name = -1
        End If
        If Len(Trim(sms_name1.Text)) > 0 Then
            If Email_common.Test_Email_Format(Trim(sms_name1.Text), -1) = -1 Then
                bad_Name = -1
            End If
        End If

        If bad_Name = -1 Then
            Sms_Setup_Message.ShowDialog()
            e.Cancel = True ' stay in name field
        Else
            If Len(sms_name1.Text) > 20 Then
                sms_name1.Text = Left1(sms_name1.Text, 20)
            End If
        End If
    End Sub

    Private Sub Btn_Common_Click(sender As Object, e As EventArgs) Handles Btn_Common.Click
        ' After the Email_Providers dialog, an empty PassA leaves every setting untouched. Setting
        ' SMTP.Text raises email_change, so an applied preset is saved on close.
        Email_Providers.ShowDialog()
        Dim cancel As Integer
        If Len(PassA) > 0 Then
            SMTP.Text = PassA
            ' GMAIL preset: authentication on, manual port 465 with SSL, SSL entry 3, and the
            ' sender address locked to the user name. The local cancel flag stops the later
            ' branches from running once one preset has been applied.
            If InStr(UCase(PassA), "GMAIL") > 0 Then
                Server_Authentication.Checked = True
                Auto_Port_SSL.Checked = False
                SSL_Mode.Checked = True
                Port.Text = 465
                SSL_Option.SelectedIndex = 3
                Email_Address.Enabled = False
                Email_Address.Text = Mail_User_Name.Text
                MsgBox("Gmail has been setup, all you need to do to complete the setup is enter your Username and Password", MsgBoxStyle.Information, Pc)
                Mail_User_Name.Focus()
                Gmail_Issue.ShowDialog()
                cancel = -1
            End If
            ' SMTP.OFFICE365.COM preset: the same settings as the GMAIL preset but with port 587
            ' and no extra dialog.
            If cancel = 0 AndAlso InStr(UCase(PassA), "SMTP.OFFICE365.COM") > 0 Then
                Server_Authentication.Checked = True
                Auto_Port_SSL.Checked = False
                SSL_Mode.Checked = True
                Port.Text = 587
                SSL_Option.SelectedIndex = 3
                Email_Address.Enabled = False
                Email_Address.Text = Mail_User_Name.Text
                cancel = -1
            End If
            ' Any other host resets to automatic port and SSL with port 25 and no SSL choice, and
            ' turns off server authentication, mail authentication and chunking.
            If cancel = 0 Then
                SSL_Option.SelectedIndex = -1
                Email_Address.Enabled = True
                Port.Text = 25
                Auto_Port_SSL.Checked = True
                SSL_Mode.Checked = False
                Server_Authentication.Checked = False
                Mail_Authentication.Checked = False
                Chunking.Checked = False

            End If
        End If

    End Sub
End Class
