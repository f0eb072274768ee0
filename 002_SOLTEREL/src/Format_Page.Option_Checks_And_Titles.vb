' Reads the format page's option controls into shared format settings, and handles tab titles, the
' title list and logo selection. Test_Suppress, test_misc and Test_Header each copy control state
' into variables declared outside this file, using -1 for on and 0 for off. Whenever they find a
' non-default option they set Format_Page_Active to -1, and within this file only the Clear
' handler sets it back to 0. The Clear handler resets those variables and controls, then runs the
' load and setup routines in a fixed order. Title list edits raise Title_change and logo actions
' raise logo_change, while selecting a logo loads its .plg file from Logo_Path into current_logo.
Imports System.IO
Partial Public Class Format_Page
    Inherits System.Windows.Forms.Form

#Region "formatting section and page"
    ''' <summary>
    ''' Stops at the first checked suppress box or the first checked list box that has any ticked
    ''' item. Every hit stores the same two values, so the order of the checks only affects how many
    ''' are evaluated. If nothing is found, Format_suppress stays 0 and Format_Page_Active keeps
    ''' whatever value it already had.
    ''' </summary>
    Sub Test_Suppress()
        ' Cleared first so that a -1 left by an earlier call does not survive once every suppress
        ' option has been unticked.
        Format_suppress = 0
        If s_f_map.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Suppress_Surname.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If

        If S_All_Birth.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Adult_year_birth.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Child_year_birth.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_middle.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_mobile.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_email.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_b_phone.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_b_email.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_b_fax.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_occupation.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_school_year.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_Surname.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_p_Preferred_Name.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_res.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_postal.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_phone.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_email.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_mobile.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If s_f_fax.Checked = True Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If

        ' For the checked list boxes, one ticked item is enough. An empty list, or one with
        ' nothing ticked, falls through to the next check.
        If Status.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If

        If in_group.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If

        If Ministry.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If medical.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Relationship.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If in_date.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Flexi.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Sms_list.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If Email_List.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If fm_Group.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
        If fm_date.CheckedItems.Count > 0 Then
            Format_suppress = -1
            Format_Page_Active = -1
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Unlike Test_Suppress, every option is evaluated with no early exit, and each flag is written
    ''' in both branches so it reflects the current control state. Format_Page_Active is only ever
    ''' raised here, never cleared.
    ''' </summary>
    Sub test_misc()
        If Add_Space.Checked = True Then
            ' Holds the separator text itself rather than a flag: a single space when ticked, an
            ' empty string otherwise.
            Add_Space_String = " "
            Format_Page_Active = -1
        Else
            Add_Space_String = ""
        End If
        If Include_Title.Checked = True Then
            Format_include_Title = -1
            Format_Page_Active = -1
        Else
            Format_include_Title = 0
        End If
        ' The logic is inverted. Ticking Include_page_break stores 0 in Report_Keep_together, and
        ' unticking it stores -1.
        If Include_page_break.Checked = True Then
            Report_Keep_together = 0
            Format_Page_Active = -1
        Else
            Report_Keep_together = -1
        End If
        ' With a forced break on, After_record picks the mode: record mode gives record -1 and
        ' alpha 0, otherwise alpha -1 and record 0. With it off, all three values are 0.
        If force_break_between_records.Checked = True Then
            Format_Forced_page_break = -1
            If After_record.Checked = True Then
                Format_forced_page_break_record = -1
                Format_forced_page_break_alpha = 0
                Format_Page_Active = -1
            Else
                Format_forced_page_break_record = 0
                Format_forced_page_break_alpha = -1
                Format_Page_Active = -1
            End If
        Else
            Format_Forced_page_break = 0
            Format_forced_page_break_alpha = 0
            Format_forced_page_break_record = 0
        End If
        If suppress_page_numbering.Checked = True Then
            format_suppress_page_numbering = -1
            Format_Page_Active = -1
        Else
            format_suppress_page_numbering = 0
        End If
        If hide_title.Checked = True Then
            Format_hide_title = -1
            Format_Page_Active = -1
        Else
            Format_hide_title = 0
        End If
        If hide_header.Checked = True Then
            format_hide_header = -1
            Format_Page_Active = -1
        Else
            format_hide_header = 0
        End If
        If Hide_footer.Checked = True Then
            format_hide_footer = -1
            Format_Page_Active = -1
        Else
            format_hide_footer = 0
        End If
        If Replace_header_title.Checked = True Then
            format_replace_header_title = -1
            format_header_title = Trim(new_title.Text)
            Format_Page_Active = -1
        Else
            ' Only the flag is cleared here, so format_header_title keeps the text stored by an
            ' earlier call.
            format_replace_header_title = 0
        End If
        If Add_Alphabetical.Checked = True Then
            ' Positions are 0 for left, 1 for middle and 2 for right. If none of the three buttons
            ' is checked, the earlier position value remains.
            If alpha_left.Checked = True Then format_add_alphabetical_position = 0
            If alpha_middle.Checked = True Then format_add_alphabetical_position = 1
            If alpha_right.Checked = True Then format_add_alphabetical_position = 2
            ' The size comes from ComboItemD for the selected index, and the font and colour names
            ' come from the Font_Display and Alpha_colour controls via the two Get_ helpers.
            format_add_alphabetical_font_size = ComboItemD(alpha_font, alpha_font.SelectedIndex)
            format_add_alphabetical_font_name = Get_Font_Name(Font_Display)
            alpha_format_colour = Get_Color_Name(Alpha_colour)
            If alpha_bold.Checked = True Then format_add_alphabetical_bold = -1 Else format_add_alphabetical_bold = 0
            If Alpha_Italic.Checked = True Then format_add_alphabetical_italic = -1 Else format_add_alphabetical_italic = 0
            If Alpha_underline.Checked = True Then format_add_alphabetical_underline = -1 Else format_add_alphabetical_underline = 0
            format_add_alphabetical = -1
            Format_Page_Active = -1
        Else
            ' When the option is off, only the master flag is cleared. The size, name, colour and
            ' style values keep whatever they held before.
            format_add_alphabetical = 0
        End If
        ' Follows the same pattern as the alphabetical block. The detail values are written only
        ' when the option is ticked, and only format_add_object_font is cleared when it is not.
        If Change_object_font.Checked = True Then
            format_add_object_font_size = ComboItemD(object_font, object_font.SelectedIndex)
            format_add_object_font_name = Get_Font_Name(Object_font_name)
            object_format_colour = Get_Color_Name(Object_colour)
            If object_bold.Checked = True Then format_add_object_font_bold = -1 Else format_add_object_font_bold = 0
            If Object_italic.Checked = True Then format_add_object_font_italic = -1 Else format_add_object_font_italic = 0
            If object_underline.Checked = True Then format_add_object_font_underline = -1 Else format_add_object_font_underline = 0
            format_add_object_font = -1
            Format_Page_Active = -1
        Else
            format_add_object_font = 0
        End If
    End Sub

    ''' <summary>
    ''' Index 0 of each combo is the default entry. Any higher index is stored directly as the
    ''' format code and marks the page active. For example, Surname_Format at index 2 gives
    ''' Text_Format_Surname = 2, while index 0 or no selection (-1) gives 0.
    ''' </summary>
    Sub Test_Header()
        If Surname_Format.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Surname = Surname_Format.SelectedIndex
        Else
            Text_Format_Surname = 0
        End If
        If Given_Format.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Given = Given_Format.SelectedIndex
        Else
            Text_Format_Given = 0
        End If
        If Title_format.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Title = Title_format.SelectedIndex
        Else
            Text_Format_Title = 0
        End If
        If Residential_format.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Residential = Residential_format.SelectedIndex
        Else
            Text_Format_Residential = 0
        End If
        If Suburb_Format.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Res_Suburb = Suburb_Format.SelectedIndex
        Else
            Text_Format_Res_Suburb = 0
        End If
        If Residential_State_Country.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Res_State_Country = Residential_State_Country.SelectedIndex
        Else
            Text_Format_Res_State_Country = 0
        End If
        If Postal_address.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Postal = Postal_address.SelectedIndex
        Else
            Text_Format_Postal = 0
        End If
        If Postal_suburb.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Pos_Suburb = Postal_suburb.SelectedIndex
        Else
            Text_Format_Pos_Suburb = 0
        End If
        If postal_country.SelectedIndex > 0 Then
            Format_Page_Active = -1
            Text_Format_Pos_State_Country = postal_country.SelectedIndex
        Else
            Text_Format_Pos_State_Country = 0
        End If
    End Sub

#End Region

#Region "Tabpage processing"

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        ' Help is looked up by the form's Tag value.
        LoadHelpButton(Me.Tag)
    End Sub


    ''' <summary>
    ''' Select_Tab runs first with current_tab, and the Select Case below reads current_tab
    ''' afterwards. Each case appends a suffix to Title listing the report kinds the tab applies to,
    ''' and sets whether a default can be saved for it.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        Select_Tab(TabControl, Title, Item_list, current_tab)
        Select Case current_tab
            Case 0
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports - Analysis Reports )"
                Else
                    Adder = ""
                End If
                ' This check runs after the mode check, so for receipt reports it overrides the
                ' suffix even when Format_Window_Mode is not 0. For example, tab 0 in mode 1 for a
                ' receipt report still gets the receipt suffix.
                If Financial_Receipt_report = True Then Adder = " ( Standard Reports - Custom Receipt Reports )"
                ' Appends to whatever text Title holds once Select_Tab has run.
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = True
                Default_description.Text = "Save Title Default"
            Case 1
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports - Analysis Reports )"
                Else
                    Adder = ""
                End If
                If Financial_Receipt_report = True Then Adder = " ( Standard Reports - Custom Receipt Reports )"
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = True
                Default_description.Text = "Save Vision Default"
            Case 2
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Analysis Reports )"
                Else
                    Adder = ""
                End If
                ' For tab 2, receipt reports get " ( Standard Reports Only )", replacing the
                ' mode-0 suffix that was chosen just above.
                If Financial_Receipt_report = True Then Adder = " ( Standard Reports Only )"
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = True
                Default_description.Text = "Save Logo Default"
            ' Tabs 3 to 6 have no default to save, so the button is disabled and its label
            ' blanked. These tabs also ignore Financial_Receipt_report.
            Case 3
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = False
                Default_description.Text = ""
            Case 4
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = False
                Default_description.Text = ""
            Case 5
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = False
                Default_description.Text = ""
            Case 6
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = False
                Default_description.Text = ""
            Case 7
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports Only )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                ' Tab 7 shows a suffix only in mode 0, yet it still allows a portrait default to
                ' be saved.
                btn_save_default.Enabled = True
                Default_description.Text = "Save Portrait Default"
            Case 8
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports - Analysis Reports )"
                Else
                    Adder = ""
                End If
                If Financial_Receipt_report = True Then Adder = " ( Standard Reports - Custom Receipt Reports )"
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = True
                Default_description.Text = "Save Background Default"
            Case 9
                Dim Adder As String
                ' Tab 9 uses Or, so either mode 0 or a receipt report gives the "Standard Reports
                ' Only" suffix. Only a non-zero mode that is not a receipt report leaves the title
                ' unchanged.
                If Format_Window_Mode = 0 Or Financial_Receipt_report = True Then
                    Adder = " ( Standard Reports Only )"
                Else
                    Adder = ""
                End If
                Title.Text = Title.Text + Adder
                btn_save_default.Enabled = True
                Default_description.Text = "Save Report Settings Default"
            Case 10
                Dim Adder As String
                If Format_Window_Mode = 0 Then
                    Adder = " ( Standard Reports - Custom Reports - Analysis Reports )"
                Else
                    Adder = ""
                End If
                If Financial_Receipt_report = True Then Adder = " ( Standard Reports - Custom Receipt Reports )"
                Title.Text = Title.Text + Adder
                ' Tab 10 follows the suffix rules of tabs 0, 1 and 8 but has nothing to save as a
                ' default.
                btn_save_default.Enabled = False
                Default_description.Text = ""
        End Select
    End Sub

    Private Sub ToolStripButton1_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Clear.Click
        ' With On Error Resume Next, any statement that raises is skipped and the rest of the
        ' reset still runs, including the setup calls at the end.
        On Error Resume Next
        current_logo.Image = Nothing
        current_watermark.Image = Nothing
        ' Within this file, this is the only place Format_Page_Active goes back to 0.
        Format_Page_Active = 0
        Water_mark_image.Items.Clear()
        Logo_listbox.Items.Clear()
        Include_text_water.Checked = False
        Text_Format_Surname = 0
        Text_Format_Given = 0
        Text_Format_Title = 0
        Text_Format_Residential = 0
        Text_Format_Res_Suburb = 0
        Text_Format_Res_State_Country = 0
        Text_Format_Postal = 0
        Text_Format_Pos_Suburb = 0
        Text_Format_Pos_State_Country = 0

        ' Index 0 is the entry that Test_Header treats as no format, so these lines match the
        ' zeroed Text_Format values above. On an empty combo the assignment raises, and that error
        ' is skipped.
        Surname_Format.SelectedIndex = 0
        Given_Format.SelectedIndex = 0
        Title_format.SelectedIndex = 0
        Residential_format.SelectedIndex = 0
        Suburb_Format.SelectedIndex = 0
        Residential_State_Country.SelectedIndex = 0
        Postal_address.SelectedIndex = 0
        Postal_suburb.SelectedIndex = 0
        postal_country.SelectedIndex = 0
        Text_Format_Pos_State_Country = 0
        h_preffer_name.Checked = False
        h_title.Checked = False
        h_birth.Checked = False
        h_middle.Checked = False
        h_other_surname.Checked = False
        h_occupation.Checked = False
        h_res_address.Checked = False
        h_postal_address.Checked = False
        h_p_email.Checked = False
        h_f_email.Checked = False
        h_B_email.Checked = False
        h_f_fax.Checked = False
        h_b_fax.Checked = False
        h_f_phone.Checked = False
        h_f_mobile.Checked = False
        h_p_mobile.Checked = False
        h_b_mobile.Checked = False
        ' Clears every suppress checkbox that Test_Suppress inspects, together with
        ' Suppress_Surname and s_f_map below. That pairs with Format_suppress being reset to 0.
        S_All_Birth.Checked = False
        Adult_year_birth.Checked = False
        Child_year_birth.Checked = False
        s_middle.Checked = False
        s_p_mobile.Checked = False
        s_p_email.Checked = False
        s_p_b_phone.Checked = False
        s_b_email.Checked = False
        s_b_fax.Checked = False
        s_p_occupation.Checked = False
        s_p_school_year.Checked = False
        s_p_Preferred_Name.Checked = False
        s_p_Surname.Checked = False
        s_f_res.Checked = False
        s_f_postal.Checked = False
        s_f_phone.Checked = False
        s_f_email.Checked = False
        s_f_mobile.Checked = False
        s_f_fax.Checked = False
        s_f_map.Checked = False
        Suppress_Surname.Checked = False
        Format_suppress = 0
        ' untag_all is applied to the same eleven checked list boxes that Test_Suppress counts.
        untag_all(Status)
        untag_all(in_group)
        untag_all(Ministry)
        untag_all(medical)
        untag_all(Relationship)
        untag_all(in_date)
        untag_all(Flexi)
        untag_all(Sms_list)
        untag_all(Email_List)
        untag_all(fm_Group)
        untag_all(fm_date)
        ' Runs after all the resets so that stored settings are loaded and the setup routines then
        ' rebuild their sections, in this order, from a cleared form.
        load_format_settings()
        setup_settings()
        setup_portrait()
        setup_watermark()
        setup_title_options()
        setup_logo_data()
        setup_vision()
    End Sub
    Private Sub Format_Page_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The Shown event fires once the form is first displayed, so both flags become -1 only
        ' after loading has finished and the form is on screen.
        Form_Loaded = -1
        loaded = -1
    End Sub
    Private Sub Include_Title_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Include_Title.CheckedChanged

    End Sub
    Private Sub Suppress_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suppress_list.SelectedIndexChanged
        ' Uses the same Select_Tab helper as the main tab list, applied to the suppress tabs and
        ' their own title and index.
        Select_Tab(Suppresses_Tab, suppress_title, Suppress_list, suppress_current_tab)
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Add_Family_Condition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Family_Condition.CheckedChanged
        ' The four family filters can be used only while the family condition is ticked.
        If Add_Family_Condition.Checked = True Then
            f_active.Enabled = True
            F_Privacy.Enabled = True
            F_prospect.Enabled = True
            F_Archive.Enabled = True
        Else
            f_active.Enabled = False
            F_Privacy.Enabled = False
            F_prospect.Enabled = False
            F_Archive.Enabled = False
        End If
    End Sub
    Private Sub Add_individual_Condition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_individual_Condition.CheckedChanged
        ' The six individual filters are enabled or disabled together with the individual
        ' condition.
        If Add_individual_Condition.Checked = True Then
            I_active.Enabled = True
            I_privacy.Enabled = True
            I_prospect.Enabled = True
            I_Archive.Enabled = True
            I_Contact.Enabled = True
            I_decease.Enabled = True
        Else
            I_active.Enabled = False
            I_privacy.Enabled = False
            I_prospect.Enabled = False
            I_Archive.Enabled = False
            I_Contact.Enabled = False
            I_decease.Enabled = False
        End If
    End Sub
    Private Sub btn_title_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_title_save.Click
        ' Input that is empty or only whitespace is rejected with a message before any change is
        ' made.
        If Len(Trim(title_input.Text)) = 0 Then
            MsgBox("Please enter a title first before attempting to Save it", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Len(Trim(title_input.Text)) > 0 Then
            Title_change = -1
            ' With an entry selected, the save replaces that entry in place. With no selection,
            ' the trimmed text is appended to the end of the list.
            If title_list.SelectedIndex > -1 Then
                Dim place As Integer = title_list.SelectedIndex
                ' Replaces the entry by removing it, appending the new text, selecting it,
                ' inserting that selected item at the old position, then dropping the duplicate at
                ' the end. For example, list A,B,C with B selected (place 1) and input X gives
                ' A,C, then A,C,X, then A,X,C,X, then A,X,C.
                title_list.Items.RemoveAt(title_list.SelectedIndex)
                title_list.Items.Add(Trim(title_input.Text))
                title_list.SelectedIndex = title_list.Items.Count - 1
                title_list.Items.Insert(place, title_list.SelectedItem)
                title_list.Items.RemoveAt(title_list.Items.Count - 1)
                ' Selecting the entry fires title_list_SelectedIndexChanged, which copies it into
                ' title_input. The input is then blanked and the selection cleared, and at -1 the
                ' handler leaves the box alone. The result is an empty box with no selection.
                title_list.SelectedIndex = place
                title_input.Text = ""
                title_list.SelectedIndex = -1
            Else
                title_list.Items.Add(Trim(title_input.Text))
                title_input.Text = ""
            End If
        End If
    End Sub

    Private Sub title_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles title_list.SelectedIndexChanged
        ' Selecting an entry loads it into the input box so a later save replaces it. A selection
        ' of -1 leaves the box as it is.
        If title_list.SelectedIndex > -1 Then title_input.Text = title_list.SelectedItem.ToString
    End Sub

    Private Sub title_input_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles title_input.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from reaching the text box, so it only
            ' triggers the save button.
            e.SuppressKeyPress = True
            Me.btn_title_save.PerformClick()
        End If
    End Sub

    Private Sub title_input_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles title_input.TextChanged

    End Sub

    Private Sub btn_title_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_title_up.Click
        ' Title_change is set only when Move_Up returns True.
        If Move_Up(title_list) = True Then Title_change = -1
    End Sub

    Private Sub btn_title_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_title_down.Click
        If Move_Down(title_list) = True Then Title_change = -1
    End Sub

    Private Sub btn_title_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_title_delete.Click
        ' The confirmation is shown before the selection is checked, so with nothing selected the
        ' user is asked and then nothing happens.
        If MsgBox("Please confirm that you wish to remove the selected title", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
        If title_list.SelectedIndex < 0 Then Exit Sub
        Dim Selected As Integer = title_list.SelectedIndex
        title_list.Items.RemoveAt(title_list.SelectedIndex)
        If title_list.Items.Count > 0 Then
            ' After the removal, the previous entry is selected. For example, deleting index 3
            ' selects index 2, while deleting index 0 forces Selected to 1 so that index 0 is
            ' selected. That selection also refills title_input through the SelectedIndexChanged
            ' handler.
            If Selected = 0 Then Selected = 1
            title_list.SelectedIndex = Selected - 1
        Else
            ' When the list is now empty, no selection event refills the box, so it is blanked
            ' here.
            title_input.Text = ""
        End If
        Title_change = -1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing both the text and the selection means the next save appends a new entry instead
        ' of replacing one.
        title_input.Text = ""
        title_list.SelectedIndex = -1
    End Sub
#End Region

#Region "Logo Processing"
    Private Sub Include_logo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Include_logo.CheckedChanged
        ' logo_change is raised on every toggle, whether the logo is being switched on or off.
        logo_change = -1
        If Include_logo.Checked = True Then
            Logo_listbox.Enabled = True
            btn_add_logo.Enabled = True
            btn_delete_logo.Enabled = True
            Label12.Enabled = True
            Label13.Enabled = True
            r_auto.Enabled = True
            r_small.Enabled = True
            r_medium.Enabled = True
            r_Large.Enabled = True
        Else
            Logo_listbox.Enabled = False
            btn_add_logo.Enabled = False
            btn_delete_logo.Enabled = False
            Label12.Enabled = False
            Label13.Enabled = False
            r_auto.Enabled = False
            r_small.Enabled = False
            r_medium.Enabled = False
            r_Large.Enabled = False
        End If
    End Sub
#End Region

#Region "Watermark processing"
    Private Sub Include_page_break_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Include_page_break.CheckedChanged
    End Sub
#End Region

#Region "vision"
    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
#End Region

#Region "logo Button"
    Private Sub btn_add_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_logo.Click
        ' On cloud setups the notice is only informational, and the dialog still opens afterwards.
        If Cloud_Active = True Then MsgBox("Logo's are stored locally and do not get uploaded to the Church Office on Cloud." & Carriage_R_D & _
                                           "The Logo saved now will remain saved just on this computer for future use.", MsgBoxStyle.Information, Pc)

        pass1 = 0
        Logo_Image.ShowDialog()
        ' Once the modal Logo_Image dialog closes, the list is rebuilt from the .plg files in
        ' Logo_Path, so a logo saved in the dialog shows up at once.
        Logo_listbox.Items.Clear()
        Load_File_Names(Logo_listbox, Logo_Path, "*.plg")
    End Sub

    Private Sub Logo_listbox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Logo_listbox.SelectedIndexChanged
        If Logo_listbox.SelectedIndex > -1 Then
            logo_change = -1
            ' List entries hold names without the extension, and the path is built by plain
            ' concatenation, so Logo_Path has to end with a separator. For example, an entry Crest
            ' becomes Logo_Path & "Crest.plg".
            Dim fileName As String = Logo_Path & Logo_listbox.Items.Item(Logo_listbox.SelectedIndex).ToString & ".plg"
            Try
                Using stream As New System.IO.FileStream(fileName, FileMode.Open, FileAccess.Read)
                    Using Loaded_Image As Image = System.Drawing.Image.FromStream(stream)
                        ' The image is copied into a new Bitmap because an image from
                        ' Image.FromStream needs its stream left open. The copy lets both Using
                        ' blocks dispose the stream and the original, which frees the file.
                        current_logo.Image = New Bitmap(Loaded_Image)
                    End Using
                End Using
            Catch ex As Exception
                ' On failure, such as a missing file or data that is not an image, the error is
                ' passed to err and current_logo keeps its previous image.
                err("Logo Load", ex, "", 0)
            End Try
        End If
    End Sub
#End Region


End Class
