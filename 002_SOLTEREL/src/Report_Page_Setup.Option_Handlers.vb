' Event handlers for the report page setup dialog: they fill its option lists, copy the saved page
' numbering settings into the controls, and record which groups of settings the user edits. Most
' handlers only raise shared change flags: Custom_Change for any edit, plus Custom_Page_Numbering,
' Custom_Alphabetical_change, Custom_Divider_Change or Custom_Alignment_change for their own
' group. Several also enable or disable the panel of dependent options. The Shown handler sets
' loaded and clears the flags, so only edits made after the form appears count, and the grid
' handlers ignore events until then. On closing, Btn_Close sets pass1 when something changed and
' Button2 clears it, while grid edits report through pass3, Grid_type and Grid_Spacing_amount.
Partial Public Class Report_Page_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the page size, column count and grid spacing lists. It must run before the form is
    ''' used, because the later handlers read positions in these lists.
    ''' </summary>
    Public Sub Setup_Page_Size()
        ' Each page size label is paired with a number from 10 to 16.
        ' Page_size_SelectedIndexChanged reads that number back for the selected entry and treats
        ' 16, the "Custom" entry, as the one that opens the custom size panel.
        Common_Combobox.ComboBuild(Page_size, "A3", CInt(10))
        Common_Combobox.ComboBuild(Page_size, "A4", CInt(11))
        Common_Combobox.ComboBuild(Page_size, "A5", CInt(12))
        Common_Combobox.ComboBuild(Page_size, "Letter", CInt(13))

        Common_Combobox.ComboBuild(Page_size, "Legal", CInt(14))
        Common_Combobox.ComboBuild(Page_size, "DL Envelope", CInt(15))
        Common_Combobox.ComboBuild(Page_size, "Custom", CInt(16))


        ' The list position is one less than the column count ("1" is index 0, "4" is index 3),
        ' which columns_SelectedIndexChanged relies on.
        columns.Items.Add("1")
        columns.Items.Add("2")
        columns.Items.Add("3")
        columns.Items.Add("4")

        ' Grid_Spacing_amount stores the position in this list, not the text. Choosing "1" stores
        ' 2, and choosing "0.25" stores 0.
        grid_spacing.Items.Add("0.25")
        grid_spacing.Items.Add("0.50")
        grid_spacing.Items.Add("1")
        grid_spacing.Items.Add("2")
        grid_spacing.Items.Add("3")
        grid_spacing.Items.Add("4")

    End Sub
    ''' <summary>
    ''' Copies the saved numbering settings from Custom into the controls. Setting Checked here can
    ''' fire the matching CheckedChanged handlers and raise change flags. The Shown handler clears
    ''' those flags, so loading does not count as an edit by the user.
    ''' </summary>
    Public Sub setup_Page_Numbering()

        Common_Font_Colour.Setup_Colour_Combo(number_colour, Custom.Numbering_Color, 0)
        Common_Font_Colour.Setup_Fonts_Combo(number_font, Custom.Numbering_Font)
        Common_Font_Colour.Set_Font_Size_combo(number_font_size, Custom.Numbering_Font_Size)

        ' Numbering_Location maps 0 to left, 1 to middle and 2 to right. Any other value leaves
        ' all three buttons as they were.
        Select Case Custom.Numbering_Location

            Case 0
                number_location_left.Checked = True
            Case 1
                number_location_middle.Checked = True
            Case 2
                number_location_right.Checked = True
        End Select
        number_bold.Checked = Custom.Numbering_Bold
        Number_italic.Checked = Custom.Numbering_Italic
        number_underline.Checked = Custom.Numbering_Underline

        ' This is assigned after the location buttons. If it becomes checked,
        ' number_alternate_CheckedChanged moves a saved middle position to left.
        number_alternate.Checked = Custom.Numbering_Alternate

        activate_page_numbering.Checked = Custom.Add_Numbering


    End Sub

    ''' <summary>
    ''' Every numeric text box below uses the same Numbers_Only filter with -1 to reject keystrokes
    ''' as they are typed.
    ''' </summary>
    Private Sub m_left_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_left.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_left_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_left.TextChanged
        Custom_Change = True
    End Sub

    Private Sub m_top_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_top.KeyPress
        Numbers_Only(e, -1)

    End Sub

    Private Sub m_top_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_top.TextChanged
        Custom_Change = True
    End Sub

    Private Sub m_right_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_right.KeyPress
        Numbers_Only(e, -1)
    End Sub


    Private Sub m_right_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub m_bottom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles m_bottom.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_bottom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_bottom.TextChanged
        Custom_Change = True
    End Sub

    ''' <summary>
    ''' Closes the form, keeping the edits.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' pass1 is set only when something changed. If nothing changed, pass1 keeps whatever value
        ' it already had.
        If Custom_Change = True Then
            pass1 = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form, discarding the edits: pass1 is cleared whatever Custom_Change says.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        pass1 = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed, after its controls have been filled.
    ''' </summary>
    Private Sub Directory_Page_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The repaint and message pump come first, so any change events queued while the form
            ' was filled are handled before the flags are cleared below.
            Me.Refresh()
            Application.DoEvents()

            ' From here on the grid handlers act on events, and the cleared flags mean that only
            ' later user edits set them again.
            loaded = True
            Custom_Alphabetical_change = False
            Custom_Page_Numbering = False
            Custom_Divider_Change = False
            Custom_Change = False


            CursorFree()

        Catch ex As Exception
            ' Any failure is passed to the shared err routine with a context label, so showing the
            ' form does not throw.
            Dim MyStackTrace As String = ""
            err("Custom Report Page Setup Shown", ex, MyStackTrace, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both "after record" and "after alphabetical" break options only make sense when forced
    ''' breaks are on, so they are greyed out otherwise.
    ''' </summary>
    Private Sub force_break_between_records_CheckedChanged(sender As Object, e As EventArgs) Handles force_break_between_records.CheckedChanged
        Custom_Change = True
        If force_break_between_records.Checked = True Then
            After_record.Enabled = True
            after_alpha.Enabled = True
        Else
            After_record.Enabled = False
            after_alpha.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The three grid buttons together set Grid_type: 0 for lines, 1 for dots, 2 for none. Each
    ''' also sets pass3 to signal a grid edit, rather than setting Custom_Change.
    ''' </summary>
    Private Sub grid_lines_CheckedChanged(sender As Object, e As EventArgs) Handles grid_lines.CheckedChanged
        ' Before the Shown handler sets loaded, checking a grid button (such as restoring a saved
        ' choice) changes nothing.
        If loaded = False Then GoTo nothing_wrong
        Spacing_panel.Enabled = True
        Grid_type = 0
        pass3 = True
nothing_wrong:
    End Sub

    Private Sub grid_dots_CheckedChanged(sender As Object, e As EventArgs) Handles grid_dots.CheckedChanged
        If loaded = False Then GoTo nothing_wrong
        Spacing_panel.Enabled = True
        Grid_type = 1
        pass3 = True
nothing_wrong:
    End Sub

    Private Sub grid_none_CheckedChanged(sender As Object, e As EventArgs) Handles grid_none.CheckedChanged
        If loaded = False Then GoTo nothing_wrong
        ' With no grid there is no spacing to choose, so the spacing panel is disabled.
        Spacing_panel.Enabled = False
        Grid_type = 2
        pass3 = True
nothing_wrong:

    End Sub

    Private Sub grid_spacing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles grid_spacing.SelectedIndexChanged
        If loaded = False Then GoTo nothing_wrong
        ' SelectedIndex is -1 when nothing is selected, and that value would be stored as it is.
        Grid_Spacing_amount = grid_spacing.SelectedIndex
        pass3 = True
nothing_wrong:
    End Sub

    ''' <summary>
    ''' The font list is owner-drawn by the shared Draw_Font_Combo routine.
    ''' </summary>
    Private Sub Font_Display_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Font_Display.DrawItem
        Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_Display.SelectedIndexChanged
        Custom_Alphabetical_change = True
        Custom_Change = True
    End Sub

    Private Sub Add_Alphabetical_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Alphabetical.CheckedChanged
        Custom_Change = True
        If Add_Alphabetical.Checked = True Then
            alpha_panel.Enabled = True
        Else
            alpha_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This sets only the alignment flag. Toggling this box alone leaves Custom_Change as it was,
    ''' so Btn_Close does not set pass1 on its account.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles Alignment_bars.CheckedChanged
        Custom_Alignment_change = True
    End Sub

    ''' <summary>
    ''' The form's Tag is passed as text to choose the help shown.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub Colour_Alpha_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Alpha.DrawItem

        Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub Colour_Alpha_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Alpha.SelectedIndexChanged
        Custom_Change = True
        Custom_Alphabetical_change = True
    End Sub

    ''' <summary>
    ''' Moves the tab control to the page picked in the item list.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        Dim int As Integer
        Select_Tab(TabControl, Title, Item_list, int)
    End Sub

    ''' <summary>
    ''' The custom size panel opens only for the "Custom" entry. For example, picking "A4" reads 11
    ''' and disables the panel, while picking "Custom" reads 16 and enables it.
    ''' </summary>
    Private Sub Page_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Page_size.SelectedIndexChanged
        Custom_Change = True
        If ComboItemD(Page_size, Page_size.SelectedIndex) = 16 Then
            custom_panel.Enabled = True
        Else
            custom_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This is the handler wired to m_right.TextChanged; it matches the other margin boxes.
    ''' </summary>
    Private Sub m_right_TextChanged_1(sender As Object, e As EventArgs) Handles m_right.TextChanged
        Custom_Change = True
    End Sub

    Private Sub custom_width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles custom_width.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub custom_width_TextChanged(sender As Object, e As EventArgs) Handles custom_width.TextChanged
        Custom_Change = True
    End Sub

    Private Sub custom_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles custom_height.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub custom_height_TextChanged(sender As Object, e As EventArgs) Handles custom_height.TextChanged
        Custom_Change = True
    End Sub

    Private Sub Column_spacing_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Column_spacing.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub Column_spacing_TextChanged(sender As Object, e As EventArgs) Handles Column_spacing.TextChanged
        Custom_Change = True
    End Sub

    ''' <summary>
    ''' Spacing and direction options apply only to more than one column. Index 0 ("1") disables
    ''' them, and index 2 ("3") enables them.
    ''' </summary>
    Private Sub columns_SelectedIndexChanged(sender As Object, e As EventArgs) Handles columns.SelectedIndexChanged
        Custom_Change = True
        If columns.SelectedIndex > 0 Then
            Label19.Enabled = True
            Column_spacing.Enabled = True
            Label20.Enabled = True

            Down_Columns.Enabled = True
            Across_Columns.Enabled = True
        Else
            Label19.Enabled = False
            Column_spacing.Enabled = False
            Label20.Enabled = False
            Down_Columns.Enabled = False
            Across_Columns.Enabled = False
        End If
    End Sub

    Private Sub Gutter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Gutter.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub Gutter_TextChanged(sender As Object, e As EventArgs) Handles Gutter.TextChanged
        Custom_Change = True
    End Sub
    ''' <summary>
    ''' The gutter box and its labels are usable only while mirror margins are on.
    ''' </summary>
    Private Sub Mirror_Margins_CheckedChanged(sender As Object, e As EventArgs) Handles Mirror_Margins.CheckedChanged
        Custom_Change = True
        If Mirror_Margins.Checked = True Then
            Label23.Enabled = True
            Gutter.Enabled = True
            Label24.Enabled = True
        Else
            Label23.Enabled = False
            Gutter.Enabled = False
            Label24.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The colour lists are owner-drawn by the shared Draw_Colour_Combo routine.
    ''' </summary>
    Private Sub number_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles number_colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub number_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles number_colour.SelectedIndexChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_font_DrawItem(sender As Object, e As DrawItemEventArgs) Handles number_font.DrawItem
        Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub number_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles number_font.SelectedIndexChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    ''' <summary>
    ''' Turning numbering on or off is itself recorded as a numbering change, and the numbering
    ''' panel follows the box.
    ''' </summary>
    Private Sub activate_page_numbering_CheckedChanged(sender As Object, e As EventArgs) Handles activate_page_numbering.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
        If activate_page_numbering.Checked = True Then
            numbering_panel.Enabled = True
        Else
            numbering_panel.Enabled = False
        End If


    End Sub

    Private Sub Alpha_Background_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Alpha_Background_colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    ''' <summary>
    ''' Individual and family mode behave as a pair where checking one unchecks the other.
    ''' Unchecking one does not check the other, so both can end up unchecked.
    ''' </summary>
    Private Sub Indiviudal_mode_CheckedChanged(sender As Object, e As EventArgs) Handles Individual_mode.CheckedChanged
        Custom_Change = True
        If Individual_mode.Checked = True Then
            Family_mode.Checked = False
        End If
    End Sub

    Private Sub Family_mode_CheckedChanged(sender As Object, e As EventArgs) Handles Family_mode.CheckedChanged
        Custom_Change = True
        If Family_mode.Checked = True Then
            Individual_mode.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The two weight and colour lists below also update the line samples right away, so the user
    ''' sees the divider before closing.
    ''' </summary>
    Private Sub line_records_weight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_records_weight.SelectedIndexChanged
        Custom_Change = True
        Custom_Divider_Change = True
        ' Width is one more than the list position: index 0 gives 1 and index 2 gives 3. With no
        ' selection (-1) the width becomes 0.
        line_sample1.BorderWidth = line_records_weight.SelectedIndex + 1

    End Sub

    Private Sub Linesample2_Click(sender As Object, e As EventArgs) Handles Line_sample2.Click

    End Sub

    Private Sub line_records_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles line_records_colour.DrawItem
        Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub line_records_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_records_colour.SelectedIndexChanged
        Custom_Change = True
        Custom_Divider_Change = True

        Dim bordercolor As Color
        ' The colour name from the list is turned into a Color by name. An unknown name gives a
        ' colour with all components zero, not an error.
        bordercolor = Color.FromName(Get_Color_Name(line_records_colour))
        line_sample1.BorderColor = bordercolor


    End Sub

    Private Sub line_page_colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles line_page_colour.DrawItem
        Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub line_page_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_page_colour.SelectedIndexChanged
        Custom_Change = True
        Custom_Divider_Change = True

        Dim bordercolor As Color
        bordercolor = Color.FromName(Get_Color_Name(line_page_colour))
        Line_sample2.BorderColor = bordercolor

    End Sub

    Private Sub line_page_weight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_page_weight.SelectedIndexChanged
        Custom_Change = True
        Custom_Divider_Change = True
        Line_sample2.BorderWidth = line_page_weight.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Each divider line's settings panel is usable only while that line is switched on.
    ''' </summary>
    Private Sub line_records_CheckedChanged(sender As Object, e As EventArgs) Handles line_records.CheckedChanged
        Custom_Change = True
        Custom_Divider_Change = True
        If line_records.Checked = True Then
            Records_line_panel.Enabled = True
        Else
            Records_line_panel.Enabled = False
        End If
    End Sub

    Private Sub line_page_CheckedChanged(sender As Object, e As EventArgs) Handles line_page.CheckedChanged
        Custom_Change = True
        Custom_Divider_Change = True
        If line_page.Checked = True Then
            Page_line_panel.Enabled = True
        Else
            Page_line_panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A switch between portrait and landscape fires both handlers, and each one only marks a
    ''' change.
    ''' </summary>
    Private Sub Portrait_CheckedChanged(sender As Object, e As EventArgs) Handles Portrait.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub Landscape_CheckedChanged(sender As Object, e As EventArgs) Handles Landscape.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub number_font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles number_font_size.SelectedIndexChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_bold_CheckedChanged(sender As Object, e As EventArgs) Handles number_bold.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True

    End Sub

    Private Sub Number_italic_CheckedChanged(sender As Object, e As EventArgs) Handles Number_italic.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_underline_CheckedChanged(sender As Object, e As EventArgs) Handles number_underline.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_location_left_CheckedChanged(sender As Object, e As EventArgs) Handles number_location_left.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_location_middle_CheckedChanged(sender As Object, e As EventArgs) Handles number_location_middle.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    Private Sub number_location_right_CheckedChanged(sender As Object, e As EventArgs) Handles number_location_right.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True
    End Sub

    ''' <summary>
    ''' With alternating numbers there is no middle position, so that button is disabled.
    ''' </summary>
    Private Sub number_alternate_CheckedChanged(sender As Object, e As EventArgs) Handles number_alternate.CheckedChanged
        Custom_Change = True
        Custom_Page_Numbering = True

        If number_alternate.Checked = True Then
            number_location_middle.Enabled = False
            ' A middle choice is moved to left. The left button's handler then fires and raises
            ' the same flags again. Unchecking alternate later re-enables middle but does not
            ' restore it.
            If number_location_middle.Checked = True Then number_location_left.Checked = True
        Else
            number_location_middle.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Font and position changes in the alphabetical group set its own flag. Bold, italic and
    ''' underline below set only Custom_Change.
    ''' </summary>
    Private Sub alpha_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles alpha_font.SelectedIndexChanged
        Custom_Alphabetical_change = True
        Custom_Change = True
    End Sub

    Private Sub alpha_bold_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_bold.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub Alpha_Italic_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_Italic.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub Alpha_Underline_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_Underline.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub alpha_left_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_left.CheckedChanged
        Custom_Change = True
        Custom_Alphabetical_change = True
    End Sub

    Private Sub alpha_middle_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_middle.CheckedChanged
        Custom_Change = True
        Custom_Alphabetical_change = True

    End Sub

    Private Sub alpha_right_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_right.CheckedChanged
        Custom_Change = True
        Custom_Alphabetical_change = True
    End Sub

    Private Sub Alpha_Background_colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alpha_Background_colour.SelectedIndexChanged
        Custom_Change = True
        Custom_Alphabetical_change = True
    End Sub

    ''' <summary>
    ''' The remaining title and page break options only mark a change; their values are read from
    ''' the controls elsewhere.
    ''' </summary>
    Private Sub Include_Title_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Title.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub Include_page_break_CheckedChanged(sender As Object, e As EventArgs) Handles Include_page_break.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub After_record_CheckedChanged(sender As Object, e As EventArgs) Handles After_record.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub after_alpha_CheckedChanged(sender As Object, e As EventArgs) Handles after_alpha.CheckedChanged
        Custom_Change = True
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click

    End Sub

    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click

    End Sub
End Class
