' Loads the address-label and name-tag layouts into the form's two lists, and responds to edits of
' the form's options. Each loader walks the rows of a list query and fetches each item's detail
' row by ID. It copies that row's columns by position into shared arrays
' (Label_integer/Label_string or Tag_integer/Tag_string) and adds a Label_ItemData built from
' them. Most handlers only set a -1 flag such as Label_change, Tag_change or startup_table_change
' to record unsaved edits, and many ignore events until the Shown handler sets loaded to -1. The
' preview buttons save pending edits and reload the list before opening Global_Label_Preview,
' passing values through the pass globals.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Labels list from scratch, with one entry per row of Qry_Load_label that also
    ''' has a matching row in Tbl_Label_data.
    ''' </summary>
    Public Sub load_Label()
        Dim Temp_name As String
        Dim Temp_id As Integer
        ' Clearing first means calling this again, as the label preview does after saving,
        ' replaces the entries instead of duplicating them.
        Labels.Items.Clear()
        Call OpenGSV("Qry_Load_label")
        ' When MaxrowsGSV is -1 the loop body never runs and the list stays empty.
        For row As Integer = 0 To MaxrowsGSV
            Temp_name = ViewGSV("Label_name", row)
            Temp_id = ViewGSV("ID", row)
            ' The detail row is fetched by the numeric ID just read, so each list entry gets its
            ' own settings.
            Call OpenGSV2("SELECT * FROM [Tbl_Label_data] Where [ID] =" & Temp_id & ";")
            ' A list row with no detail row is skipped, so it never appears in the Labels list.
            If MaxrowsGSV2 > -1 Then
                ' Each array index is tied to one column: 23 integers in slots 0 to 22 and 4
                ' strings in slots 0 to 3. Any code reading these arrays by position depends on
                ' this order.
                Label_integer(0) = ViewGSV2("Label_amount", 0) 'used to store no of labels across
                Label_integer(1) = ViewGSV2("Height", 0) 'height of individual label
                Label_integer(2) = ViewGSV2("width", 0)
                Label_integer(3) = ViewGSV2("Left_Margin", 0)
                Label_integer(4) = ViewGSV2("Top_Margin", 0)
                Label_integer(5) = ViewGSV2("Gap_down", 0)   'gap down between labels
                Label_integer(6) = ViewGSV2("Gap_Across", 0)   'gap across between labels
                Label_integer(7) = ViewGSV2("Page_Top", 0)
                Label_integer(8) = ViewGSV2("Page_Left", 0)
                Label_integer(9) = ViewGSV2("font_size", 0)
                Label_integer(10) = ViewGSV2("bold", 0)
                Label_integer(11) = ViewGSV2("Italic", 0)
                Label_integer(12) = ViewGSV2("Underline", 0)
                Label_integer(13) = ViewGSV2("first_person_name", 0)
                Label_integer(14) = ViewGSV2("And_Family", 0)
                Label_integer(15) = ViewGSV2("Initial_only", 0)
                Label_integer(16) = ViewGSV2("Include_Address", 0)
                Label_integer(17) = ViewGSV2("Include_title", 0)
                Label_integer(18) = ViewGSV2("n_font_size", 0)
                Label_integer(19) = ViewGSV2("n_bold", 0)
                Label_integer(20) = ViewGSV2("n_Italic", 0)
                Label_integer(21) = ViewGSV2("n_Underline", 0)
                Label_integer(22) = ViewGSV2("spare1", 0)
                Label_string(0) = ViewGSV2("Font_Name", 0)
                Label_string(1) = ViewGSV2("Colour_Name", 0)
                Label_string(2) = ViewGSV2("n_Font_Name", 0)
                Label_string(3) = ViewGSV2("n_Colour_Name", 0)
                ' The same Label_integer and Label_string arrays are refilled on every pass and
                ' handed to each new item.
                Labels.Items.Add(New Label_ItemData(Temp_name, Temp_id, Label_string, Label_integer))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same pattern as load_Label, but it fills NameTag from Qry_Load_tag and Tbl_tag_data. It uses
    ''' 33 integer slots (0 to 32) and 8 string slots.
    ''' </summary>
    Public Sub load_tag()
        Dim Temp_name As String
        Dim Temp_id As Integer
        NameTag.Items.Clear()
        Call OpenGSV("Qry_Load_tag")
        For row As Integer = 0 To MaxrowsGSV
            Temp_name = ViewGSV("Tag_name", row)
            Temp_id = ViewGSV("ID", row)
            Call OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Temp_id & ";")
            If MaxrowsGSV2 > -1 Then
                ' The slot order here differs from the label layout after index 8, so tag and
                ' label arrays can't be read with the same positions.
                Tag_integer(0) = ViewGSV2("Label_amount", 0) 'used to store no of labels across
                Tag_integer(1) = ViewGSV2("Height", 0) 'height of individual label
                Tag_integer(2) = ViewGSV2("width", 0)
                Tag_integer(3) = ViewGSV2("Left_Margin", 0)
                Tag_integer(4) = ViewGSV2("Top_Margin", 0)
                Tag_integer(5) = ViewGSV2("Gap_down", 0)   'gap down between labels
                Tag_integer(6) = ViewGSV2("Gap_Across", 0)   'gap across between labels
                Tag_integer(7) = ViewGSV2("Page_Top", 0)
                Tag_integer(8) = ViewGSV2("Page_Left", 0)
                Tag_integer(9) = ViewGSV2("Left_to_right", 0)
                Tag_integer(10) = ViewGSV2("top_to_bottom", 0)
                Tag_integer(11) = ViewGSV2("check_border", 0)
                Tag_integer(12) = ViewGSV2("given_font_size", 0)
                Tag_integer(13) = ViewGSV2("given_bold", 0)
                Tag_integer(14) = ViewGSV2("given_italic", 0)
                Tag_integer(15) = ViewGSV2("given_underline", 0)
                Tag_integer(16) = ViewGSV2("surname_font_size", 0)
                Tag_integer(17) = ViewGSV2("surname_bold", 0)
                Tag_integer(18) = ViewGSV2("surname_italic", 0)
                Tag_integer(19) = ViewGSV2("surname_underline", 0)
                Tag_integer(20) = ViewGSV2("include_logo_image", 0)
                Tag_integer(21) = ViewGSV2("include_logo_text", 0)
                Tag_integer(22) = ViewGSV2("logo_height", 0)
                Tag_integer(23) = ViewGSV2("logo_width", 0)
                Tag_integer(24) = ViewGSV2("logo_top", 0)
                Tag_integer(25) = ViewGSV2("logo_left", 0)
                Tag_integer(26) = ViewGSV2("text_logo_top", 0)
                Tag_integer(27) = ViewGSV2("text_logo_left", 0)
                Tag_integer(28) = ViewGSV2("bold", 0)
                Tag_integer(29) = ViewGSV2("italic", 0)
                Tag_integer(30) = ViewGSV2("underline", 0)
                Tag_integer(31) = ViewGSV2("text_logo_font_size", 0)
                Tag_string(0) = ViewGSV2("given_font", 0)
                Tag_string(1) = ViewGSV2("given_colour", 0)
                Tag_string(2) = ViewGSV2("surname_font", 0)
                Tag_string(3) = ViewGSV2("surname_colour", 0)
                Tag_string(4) = ViewGSV2("logo_font", 0)
                Tag_string(5) = ViewGSV2("logo_colour", 0)
                Tag_string(6) = ViewGSV2("logo_text", 0)
                Tag_string(7) = ViewGSV2("Logo_File_Name", 0)
                ' Slot 32 is filled after the strings, but still before the item is built, so it
                ' is included like the others.
                Tag_integer(32) = ViewGSV2("spare1", 0)
                NameTag.Items.Add(New Label_ItemData(Temp_name, Temp_id, Tag_string, Tag_integer))
            End If
        Next
    End Sub
    ''' <summary>
    ''' This handler and the address-label font, colour and style handlers below mark the label as
    ''' edited without checking loaded, so changes made while the form is filling in also count.
    ''' </summary>
    Private Sub Include_Title_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Title.CheckedChanged
        Label_change = -1
    End Sub
    Private Sub Ln_Font_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Ln_Font.DrawItem
        ' Owner-draws each entry of the name font combo through the shared helper, passing L_font
        ' along with the event.
        Call Draw_Font_Combo(L_font, sender, e)
    End Sub
    Private Sub Ln_Font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Ln_Font.SelectedIndexChanged
        Label_change = -1
    End Sub
    Private Sub Ln_colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Ln_colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub
    Private Sub Ln_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Ln_colour.SelectedIndexChanged
        Label_change = -1
    End Sub
    Private Sub ln_bold_CheckedChanged(sender As Object, e As EventArgs) Handles ln_bold.CheckedChanged
        Label_change = -1
    End Sub
    Private Sub ln_font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ln_font_size.SelectedIndexChanged
        Label_change = -1
    End Sub
    Private Sub ln_italic_CheckedChanged(sender As Object, e As EventArgs) Handles ln_italic.CheckedChanged
        Label_change = -1
    End Sub
    Private Sub ln_underline_CheckedChanged(sender As Object, e As EventArgs) Handles ln_underline.CheckedChanged
        Label_change = -1
    End Sub
    Private Sub Backup_option_CheckedChanged(sender As Object, e As EventArgs)
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Lets the user pick the export folder, starting from the saved default when one exists. The
    ''' choice is stored only if it passes the length check.
    ''' </summary>
    Private Sub Export_folder_Click(sender As Object, e As EventArgs) Handles Export_folder.Click
        If Len(Export_Default_Path) > 0 Then
            FolderBrowserDialog1.SelectedPath = Export_Default_Path 'default from global variable
        Else
            FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)                          'what dir it automatically opens to
        End If
        FolderBrowserDialog1.Description = "Select the folder to save Pastoral Care Exports to"
        FolderBrowserDialog1.ShowNewFolderButton = False
        If FolderBrowserDialog1.ShowDialog <> DialogResult.Cancel Then
            Dim Temp_path As String
            ' Marked as changed as soon as the dialog isn't cancelled, even if the path is
            ' rejected below.
            startup_table_change = -1
            ' Adds a trailing backslash unless Right1 already shows one. For example, C:\Exports
            ' becomes C:\Exports\, while a drive root such as C:\ stays as it is.
            If Right1(FolderBrowserDialog1.SelectedPath, 1) <> "\" Then
                Temp_path = FolderBrowserDialog1.SelectedPath & "\"
            Else
                Temp_path = FolderBrowserDialog1.SelectedPath
            End If
            If Len(Temp_path) > 0 Then
                Export_Path.Text = "Export Path = " & Temp_path
            Else
                Export_Path.Text = ""
            End If
            ' A path over 250 characters, counting the added backslash, is shown in the label but
            ' not kept in Export_Default_Path.
            If Len(Temp_path) > 250 Then
                MsgBox("Please select a path with less than 250 characters", MsgBoxStyle.Information, Pc)
            Else
                Export_Default_Path = Temp_path
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the folder button and path label only while the default-export option is ticked.
    ''' </summary>
    Private Sub Default_Export_CheckedChanged(sender As Object, e As EventArgs) Handles Default_Export.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
        If Default_Export.Checked = True Then
            Export_folder.Enabled = True
            Export_Path.Enabled = True
        Else
            Export_folder.Enabled = False
            Export_Path.Enabled = False
        End If
    End Sub


    Private Sub F_Family_CheckedChanged(sender As Object, e As EventArgs) Handles F_Family.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
    End Sub

    Private Sub F_Individual_CheckedChanged(sender As Object, e As EventArgs) Handles F_Individual.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
    End Sub

    ''' <summary>
    ''' loaded stays 0 until the form is first shown. Handlers that exit on loaded = 0 therefore
    ''' ignore the changes made while the controls are filled in.
    ''' </summary>
    Private Sub Global_setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Alpha_colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Active_colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Alpha_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Active_colour.SelectedIndexChanged
        startup_table_change = -1
    End Sub

    Private Sub Splash_Transition_CheckedChanged(sender As Object, e As EventArgs) Handles Splash_Transition.CheckedChanged
        If loaded = 0 Then Exit Sub
        ' Setting Checked below raises CheckedChanged again. reset_checked = -1 makes that nested
        ' call return at once, so the message isn't shown twice.
        If reset_checked = -1 Then Exit Sub
        ' When Windows_XP_Active is -1 the box is forced back on. splash_change is still set
        ' afterwards.
        If Windows_XP_Active = -1 Then
            MsgBox("Please note for Windows XP and Windows Vista this function is permanently left on, you are unable to deactivate it", MsgBoxStyle.Information, Pc)
            reset_checked = -1
            Splash_Transition.Checked = True
            reset_checked = 0
        End If
        splash_change = -1
    End Sub

    ''' <summary>
    ''' Saves any pending audio note changes before importing, then reloads the audio notes only
    ''' when Import_Audio_file returns -1.
    ''' </summary>
    Private Sub btn_import_Click(sender As Object, e As EventArgs) Handles btn_import.Click
        If audio_note_change = -1 Then
            Call audio_save()
            audio_note_change = 0
        End If
        If Import_Audio_file() = -1 Then
            audio_note_change = -1
            load_audio_notes()
        End If
    End Sub

    Private Sub Disable_portrait_CheckedChanged(sender As Object, e As EventArgs) Handles Disable_portrait.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
        disable_enable_portrait_refresh = -1
    End Sub
    ''' <summary>
    ''' Rows.Add returns the new row's index. The current cell is moved to its first column and
    ''' editing starts there, so the user can type straight away.
    ''' </summary>
    Private Sub btn_Email_tracking_new_Click(sender As Object, e As EventArgs) Handles btn_Email_tracking_new.Click
        Dim row_id As Integer
        row_id = Email_tracking.Rows.Add
        Email_tracking.CurrentCell = Email_tracking.Item(0, row_id)
        Email_tracking.BeginEdit(True)
        Email_tracking.Enabled = True
        Email_tracking_change = -1
    End Sub
    Private Sub Email_tracking_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_tracking.CellContentClick
    End Sub
    Private Sub Email_tracking_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Email_tracking.CellEndEdit
        Email_tracking_change = -1
    End Sub

    Private Sub Btn_New_Sms_tracking_Click(sender As Object, e As EventArgs) Handles Btn_New_Sms_tracking.Click
        Dim row_id As Integer
        row_id = SMS_Tracking.Rows.Add
        SMS_Tracking.CurrentCell = SMS_Tracking.Item(0, row_id)
        SMS_Tracking.BeginEdit(True)
        SMS_Tracking.Enabled = True
        sms_tracking_change = -1
    End Sub

    Private Sub Sms_number_filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sms_number_filter.KeyPress
        'restricts input to be numbers only - no letters or symbols
        Call SMS_Numbers_Only(e)
    End Sub
    Private Sub SMS_Tracking_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles SMS_Tracking.CellEndEdit
        sms_tracking_change = -1
    End Sub

    ''' <summary>
    ''' The grid can hand the same editing TextBox to several cells. Removing the handler first
    ''' stops handlers from piling up, and it is added back only for column index 2.
    ''' </summary>
    Private Sub SMS_Tracking_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles SMS_Tracking.EditingControlShowing
        'restricts input to be numbers only - no letters or symbols
        Dim tb As TextBox = e.Control
        RemoveHandler tb.KeyPress, AddressOf Sms_number_filter_KeyPress
        If Me.SMS_Tracking.CurrentCell.ColumnIndex = 2 And Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Sms_number_filter_KeyPress
        End If
    End Sub

    Private Sub Label_panel1_Paint(sender As Object, e As PaintEventArgs) Handles Label_panel1.Paint

    End Sub

    Private Sub TabPage11_Click(sender As Object, e As EventArgs) Handles TabPage11.Click

    End Sub

    Private Sub Btn_Name_Tag_Preview_Click(sender As Object, e As EventArgs) Handles Btn_Name_Tag_Preview.Click
        Dim Int_Current As Integer
        Dim Error_Control_Variable As String
        Try
            If NameTag.SelectedIndex = -1 Then
                MsgBox("Please select which Name Tag to preview first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Unsaved tag edits, or tags still pending a database update, must be saved first.
            ' Answering No cancels the preview.
            If Tag_change = -1 Or Need_to_update_tag_to_DB = -1 Then
                If MsgBox("Before displaying a preview report the current Name Tag labels need saving first" & Carriage_R_D & "Save Name Tag settings now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
                ' load_tag clears NameTag.Items, which drops the selection, so the index is kept
                ' here and restored after the reload.
                Int_Current = NameTag.SelectedIndex
                If Tag_change = -1 AndAlso Current_Tag_pos > -1 AndAlso NameTag.SelectedIndex > -1 Then
                    ' update_in_process is set to -1 only for the duration of update_tag, then
                    ' returned to 0.
                    update_in_process = -1
                    Call update_tag(Current_Tag_pos, NameTag.SelectedItem.ToString())
                    update_in_process = 0
                End If
                Call Save_Name_tag()
                Need_to_update_tag_to_DB = 0
                Tag_change = 0
                Call load_tag()
                NameTag.SelectedIndex = Int_Current
            End If
            Call Label_load_Item_id(NameTag, label_item_id, NameTag.SelectedIndex)
            pass6 = Tag_item_id  '- in essence referring to a tag here because this is the variable number currently selected
            pass2 = 0
            ' pass7 is 2 for a name-tag preview and 1 for an address-label preview. The dialog is
            ' modal, so pass7 is reset to 0 only after it closes.
            pass7 = 2
            Global_Label_Preview.ShowDialog()
            pass7 = 0
        Catch ex As Exception
            ' Any exception in the preview path is passed to err with the title Name Tag Preview.
            Error_Control_Variable = ""
            Call err("Name Tag Preview", ex, Error_Control_Variable, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Address-label counterpart of the name-tag preview. It uses Label_change,
    ''' Need_to_update_label_to_DB, Save_Label and load_Label, and sets pass7 to 1.
    ''' </summary>
    Private Sub btn_Label_Preview_Click(sender As Object, e As EventArgs) Handles btn_Label_Preview.Click
        Dim Int_Current As Integer
        Dim Error_Control_Variable As String
        Try
            If Labels.SelectedIndex = -1 Then
                MsgBox("Please select which Label to preview first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Label_change = -1 Or Need_to_update_label_to_DB = -1 Then
                If MsgBox("Before displaying a preview report the current Address Labels need saving first" & Carriage_R_D & "Save Address Label settings now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
                ' load_Label clears the list, so the selected index is saved here and restored
                ' after the reload.
                Int_Current = Labels.SelectedIndex
                If Label_change = -1 AndAlso Current_label_pos > -1 AndAlso Labels.SelectedIndex > -1 Then
                    update_in_process = -1
                    Call update_label(Current_label_pos, Labels.SelectedItem.ToString())
                    update_in_process = 0
                End If
                Call Save_Label()
                Label_change = 0
                Need_to_update_label_to_DB = 0
                Call load_Label()
                Labels.SelectedIndex = Int_Current
            End If
            Call Label_load_Item_id(Labels, label_item_id, Labels.SelectedIndex)
            pass6 = label_item_id  '- in essence referring to a label here because this is the variable number currently selected
            pass2 = 0
            pass7 = 1
            Global_Label_Preview.ShowDialog()
            pass7 = 0
        Catch ex As Exception
            Error_Control_Variable = ""
            Call err("Address Label Preview", ex, Error_Control_Variable, 0)
        End Try
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub TabPage8_Click(sender As Object, e As EventArgs) Handles TabPage8.Click

    End Sub


    Private Sub btn_region_Click(sender As Object, e As EventArgs) Handles btn_region.Click
        ' pass1 is set before the modal Mapping_Setup dialog opens and reset to 0 after it closes
        ' and is disposed.
        pass1 = 456
        Mapping_Setup.ShowDialog() : Mapping_Setup.Dispose()
        pass1 = 0
    End Sub

    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub no_printer_CheckedChanged(sender As Object, e As EventArgs) Handles no_printer.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
        ' The warning appears only while Render_display is 0. Setting it to -1 stops the message
        ' from being shown again as long as it stays -1.
        If Render_display = 0 AndAlso no_printer.Checked = True Then
            Render_display = -1
            MsgBox("This mode of operation is only recommended if the you are having issues creating or printing reports.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub SMS_Tracking_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles SMS_Tracking.CellContentClick

    End Sub

    Private Sub sms_number_filter_TextChanged(sender As Object, e As EventArgs) Handles sms_number_filter.TextChanged

    End Sub

    Private Sub Enable_Sender_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Sender.CheckedChanged
        email_Sender_change = -1
    End Sub

    Private Sub t_check_top_to_bottom_logo_CheckedChanged(sender As Object, e As EventArgs) Handles t_check_top_to_bottom_logo.CheckedChanged
        Tag_change = -1
    End Sub

    ''' <summary>
    ''' Ticking this option clears l_check_first_person_name. Unticking it doesn't tick that box
    ''' again.
    ''' </summary>
    Private Sub Label_in_surname_CheckedChanged(sender As Object, e As EventArgs) Handles Label_in_surname.CheckedChanged
        Label_change = -1
        If Label_in_surname.Checked = True Then l_check_first_person_name.Checked = False
    End Sub

    ''' <summary>
    ''' Trims the SMS sender name and accepts it when empty. Otherwise it rejects the name if it is
    ''' longer than 20 characters, contains @, or Test_Email_Format with -1 returns -1. For example,
    ''' Church Office is 13 characters with no @, so it passes unless the format test returns -1.
    ''' </summary>
    Private Sub sms_name_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles sms_name.Validating
        Dim int_err As Integer
        sms_name.Text = Trim(sms_name.Text)
        If Len(sms_name.Text) = 0 Then Exit Sub
        If Len(sms_name.Text) > 20 Then int_err = -1
        If InStr(sms_name.Text, "@") > 0 Then int_err = -1
        If Len(Trim(sms_name.Text)) > 0 Then
            If Test_Email_Format(Trim(sms_name.Text), -1) = -1 Then int_err = -1
        End If
        If int_err = -1 Then
            Sms_Setup_Message.ShowDialog()
            ' Cancelling validation keeps focus in sms_name until the text is corrected or
            ' cleared.
            e.Cancel = True
            Exit Sub
        End If
        If Len(sms_name.Text) > 20 Then sms_name.Text = Left1(sms_name.Text, 20)
    End Sub

    Private Sub Address_book_option_CheckedChanged(sender As Object, e As EventArgs) Handles Address_book_option.CheckedChanged
        If loaded = 0 Then Exit Sub
        startup_table_change = -1
    End Sub

    ''' <summary>
    ''' Applies settings for the provider chosen in Email_Providers, which is read back from PassA.
    ''' An empty PassA leaves every field untouched.
    ''' </summary>
    Private Sub Btn_Common_Click(sender As Object, e As EventArgs) Handles Btn_Common.Click
        Dim nocommon As Integer
        Email_Providers.ShowDialog()
        If Len(PassA) > 0 Then
            smtp.Text = PassA
            ' The match ignores case because UCase is applied before the substring search. For
            ' example, smtp.gmail.com becomes SMTP.GMAIL.COM, which contains GMAIL.
            If InStr(UCase(PassA), "GMAIL") > 0 Then
                'SMTP.gmail.com, SSL Mode, port 465, username = gmail address, password = gmail password.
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
                ' nocommon = -1 records that a known provider matched, so the Office 365 and
                ' default branches below are skipped.
                nocommon = -1
            End If
            If nocommon = 0 AndAlso InStr(UCase(PassA), "SMTP.OFFICE365.COM") > 0 Then
                Server_Authentication.Checked = True
                Auto_Port_SSL.Checked = False
                SSL_Mode.Checked = True
                ' Office 365 is set to port 587 with the same SSL option index 3 used for Gmail.
                ' The Office 365 branch doesn't show the Gmail message or dialog.
                Port.Text = 587
                SSL_Option.SelectedIndex = 3
                Email_Address.Enabled = False
                Email_Address.Text = Mail_User_Name.Text
                nocommon = -1
            End If
            ' For any other server, the fields fall back to port 25 with automatic port/SSL, and
            ' SSL, authentication and chunking are all turned off.
            If nocommon = 0 Then
                SSL_Option.SelectedIndex = -1
                Email_Address.Enabled = True
                Port.Text = 25
                Auto_Port_SSL.Checked = True
                SSL_Mode.Checked = False
                Server_Authentication.Checked = False
                Mail_Authentication.Checked = False
                Chunking.Checked = False
            End If
            'SMTP.office365.com, StartTLS, port 587, username = office 365 address, password = office365 password
        End If
    End Sub
End Class
