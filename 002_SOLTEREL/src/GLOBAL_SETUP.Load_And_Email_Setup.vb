' Loads the global settings form from shared configuration values and lookup tables, and writes
' church names and email settings back. On Load, each setup routine fills its own tab's controls.
' The change counters and loading flags are reset to zero afterwards, so that control events
' raised while filling, such as the email CheckedChanged handlers that set Email_Change, don't
' count as user edits. The save routines write their values in the order OpenGSE, EditGSE for each
' field, then SaveGSE. Selecting an entry in Item_list switches the tab and, for some tabs, shows
' a dialog, a message or a first-time selection reset.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    Dim key_order() As String = {"Church1", "Church2", "Church3", "Church4", "Church5", "Church6", "Church7"}

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls exist and Scale_Mode_Rescale_Set
        ' runs after, so InitializeComponent must stay between the two calls.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Global_setup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Results As String
        Try
            ' Both flags stay at -1 while the tabs are filled and drop to 0 at the end of the Try.
            ' If any setup call throws, the reset lines never run and the flags keep -1.
            loading_sms = -1
            loading = -1
            LoadHelp(Me)

            Dim titles As String() = {"Database Titles", "General Options", "Email Configuration", "Email Tracking", "SMS Configuration", "SMS Tracking", "Export", "Mailing Labels", "Mapping", "Audio", "Name Tag"}
            ' menusel pairs each title by position with a number; for example "Email
            ' Configuration", third in titles, pairs with 4. The tab_pos tests in
            ' Item_list_SelectedIndexChanged line up with positions in titles instead (1 General
            ' Options, 3 Email Tracking, 8 Mapping), so reordering titles changes what those tests
            ' catch.
            Dim menusel As Integer() = {0, 1, 4, 5, 2, 3, 7, 10, 8, 11, 9}
            Create_List(titles, menusel, Item_list)
            Prepare_Tab(TabControl, -1)
            church_Name_Setup()
            Email_Setup()
            Email_Tracking_Setup()
            SMS_Setup()
            SMS_Tracking_Setup()

            load_audio_notes()
            mapping_setup1()
            mailing_label_setup()
            Name_tag_setup()

            load_Label()
            load_tag()
            setup_splash_transition()

            Disable_portrait.Checked = Disable_portrait_display

            Default_Export.Checked = Export_Path_Option

            Export_Path.Text = Export_Default_Path
            ' When the export path is empty, the block below overrides this one: it disables the
            ' path controls and unchecks the option even if Export_Path_Option was set.
            If Default_Export.Checked = True Then
                Export_folder.Enabled = True
                Export_Path.Enabled = True
            End If
            If Len(Export_Default_Path) = 0 Then
                Export_folder.Enabled = False
                Export_Path.Enabled = False
                Default_Export.Checked = False
            End If

            ' Only 0 selects the family format; any other stored value selects individual.
            If Default_Report_Format = 0 Then
                F_Family.Checked = True
            Else
                F_Individual.Checked = True
            End If
            ' This overwrites the plain path set above with a prefixed label; for example a path
            ' of Out is shown as "Export Path = Out", and an empty path clears the box.
            If Len(Export_Default_Path) > 0 Then
                Export_Path.Text = "Export Path = " & Export_Default_Path
            Else
                Export_Path.Text = ""
            End If

            ' address_format 0 selects Aussy; every other value selects NewZealand.
            If address_format = 0 Then
                Aussy.Checked = True
            Else
                NewZealand.Checked = True

            End If
            Setup_Colour_Combo(Active_colour, Current_Active_Tab_colour, 0)
            compact_A.Text = compacting_total
            If No_printer_installed = True Then
                no_printer.Checked = True
            Else
                no_printer.Checked = False
            End If
            If Main_menu_decease_archive = True Then
                Address_book_option.Checked = True
            Else
                Address_book_option.Checked = False
            End If
            ' Only ever checks the box; when Play_audio_note is False the box keeps its designer
            ' state.
            If Play_audio_note = True Then
                Audio_note_Active.Checked = True
            End If
            ' Filling the controls above fired their change events, so every change counter is
            ' zeroed here to mark the form as unedited.
            email_Sender_change = 0
            splash_change = 0
            Email_Change = 0
            Church_Name_Change = 0
            SMS_Change = 0
            audio_note_change = 0
            loading_sms = 0
            loading = 0
            username_change = 0
            mapping_change = 0
            startup_table_change = 0
            Tag_change = 0
            Label_change = 0
            Need_to_update_label_to_DB = 0
        Catch ex As Exception
            ' Results is passed empty to err, along with the caught exception and 0.
            Results = ""
            Call err("Global Setup Load", ex, Results, 0)
        End Try
    End Sub
    Dim Current_label_pos As Integer = -1
    ''' <summary>
    ''' VB array bounds are upper indexes, so these hold 23 integers (0 to 22) and 4 strings (0 to
    ''' 3).
    ''' </summary>
    Dim Label_integer(22) As Integer
    Dim Label_string(3) As String
    Public Sub setup_splash_transition()
        If Disable_splash_transition = True Then
            Splash_Transition.Checked = True
        Else
            Splash_Transition.Checked = False
        End If
    End Sub
    Public Sub mailing_label_setup()
        ' Both mailing label font groups start as Arial, Black, size 10; the size list is built
        ' first with -1 and then 10 is located in it.
        Setup_Fonts_Combo(L_font, "Arial")
        Setup_Colour_Combo(l_colour, "Black", 0)
        Set_Font_Size_combo(l_Font_Size, -1)
        Find_font_Size(l_Font_Size, 10)
        Setup_Fonts_Combo(Ln_Font, "Arial")
        Setup_Colour_Combo(Ln_colour, "Black", 0)
        Set_Font_Size_combo(ln_font_size, -1)
        Find_font_Size(ln_font_size, 10)
    End Sub
    Public Sub Name_tag_setup()
        ' The given name and surname groups use the same defaults as the labels, except that their
        ' size is 36.
        Setup_Fonts_Combo(t_given_font, "Arial")
        Setup_Colour_Combo(t_given_colour, "Black", 0)
        Set_Font_Size_combo(t_given_font_size, -1)
        Find_font_Size(t_given_font_size, 36)
        Setup_Fonts_Combo(t_surname_font, "Arial")
        Setup_Colour_Combo(t_surname_colour, "Black", 0)
        Set_Font_Size_combo(t_surname_font_size, -1)
        Find_font_Size(t_surname_font_size, 36)
    End Sub
    Public Sub mapping_setup1()
        Change_To_Arial_10_Font(Mapping_landmark)

        OpenGSV("Tbl_Map_Landmark")
        ' The loop's upper bound is inclusive, so MaxrowsGSV is the last row index, and a value of
        ' -1 adds no rows. Each grid row takes Landmark, Map and Ref in that column order.
        For table_pos = 0 To MaxrowsGSV
            Mapping_landmark.Rows.Add({ViewGSV("Landmark", table_pos), ViewGSV("Map", table_pos), ViewGSV("Ref", table_pos)})
        Next

        If Map_Alpha_top = 0 Then
            Alpha_top.Checked = True
        Else
            Alpha_Side.Checked = True
        End If
        map_km.Text = Map_scale_width
        map_top.Text = Map_top_scale
        If Map_bypass_I_O = True Then
            bypass_y.Checked = True
        Else
            bypass_n.Checked = True
        End If
        map_side.Text = Map_side_scale
        ' Clearing CurrentCell leaves no cell highlighted after the rows are added.
        Mapping_landmark.CurrentCell = Nothing
    End Sub
    Public Sub load_audio_notes()
        Audio_Notes.Items.Clear()
        OpenGSV("tbl_audio_note")
        For table_pos = 0 To MaxrowsGSV
            ' Each list entry pairs the shown description with its file_name.
            ListBuild12(Audio_Notes, ViewGSV("description", table_pos), ViewGSV("file_name", table_pos))
        Next
    End Sub
    Private Sub Email_Tracking_Setup()
        ' The SMS tracking grid's font is also set here, because SMS_Tracking_Setup does not set
        ' it.
        change_to_Arial_10_Font(Email_tracking)
        OpenGSV("Tbl_email_tracking")
        For table_pos = 0 To MaxrowsGSV
            Dim RowIndex As Integer = Email_tracking.Rows.Add()

            ' Cells 0 to 3 hold Surname, Given, Email and tag; the SMS grid uses the same layout
            ' with Mobile in cell 2.
            Email_tracking.Rows(RowIndex).Cells(0).Value = ViewGSV("Surname", table_pos)
            Email_tracking.Rows(RowIndex).Cells(1).Value = ViewGSV("Given", table_pos)
            Email_tracking.Rows(RowIndex).Cells(2).Value = ViewGSV("Email", table_pos)
            Email_tracking.Rows(RowIndex).Cells(3).Value = ViewGSV("tag", table_pos)
        Next
        change_to_Arial_10_Font(SMS_Tracking)
    End Sub
    Private Sub SMS_Tracking_Setup()
        OpenGSV("Tbl_Sms_tracking")
        For table_pos = 0 To MaxrowsGSV
            Dim RowIndex As Integer = SMS_Tracking.Rows.Add()

            SMS_Tracking.Rows(RowIndex).Cells(0).Value = ViewGSV("Surname", table_pos)
            SMS_Tracking.Rows(RowIndex).Cells(1).Value = ViewGSV("Given", table_pos)
            SMS_Tracking.Rows(RowIndex).Cells(2).Value = ViewGSV("Mobile", table_pos)
            SMS_Tracking.Rows(RowIndex).Cells(3).Value = ViewGSV("tag", table_pos)
        Next
    End Sub
    Private Sub church_Name_Setup()
        ' Church_Names is zero-based, so index 0 feeds Church1 and index 6 feeds Church7.
        Church1.Text = Church_Names(0)
        Church2.Text = Church_Names(1)
        Church3.Text = Church_Names(2)
        Church4.Text = Church_Names(3)
        Church5.Text = Church_Names(4)
        Church6.Text = Church_Names(5)
        Church7.Text = Church_Names(6)
    End Sub
    Public Sub church_Name_Save()
        ' Saves only when Church_Name_Change equals True; the Load routine resets it to 0.
        If Church_Name_Change <> True Then Exit Sub
        Dim Church_List() As TextBox = {Church1, Church2, Church3, Church4, Church5, Church6, Church7}
        OpenGSE("Church_DB_Names")

        For church_pos = 0 To 6
            'SAVE IN CONFIG
            If Len(Trim(Church_List(church_pos).Text)) = 0 Then Church_List(church_pos).Text = "Church " & Trim(Str(church_pos + 1))
            Church_Names(church_pos) = Church_List(church_pos).Text

            ' The key is built from the one-based position, giving "church1" through "church7",
            ' all written to row 0.
            EditGSE("church" & Trim(church_pos + 1), 0, Church_List(church_pos).Text)


        Next
        SaveGSE()
        ' Church_Names is updated in the loop above first, so a renamed current church takes its
        ' new name here. Values 1 to 7 index with an offset of one; for example 3 reads
        ' Church_Names(2). Values 8 and 9 use fixed names.
        If current_loaded_church < 8 Then
            Church_DB_Name = Church_Names(current_loaded_church - 1)
        End If
        If current_loaded_church = 8 Then Church_DB_Name = "Training Mode"
        If current_loaded_church = 9 Then Church_DB_Name = "Shadow Database"

        ' The main menu caption is rebuilt so that it reflects the new names.
        MainMenu.Text = Main_Menu_Title
        Setup_Caption(MainMenu)

    End Sub
    Dim Int_duplicate_email As Integer
    Private Sub Email_Setup()


        Enable_Sender.Checked = Email_Pre_Sender_Setup
        ' Each entry stores a numeric code beside its text, and the codes are not in display
        ' order: for example TLs 1.2 is code 6 but sits at index 3. The saved SSL_Mode is this
        ' code, not the index.
        ComboBuild(SSL_Option, "Auto Detect", 0)
        ComboBuild(SSL_Option, "TLs 1", 1)
        ComboBuild(SSL_Option, "TLs 1.1", 5)
        ComboBuild(SSL_Option, "TLs 1.2 (Gmail & Office365)", 6)
        ComboBuild(SSL_Option, "SSl2", 2)
        ComboBuild(SSL_Option, "SSl3", 3)
        ComboBuild(SSL_Option, "None", 4)
        SSL_Option.SelectedIndex = 0
        ' Email_Save stores this list's SelectedIndex as Mode, so item order gives stored numbers
        ' their meaning; for example 2 means SaslNtlm. Reordering the items changes what saved
        ' values select.
        Mail_Option.Items.Add("Auto Detect - Highest to Lowest Search")
        Mail_Option.Items.Add("Auto Detect - Lowest to Highest Search")
        Mail_Option.Items.Add("SaslNtlm (Also known as SPA)")
        Mail_Option.Items.Add("SaslCramMD5")
        Mail_Option.Items.Add("SaslDigestMD5")
        Mail_Option.Items.Add("SaslGssApi")
        Mail_Option.Items.Add("SaslPlain")
        Mail_Option.Items.Add("SaslLogin")
        Mail_Option.Items.Add("None")
        Mail_Option.SelectedIndex = 0

        OpenGSV("Tbl_Email_Setup")

        smtp.Text = ViewGSV("SMTP", 0)
        ' Assigning Checked raises the matching CheckedChanged handler only when the value differs
        ' from the current state. That handler sets Email_Change and enables or disables the
        ' dependent controls.
        Server_Authentication.Checked = ViewGSV("Server_Authentication", 0)


        ' If smtp already names Gmail or Office365, this assignment fires
        ' Mail_User_Name_TextChanged, which copies the user name into Email_Address. Email_Address
        ' is then overwritten with its stored value further down.
        Mail_User_Name.Text = ViewGSV("UserName", 0)
        Mail_Password.Text = ViewGSV("PassWord1", 0)
        Mail_Authentication.Checked = ViewGSV("Mail_Authentication", 0)
        Mail_Option.SelectedIndex = ViewGSV("Mode", 0)

        Auto_Port_SSL.Checked = ViewGSV("Auto_Port_SSL", 0)
        SSL_Mode.Checked = ViewGSV("Enable_SSL", 0)
        ' A stored -1 leaves no SSL option selected. Otherwise the loop finds the item whose code
        ' equals p; for example p = 6 selects index 3. If no code matches, the Auto Detect
        ' selection made above stays.
        Dim p As Integer = ViewGSV("SSL_Mode", 0)
        If p = -1 Then

            SSL_Option.SelectedIndex = -1

        Else

            For SSL_options = 0 To SSL_Option.Items.Count - 1

                If p = ComboItemD(SSL_Option, SSL_options) Then
                    SSL_Option.SelectedIndex = SSL_options
                End If
            Next

        End If

        Port.Text = ViewGSV("Port", 0)
        Chunking.Checked = ViewGSV("Chunking", 0)
        Email_Address.Text = ViewGSV("Email_Address", 0)
        Email_Name.Text = ViewGSV("Your_Name", 0)

        Email_Delay.Checked = ViewGSV("Email_Delay", 0)
        Email_Delay_Email.Text = ViewGSV("Delay_After", 0)
        Email_delay_Time.Text = ViewGSV("Delay_Time", 0)
        Email_Restriction.Checked = ViewGSV("Email_Restriction", 0)
        Email_Restriction_Amount.Text = ViewGSV("Email_Restriction_Amount", 0)

        ' The comparison binds before Or, so the test is true when GMAIL appears anywhere in the
        ' upper-cased server name or it contains SMTP.OFFICE365.COM. The address box is locked for
        ' these servers because the user name handler fills it.
        If InStr(UCase(smtp.Text), "GMAIL") Or InStr(UCase(Trim(smtp.Text)), "SMTP.OFFICE365.COM") > 0 Then
            Email_Address.Enabled = False

        End If

    End Sub
    Private Sub Email_Save()

        OpenGSE("Tbl_Email_Setup")
        ' Every field is written to row 0 of Tbl_Email_Setup under the same column names that
        ' Email_Setup reads.
        EditGSE("SMTP", 0, Trim(smtp.Text))
        EditGSE("Server_Authentication", 0, Server_Authentication.Checked)
        EditGSE("UserName", 0, Trim(Mail_User_Name.Text))
        ' The password is stored trimmed, so leading and trailing spaces are dropped.
        EditGSE("PassWord1", 0, Trim(Mail_Password.Text))
        EditGSE("Mail_Authentication", 0, Mail_Authentication.Checked)
        EditGSE("Mode", 0, Mail_Option.SelectedIndex)
        EditGSE("Auto_Port_SSL", 0, Auto_Port_SSL.Checked)
        EditGSE("Enable_SSL", 0, SSL_Mode.Checked)
        Dim sslgsv As Integer = ComboItemD(SSL_Option, -1)

        EditGSE("SSL_Mode", 0, sslgsv)
        ' Val turns the numeric boxes into numbers: empty text gives 0 and "25abc" gives 25.
        EditGSE("Port", 0, Val(Port.Text))
        EditGSE("Chunking", 0, Chunking.Checked)
        EditGSE("Email_Address", 0, Trim(Email_Address.Text))
        EditGSE("Your_Name", 0, Trim(Email_Name.Text))
        EditGSE("Email_Delay", 0, Email_Delay.Checked)
        EditGSE("Delay_After", 0, Val(Email_Delay_Email.Text))
        EditGSE("Delay_Time", 0, Val(Email_delay_Time.Text))
        EditGSE("Email_Restriction", 0, Email_Restriction.Checked)
        EditGSE("Email_Restriction_Amount", 0, Val(Email_Restriction_Amount.Text))
        SaveGSE()
        ' The message is shown after SaveGSE on every call, listing the two program notices and
        ' root_path.
        MsgBox("Please Note: For email to work correctly you must allow two programs access through any firewalls or security programs that you have installed that blocks programs from sending emails from this computer or through a server if one is installed." & Carriage_R_D &
           "The programs that need permissions are..." & Carriage_R_D & Email_PC_Notice & Carriage_R_D & Email_Queue_Notice & Carriage_R_D & "Both programs path is..." & Carriage_R_D & root_path, MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        ' Entering_tab stays True for the whole handler and is cleared at its end.
        Entering_tab = True

        Dim tab_pos As Integer
        Select_Tab(TabControl, Title, Item_list, tab_pos)
        ' In security mode, entering tab 2 shows Email_Message if any Tbl_Security row has a
        ' non-blank sms_key. Exit For keeps it to one dialog per entry.
        If security_mode = True Then
            If tab_pos = 2 Then

                OpenSV("Tbl_Security")
                If MaxRowSV > -1 Then
                    For table_pos1 = 0 To MaxRowSV
                        If Len(Trim(ViewSV("sms_key", table_pos1))) > 0 Then

                            Email_Message.ShowDialog()
                            Exit For
                        End If
                    Next
                End If
            End If

            If tab_pos = 4 Then
                OpenSV("Tbl_Security")
                If MaxRowSV > -1 Then
                    For table_pos1 = 0 To MaxRowSV
                        ' Unlike the sms_key test, these lengths are not trimmed, so a value of
                        ' only spaces still shows SMS_Message.
                        If Len(ViewSV("sms_user", table_pos1)) > 0 Or
                        Len(ViewSV("sms_pass", table_pos1)) > 0 Then
                            SMS_Message.ShowDialog()
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
        If tab_pos = 1 Then

            If Aussy.Checked Then Aussy.Focus()
            If NewZealand.Checked Then NewZealand.Focus()
        End If
        If tab_pos = 4 Then
            ' Places the caret at the end of the existing SMS name.
            sms_name.SelectionStart = sms_name.Text.Length
            ' The setup notice appears on every visit to tab 4 while sms_name is empty.
            If Len(sms_name.Text) = 0 Then
                MsgBox("The Pastoral Care SMS area is yet to be configured." & Carriage_R_D &
                   "Pastoral Care sends SMS messages through the internet to a SMS provider who then sends the messages to the appropriate telecommunication company." & Carriage_R_D &
                      "To enter the appropriate setup information firstly create an account with SmsGlobal (www.smsglobal.com) which is Pastoral Care's SMS Provider." & Carriage_R_D &
                      "At the time of the release of this edition of Pastoral Care SMS messages cost 8 cents to any mobile phone." & Carriage_R_D &
                      "Further information is available by pressing the 'How to Setup SMS' button", MsgBoxStyle.Information, Pc)
            End If
        End If

        ' Clears the first tracking row's selection once per form, on the first visit only. The
        ' flag is set to True and then compared with 0 afterwards.
        If tab_pos = 3 And Email_track_first_show = 0 Then
            Email_track_first_show = True
            If Email_tracking.Rows.Count > 0 Then
                Email_tracking.Rows(0).Selected = False
            End If

        End If
        If tab_pos = 5 And Sms_track_first_show = 0 Then
            Sms_track_first_show = True
            If SMS_Tracking.Rows.Count > 0 Then
                SMS_Tracking.Rows(0).Selected = False
            End If
        End If
        If tab_pos = 8 Then '8=Mapping
            ' The mapping tab gets its focus and cleared cell only on the first visit.
            If mapping_first_time = 0 Then
                btn_mapping_new.Focus()
                Mapping_landmark.CurrentCell = Nothing
                mapping_first_time = True
            End If
        End If
        Entering_tab = False
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Sets cancel before closing; Btn_Close closes without setting it.
        cancel = True
        Close()
    End Sub
    Private Sub Server_Authentication_CheckedChanged(sender As Object, e As EventArgs) Handles Server_Authentication.CheckedChanged
        Email_Change = True
        ' The user name and password controls are usable only while server authentication is
        ' checked.
        If Server_Authentication.Checked Then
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
    Private Sub Auto_Port_SSL_CheckedChanged(sender As Object, e As EventArgs) Handles Auto_Port_SSL.CheckedChanged
        Email_Change = True
        ' Auto detection disables both the port and the SSL settings. Turning it off re-enables
        ' the port and SSL_Mode, but SSL_Option only when SSL_Mode is already checked.
        If Auto_Port_SSL.Checked Then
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
    Private Sub Mail_Authentication_CheckedChanged(sender As Object, e As EventArgs) Handles Mail_Authentication.CheckedChanged
        Email_Change = True
        ' The authentication mode list is usable only while Mail_Authentication is checked.
        If Mail_Authentication.Checked Then
            Label_Mode.Enabled = True
            Mail_Option.Enabled = True
        Else
            Label_Mode.Enabled = False
            Mail_Option.Enabled = False

        End If
    End Sub
    Private Sub Email_Delay_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Delay.CheckedChanged
        Email_Change = True
        ' All five delay controls follow the checkbox together.
        If Email_Delay.Checked Then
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
    Private Sub Email_Restriction_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Restriction.CheckedChanged
        Email_Change = True
        ' The restriction amount box and its label follow the checkbox.
        If Email_Restriction.Checked Then
            Label1_Restriction.Enabled = True
            Email_Restriction_Amount.Enabled = True
        Else
            Label1_Restriction.Enabled = False
            Email_Restriction_Amount.Enabled = False

        End If
    End Sub
    Private Sub SSL_Mode_CheckedChanged(sender As Object, e As EventArgs) Handles SSL_Mode.CheckedChanged
        ' While auto detection is on, this handler returns before touching anything, so SSL_Option
        ' stays disabled and Email_Change is not set.
        If Auto_Port_SSL.Checked = True Then Exit Sub
        Email_Change = True
        If SSL_Mode.Checked Then
            Label_ssl.Enabled = True
            SSL_Option.Enabled = True
        Else
            Label_ssl.Enabled = False
            SSL_Option.Enabled = False

        End If
    End Sub
    Private Sub btn_Email_Setup_Click(sender As Object, e As EventArgs) Handles btn_Email_Setup.Click
        load_specific_help("15")
    End Sub
    Private Sub btn_Email_Test_Click(sender As Object, e As EventArgs) Handles btn_Email_Test.Click
        Global_Test_Email()
    End Sub
    Private Sub Port_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Port.KeyPress
        Dim event_handle As Object = e
        ' The event arguments go to Numbers_Only typed as Object with 0; the delay and restriction
        ' boxes below use the same pattern and are read back by Email_Save through Val.
        Numbers_Only(event_handle, 0)
        e = event_handle
    End Sub
    Private Sub Email_Delay_Email_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Delay_Email.KeyPress
        Dim event_handle As Object = e
        Numbers_Only(event_handle, 0)
        e = event_handle
    End Sub

    Private Sub Email_delay_Time_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_delay_Time.KeyPress
        Dim event_handle As Object = e
        Numbers_Only(event_handle, 0)
        e = event_handle
    End Sub
    Private Sub Email_Restriction_Amount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Restriction_Amount.KeyPress
        Dim event_handle As Object = e
        Numbers_Only(event_handle, 0)
        e = event_handle
    End Sub
    Private Sub SMTP_TextChanged(sender As Object, e As EventArgs)
        Email_Change = True

    End Sub
    Private Sub Mail_User_Name_TextChanged(sender As Object, e As EventArgs) Handles Mail_User_Name.TextChanged
        Email_Change = True
        ' For a Gmail or Office365 server the sender address always mirrors the user name; for
        ' example with smtp "smtp.gmail.com", typing a user name copies it to Email_Address.
        If InStr(UCase(Trim(smtp.Text)), "SMTP.OFFICE365.COM") > 0 Or InStr(UCase(Trim(smtp.Text)), "GMAIL") > 0 Then
            Email_Address.Text = Mail_User_Name.Text
        End If
    End Sub
    Private Sub Mail_Password_TextChanged(sender As Object, e As EventArgs) Handles Mail_Password.TextChanged
        Email_Change = True

    End Sub

    Private Sub Mail_Option_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Mail_Option.SelectedIndexChanged
        ' Any change of authentication mode marks the email settings as edited.
        Email_Change = True

    End Sub
    Private Sub SSL_Option_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSL_Option.SelectedIndexChanged
        ' Any change of SSL option marks the email settings as edited.
        Email_Change = True

    End Sub
    Private Sub Port_TextChanged(sender As Object, e As EventArgs) Handles Port.TextChanged
        ' Any edit of the port text marks the email settings as edited.
        Email_Change = True

    End Sub
End Class
