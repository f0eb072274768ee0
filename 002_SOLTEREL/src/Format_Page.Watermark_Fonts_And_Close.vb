' Handles the later tabs of the page-format form: removing locally stored logo and background
' images, enabling or disabling dependent controls as options change, and copying control values
' into the shared report settings. Logo files (.plg) and background images (.pwt) both sit under
' Logo_Path, and each list entry is a file name without its extension. Closing runs a chain of
' test_ routines that read every section of the form into shared variables before the form closes.
' Saving defaults runs a similar chain and then writes those variables to row 0 of
' tbl_format_default. Several change handlers write a single setting at once, but only after
' Form_Loaded is set, so filling the controls during load does not overwrite stored values.
Imports SOLTEREL.StartUp_Shutdown
Partial Public Class Format_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected logo's .plg file and takes its entry out of Logo_listbox. If another
    ''' entry with the same text is still in the list, that entry becomes the selection; otherwise
    ''' the preview and Current_logo_file are cleared.
    ''' </summary>
    Private Sub btn_delete_logo_Click(sender As Object, e As EventArgs) Handles btn_delete_logo.Click
        Dim my_result As Integer
        Dim file_name As String
        Dim selected_logo As String
        Dim sub_pos As Integer

        ' Does nothing when no logo is selected, so SelectedIndex is known to be valid below.
        If Logo_listbox.SelectedIndex > -1 Then
            my_result = MsgBox("Please confirm that you wish to delete this logo image", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            ' Any answer other than No goes ahead. With a Yes/No box, only Yes reaches this point.
            If my_result <> MsgBoxResult.No Then
                ' remove incase user checks box
                If Cloud_Active = True Then MsgBox("Logo's are stored locally and do not get changed at the Church Office on Cloud." & Carriage_R_D & "The Logo removed now will remain removed on this computer.", MsgBoxStyle.Information, Pc)

                ' The preview is emptied and repainted, and pending UI messages are processed,
                ' before the file is touched.
                current_logo.Image = Nothing
                current_logo.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' The path is rebuilt from the list text, e.g. an entry "Crest" gives Logo_Path &
                ' "Crest.plg".
                file_name = Logo_Path & Logo_listbox.Items(Logo_listbox.SelectedIndex).ToString & ".plg"
                Try

                    ' A file that is already gone is not an error here: the list entry is still
                    ' removed below.
                    If System.IO.File.Exists(file_name) Then
                        System.IO.File.Delete(file_name)
                    End If
                    ' The name is taken before RemoveAt, because the removal shifts the indexes
                    ' and clears the selection.
                    selected_logo = Logo_listbox.Items(Logo_listbox.SelectedIndex).ToString
                    Logo_listbox.Items.RemoveAt(Logo_listbox.SelectedIndex)
                    Logo_listbox.SelectedIndex = -1
                    ' Searches the shortened list for another entry with the same text. my_result
                    ' is reused as the loop index because the dialog answer is no longer needed.
                    For my_result = 0 To Logo_listbox.Items.Count - 1
                        If Logo_listbox.Items(my_result).ToString = selected_logo Then
                            Logo_listbox.SelectedIndex = my_result
                            ' sub_pos is an Integer, so True is stored as -1; the later test
                            ' against False compares it with 0.
                            sub_pos = True
                            Exit For
                        End If
                    Next my_result
                    ' With no matching entry left, nothing stays selected, so the preview and the
                    ' stored logo file name are both emptied.
                    If sub_pos = False Then
                        current_logo.Image = Nothing
                        Current_logo_file = ""
                    End If
                Catch ex As Exception
                    ' Any exception from the delete or the list update ends up here. The message
                    ' puts it down to a file lock held by Windows.
                    MsgBox("Unable to remove this logo as Windows has a lock on, this can occur if another user is using this logo in a report or another program has it open." & Carriage_R_D & "If nobody else is using this logo and no other program has it open then reboot Windows to remove this lock Windows has on it.", MsgBoxStyle.Information, Pc)
                End Try
            End If
        End If
    End Sub

    Private Sub Vision_header_CheckedChanged(sender As Object, e As EventArgs) Handles Vision_header.CheckedChanged

    End Sub

    ''' <summary>
    ''' Panel3 holds the footer formatting controls and is usable only while the footer vision
    ''' option is ticked.
    ''' </summary>
    Private Sub Vision_footer_CheckedChanged(sender As Object, e As EventArgs) Handles Vision_footer.CheckedChanged
        If Vision_footer.Checked = False Then
            Panel3.Enabled = False
        Else
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub thin_line_CheckedChanged(sender As Object, e As EventArgs) Handles thin_line.CheckedChanged

    End Sub

    Private Sub thick_line_CheckedChanged(sender As Object, e As EventArgs) Handles thick_line.CheckedChanged

    End Sub

    ''' <summary>
    ''' Any edit, typed or made in code, raises vision_change.
    ''' </summary>
    Private Sub Vision_text_TextChanged(sender As Object, e As EventArgs) Handles Vision_text.TextChanged
        vision_change = True
    End Sub

    ''' <summary>
    ''' Opens the shared Logo_Image dialog modally with pass1 set to 1, then rebuilds the background
    ''' list once the dialog closes.
    ''' </summary>
    Private Sub btn_add_water_mark_Click(sender As Object, e As EventArgs) Handles btn_add_water_mark.Click
        pass1 = 1
        If Cloud_Active = True Then MsgBox("Background images are stored locally and do not get uploaded to the Church Office on Cloud." & Carriage_R_D & "The Background image saved now will remain saved just on this computer for future use.", MsgBoxStyle.Information, Pc)
        Logo_Image.ShowDialog()
        ' The list is cleared before reloading so entries are not doubled. Only *.pwt files in
        ' Logo_Path are listed, which keeps logos (.plg) out of this list.
        Water_mark_image.Items.Clear()
        Common_File.Load_File_Names(Water_mark_image, Logo_Path, "*.pwt")

    End Sub

    ''' <summary>
    ''' Both watermark panels follow the Include_watermark tick together.
    ''' </summary>
    Private Sub Include_watermark_CheckedChanged(sender As Object, e As EventArgs) Handles Include_watermark.CheckedChanged
        If Include_watermark.Checked = False Then
            watermark_panel.Enabled = False
            Panel1.Enabled = False
        Else
            watermark_panel.Enabled = True
            Panel1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen background image into the preview and records its name in
    ''' Current_watermark_file as the selection changes.
    ''' </summary>
    Private Sub Water_mark_image_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Water_mark_image.SelectedIndexChanged
        Dim file_name As String
        Dim PathToImageFile As System.IO.FileStream

        If Water_mark_image.SelectedIndex > -1 Then
            ' The watermark choice sets logo_change, the same flag a logo change would use.
            logo_change = True
            Current_watermark_file = Water_mark_image.Items(Water_mark_image.SelectedIndex).ToString
            file_name = Logo_Path & Water_mark_image.Items(Water_mark_image.SelectedIndex).ToString & ".pwt"
            ' The stream is opened before the Try, so only the image decode and copy are covered
            ' by the Finally that closes it.
            PathToImageFile = New System.IO.FileStream(file_name, IO.FileMode.Open, IO.FileAccess.Read)
            Try
                Using loaded_image As Image = Image.FromStream(PathToImageFile)
                    ' GDI+ needs the source stream for as long as an image made by FromStream is
                    ' alive. Copying it into a new Bitmap lets both the stream and the decoded
                    ' image be released here, while the preview keeps only the copy.
                    Current_watermark.Image = New Bitmap(loaded_image)
                End Using
            Finally
                PathToImageFile.Close()
                PathToImageFile.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like the logo delete, but acts on Water_mark_image, the .pwt extension, the watermark
    ''' preview and Current_watermark_file.
    ''' </summary>
    Private Sub btn_delete_watermark_Click(sender As Object, e As EventArgs) Handles btn_delete_watermark.Click
        Dim my_result As Integer
        Dim file_name As String
        Dim selected_logo As String
        Dim sub_pos As Integer

        If Water_mark_image.SelectedIndex > -1 Then
            my_result = MsgBox("Please confirm that you wish to delete this watermark image", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If my_result <> MsgBoxResult.No Then
                ' remove incase user checks box
                If Cloud_Active = True Then MsgBox("Background images are stored locally and do not get changed at the Church Office on Cloud." & Carriage_R_D & "The Logo removed now will remain removed on this computer.", MsgBoxStyle.Information, Pc)

                current_watermark.Image = Nothing
                current_watermark.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' e.g. the entry "Cross" maps to Logo_Path & "Cross.pwt".
                file_name = Logo_Path & Water_mark_image.Items(Water_mark_image.SelectedIndex).ToString & ".pwt"
                Try

                    If System.IO.File.Exists(file_name) Then
                        System.IO.File.Delete(file_name)
                    End If
                    selected_logo = Water_mark_image.Items(Water_mark_image.SelectedIndex).ToString
                    Water_mark_image.Items.RemoveAt(Water_mark_image.SelectedIndex)
                    Water_mark_image.SelectedIndex = -1
                    ' If an identical entry remains, selecting it fires
                    ' Water_mark_image_SelectedIndexChanged, which reloads that file into the
                    ' preview and sets Current_watermark_file again.
                    For my_result = 0 To Water_mark_image.Items.Count - 1
                        If Water_mark_image.Items(my_result).ToString = selected_logo Then
                            Water_mark_image.SelectedIndex = my_result
                            sub_pos = True
                            Exit For
                        End If
                    Next my_result
                    ' When no duplicate was found, the stored watermark name is blanked, so a
                    ' later save or close does not point at the deleted file.
                    If sub_pos = False Then
                        current_watermark.Image = Nothing
                        Current_watermark_file = ""
                    End If
                Catch ex As Exception
                    MsgBox("Unable to remove this background image as Windows has a lock on, this can occur if another user is using this background image in a report or another program has it open." & Carriage_R_D & "If nobody else is using this background image and no other program has it open then reboot Windows to remove this lock Windows has on it.", MsgBoxStyle.Information, Pc)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignored while the form is still loading. Ticking "all pages" disables the page list and its
    ''' labels, because a page list only matters when the watermark is not on every page.
    ''' </summary>
    Private Sub page_display_CheckedChanged(sender As Object, e As EventArgs) Handles page_display.CheckedChanged
        If Form_Loaded = False Then Exit Sub
        If page_display.Checked = True Then
            Label28.Enabled = False
            watermark_print_on_pages.Enabled = False
            Label29.Enabled = False
            ' test_back_image works out water_all_pages again from the same box on close, so this
            ' early write only keeps the variable current while the form is open.
            water_all_pages = 1
        Else
            Label28.Enabled = True
            watermark_print_on_pages.Enabled = True
            Label29.Enabled = True
            water_all_pages = 0
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes for the page list. Hyphen (45), comma (44) and backspace (8) are always
    ''' let through, and of the rest only digits 48-57 are kept, so text such as "1,3-5" can be
    ''' typed. Pasted text does not pass through this filter.
    ''' </summary>
    Private Sub watermark_print_on_pages_KeyPress(sender As Object, e As KeyPressEventArgs) Handles watermark_print_on_pages.KeyPress
        If Asc(e.KeyChar) <> 45 And Asc(e.KeyChar) <> 44 And Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies every section of the form into the shared settings, then closes the form.
    ''' </summary>
    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click

        ' The flag is cleared before the tests run so that test_hidden, which runs after it, can
        ' set it back to True when a field is marked hidden.
        Format_Page_Active = False
        test_vision()
        test_back_image()
        test_logo()
        test_title()
        test_hidden()
        Test_Header()
        test_misc()
        Test_Suppress()
        test_condition()
        test_report_keep_together()
        test_text_watermark()

        ' The form closes only after all the routines above have run.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Reads the vision statement and the footer formatting controls into the vision_ and
    ''' footer_vision_ variables.
    ''' </summary>
    Sub test_vision()
        ' When the box shows the security-level message rather than a real statement, the stored
        ' vision is left unchanged. Otherwise the text is stored with outer spaces trimmed.
        If Vision_text.Text <> "Your security level does not allow you to alter the vision statement" Then
            vision = Trim(Vision_text.Text)
        End If
        vision_font = Get_Font_Name(Vision_font_display)
        footer_vision_colour = Get_Color_Name(Vision_format_colour)
        ' The size is taken from the Font_size item at the current index.
        vision_font_size = ComboItemD(Font_size, Font_size.SelectedIndex)
        If Vision_header.Checked = True Then
            vision_reports = True
        Else
            vision_reports = False
        End If

        If Vision_footer.Checked = False Then
            footer_vision_reports = False
        Else
            footer_vision_reports = True
        End If
        If Vision_bold.Checked = True Then
            footer_vision_bold = True
        Else
            footer_vision_bold = False
        End If
        If Vision_italic.Checked = True Then
            footer_vision_italic = True
        Else
            footer_vision_italic = False
        End If
        If vision_underline.Checked = True Then
            footer_vision_underline = True
        Else
            footer_vision_underline = False
        End If
        ' The alignment is coded left 0, middle 1, right 2. If no radio is checked, the previous
        ' value stays.
        If alignment_left.Checked = True Then footer_vision_alignment = 0
        If alignment_middle.Checked = True Then footer_vision_alignment = 1
        If alignment_right.Checked = True Then footer_vision_alignment = 2

        ' The thin-line setting is written as 0 when unticked and as True when ticked; the thick
        ' line is written as False or True.
        If thin_line.Checked = False Then
            footer_vision_line = 0
        Else
            footer_vision_line = True
        End If
        If thick_line.Checked = False Then
            footer_vision_thick_line = False
        Else
            footer_vision_thick_line = True

        End If

    End Sub

    ''' <summary>
    ''' Reads the logo options. title_logo_mode is 1 or 0, and Logo_size runs from auto 0 through
    ''' small 1, medium 2 to large 3.
    ''' </summary>
    Sub test_logo()
        If Include_logo.Checked = True Then
            title_logo_mode = 1
        Else
            title_logo_mode = 0
        End If

        If r_auto.Checked = True Then Logo_size = 0
        If r_small.Checked = True Then Logo_size = 1
        If r_medium.Checked = True Then Logo_size = 2
        If r_Large.Checked = True Then Logo_size = 3

        ' With nothing selected, Current_logo_file keeps its value, which may be the empty string
        ' left by a delete.
        If Logo_listbox.SelectedIndex > -1 Then
            Current_logo_file = Logo_listbox.Items(Logo_listbox.SelectedIndex).ToString
        End If

    End Sub

    ''' <summary>
    ''' Reads the background-image options into the water_ variables. The include and transparent
    ''' flags are stored as 1 or 0, not as Booleans.
    ''' </summary>
    Sub test_back_image()

        If Include_watermark.Checked = True Then
            water_mode = 1
        Else
            water_mode = 0
        End If
        ' As with the logo, the file name changes only when there is a selection.
        If Water_mark_image.SelectedIndex > -1 Then
            Current_watermark_file = Water_mark_image.Items(Water_mark_image.SelectedIndex).ToString
        End If
        ' Position and size mode are stored as the raw combo indexes, so -1 is saved if nothing is
        ' chosen.
        water_position = watermark_position.SelectedIndex
        Water_sizemode = watermark_sizemode.SelectedIndex
        If page_display.Checked = True Then
            water_all_pages = 1
        Else
            water_all_pages = 0
        End If
        ' The page list is stored as typed, e.g. "1,3-5", even when "all pages" is ticked.
        Water_pageorder = watermark_print_on_pages.Text
        If watermark_Transparent.Checked = True Then
            water_Transparent = 1
        Else
            water_Transparent = 0
        End If


    End Sub

    ''' <summary>
    ''' Turns each title check box into a 1 or 0 mode flag and reads the custom report title.
    ''' </summary>
    Sub test_title()

        If include_Date.Checked = True Then
            title_date_mode = 1
        Else
            title_date_mode = 0
        End If
        If Include_church_name.Checked = True Then
            title_church_mode = 1
        Else
            title_church_mode = 0
        End If

        If include_conditions.Checked = True Then
            title_Conditions_mode = 1
        Else
            title_Conditions_mode = 0
        End If

        If Include_filters.Checked = True Then
            title_filter_mode = 1
        Else
            title_filter_mode = 0
        End If
        If include_more.Checked = True Then
            title_more_mode = 1
        Else
            title_more_mode = 0
        End If
        If Include_data.Checked = True Then
            title_data_mode = 1
        Else
            title_data_mode = 0
        End If
        If Include_tag.Checked = True Then
            title_tag_mode = 1
        Else
            title_tag_mode = 0
        End If
        ' A title of only spaces counts as none and is stored as the empty string. Any other title
        ' is stored untrimmed.
        If Len(Trim(title_input.Text)) > 0 Then
            Report_title = title_input.Text
        Else
            Report_title = ""
        End If

    End Sub

    ''' <summary>
    ''' Copies each hide-field box into its Hidden_ flag. Any ticked box also sets
    ''' Format_Page_Active, which ToolStripButton_Close_Click has just cleared.
    ''' </summary>
    Sub test_hidden()
        If h_preffer_name.Checked = True Then
            Format_Page_Active = True
            Hidden_Prefer_Given = True
        Else
            Hidden_Prefer_Given = False
        End If
        If h_title.Checked = True Then
            Format_Page_Active = True
            Hidden_Title = True
        Else
            Hidden_Title = False
        End If
        If h_birth.Checked = True Then
            Format_Page_Active = True
            Hidden_Birth = True
        Else
            Hidden_Birth = False
        End If
        If h_middle.Checked = True Then
            Format_Page_Active = True
            Hidden_middle = True
        Else
            Hidden_middle = False
        End If
        If h_other_surname.Checked = True Then
            Format_Page_Active = True
            Hidden_Other_surname = True
        Else
            Hidden_Other_surname = False
        End If
        If h_occupation.Checked = True Then
            Format_Page_Active = True
            Hidden_occupation = True
        Else
            Hidden_occupation = False
        End If
        If h_res_address.Checked = True Then
            Format_Page_Active = True
            Hidden_Res_address = True
        Else
            Hidden_Res_address = False
        End If
        If h_postal_address.Checked = True Then
            Format_Page_Active = True
            Hidden_postal_address = True
        Else
            Hidden_postal_address = False
        End If
        If h_p_email.Checked = True Then
            Format_Page_Active = True
            Hidden_personal_email = True
        Else
            Hidden_personal_email = False
        End If
        If h_f_email.Checked = True Then
            Format_Page_Active = True
            Hidden_Family_Email = True
        Else
            Hidden_Family_Email = False
        End If
        If h_B_email.Checked = True Then
            Format_Page_Active = True
            Hidden_Bussiness_email = True
        Else
            Hidden_Bussiness_email = False
        End If
        If h_f_fax.Checked = True Then
            Format_Page_Active = True
            Hidden_Family_Fax = True
        Else
            Hidden_Family_Fax = False
        End If
        If h_b_fax.Checked = True Then
            Format_Page_Active = True
            Hidden_bussiness_fax = True
        Else
            Hidden_bussiness_fax = False
        End If
        If h_f_phone.Checked = True Then
            Format_Page_Active = True
            hidden_family_phone = True
        Else
            hidden_family_phone = False
        End If
        If h_f_mobile.Checked = True Then
            Format_Page_Active = True
            Hidden_family_mobile = True
        Else
            Hidden_family_mobile = False
        End If
        If h_p_mobile.Checked = True Then
            Format_Page_Active = True
            Hidden_personal_phone = True
        Else
            Hidden_personal_phone = False
        End If
        If h_b_mobile.Checked = True Then
            Format_Page_Active = True
            Hidden_bussiness_phone = True
        Else
            Hidden_bussiness_phone = False
        End If

    End Sub
    ''' <summary>
    ''' Reads the text-watermark controls into the Text_Watermark_ variables.
    ''' </summary>
    Private Sub test_text_watermark()
        ' With Resume Next, a failing line is skipped and the rest still run. For example, with no
        ' angle chosen, index -1 throws and Text_Watermark_angle keeps its old value.
        On Error Resume Next

        Text_Watermark_active = Include_text_water.Checked
        Text_Watermark_font = Get_Font_Name(water_font)
        Text_Watermark_font_size = ComboItemD(water_font_size, water_font_size.SelectedIndex)
        Text_Watermark_colour = Get_Color_Name(water_color)
        ' The angle comes from the text of the chosen item through Val, so an item like "45" gives
        ' 45 and non-numeric text gives 0.
        Text_Watermark_angle = Val(water_angle.Items(water_angle.SelectedIndex).ToString)
        Text_Watermark_text = Water_text.Text
    End Sub

    ''' <summary>
    ''' The choice between "after record" and "after alpha" matters only when a forced break is on,
    ''' so both are disabled otherwise.
    ''' </summary>
    Private Sub force_break_between_records_CheckedChanged(sender As Object, e As EventArgs) Handles force_break_between_records.CheckedChanged
        If force_break_between_records.Checked = False Then
            After_record.Enabled = False
            after_alpha.Enabled = False
        Else
            After_record.Enabled = True
            after_alpha.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The replacement title field and its label follow this box.
    ''' </summary>
    Private Sub Replace_header_title_CheckedChanged(sender As Object, e As EventArgs) Handles Replace_header_title.CheckedChanged
        If Replace_header_title.Checked = False Then
            Label20.Enabled = False
            new_title.Enabled = False
        Else
            Label20.Enabled = True
            new_title.Enabled = True
        End If

    End Sub

    Private Sub Add_Alphabetical_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Alphabetical.CheckedChanged
        If Add_Alphabetical.Checked = True Then
            alpha_panel.Enabled = True
        Else
            alpha_panel.Enabled = False
        End If
    End Sub

    Private Sub TabPage19_Click(sender As Object, e As EventArgs) Handles TabPage19.Click

    End Sub

    ''' <summary>
    ''' Hiding the whole header also locks out the title options. Unhiding restores the replacement
    ''' title field only if Replace_header_title is still ticked.
    ''' </summary>
    Private Sub hide_header_CheckedChanged(sender As Object, e As EventArgs) Handles hide_header.CheckedChanged
        If hide_header.Checked = True Then
            Replace_header_title.Enabled = False
            Label20.Enabled = False
            new_title.Enabled = False
            hide_title.Enabled = False
        Else
            Replace_header_title.Enabled = True
            If Replace_header_title.Checked = True Then
                Label20.Enabled = True
                new_title.Enabled = True
            End If
            hide_title.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Page numbering can only be suppressed while the footer is shown.
    ''' </summary>
    Private Sub Hide_footer_CheckedChanged(sender As Object, e As EventArgs) Handles Hide_footer.CheckedChanged
        If Hide_footer.Checked = True Then
            suppress_page_numbering.Enabled = False
        Else
            suppress_page_numbering.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking shows the size warning, unless ignore_message is set, then enables the object font
    ''' panel and moves the focus to the font name.
    ''' </summary>
    Private Sub Change_object_font_CheckedChanged(sender As Object, e As EventArgs) Handles Change_object_font.CheckedChanged
        If Change_object_font.Checked = True Then
            If ignore_message = False Then MsgBox("Caution is advised in using this function as if a font size is selected that is too large the proportions of the report you run will look out of alignment, especially if lines are on the report. Standard reports have been designed using Arial 10 font.", MsgBoxStyle.Information, Pc)
            object_font_panel.Enabled = True
            Object_font_name.Focus()
        Else
            object_font_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hiding the report title locks out title replacement in the same way hide_header does, but
    ''' leaves hide_header alone.
    ''' </summary>
    Private Sub hide_title_CheckedChanged(sender As Object, e As EventArgs) Handles hide_title.CheckedChanged
        If hide_title.Checked = True Then
            Replace_header_title.Enabled = False
            Label20.Enabled = False
            new_title.Enabled = False
        Else
            Replace_header_title.Enabled = True
            If Replace_header_title.Checked = True Then
                Label20.Enabled = True
                new_title.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The font and colour combos are owner-drawn; each DrawItem hands the drawing to
    ''' Common_Font_Colour.
    ''' </summary>
    Private Sub Font_Display_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Font_Display.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_Display.SelectedIndexChanged

    End Sub

    Private Sub Vision_font_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Vision_font_display.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Vision_font_display, sender, e)
    End Sub

    Private Sub Vision_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Vision_font_display.SelectedIndexChanged

    End Sub

    Private Sub alpha_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles alpha_font.SelectedIndexChanged

    End Sub

    Private Sub Object_font_name_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Object_font_name.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Object_font_name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Object_font_name.SelectedIndexChanged

    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged

    End Sub

    Private Sub TabPage8_Click(sender As Object, e As EventArgs) Handles TabPage8.Click

    End Sub

    Private Sub Vision_italic_CheckedChanged(sender As Object, e As EventArgs) Handles Vision_italic.CheckedChanged

    End Sub

    Private Sub vision_underline_CheckedChanged(sender As Object, e As EventArgs) Handles vision_underline.CheckedChanged

    End Sub

    Private Sub Vision_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Vision_format_colour.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Alpha_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Alpha_colour.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    ''' <summary>
    ''' The colour name is stored as soon as it changes, but only after loading, so setting the
    ''' combo during load does not count as a change.
    ''' </summary>
    Private Sub Alpha_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alpha_colour.SelectedIndexChanged
        If Form_Loaded Then
            alpha_format_colour = Get_Color_Name(Alpha_colour)
        End If
    End Sub

    Private Sub Object_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Object_colour.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Object_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Object_colour.SelectedIndexChanged
        If Form_Loaded Then
            object_format_colour = Get_Color_Name(Object_colour)
        End If
    End Sub

    Private Sub water_font_DrawItem(sender As Object, e As DrawItemEventArgs) Handles water_font.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub water_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles water_font.SelectedIndexChanged

    End Sub

    Private Sub water_color_DrawItem(sender As Object, e As DrawItemEventArgs) Handles water_color.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub water_color_SelectedIndexChanged(sender As Object, e As EventArgs) Handles water_color.SelectedIndexChanged

    End Sub

    Private Sub Include_text_water_CheckedChanged(sender As Object, e As EventArgs) Handles Include_text_water.CheckedChanged
        If Include_text_water.Checked = False Then
            water_panel.Enabled = False
        Else
            water_panel.Enabled = True
        End If
    End Sub

    Private Sub Btn_up_Click(sender As Object, e As EventArgs) Handles Btn_up.Click
        If Move_Up(Variable_objects) = True Then
        End If
    End Sub

    Private Sub Btn_down_Click(sender As Object, e As EventArgs) Handles Btn_down.Click
        If Move_Down(Variable_objects) = True Then
        End If
    End Sub

    ''' <summary>
    ''' The chosen index becomes the silhouette setting, and the preview is redrawn at once in
    ''' Portrait_on_display over Portrait_background.
    ''' </summary>
    Private Sub Blank_portrait_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Blank_portrait.SelectedIndexChanged
        Portrait_Silouette_to_use = Blank_portrait.SelectedIndex
        Load_Portrait_Silouette(Portrait_Silouette_to_use, Portrait_on_display, Portrait_background)
    End Sub

    ' Tag and untag buttons: tick or clear every entry of the list beside them.
    Private Sub status_tag_Click(sender As Object, e As EventArgs) Handles status_tag.Click
        tag_all(Status)
    End Sub
    Private Sub status_untag_Click(sender As Object, e As EventArgs) Handles status_untag.Click
        untag_all(Status)
    End Sub
    Private Sub in_group_tag_Click(sender As Object, e As EventArgs) Handles in_group_tag.Click
        tag_all(in_group)
    End Sub
    Private Sub in_group_untag_Click(sender As Object, e As EventArgs) Handles in_group_untag.Click
        untag_all(in_group)
    End Sub
    Private Sub ministry_tag_Click(sender As Object, e As EventArgs) Handles ministry_tag.Click
        tag_all(Ministry)
    End Sub
    Private Sub ministry_untag_Click(sender As Object, e As EventArgs) Handles ministry_untag.Click
        untag_all(Ministry)
    End Sub
    Private Sub medical_tag_Click(sender As Object, e As EventArgs) Handles medical_tag.Click
        tag_all(medical)
    End Sub
    Private Sub medical_untag_Click(sender As Object, e As EventArgs) Handles medical_untag.Click
        untag_all(medical)
    End Sub
    Private Sub Relationship_tag_Click(sender As Object, e As EventArgs) Handles Relationship_tag.Click
        tag_all(Relationship)
    End Sub
    Private Sub Relationship_untag_Click(sender As Object, e As EventArgs) Handles Relationship_untag.Click
        untag_all(Relationship)
    End Sub
    Private Sub in_date_tag_Click(sender As Object, e As EventArgs) Handles in_date_tag.Click
        tag_all(in_date)
    End Sub
    Private Sub in_date_untag_Click(sender As Object, e As EventArgs) Handles in_date_untag.Click
        untag_all(in_date)
    End Sub
    Private Sub flexi_tag_Click(sender As Object, e As EventArgs) Handles flexi_tag.Click
        tag_all(Flexi)
    End Sub
    Private Sub flexi_untag_Click(sender As Object, e As EventArgs) Handles flexi_untag.Click
        untag_all(Flexi)
    End Sub
    Private Sub sms_list_tag_Click(sender As Object, e As EventArgs) Handles sms_list_tag.Click
        tag_all(Sms_list)
    End Sub
    Private Sub sms_list_untag_Click(sender As Object, e As EventArgs) Handles sms_list_untag.Click
        untag_all(Sms_list)
    End Sub
    Private Sub email_tag_Click(sender As Object, e As EventArgs) Handles email_tag.Click
        tag_all(Email_List)
    End Sub
    Private Sub email_untag_Click(sender As Object, e As EventArgs) Handles email_untag.Click
        untag_all(Email_List)
    End Sub
    Private Sub fm_group_tag_Click(sender As Object, e As EventArgs) Handles fm_group_tag.Click
        tag_all(fm_Group)
    End Sub
    Private Sub fm_group_untag_Click(sender As Object, e As EventArgs) Handles fm_group_untag.Click
        untag_all(fm_Group)
    End Sub
    Private Sub fm_date_tag_Click(sender As Object, e As EventArgs) Handles fm_date_tag.Click
        tag_all(fm_date)
    End Sub
    Private Sub fm_date_untag_Click(sender As Object, e As EventArgs) Handles fm_date_untag.Click
        untag_all(fm_date)
    End Sub

    ' Vision footer settings follow the controls once the form is loaded, as the alpha and object
    ' colours do.
    Private Sub Vision_format_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Vision_format_colour.SelectedIndexChanged
        If Form_Loaded Then
            footer_vision_colour = Get_Color_Name(Vision_format_colour)
        End If
    End Sub
    Private Sub Font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_size.SelectedIndexChanged
        If Form_Loaded Then
            vision_font_size = ComboItemD(Font_size, Font_size.SelectedIndex)
        End If
    End Sub
    Private Sub Vision_bold_CheckedChanged(sender As Object, e As EventArgs) Handles Vision_bold.CheckedChanged
        If Form_Loaded Then
            footer_vision_bold = Vision_bold.Checked
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires on the radio being cleared, so only the one becoming checked
    ''' writes the alignment.
    ''' </summary>
    Private Sub alignment_left_CheckedChanged(sender As Object, e As EventArgs) Handles alignment_left.CheckedChanged
        If Form_Loaded And alignment_left.Checked Then
            footer_vision_alignment = 0
        End If
    End Sub

    ' Title options.
    Private Sub include_Date_CheckedChanged(sender As Object, e As EventArgs) Handles include_Date.CheckedChanged
        If Form_Loaded Then
            ' IIf gives 1 for ticked and 0 for unticked, matching the title flags set by
            ' test_title.
            title_date_mode = IIf(include_Date.Checked, 1, 0)
        End If
    End Sub
    Private Sub Include_data_CheckedChanged(sender As Object, e As EventArgs) Handles Include_data.CheckedChanged
        If Form_Loaded Then
            title_data_mode = IIf(Include_data.Checked, 1, 0)
        End If
    End Sub

    ' A forced break goes after each record or after each letter of the alphabet.
    Private Sub After_record_CheckedChanged(sender As Object, e As EventArgs) Handles After_record.CheckedChanged
        ' Only acts while a forced break is on. The two flags are always set as a pair, one to -1
        ' and the other to 0.
        If Form_Loaded And force_break_between_records.Checked Then
            ' e.g. After_record ticked gives record -1 and alpha 0; unticked gives record 0 and
            ' alpha -1.
            Format_forced_page_break_record = IIf(After_record.Checked, -1, 0)
            Format_forced_page_break_alpha = IIf(After_record.Checked, 0, -1)
        End If
    End Sub

    ' Portrait settings: nothing else writes these back; load_format_settings reads them from
    ' tbl_format_default and setup_portrait shows them.
    Private Sub Do_not_add_CheckedChanged(sender As Object, e As EventArgs) Handles Do_not_add.CheckedChanged
        Portrait_do_not_add = IIf(Do_not_add.Checked, -1, 0)
    End Sub
    Private Sub Across_Columns_CheckedChanged(sender As Object, e As EventArgs) Handles Across_Columns.CheckedChanged
        ' Only the radio being checked writes: Across sets -1 and Down sets 0, so clearing one
        ' radio does not undo the other.
        If Across_Columns.Checked Then Portrait_columns_mode = -1
    End Sub
    Private Sub Down_Columns_CheckedChanged(sender As Object, e As EventArgs) Handles Down_Columns.CheckedChanged
        If Down_Columns.Checked Then Portrait_columns_mode = 0
    End Sub

    ''' <summary>
    ''' Saves the page settings as the defaults: the settings are read from the controls as on
    ''' Close, then written to row 0 of tbl_format_default under the columns
    ''' load_format_settings reads.
    ''' </summary>
    Private Sub btn_save_default_Click(sender As Object, e As EventArgs) Handles btn_save_default.Click
        ' Only part of the Close chain runs here. The hidden-field, suppress, condition,
        ' keep-together and text-watermark reads are left out, and update_portrait is added.
        Try
            test_vision()
            test_back_image()
            test_logo()
            test_title()
            Test_Header()
            test_misc()
            update_portrait()

            ' Opens the defaults table for single-row editing through DB_Family_Edit_Single. The
            ' EditSE calls below change row 0, and nothing is stored until SaveSE.
            DB_Family_Edit_Single.OpenSE("tbl_format_default")
            ' Row 0 holds the defaults; as in Vision_setup, nothing is written without it.
            If MaxRowSE = -1 Then Exit Sub
                ' The portrait flags are packed as digits 2 and 3 of a three-digit number.
            DB_Family_Edit_Single.EditSE("If_Portrait_Dont_exist", 0, CInt("1" & IIf(Portrait_do_not_add = -1, "1", "0") & IIf(Portrait_columns_mode = -1, "1", "0")))
            DB_Family_Edit_Single.EditSE("Silouetter", 0, Portrait_Silouette_to_use)
            DB_Family_Edit_Single.EditSE("Portrait_1_position", 0, Portrait_1_position)
            DB_Family_Edit_Single.EditSE("Portrait_1_active", 0, Portrait_1_Active)
            DB_Family_Edit_Single.EditSE("Portrait_2_position", 0, Portrait_2_position)
            DB_Family_Edit_Single.EditSE("Portrait_2_active", 0, Portrait_2_Active)
            DB_Family_Edit_Single.EditSE("Portrait_3_position", 0, Portrait_3_position)
            DB_Family_Edit_Single.EditSE("Portrait_3_active", 0, Portrait_3_Active)
            DB_Family_Edit_Single.EditSE("Format_Title", 0, Format_include_Title)
            DB_Family_Edit_Single.EditSE("Format_page_Break", 0, Report_Keep_together)
            DB_Family_Edit_Single.EditSE("Format_force_break", 0, Format_Forced_page_break)
            DB_Family_Edit_Single.EditSE("Format_After_record", 0, Format_forced_page_break_record)
            DB_Family_Edit_Single.EditSE("Format_After_Alphabetical", 0, Format_forced_page_break_alpha)
            DB_Family_Edit_Single.EditSE("Format_Hide_Header", 0, format_hide_header)
            DB_Family_Edit_Single.EditSE("Format_page_Footer", 0, format_hide_footer)
            DB_Family_Edit_Single.EditSE("Format_suppress_page_numbers", 0, format_suppress_page_numbering)
            DB_Family_Edit_Single.EditSE("Format_Hide_report_name", 0, Format_hide_title)
            DB_Family_Edit_Single.EditSE("Format_Replace_Name_With", 0, format_replace_header_title)
                ' A trailing "^^^" stores the add-space option with the new name.
            DB_Family_Edit_Single.EditSE("Format_New_Name", 0, format_header_title & IIf(Add_Space_String = " ", "^^^", ""))
            DB_Family_Edit_Single.EditSE("Format_Alph", 0, format_add_alphabetical)
            DB_Family_Edit_Single.EditSE("Format_Alph_Font", 0, format_add_alphabetical_font_name)
            DB_Family_Edit_Single.EditSE("Format_Alpha_font_size", 0, format_add_alphabetical_font_size)
            DB_Family_Edit_Single.EditSE("format_alpha_position", 0, format_add_alphabetical_position)
            DB_Family_Edit_Single.EditSE("Format_Alpha_Bold", 0, format_add_alphabetical_bold)
            DB_Family_Edit_Single.EditSE("Format_Alpha_Italic", 0, format_add_alphabetical_italic)
            DB_Family_Edit_Single.EditSE("Format_Alpha_Underline", 0, format_add_alphabetical_underline)
            DB_Family_Edit_Single.EditSE("Format_alpha_Colour", 0, alpha_format_colour)
            DB_Family_Edit_Single.EditSE("Format_Object_Size", 0, format_add_object_font)
            DB_Family_Edit_Single.EditSE("Format_Object_font", 0, format_add_object_font_name)
            DB_Family_Edit_Single.EditSE("Format_Object_font_size", 0, format_add_object_font_size)
            DB_Family_Edit_Single.EditSE("Format_Object_bold", 0, format_add_object_font_bold)
            DB_Family_Edit_Single.EditSE("Format_object_Italic", 0, format_add_object_font_italic)
            DB_Family_Edit_Single.EditSE("Format_Object_undeline", 0, format_add_object_font_underline)
            DB_Family_Edit_Single.EditSE("Format_Object_Colour", 0, object_format_colour)
            DB_Family_Edit_Single.EditSE("title_date", 0, title_date_mode)
            DB_Family_Edit_Single.EditSE("title_church", 0, title_church_mode)
            DB_Family_Edit_Single.EditSE("title_conditions", 0, title_Conditions_mode)
            DB_Family_Edit_Single.EditSE("title_filters", 0, title_filter_mode)
            DB_Family_Edit_Single.EditSE("title_more", 0, title_more_mode)
            DB_Family_Edit_Single.EditSE("title_data", 0, title_data_mode)
            DB_Family_Edit_Single.EditSE("title_tag", 0, title_tag_mode)
            DB_Family_Edit_Single.EditSE("title_title", 0, Report_title)
            DB_Family_Edit_Single.EditSE("Watermark_current_file", 0, Current_watermark_file)
            DB_Family_Edit_Single.EditSE("Watermark_mode", 0, water_mode)
            DB_Family_Edit_Single.EditSE("Watermark_make_transparent", 0, water_Transparent)
            DB_Family_Edit_Single.EditSE("Watermark_All_pages", 0, water_all_pages)
            DB_Family_Edit_Single.EditSE("Watermark_Position", 0, water_position)
            DB_Family_Edit_Single.EditSE("Watermark_sizemode", 0, Water_sizemode)
            DB_Family_Edit_Single.EditSE("Watermark_pageorder", 0, Water_pageorder)
            DB_Family_Edit_Single.EditSE("title_logo", 0, title_logo_mode)
            DB_Family_Edit_Single.EditSE("title_logo_size", 0, Logo_size)
            DB_Family_Edit_Single.EditSE("Title_Logo_file", 0, Current_logo_file)
            DB_Family_Edit_Single.EditSE("vision_font", 0, vision_font)
            DB_Family_Edit_Single.EditSE("vision_font_size", 0, vision_font_size)
            DB_Family_Edit_Single.EditSE("Include_vision_reports", 0, vision_reports)
            DB_Family_Edit_Single.EditSE("include_vision_footer", 0, footer_vision_reports)
            DB_Family_Edit_Single.EditSE("vision_bold", 0, footer_vision_bold)
            DB_Family_Edit_Single.EditSE("vision_italic", 0, footer_vision_italic)
            DB_Family_Edit_Single.EditSE("vision_underline", 0, footer_vision_underline)
            DB_Family_Edit_Single.EditSE("vision_colour", 0, footer_vision_colour)
            DB_Family_Edit_Single.EditSE("vision_alignment", 0, footer_vision_alignment)
            DB_Family_Edit_Single.EditSE("vision_line", 0, footer_vision_line)
            DB_Family_Edit_Single.EditSE("vision_thick_line", 0, footer_vision_thick_line)
            ' Commits every column edited above in one save. An exception from any EditSE before
            ' this point means SaveSE is never reached.
            DB_Family_Edit_Single.SaveSE()
            MsgBox("These page settings are now the default for new reports.", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            ' Any failure while reading the controls, opening the table or writing the row goes to
            ' err, tagged "Format Save Default", and the success message is skipped.
            err("Format Save Default", ex, "", 0)
        End Try
    End Sub

End Class
