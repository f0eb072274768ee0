' Keeps two editable lists of print layouts, Labels and NameTag, in step with the form's layout
' controls. Picking a list row first saves any pending edits of the previously loaded row back
' into that row. It then loads the new row's stored integer and string arrays into the controls.
' Pressing Enter in a name box either adds a new row with default values, or writes the edited row
' back and clears the editor. The change handlers only set Label_change or Tag_change to -1 (VB
' True), and these flags decide whether a row is rewritten and whether Need_to_update_label_to_DB
' or Need_to_update_tag_to_DB is raised; update_in_process is set to -1 around the list changes
' made here, so the SelectedIndexChanged handlers return at once instead of nesting saves and
' loads.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the current text and caret position so Label_Numbers_Only can judge the key against
    ''' where it would land; the same pattern repeats for the other tag margin and gap boxes below.
    ''' </summary>
    Private Sub T_Label_Top_Margin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles T_Label_Top_Margin.KeyPress

        Label_Numbers_Only(e, T_Label_Top_Margin.Text, T_Label_Top_Margin.SelectionStart)

    End Sub

    ''' <summary>
    ''' Any text change, typed or set by code, marks the loaded name tag as edited, so it is written
    ''' back when another row is picked or Enter is pressed.
    ''' </summary>
    Private Sub T_Label_Top_Margin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Label_Top_Margin.TextChanged

        Tag_change = -1

    End Sub

    Private Sub t_Gap_Down_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_Gap_Down.KeyPress

        Label_Numbers_Only(e, t_Gap_Down.Text, t_Gap_Down.SelectionStart)

    End Sub

    Private Sub t_Gap_Down_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Gap_Down.TextChanged

        Tag_change = -1

    End Sub

    Private Sub t_Gap_across_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_Gap_across.KeyPress

        Label_Numbers_Only(e, t_Gap_across.Text, t_Gap_across.SelectionStart)

    End Sub

    Private Sub t_Gap_across_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Gap_across.TextChanged

        Tag_change = -1

    End Sub

    Private Sub t_Top_Margin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_Top_Margin.KeyPress

        Label_Numbers_Only(e, t_Top_Margin.Text, t_Top_Margin.SelectionStart)

    End Sub

    Private Sub t_Top_Margin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Top_Margin.TextChanged

        Tag_change = -1

    End Sub

    Private Sub t_left_Margin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_left_Margin.KeyPress

        Label_Numbers_Only(e, t_left_Margin.Text, t_left_Margin.SelectionStart)

    End Sub

    ''' <summary>
    ''' Despite its name, this handles t_left_Margin's TextChanged.
    ''' </summary>
    Private Sub t_Bottom_Margin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_left_Margin.TextChanged

        Tag_change = -1

    End Sub

    ''' <summary>
    ''' The colour and font combos are owner-drawn; each DrawItem hands the drawing to a shared
    ''' routine, and the font variant is also given the combo itself.
    ''' </summary>
    Private Sub t_given_colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles t_given_colour.DrawItem

        Draw_Colour_Combo(sender, e)

    End Sub

    ''' <summary>
    ''' Picking a colour counts as a tag edit in the same way as a text change.
    ''' </summary>
    Private Sub t_given_colour_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_colour.SelectedIndexChanged

        Tag_change = -1

    End Sub

    Private Sub t_surname_colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles t_surname_colour.DrawItem

        Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub t_surname_colour_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_surname_colour.SelectedIndexChanged

        Tag_change = -1

    End Sub

    Private Sub l_colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles l_colour.DrawItem

        Draw_Colour_Combo(sender, e)

    End Sub

    ''' <summary>
    ''' l_colour belongs to the label editor, so it raises Label_change rather than Tag_change.
    ''' </summary>
    Private Sub l_colour_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_colour.SelectedIndexChanged

        Label_change = -1

    End Sub

    Private Sub L_font_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles L_font.DrawItem

        Draw_Font_Combo(L_font, sender, e)

    End Sub

    Private Sub L_font_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_font.SelectedIndexChanged

        Label_change = -1

    End Sub

    Private Sub t_given_font_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles t_given_font.DrawItem

        Draw_Font_Combo(t_given_font, sender, e)

    End Sub

    Private Sub t_given_font_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_font.SelectedIndexChanged

        Tag_change = -1

    End Sub

    Private Sub t_surname_font_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles t_surname_font.DrawItem

        Draw_Font_Combo(t_surname_font, sender, e)

    End Sub

    Private Sub t_surname_font_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_surname_font.SelectedIndexChanged

        Tag_change = -1

    End Sub

    ''' <summary>
    ''' Only key presses mark the tag as edited; setting t_text_in.Text from code, as
    ''' NameTag_SelectedIndexChanged does, does not.
    ''' </summary>
    Private Sub t_text_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_text_in.KeyPress

        Tag_change = -1

    End Sub

    ''' <summary>
    ''' Runs for typed and code-set text alike; Add_Button_active receives the add button t_plus
    ''' along with the box.
    ''' </summary>
    Private Sub t_text_in_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_text_in.TextChanged

        Cap_Toggle(t_text_in)
        Add_Button_active(t_text_in, t_plus)

    End Sub

    Private Sub t_up_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Tag_change = -1

    End Sub

    Private Sub t_given_font_size_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_font_size.SelectedIndexChanged

        Tag_change = -1

    End Sub

    Private Sub t_given_bold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_bold.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_given_italic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_italic.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_given_underline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_given_underline.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_surname_font_size_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_surname_font_size.SelectedIndexChanged

        Tag_change = -1

    End Sub

    Private Sub T_surname_bold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_surname_bold.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_surname_italic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_surname_italic.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_surname_underline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_surname_underline.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_across1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_across1.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub T_across2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_across2.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_across3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_across3.CheckedChanged

        Tag_change = -1

    End Sub

    Private Sub t_Check_left_to_right_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Check_left_to_right.CheckedChanged

        Tag_change = -1

    End Sub

    ''' <summary>
    ''' The logo option can only be enabled when top-to-bottom is checked and slot 20 of the loaded
    ''' tag integers holds -1. In every other case it is disabled, so unchecking top-to-bottom also
    ''' locks it.
    ''' </summary>
    Private Sub t_check_top_to_bottom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_check_top_to_bottom.CheckedChanged

        Tag_change = -1
        If t_check_top_to_bottom.Checked = True Then
            If Tag_integer(20) = -1 Then
                t_check_top_to_bottom_logo.Enabled = True
            Else
                t_check_top_to_bottom_logo.Enabled = False
            End If
        Else
            t_check_top_to_bottom_logo.Enabled = False
        End If

    End Sub

    Private Sub t_check_border_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_check_border.CheckedChanged

        Tag_change = -1

    End Sub

    ''' <summary>
    ''' Typing in the label name box marks the label as edited; as with tags, text set from code
    ''' does not.
    ''' </summary>
    Private Sub l_text_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles l_text_in.KeyPress

        Label_change = -1

    End Sub

    Private Sub L_Across1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_Across1.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_Across2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_Across2.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub L_Across3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles L_Across3.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_Bold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_Bold.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_Italic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_Italic.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_underline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_underline.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_Font_Size_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_Font_Size.SelectedIndexChanged

        Label_change = -1

    End Sub

    ''' <summary>
    ''' The exclusion works one way only: checking this clears Label_in_surname, but unchecking it
    ''' leaves Label_in_surname alone. Place_label_values sets this box before Label_in_surname, so
    ''' a loaded row still keeps its stored Label_in_surname value.
    ''' </summary>
    Private Sub l_check_first_person_name_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_check_first_person_name.CheckedChanged

        Label_change = -1
        If l_check_first_person_name.Checked = True Then
            Label_in_surname.Checked = False
        End If

    End Sub

    Private Sub l_Check_and_family_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_Check_and_family.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_initial_only_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_initial_only.CheckedChanged

        Label_change = -1

    End Sub

    Private Sub l_address_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_address.CheckedChanged

        Label_change = -1

    End Sub

    ''' <summary>
    ''' If the previously loaded row has unsaved edits, they are written back into that row first,
    ''' so the edit is stored before the rows shift.
    ''' </summary>
    Private Sub l_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles l_down.Click

        Dim new_pos As Integer

        If Current_label_pos > -1 And Label_change = -1 Then
            ' update_label leaves the selection on a different row, so the index the user picked
            ' is kept in new_pos and restored afterwards.
            new_pos = Labels.SelectedIndex
            update_in_process = -1
            update_label(Current_label_pos, Labels.SelectedItem.ToString)
            Labels.SelectedIndex = new_pos
            update_in_process = 0
            Label_change = 0
        End If
        ' Move_Down runs with the guard raised, so any selection change it makes does not reach
        ' Labels_SelectedIndexChanged. Only a move that reports success flags the list for saving.
        update_in_process = -1
        If Move_Down(Labels) = True Then
            Need_to_update_label_to_DB = -1
        End If
        update_in_process = 0
        ' Current_label_pos is taken from the selection Move_Down leaves, so later write-backs use
        ' that index.
        Current_label_pos = Labels.SelectedIndex

    End Sub

    ''' <summary>
    ''' Mirror of l_down_Click, using Move_Up.
    ''' </summary>
    Private Sub l_up_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles l_up.Click

        Dim new_pos As Integer

        If Current_label_pos > -1 And Label_change = -1 Then
            new_pos = Labels.SelectedIndex
            update_in_process = -1
            update_label(Current_label_pos, Labels.SelectedItem.ToString)
            Labels.SelectedIndex = new_pos
            update_in_process = 0
            Label_change = 0
        End If
        update_in_process = -1
        If Move_Up(Labels) = True Then
            Need_to_update_label_to_DB = -1
        End If
        update_in_process = 0
        Current_label_pos = Labels.SelectedIndex

    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same action as the label preview button.
    ''' </summary>
    Private Sub Labels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labels.DoubleClick

        btn_Label_Preview.PerformClick()

    End Sub

    Private Sub Labels_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labels.SelectedIndexChanged

        Dim new_pos As Integer

        ' This flag is set by code that is itself changing the list; leaving here stops loads and
        ' saves from nesting.
        If update_in_process = -1 Then
            Exit Sub
        End If
        ' When the selection is cleared to -1, nothing is loaded and the controls keep their
        ' values.
        If Labels.SelectedIndex > -1 Then
            ' Example: row 2 was loaded and its bold box ticked (Label_change = -1), and then row
            ' 4 is picked. Row 2 is rebuilt from the controls, the selection is put back to 4, and
            ' only then are row 4's values loaded.
            If Current_label_pos > -1 And Label_change = -1 Then
                new_pos = Labels.SelectedIndex
                update_in_process = -1
                update_label(Current_label_pos, Labels.SelectedItem.ToString)
                Labels.SelectedIndex = new_pos
                update_in_process = 0
                Label_change = 0
            End If
            Current_label_pos = Labels.SelectedIndex
            ' Setting the text here does not raise Label_change, because only KeyPress does that.
            l_text_in.Text = Labels.SelectedItem.ToString
            ' The three loaders fill Label_string, Label_integer and label_item_id from the chosen
            ' row; Place_label_values then copies those arrays onto the controls.
            Label_load_string_array(Labels, Label_string, Current_label_pos)
            Label_load_integer_array(Labels, Label_integer, Current_label_pos)
            Label_load_Item_id(Labels, label_item_id, Current_label_pos)
            Place_label_values()
            Label_panel1.Enabled = True
            Label_Panel2.Enabled = True
            Label_panel3.Enabled = True
            ' Placing the values fires the controls' change handlers, which set Label_change to
            ' -1. Clearing it here means a freshly loaded row does not count as edited.
            Label_change = 0
        End If

    End Sub

    ''' <summary>
    ''' Enter is the commit key for the label name box, reached either by typing it or through
    ''' l_plus_Click.
    ''' </summary>
    Private Sub l_text_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles l_text_in.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key keeps the Enter out of the text box, and KeyPress does not run
            ' for it.
            e.SuppressKeyPress = True
            ' Text that is blank after trimming is ignored, and nothing changes.
            If Len(Trim(l_text_in.Text)) > 0 Then
                update_in_process = -1
                ' With no row selected, the text becomes a new row holding the default values and
                ' item id 0. Otherwise the selected row is rewritten from the controls.
                If Labels.SelectedIndex = -1 Then
                    Start_Label_values()
                    Need_to_update_label_to_DB = -1
                    label_item_id = 0
                    Labels.Items.Add(New Label_ItemData(Trim(l_text_in.Text), label_item_id, Label_string, Label_integer))
                    l_text_in.Text = ""
                    ' After either branch Current_label_pos is -1, so the Label_change that
                    ' turn_enable_Label_off leaves at -1 when it resets the controls cannot
                    ' trigger a write-back on the next selection.
                    Current_label_pos = -1
                Else
                    update_label(Labels.SelectedIndex, l_text_in.Text)
                    ' Clearing the selection puts the editor back in add mode for the next Enter.
                    Labels.SelectedIndex = -1
                    l_text_in.Text = ""
                    Current_label_pos = -1
                    Need_to_update_label_to_DB = -1
                End If
                turn_enable_Label_off()
                update_in_process = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Disables the three label panels and puts each label control back to a blank state: zero
    ''' sizes, one across, size 12, Arial and Black, and nothing ticked. Include_Title and
    ''' Label_in_surname are not reset here.
    ''' </summary>
    Public Sub turn_enable_Label_off()

        Label_panel1.Enabled = False
        Label_Panel2.Enabled = False
        Label_panel3.Enabled = False
        L_Across1.Checked = True
        l_height.Text = "0"
        l_Width.Text = "0"
        l_label_Left_Margin.Text = "0"
        l_Label_Top_Margin.Text = "0"
        l_gap_Down.Text = "0"
        l_gap_Across.Text = "0"
        l_top_margin.Text = "0"
        l_left_margin.Text = "0"
        Find_font_Size(l_Font_Size, 12)
        Find_font_Size(ln_font_size, 12)
        ln_bold.Checked = False
        ln_italic.Checked = False
        ln_underline.Checked = False
        l_Bold.Checked = False
        l_Italic.Checked = False
        l_underline.Checked = False
        l_check_first_person_name.Checked = False
        l_Check_and_family.Checked = False
        l_initial_only.Checked = False
        l_address.Checked = False
        Find_Font_Name(L_font, "Arial")
        Find_Color_Name(l_colour, "Black")
        Find_Font_Name(Ln_Font, "Arial")
        Find_Color_Name(Ln_colour, "Black")

    End Sub
    ''' <summary>
    ''' Replaces the row at pos with a new Label_ItemData built from the trimmed l_text_in text, the
    ''' current label_item_id and arrays freshly read from the controls. The new row N is appended,
    ''' selected, inserted at pos, and the appended copy is removed. For rows A,B,C and pos 1 the
    ''' list goes A,C, then A,C,N, then A,N,C,N, then A,N,C. The selection is left moved, so each
    ''' caller restores its own index, and each caller here raises update_in_process first.
    ''' </summary>
    Public Sub update_label(ByVal pos As Integer, ByVal tit As String)


        ' The DB flag is raised only when an edit is pending; the row is still rebuilt when
        ' nothing changed.
        If Label_change = -1 Then
            Need_to_update_label_to_DB = -1
        End If
        Capture_label_values()
        Labels.Items.RemoveAt(pos)
        Labels.Items.Add(New Label_ItemData(Trim(l_text_in.Text), label_item_id, Label_string, Label_integer))
        Labels.SelectedIndex = Labels.Items.Count - 1
        Labels.Items.Insert(pos, Labels.SelectedItem)
        Labels.Items.RemoveAt(Labels.Items.Count - 1)

    End Sub

    Private Sub l_text_in_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_text_in.TextChanged

        Cap_Toggle(l_text_in)
        Add_Button_active(l_text_in, l_plus)

    End Sub

    ''' <summary>
    ''' Fills the working arrays with the defaults for a new label row. Slot numbers here must match
    ''' Capture_label_values and Place_label_values.
    ''' </summary>
    Sub Start_Label_values()

        Label_integer(0) = 1    ' across 
        Label_integer(1) = 0    ' label height
        Label_integer(2) = 0   ' label width
        Label_integer(3) = 0    'label left margin
        Label_integer(4) = 0    ' label top margin
        Label_integer(5) = 0    ' gap down
        Label_integer(6) = 0  ' gap across
        Label_integer(7) = 0    ' top margin
        Label_integer(8) = 0  ' left margin
        Label_integer(9) = 12   ' label font size
        Label_integer(10) = 0   ' bold
        Label_integer(11) = 0   'italic
        Label_integer(12) = 0  'underline
        Label_integer(13) = 0   'first person name
        Label_integer(14) = 0   'first person name and family
        Label_integer(15) = 0   'initials only
        Label_integer(16) = -1   'address label only
        Label_integer(17) = -1   'include title in label (default true)
        Label_integer(18) = 12   ' font size
        Label_integer(19) = 0  ' bold
        Label_integer(20) = 0   ' italic
        Label_integer(21) = 0   ' underline
        Label_integer(22) = 0   ' in surname

        Label_string(0) = "Arial"
        Label_string(1) = "Black"
        Label_string(2) = "Arial"
        Label_string(3) = "Black"

    End Sub

    ''' <summary>
    ''' Reads every label control into Label_integer and Label_string. Ticked boxes are stored as -1
    ''' and clear ones as 0, since VB converts True to -1.
    ''' </summary>
    Sub Capture_label_values()

        Dim across As Integer

        ' Later tests win, and if no across option is ticked, across stays 0.
        If L_Across1.Checked = True Then
            across = 1
        End If
        If l_Across2.Checked = True Then
            across = 2
        End If
        If L_Across3.Checked = True Then
            across = 3
        End If
        Label_integer(0) = across
        ' The size texts go through Place_Decimal_Value before being stored as integers;
        ' Place_label_values reads the same slots back through Get_Decimal_Value.
        Label_integer(1) = Place_Decimal_Value(l_height.Text)
        Label_integer(2) = Place_Decimal_Value(l_Width.Text)
        Label_integer(3) = Place_Decimal_Value(l_label_Left_Margin.Text)
        Label_integer(4) = Place_Decimal_Value(l_Label_Top_Margin.Text)
        Label_integer(5) = Place_Decimal_Value(l_gap_Down.Text)
        Label_integer(6) = Place_Decimal_Value(l_gap_Across.Text)
        Label_integer(7) = Place_Decimal_Value(l_top_margin.Text)
        Label_integer(8) = Place_Decimal_Value(l_left_margin.Text)
        Label_integer(9) = Retrieve_Font_size(l_Font_Size)
        Label_integer(10) = l_Bold.Checked
        Label_integer(11) = l_Italic.Checked
        Label_integer(12) = l_underline.Checked
        Label_integer(13) = l_check_first_person_name.Checked
        Label_integer(14) = l_Check_and_family.Checked
        Label_integer(15) = l_initial_only.Checked
        Label_integer(16) = l_address.Checked
        Label_integer(17) = Include_Title.Checked  'include title in label
        Label_integer(18) = Retrieve_Font_size(ln_font_size)
        Label_integer(19) = ln_bold.Checked
        Label_integer(20) = ln_italic.Checked
        Label_integer(21) = ln_underline.Checked
        Label_integer(22) = Label_in_surname.Checked
        Label_string(0) = Get_Font_Name(L_font)
        Label_string(1) = Get_Color_Name(l_colour)
        Label_string(2) = Get_Font_Name(Ln_Font)
        Label_string(3) = Get_Color_Name(Ln_colour)

    End Sub
    ''' <summary>
    ''' Works the other way from Capture_label_values: it copies the arrays onto the controls, and
    ''' any nonzero integer ticks its box.
    ''' </summary>
    Sub Place_label_values()

        ' A stored across value other than 1, 2 or 3 leaves the across options as they were.
        Select Case Label_integer(0)
            Case 1
                L_Across1.Checked = True
            Case 2
                l_Across2.Checked = True
            Case 3
                L_Across3.Checked = True
        End Select
        l_height.Text = Get_Decimal_Value(Label_integer(1))
        l_Width.Text = Get_Decimal_Value(Label_integer(2))
        l_label_Left_Margin.Text = Get_Decimal_Value(Label_integer(3))
        l_Label_Top_Margin.Text = Get_Decimal_Value(Label_integer(4))
        l_gap_Down.Text = Get_Decimal_Value(Label_integer(5))
        l_gap_Across.Text = Get_Decimal_Value(Label_integer(6))
        l_top_margin.Text = Get_Decimal_Value(Label_integer(7))
        l_left_margin.Text = Get_Decimal_Value(Label_integer(8))
        Find_font_Size(l_Font_Size, Label_integer(9))
        l_Bold.Checked = Label_integer(10)
        l_Italic.Checked = Label_integer(11)
        l_underline.Checked = Label_integer(12)
        l_check_first_person_name.Checked = Label_integer(13)
        l_Check_and_family.Checked = Label_integer(14)
        l_initial_only.Checked = Label_integer(15)
        l_address.Checked = Label_integer(16)
        Include_Title.Checked = Label_integer(17)
        Find_font_Size(ln_font_size, Label_integer(18))
        ln_bold.Checked = Label_integer(19)
        ln_italic.Checked = Label_integer(20)
        ln_underline.Checked = Label_integer(21)
        Label_in_surname.Checked = Label_integer(22)
        Find_Font_Name(L_font, Label_string(0))
        Find_Color_Name(l_colour, Label_string(1))
        Find_Font_Name(Ln_Font, Label_string(2))
        Find_Color_Name(Ln_colour, Label_string(3))

    End Sub

    ''' <summary>
    ''' The list is flagged for saving and the editor cleared only when Remove_Item reports a
    ''' removal. The guard keeps the selection changes meanwhile from loading another row.
    ''' </summary>
    Private Sub l_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_delete.Click

        update_in_process = -1
        If Remove_Item(Labels, l_text_in, "") = True Then
            Need_to_update_label_to_DB = -1
            turn_enable_Label_off()
            Labels.SelectedIndex = -1
            Current_label_pos = -1
            l_text_in.Text = ""
        End If
        update_in_process = 0

    End Sub

    ''' <summary>
    ''' Sends Enter to the focused name box, so adding through the button takes the same path as
    ''' pressing Enter in l_text_in_KeyDown.
    ''' </summary>
    Private Sub l_plus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles l_plus.Click

        l_text_in.Focus()
        SendKeys.Send(Chr(13))

    End Sub

    Private Sub t_plus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_plus.Click

        t_text_in.Focus()
        SendKeys.Send(Chr(13))

    End Sub

    ''' <summary>
    ''' Follows the same add-or-update flow as l_text_in_KeyDown, using the NameTag list and the Tag
    ''' arrays and flags; a new tag row takes the Start_Tag_values defaults and item id 0.
    ''' </summary>
    Private Sub t_text_in_KeyDown(ByVal sender As Object,
 ByVal e As System.Windows.Forms.KeyEventArgs) _
 Handles t_text_in.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            If Len(Trim(t_text_in.Text)) > 0 Then
                update_in_process = -1
                If NameTag.SelectedIndex = -1 Then
                    Start_Tag_values()
                    Tag_item_id = 0
                    NameTag.Items.Add(New Label_ItemData(Trim(t_text_in.Text), Tag_item_id, Tag_string, Tag_integer))
                    t_text_in.Text = ""
                    Current_Tag_pos = -1
                    Need_to_update_tag_to_DB = -1
                Else
                    update_tag(NameTag.SelectedIndex, t_text_in.Text)
                    NameTag.SelectedIndex = -1
                    t_text_in.Text = ""
                    Current_Tag_pos = -1
                    Need_to_update_tag_to_DB = -1
                End If
                turn_enable_Tag_off()
                update_in_process = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the defaults for a new name tag: 33 integer slots and 8 strings. Capture_tag_values
    ''' reads slots 0 to 19 and 32 back from the controls; slots 20 to 31 and strings 4 to 7 keep
    ''' whatever these defaults or the loaded row put there.
    ''' </summary>
    Sub Start_Tag_values()

        Tag_integer(0) = 1
        Tag_integer(1) = 0
        Tag_integer(2) = 0
        Tag_integer(3) = 0
        Tag_integer(4) = 0
        Tag_integer(5) = 0
        Tag_integer(6) = 0
        Tag_integer(7) = 0
        Tag_integer(8) = 0
        Tag_integer(9) = 0
        Tag_integer(10) = 0
        Tag_integer(11) = 0
        Tag_integer(12) = 12
        Tag_integer(13) = 0
        Tag_integer(14) = 0
        Tag_integer(15) = 0
        Tag_integer(16) = 12
        Tag_integer(17) = 0
        Tag_integer(18) = 0
        Tag_integer(19) = 0
        ' Slot 20 is 0 here, so a new tag leaves the top-to-bottom logo option disabled.
        Tag_integer(20) = 0
        Tag_integer(21) = 0
        Tag_integer(22) = 20    'logo from
        Tag_integer(23) = 40   ' logo to
        Tag_integer(24) = 5
        Tag_integer(25) = 5
        Tag_integer(26) = 5
        Tag_integer(27) = 5
        Tag_integer(28) = 0  'logo left margin
        Tag_integer(29) = 0   ' logo top margin
        Tag_integer(30) = 0
        Tag_integer(31) = 12
        Tag_integer(32) = 0
        Tag_string(0) = "Arial"
        Tag_string(1) = "Black"
        Tag_string(2) = "Arial"
        Tag_string(3) = "Black"
        Tag_string(4) = "Arial"
        Tag_string(5) = "Black"
        Tag_string(6) = ""
        Tag_string(7) = ""

    End Sub

    ''' <summary>
    ''' Tag counterpart of turn_enable_Label_off. Resetting the controls fires their handlers and
    ''' leaves Tag_change at -1, which t_text_in_KeyDown makes harmless by setting Current_Tag_pos
    ''' to -1 first.
    ''' </summary>
    Public Sub turn_enable_Tag_off()

        Tag_Panel1.Enabled = False
        tag_panel2.Enabled = False
        Tag_panel3.Enabled = False
        t_across1.Checked = True
        t_height.Text = "0"
        t_width.Text = "0"
        t_label_left_margin.Text = "0"
        T_Label_Top_Margin.Text = "0"
        t_Gap_Down.Text = "0"
        t_Gap_across.Text = "0"
        t_Top_Margin.Text = "0"
        t_left_Margin.Text = "0"
        t_Check_left_to_right.Checked = False
        ' When this actually changes the box, its CheckedChanged handler also disables
        ' t_check_top_to_bottom_logo.
        t_check_top_to_bottom.Checked = False
        t_check_border.Checked = False
        Find_font_Size(t_given_font_size, 12)
        Find_font_Size(t_surname_font_size, 12)
        t_given_bold.Checked = False
        t_given_italic.Checked = False
        t_given_underline.Checked = False
        T_surname_bold.Checked = False
        t_surname_italic.Checked = False
        t_surname_underline.Checked = False
        Find_Font_Name(t_given_font, "Arial")
        Find_Color_Name(t_given_colour, "Black")
        Find_Font_Name(t_surname_font, "Arial")
        Find_Color_Name(t_surname_colour, "Black")

    End Sub

    ''' <summary>
    ''' Double-clicking a row runs the same action as the name tag preview button.
    ''' </summary>
    Private Sub NameTag_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameTag.DoubleClick

        Btn_Name_Tag_Preview.PerformClick()

    End Sub

    ''' <summary>
    ''' Same save-then-load sequence as Labels_SelectedIndexChanged, with Place_tag_values filling
    ''' the tag controls.
    ''' </summary>
    Private Sub NameTag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameTag.SelectedIndexChanged

        Dim new_pos As Integer

        If update_in_process = -1 Then
            Exit Sub
        End If
        If NameTag.SelectedIndex > -1 Then
            If Current_Tag_pos > -1 And Tag_change = -1 Then
                new_pos = NameTag.SelectedIndex
                update_in_process = -1
                update_tag(Current_Tag_pos, NameTag.SelectedItem.ToString)
                NameTag.SelectedIndex = new_pos
                update_in_process = 0
                Tag_change = 0
            End If
            Current_Tag_pos = NameTag.SelectedIndex
            t_text_in.Text = NameTag.SelectedItem.ToString
            Label_load_string_array(NameTag, Tag_string, Current_Tag_pos)
            Label_load_integer_array(NameTag, Tag_integer, Current_Tag_pos)
            Label_load_Item_id(NameTag, Tag_item_id, Current_Tag_pos)
            Place_tag_values()
            Tag_Panel1.Enabled = True
            tag_panel2.Enabled = True
            Tag_panel3.Enabled = True
            ' Cleared after Place_tag_values for the same reason as Label_change: loading a row
            ' must not count as an edit.
            Tag_change = 0
        End If

    End Sub

    ''' <summary>
    ''' Same replace-in-place sequence as update_label, building the row from t_text_in, Tag_item_id
    ''' and the captured Tag arrays.
    ''' </summary>
    Public Sub update_tag(ByVal pos As Integer, ByVal tit As String)

        If Tag_change = -1 Then
            Need_to_update_tag_to_DB = -1
        End If
        Capture_tag_values()
        NameTag.Items.RemoveAt(pos)
        NameTag.Items.Add(New Label_ItemData(Trim(t_text_in.Text), Tag_item_id, Tag_string, Tag_integer))
        NameTag.SelectedIndex = NameTag.Items.Count - 1
        NameTag.Items.Insert(pos, NameTag.SelectedItem)
        NameTag.Items.RemoveAt(NameTag.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Ticked boxes are stored as -1 and clear ones as 0; if no across option is ticked, slot 0 is
    ''' 0.
    ''' </summary>
    Sub Capture_tag_values()

        Dim across As Integer

        If t_across1.Checked = True Then
            across = 1
        End If
        If T_across2.Checked = True Then
            across = 2
        End If
        If t_across3.Checked = True Then
            across = 3
        End If
        Tag_integer(0) = across
        Tag_integer(1) = Place_Decimal_Value(t_height.Text)
        Tag_integer(2) = Place_Decimal_Value(t_width.Text)
        Tag_integer(3) = Place_Decimal_Value(t_label_left_margin.Text)
        Tag_integer(4) = Place_Decimal_Value(T_Label_Top_Margin.Text)
        Tag_integer(5) = Place_Decimal_Value(t_Gap_Down.Text)
        Tag_integer(6) = Place_Decimal_Value(t_Gap_across.Text)
        Tag_integer(7) = Place_Decimal_Value(t_Top_Margin.Text)
        Tag_integer(8) = Place_Decimal_Value(t_left_Margin.Text)
        Tag_integer(9) = t_Check_left_to_right.Checked
        Tag_integer(10) = t_check_top_to_bottom.Checked
        Tag_integer(11) = t_check_border.Checked
        Tag_integer(12) = Retrieve_Font_size(t_given_font_size)
        Tag_integer(13) = t_given_bold.Checked
        Tag_integer(14) = t_given_italic.Checked
        Tag_integer(15) = t_given_underline.Checked

        Tag_integer(16) = Retrieve_Font_size(t_surname_font_size)
        Tag_integer(17) = T_surname_bold.Checked
        Tag_integer(18) = t_surname_italic.Checked
        Tag_integer(19) = t_surname_underline.Checked
        Tag_string(0) = Get_Font_Name(t_given_font)
        Tag_string(1) = Get_Color_Name(t_given_colour)
        Tag_string(2) = Get_Font_Name(t_surname_font)
        Tag_string(3) = Get_Color_Name(t_surname_colour)
        ' Slot 32 is written on its own, apart from slots 20 to 31, which this routine does not
        ' set.
        Tag_integer(32) = t_check_top_to_bottom_logo.Checked

    End Sub

End Class
