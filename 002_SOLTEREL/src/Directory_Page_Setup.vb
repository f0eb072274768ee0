''' <summary>
''' A dialog that edits directory report page settings: paper orientation, margins, columns, an
''' alphabetical heading style, page breaks, page numbering, mirror margins, grid style and
''' alignment bars. Load and Shown copy values from the shared Custom object and module flags into
''' the controls, then reset the change flags, because filling the controls raises the same events a
''' user edit does. Edit handlers set setup_change, pass3 or Custom_Alignment_change. FormClosing
''' reads those flags to decide what to copy back into Custom and which settings files to rewrite.
''' The Close button turns setup_change into pass1, which FormClosing checks before saving
''' orientation, margins and alphabetical settings.
''' </summary>
Public Class Directory_Page_Setup
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1, so grid handlers ignore events raised while the form is
    ''' being filled, and a repeat Load exits early.
    ''' </summary>
    Dim loaded As Integer
    Dim Custom_Alignment_change As Integer
    Dim setup_change As Integer

    ''' <summary>
    ''' Validates and commits the dialog on close. Setting e.Cancel keeps the form open so the user
    ''' can correct the margins. Any exception is passed to err and the form still closes.
    ''' </summary>
    Private Sub Directory_Page_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim paper_width As Single
        Dim paper_height As Single
        Dim filename As String

        Try

            ' Orientation, margins, columns and alphabetical settings are saved only when pass1 is
            ' -1, which Btn_Close sets after an edit. Button2 sets it to 0, so those edits are
            ' discarded.
            If pass1 = -1 Then
                ' Sizes are in the same units as the margin boxes (A4 in cm). Page_setting is 1
                ' for both orientations, and Portrait_Paper alone tells them apart. If neither
                ' button is checked, width and height stay 0.
                If A4P.Checked = True Then
                    Custom.Page_setting = 1
                    Custom.Portrait_Paper = -1
                    paper_width = 21
                    paper_height = 29.7
                End If
                If A4L.Checked = True Then
                    Custom.Portrait_Paper = 0
                    Custom.Page_setting = 1
                    paper_width = 29.7
                    paper_height = 21
                End If
                ' Each margin is capped so that the page keeps at least 2 units between opposite
                ' margins. Left is checked against the original right, then right against the
                ' possibly reduced left. On portrait, left 18 with right 3 exceeds 21-2-3 = 16, so
                ' left becomes 16.
                If Val(m_left.Text) > paper_width - 2 - Val(m_right.Text) Then
                    m_left.Text = paper_width - 2 - Val(m_right.Text)
                End If
                If Val(m_right.Text) > paper_width - 2 - Val(m_left.Text) Then
                    m_right.Text = paper_width - 2 - Val(m_left.Text)
                End If
                If Val(m_top.Text) > paper_height - 2 - Val(m_bottom.Text) Then
                    m_top.Text = paper_height - 2 - Val(m_bottom.Text)
                End If
                If Val(m_bottom.Text) > paper_height - 2 - Val(m_top.Text) Then
                    m_bottom.Text = paper_height - 2 - Val(m_top.Text)
                End If

                ' Negatives left by the caps above are raised to 0 afterwards. This can leave a
                ' pair wider than the page, which the next checks catch. With right 25 on
                ' portrait, left is capped to -6, right stays 25, and left becomes 0. The sum of
                ' 25 exceeds 21, so the close is cancelled.
                If Val(m_left.Text) < 0 Then m_left.Text = 0
                If Val(m_top.Text) < 0 Then m_top.Text = 0
                If Val(m_right.Text) < 0 Then m_right.Text = 0
                If Val(m_bottom.Text) < 0 Then m_bottom.Text = 0

                'SET UP MARGINS TO CHECK
                If Val(m_left.Text) + Val(m_right.Text) > paper_width Then
                    MsgBox("The left and right margins entered are greater than the size of the page, please enter new values.", MsgBoxStyle.Information, Pc)
                    e.Cancel = True
                    Exit Sub

                End If
                If Val(m_top.Text) + Val(m_bottom.Text) > paper_height Then
                    MsgBox("The top and bottom margins entered are greater than the size of the page, please enter new values.", MsgBoxStyle.Information, Pc)
                    e.Cancel = True
                    Exit Sub

                End If

                ' Val reads non-numeric or empty text as 0, so a blank margin is saved as 0.
                Custom.left_margin = Val(m_left.Text)
                Custom.Top_margin = Val(m_top.Text)
                Custom.Right_margin = Val(m_right.Text)
                Custom.bottom_margin = Val(m_bottom.Text)

                Custom.Mirror_Margins = Mirror_Margins.Checked
                Custom.Mirror_Gutter = Val(Gutter.Text)


                ' Stores the zero-based list index, not the column count. Choosing "2" saves 1,
                ' matching how Setup_Page_Variables restores SelectedIndex.
                Custom.columns = columns.SelectedIndex
                Custom.Add_Alphabetical = Add_Alphabetical.Checked
                Custom.Alpabetical_Colour = Common_Font_Colour.Get_Color_Name(Colour_Alpha)
                ' Stores the font size taken from the item at the selected index, not the index
                ' itself.
                Custom.Alpabetical_font_size = ComboItemD(alpha_font, alpha_font.SelectedIndex)
                Custom.Alpabetical_font = Common_Font_Colour.Get_Font_Name((Font_Display))
                Custom.Alpha_Bold = alpha_bold.Checked
                Custom.Alpha_Italic = Alpha_Italic.Checked
                Custom.Alpha_underline = Alpha_Underline.Checked
                Custom.Alpha_Left = alpha_left.Checked
                Custom.Alpha_Middle = alpha_middle.Checked
                Custom.Alpha_Right = alpha_right.Checked
                Custom.Include_Title = Include_Title.Checked


            End If

            ' pass3 is set by the grid handlers only after Shown. The file is rebuilt as two
            ' lines: the grid type code (0 lines, 1 dots, 2 none), then the spacing list index.
            If pass3 = -1 Then
                filename = local_setting_path & "Grid_Settings.dat"
                If IO.File.Exists(filename) = True Then IO.File.Delete(filename)
                Dim writer As New IO.StreamWriter(filename)
                writer.WriteLine(Grid_type)
                writer.WriteLine(Grid_Spacing_amount)
                writer.Close()
                writer.Dispose()
            End If

            ' The alignment setting is inverted: an unchecked box means Custom_Alignment_bars -1,
            ' shown by the file holding "Alignment". A checked box means 0 and no file, because
            ' the file was deleted just before. Load ticks the box only when the value is 0.
            If Custom_Alignment_change = -1 Then
                filename = local_setting_path & "Alignment_Settings.dat"
                If IO.File.Exists(filename) = True Then IO.File.Delete(filename)
                If Alignment_bars.Checked = False Then
                    Custom_Alignment_bars = -1
                    Dim writer As New IO.StreamWriter(filename)
                    writer.WriteLine("Alignment")
                    writer.Close()
                    writer.Dispose()
                Else
                    Custom_Alignment_bars = 0
                End If

            End If

            ' These break, numbering and mirror settings are copied on every close, whether pass1
            ' is -1 or not.
            Custom.Include_page_break = Include_page_break.Checked
            Custom.force_break_between_records = force_break_between_records.Checked
            Custom.After_record = After_record.Checked
            Custom.After_alpha = after_alpha.Checked
            Custom.Numbering_Alternate = number_alternate.Checked
            ' Inverted: an unchecked box stores -1 and a checked box stores 0, mirroring the test
            ' in Load.
            If suppress_page_numbering.Checked = False Then
                Custom.suppress_page_numbering = -1
            Else
                Custom.suppress_page_numbering = 0
            End If

            Custom.Mirror_Margins = Mirror_Margins.Checked
            Custom.Mirror_Gutter = Val(Gutter.Text)

        Catch ex As Exception
            Dim text As String
            text = ""
            err("Custom Report Directory Page Setup closing form", ex, text, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Key presses go to the shared help handler, which uses the form's Tag.
    ''' </summary>
    Private Sub Directory_Page_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Pushes orientation, margins and column index from Custom into the controls. A Page_setting
    ''' other than 1 or 2 leaves both orientation buttons as they were. Shown later sets orientation
    ''' again from Portrait_Paper.
    ''' </summary>
    Sub Setup_Page_Variables()
        Select Case Custom.Page_setting
            Case 1
                A4P.Checked = True
            Case 2
                A4L.Checked = True
        End Select

        m_left.Text = Custom.left_margin
        m_top.Text = Custom.Top_margin
        m_right.Text = Custom.Right_margin
        m_bottom.Text = Custom.bottom_margin
        columns.SelectedIndex = Custom.columns
    End Sub

    ''' <summary>
    ''' Scaling calls wrap InitializeComponent: one before the controls are created, one after.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Fills the list controls, then copies settings into the controls. Each assignment can fire a
    ''' handler that sets setup_change, so the flags are cleared at the end. The grid handlers are
    ''' skipped here because loaded is still 0. Errors are reported through err and the rest of the
    ''' load is skipped.
    ''' </summary>
    Private Sub Directory_Page_Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        If loaded = -1 Then Exit Sub
        Dim text As String
        Try
            LoadHelp(Me)
            Set_Font_Size_combo((alpha_font), -1)
            columns.Items.Add("1")
            columns.Items.Add("2")
            columns.Items.Add("3")
            columns.Items.Add("4")
            ' The grid spacing list must keep this order, because Grid_Spacing_amount stores the
            ' index. Index 0 is "0.25" and index 5 is "4".
            grid_spacing.Items.Add("0.25")
            grid_spacing.Items.Add("0.50")
            grid_spacing.Items.Add("1")
            grid_spacing.Items.Add("2")
            grid_spacing.Items.Add("3")
            grid_spacing.Items.Add("4")

            Include_Title.Checked = Custom.Include_Title
            Include_page_break.Checked = Custom.Include_page_break
            force_break_between_records.Checked = Custom.force_break_between_records
            After_record.Checked = Custom.After_record
            after_alpha.Checked = Custom.After_alpha
            ' Custom stores -1 for page numbering enabled, so the box shows the opposite state.
            If Custom.suppress_page_numbering = -1 Then
                suppress_page_numbering.Checked = False
            Else
                suppress_page_numbering.Checked = True
            End If

            Add_Alphabetical.Checked = Custom.Add_Alphabetical
            alpha_bold.Checked = Custom.Alpha_Bold
            Alpha_Italic.Checked = Custom.Alpha_Italic
            Alpha_Underline.Checked = Custom.Alpha_underline
            alpha_left.Checked = Custom.Alpha_Left
            alpha_middle.Checked = Custom.Alpha_Middle
            alpha_right.Checked = Custom.Alpha_Right
            number_alternate.Checked = Custom.Numbering_Alternate
            ' A saved index outside 0 to 5 raises an exception, which goes to err and stops the
            ' load.
            grid_spacing.SelectedIndex = Grid_Spacing_amount

            Select Case Grid_type
                Case 0
                    grid_lines.Checked = True
                Case 1
                    grid_dots.Checked = True
                Case 2
                    grid_none.Checked = True
            End Select
            ' Cleared explicitly: loaded is still 0, so the grid handlers above did not set it,
            ' but a stale -1 from an earlier session would make FormClosing rewrite the grid file.
            pass3 = 0
            Mirror_Margins.Checked = Custom.Mirror_Margins
            Gutter.Text = Custom.Mirror_Gutter

            If Custom_Alignment_bars = 0 Then Alignment_bars.Checked = True

            Custom_Alignment_change = 0
            Setup_Page_Variables()
            pass2 = 0
            ' All dirty flags are reset last, so the form opens clean even though filling it
            ' raised change events.
            pass1 = 0
            setup_change = 0

        Catch ex As Exception
            text = ""
            err("Custom Report Page Setup Load", ex, text, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Each margin and gutter box filters keystrokes through the shared Numbers_Only helper. Pasted
    ''' text is not filtered, and Val reads it later.
    ''' </summary>
    Private Sub m_left_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_left.KeyPress
        Numbers_Only(e, -1)
    End Sub

    ''' <summary>
    ''' Any margin edit marks the dialog as changed, which Btn_Close turns into pass1 = -1.
    ''' </summary>
    Private Sub m_left_TextChanged(sender As Object, e As EventArgs) Handles m_left.TextChanged
        setup_change = -1

    End Sub

    Private Sub m_top_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_top.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_top_TextChanged(sender As Object, e As EventArgs) Handles m_top.TextChanged
        setup_change = -1

    End Sub

    Private Sub m_right_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_right.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_right_TextChanged(sender As Object, e As EventArgs) Handles m_right.TextChanged
        setup_change = -1

    End Sub

    Private Sub m_bottom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_bottom.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_bottom_TextChanged(sender As Object, e As EventArgs) Handles m_bottom.TextChanged
        setup_change = -1
    End Sub

    ''' <summary>
    ''' Only here does an edit become a save request. Closing by other means leaves pass1 as it was.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If setup_change = -1 Then pass1 = -1
        Close()
    End Sub

    ''' <summary>
    ''' Clears pass1, so FormClosing skips the margin and alphabetical block. The later settings in
    ''' FormClosing are still copied.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pass1 = 0
        Close()


    End Sub
    ''' <summary>
    ''' Runs after the form is visible. Refresh and DoEvents paint it before the font, size and
    ''' colour combos are filled. loaded becomes -1 first, which enables the grid handlers and makes
    ''' any later Load exit at once.
    ''' </summary>
    Private Sub Directory_Page_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Refresh()
            Application.DoEvents()
            loaded = -1

            Dim fontname As String

            ' An empty saved font name falls back to Arial, so the font combo always has a name to
            ' select.
            If Len(Custom.Alpabetical_font) > 0 Then
                fontname = Custom.Alpabetical_font
            Else
                fontname = "Arial"
            End If
            Setup_Fonts_Combo(Font_Display, fontname)
            Setup_Font_Size(alpha_font, Custom.Alpabetical_font_size)
            Setup_Colour_Combo(Colour_Alpha, Custom.Alpabetical_Colour, 0)

            ' Only 0 means landscape. Any other Portrait_Paper value shows portrait.
            If Custom.Portrait_Paper = 0 Then
                A4L.Checked = True
            Else
                A4P.Checked = True
            End If

            ' Filling the combos and orientation raised change events, so the dirty flag is
            ' cleared again after them.
            setup_change = 0
            CursorFree()

        Catch ex As Exception
            Dim Msg As String

            Msg = ""
            err("Custom Report Page Setup Shown", ex, Msg, 0)
        End Try


    End Sub
    ''' <summary>
    ''' Break placement choices apply only with forced breaks, so they are disabled while the box is
    ''' unchecked. Their saved values are kept.
    ''' </summary>
    Private Sub force_break_between_records_CheckedChanged(sender As Object, e As EventArgs) Handles force_break_between_records.CheckedChanged
        setup_change = -1
        If force_break_between_records.Checked = True Then
            After_record.Enabled = True
            after_alpha.Enabled = True
        Else
            After_record.Enabled = False
            after_alpha.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each grid option records its code and sets pass3 so FormClosing rewrites Grid_Settings.dat.
    ''' A radio button that is being unchecked also fires, but the newly checked one fires too and
    ''' sets the final Grid_type.
    ''' </summary>
    Private Sub grid_lines_CheckedChanged(sender As Object, e As EventArgs) Handles grid_lines.CheckedChanged
        If loaded = 0 Then Exit Sub
        Grid_type = 0
        pass3 = -1
    End Sub

    Private Sub grid_dots_CheckedChanged(sender As Object, e As EventArgs) Handles grid_dots.CheckedChanged
        If loaded = 0 Then Exit Sub
        Grid_type = 1
        pass3 = -1

    End Sub

    Private Sub grid_none_CheckedChanged(sender As Object, e As EventArgs) Handles grid_none.CheckedChanged
        If loaded = 0 Then Exit Sub
        Grid_type = 2
        pass3 = -1

    End Sub

    Private Sub grid_spacing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles grid_spacing.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        ' Stores the list index, not the spacing value. Selecting "1" stores 2.
        Grid_Spacing_amount = grid_spacing.SelectedIndex
        pass3 = -1
    End Sub

    ''' <summary>
    ''' Owner-drawn font list, painted by the shared Draw_Font_Combo helper.
    ''' </summary>
    Private Sub Font_Display_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Font_Display.DrawItem
        Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_Display.SelectedIndexChanged
        setup_change = -1
    End Sub

    ''' <summary>
    ''' Enables or disables the whole heading style panel as a group. Its values are still saved on
    ''' close.
    ''' </summary>
    Private Sub Add_Alphabetical_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Alphabetical.CheckedChanged
        setup_change = -1
        If Add_Alphabetical.Checked = True Then
            alpha_panel.Enabled = True
        Else
            alpha_panel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Uses its own flag instead of setup_change, so FormClosing handles the alignment file on any
    ''' close path, including Button2.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles Alignment_bars.CheckedChanged
        Custom_Alignment_change = -1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Colour_Alpha_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Alpha.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Alpha_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Alpha.SelectedIndexChanged
        setup_change = -1
    End Sub

    Private Sub A4P_CheckedChanged(sender As Object, e As EventArgs) Handles A4P.CheckedChanged
        setup_change = -1
    End Sub

    Private Sub A4L_CheckedChanged(sender As Object, e As EventArgs) Handles A4L.CheckedChanged
        setup_change = -1
    End Sub

    Private Sub A5P_CheckedChanged(sender As Object, e As EventArgs)
        setup_change = -1
    End Sub

    Private Sub A5L_CheckedChanged(sender As Object, e As EventArgs)
        setup_change = -1
    End Sub

    Private Sub columns_SelectedIndexChanged(sender As Object, e As EventArgs) Handles columns.SelectedIndexChanged
        setup_change = -1
    End Sub

    Private Sub Include_Title_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Title.CheckedChanged
        setup_change = -1
    End Sub

    Private Sub Include_page_break_CheckedChanged(sender As Object, e As EventArgs) Handles Include_page_break.CheckedChanged
        setup_change = -1
    End Sub

    Private Sub After_record_CheckedChanged(sender As Object, e As EventArgs) Handles After_record.CheckedChanged
        setup_change = -1
    End Sub

    Private Sub after_alpha_CheckedChanged(sender As Object, e As EventArgs) Handles after_alpha.CheckedChanged
        setup_change = -1
    End Sub

    ''' <summary>
    ''' Alternate numbering only makes sense when pages are numbered, so it is disabled while
    ''' numbering is suppressed.
    ''' </summary>
    Private Sub suppress_page_numbering_CheckedChanged(sender As Object, e As EventArgs) Handles suppress_page_numbering.CheckedChanged
        setup_change = -1
        If suppress_page_numbering.Checked = True Then
            number_alternate.Enabled = False
        Else
            number_alternate.Enabled = True
        End If

    End Sub

    Private Sub alpha_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles alpha_font.SelectedIndexChanged
        setup_change = -1

    End Sub

    Private Sub alpha_left_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_left.CheckedChanged
        setup_change = -1

    End Sub

    Private Sub alpha_middle_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_middle.CheckedChanged
        setup_change = -1

    End Sub

    Private Sub alpha_right_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_right.CheckedChanged
        setup_change = -1

    End Sub

    Private Sub alpha_bold_CheckedChanged(sender As Object, e As EventArgs) Handles alpha_bold.CheckedChanged
        setup_change = -1

    End Sub

    Private Sub Alpha_Italic_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_Italic.CheckedChanged
        setup_change = -1

    End Sub

    Private Sub Alpha_Underline_CheckedChanged(sender As Object, e As EventArgs) Handles Alpha_Underline.CheckedChanged
        setup_change = -1

    End Sub

    ''' <summary>
    ''' The gutter box and its labels are usable only with mirror margins. A gutter value typed
    ''' earlier is still saved when the box is unchecked.
    ''' </summary>
    Private Sub Mirror_Margins_CheckedChanged(sender As Object, e As EventArgs) Handles Mirror_Margins.CheckedChanged
        setup_change = -1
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

    Private Sub Gutter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Gutter.KeyPress
        Numbers_Only(e, -1)

    End Sub

    ''' <summary>
    ''' Gutter edits count as setup changes, though FormClosing copies the gutter on every close
    ''' anyway.
    ''' </summary>
    Private Sub Gutter_TextChanged(sender As Object, e As EventArgs) Handles Gutter.TextChanged
        setup_change = -1

    End Sub
End Class
