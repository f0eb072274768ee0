''' <summary>
''' Edits the label entry at Objects(pass1): its text, font, size, bold/italic/underline style,
''' alignment, colours, and an optional field which, when blank, cancels the label. Load copies the
''' stored values into the controls while loaded is still 0, so the selection handlers ignore those
''' programmatic changes; Shown then sets loaded and draws the sample once. Every later edit marks
''' change as -1 and redraws Sample_text where relevant, and OK checks the input, raises the shared
''' Propertie_change flag if anything changed, and writes all the values back. The shared pass2 flag
''' is left at 0 after OK and set to -1 by Cancel, and closing clears Activate_sub_label_cancel.
''' </summary>
Public Class Custom_Properties_Label
    ''' <summary>
    ''' Stays 0 until Shown so that selection events raised while Load fills the combos do not
    ''' redraw the sample or mark a change.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Index into Objects of the entry being edited, copied from pass1 when the form loads.
    ''' </summary>
    Dim pos As Integer
    ''' <summary>
    ''' Set to -1 by any user edit and read by OK to decide whether Propertie_change is raised.
    ''' </summary>
    Dim change As Integer

    Private Sub Properties_Label_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the list selector so the next opening shows the second cancel-field list unless
        ' the caller sets it to 1 again.
        Activate_sub_label_cancel = 0
        Me.Dispose()
    End Sub


    Private Sub Custom_Properties_Label_KeyDown(ByVal sender As Object,
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Tag carries the help key, which is also used by Button3.
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub


    Sub New()
        ' The scaling mode is set before InitializeComponent creates the controls, and the rescale
        ' is applied after them.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Properties_Label_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            ' When Custom_Report_Help is -1, Tag becomes 193 for the help calls.
            If Custom_Report_Help = -1 Then
                Tag = 193
            End If

            ' A pass3 of -1 from the caller hides the cancel option. It is reset to 0 at once so
            ' the setting does not carry over to the next form opened.
            If pass3 = -1 Then
                Cancel_list.Visible = False
                Cancel_Label.Visible = False
            End If
            pass3 = 0
            Propertie_change = 0

            ' pos must be set before the setup calls, because each of them reads Objects(pos).
            pos = pass1
            Call setup_Font_size()
            Call Setup_Font_Properties()
            Call Setup_Label_Cancel()

            ' Assigning Text fires Input_text_TextChanged, which sets change to -1, so change is
            ' cleared afterwards to leave the form unmodified.
            Input_text.Text = Objects(pos).Label_text
            Cancel_Label.Checked = Objects(pos).Label_Cancel
            change = 0
        Catch ex As Exception
            Call Error_Control.err("Custom Label Properties Load", ex, "", 0)
        End Try


    End Sub

    ''' <summary>
    ''' Fills Cancel_list with one of two field sets, chosen by Activate_sub_label_cancel, each item
    ''' tagged with a number from 1 upwards. The item whose number equals the stored
    ''' Label_Cancel_position is then selected.
    ''' </summary>
    Public Sub Setup_Label_Cancel()
        If Activate_sub_label_cancel = 1 Then
            ComboBuild(Cancel_list, "Prefer/Actual Name", 1)
            ComboBuild(Cancel_list, "Gender", 2)
            ComboBuild(Cancel_list, "Mobile", 3)
            ComboBuild(Cancel_list, "Email", 4)
            ComboBuild(Cancel_list, "Other Surname", 5)
            ComboBuild(Cancel_list, "Middle Name", 6)
            ComboBuild(Cancel_list, "Occupation", 7)
            ComboBuild(Cancel_list, "Birth Date", 8)
            ComboBuild(Cancel_list, "School Year", 9)
            ComboBuild(Cancel_list, "Title", 10)
            ComboBuild(Cancel_list, "Business Phone", 11)
            ComboBuild(Cancel_list, "Business Email", 12)
            ComboBuild(Cancel_list, "Business Fax", 13)
        Else
            ComboBuild(Cancel_list, "Primary Adult Name", 1)
            ComboBuild(Cancel_list, "Secondary Adult Name", 2)
            ComboBuild(Cancel_list, "Children Names", 3)
            ComboBuild(Cancel_list, "Family Phone", 4)
            ComboBuild(Cancel_list, "Family Mobile", 5)
            ComboBuild(Cancel_list, "Family Email Address", 6)
            ComboBuild(Cancel_list, "Family Fax", 7)
            ComboBuild(Cancel_list, "Residential Street Line 1", 8)
            ComboBuild(Cancel_list, "Residential Street Line 2", 9)
            ComboBuild(Cancel_list, "Residential Suburb", 10)
            ComboBuild(Cancel_list, "Residential State", 11)
            ComboBuild(Cancel_list, "Residential Country", 12)
            ComboBuild(Cancel_list, "Map No.", 13)
            ComboBuild(Cancel_list, "Map Ref", 14)
            ComboBuild(Cancel_list, "Postal Street Line 1", 15)
            ComboBuild(Cancel_list, "Postal Street Line 2", 16)
            ComboBuild(Cancel_list, "Postal Suburb", 17)
            ComboBuild(Cancel_list, "Postal State", 18)
            ComboBuild(Cancel_list, "Postal Country", 19)
        End If
        ' A stored position of 0, or any number not in the chosen list, matches no item, so
        ' nothing is selected; OK then refuses to save while the cancel option is ticked.
        Dim pos1 As Integer = Objects(pos).Label_Cancel_position
        For i = 0 To Cancel_list.Items.Count - 1

            If ComboItemD(Cancel_list, i) = pos1 Then
                Cancel_list.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Sub Setup_Font_Properties()
        Dim font_name As String = ""
        Dim forecolour As String = ""
        Dim fillcolour As String = ""
        ' Resets the shared pass2 flag on each load, so it reads 0 unless Cancel later sets it to
        ' -1.
        pass2 = 0
        F_bold.Checked = Objects(pos).Font_Bold

        F_Italic.Checked = Objects(pos).Font_Italic
        F_underline.Checked = Objects(pos).Font_Underline


        ' Stored alignment 0, 1 or 2 ticks left, middle or right. Any other value leaves every
        ' alignment button in its designer state.
        Select Case Objects(pos).Font_Alignment
            Case 0
                A_left.Checked = True
            Case 1
                A_middle.Checked = True
            Case 2
                A_Right.Checked = True
        End Select


        ' Each Try block swallows its own failure, so a bad colour name or font does not stop the
        ' remaining controls from being set.
        Try
            forecolour = Objects(pos).ForColor
            Dim c1 As Color
            c1 = Color.FromName(forecolour)
            Sample_text.ForeColor = c1

            fillcolour = Objects(pos).FillColor
            Dim c2 As Color
            c2 = Color.FromName(fillcolour)
            Sample_text.BackColor = c2
        Catch ex As Exception
        End Try
        Try

            Setup_Colour_Combo(Colour_Font, forecolour, 0)
            Setup_Colour_Combo(Colour_Background, fillcolour, -1)
        Catch ex As Exception
        End Try

        Try
            font_name = Objects(pos).Font
            Call Setup_Fonts_Combo(Font_Display, font_name)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the size list and selects the item whose number equals the stored Font_Size. For
    ''' example, a stored 14 selects the item tagged 14. If no item matches, the second item (index
    ''' 1) is selected as a fallback.
    ''' </summary>
    Sub setup_Font_size()
        Call Set_Font_Size_combo(Font_size, -1)
        Dim pos1 As Integer = Objects(pos).Font_Size
        Dim notdone = 0
        For i = 0 To Font_size.Items.Count - 1
            If pos1 = ComboItemD(Font_size, i) Then
                Font_size.SelectedIndex = i
                notdone = -1
                Exit For
            End If
        Next
        If notdone = 0 Then Font_size.SelectedIndex = 1
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Dim s1 As String
        Dim holder As String
        Try

            ' The cancel field is checked before the text. Each failure shows a message and leaves
            ' the form open, with nothing written back.
            If Cancel_Label.Checked Then
                If Cancel_list.SelectedIndex = -1 Then
                    MsgBox("Please select which field 'If Blank' 'Cancels' the label, or turn off this function", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            If Len(Trim(Input_text.Text)) = 0 Then
                MsgBox("Please enter some text for the label to display before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Propertie_change is only ever raised here, never cleared, so a change made in an
            ' earlier dialog is not lost.
            If change = -1 Then
                Propertie_change = -1
            End If
            ' Colours are saved in their own Try block; if it fails silently, the text and font
            ' values below are still written.
            s1 = Get_Color_Name(Colour_Font)
            Objects(pos).ForColor = s1
            s1 = Get_Color_Name(Colour_Background)
            Objects(pos).FillColor = s1

        Catch ex As Exception
        End Try
        Try

            ' The text is stored trimmed, matching the blank-text check above.
            Objects(pos).Label_text = Trim(Input_text.Text)
            Objects(pos).Label_Cancel = Cancel_Label.Checked
            If Cancel_Label.Checked Then
                ' The saved position is the number tagged on the selected item, not its index in
                ' the list.
                Objects(pos).Label_Cancel_position = ComboItemD(Cancel_list, Cancel_list.SelectedIndex)
            Else
                Objects(pos).Label_Cancel_position = 0
            End If

            Objects(pos).Font = Get_Font_Name(Font_Display)
            Objects(pos).Font_Size = ComboItemD(Font_size, Font_size.SelectedIndex)
            ''check boxes and radio buttons
            Objects(pos).Font_Bold = F_bold.Checked
            Objects(pos).Font_Italic = F_Italic.Checked
            Objects(pos).Font_Underline = F_underline.Checked

            ' Each button is tested in turn, so if more than one were checked the last one tested
            ' would win.
            If A_left.Checked Then
                Objects(pos).Font_Alignment = 0
            End If
            If A_middle.Checked Then
                Objects(pos).Font_Alignment = 1
            End If
            If A_Right.Checked Then
                Objects(pos).Font_Alignment = 2
            End If

            ' Closing raises FormClosing, which disposes the form.
            Me.Close()
        Catch ex As Exception
            holder = ""
            Call Error_Control.err("Custom Label Properties OK button", ex, holder, 0)
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Closes without writing anything to Objects; pass2 = -1 tells the caller the dialog was
        ' cancelled.
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Properties_Line_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
        Call CursorFree()
        ' change_sample needs loaded to be -1 and always sets change, so change is cleared again
        ' afterwards; opening the form counts as no edit.
        Call change_sample()
        change = 0
    End Sub

    Private Sub Colour_Options_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Font.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Colour_Font.SelectedIndexChanged
        Try
            Dim s As String, c1 As Color
            ' The loaded guard skips the change flag and colour update while Load is selecting the
            ' stored colour.
            If loaded = 0 Then Exit Sub
            s = Get_Color_Name(Colour_Font)
            change = -1
            c1 = Color.FromName(s)
            Sample_text.ForeColor = c1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Colour_Background_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Background.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Colour_Background.SelectedIndexChanged
        Try
            Dim s As String, c1 As Color
            If loaded = 0 Then Exit Sub
            s = Get_Color_Name(Colour_Background)
            change = -1
            c1 = Color.FromName(s)
            Sample_text.BackColor = c1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Font_Display_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Font_Display.DrawItem
        Call Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_Display.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Call change_sample()
    End Sub

    ''' <summary>
    ''' Applies the chosen font, size, style and alignment to Sample_text and marks the form
    ''' changed. The sample's alignment codes are 3, 4 and 5 for left, middle and right, not the
    ''' stored 0, 1 and 2. If no alignment button is checked, x stays 0.
    ''' </summary>
    Sub change_sample()
        If loaded = 0 Then Exit Sub
        ' Any error inside leaves the sample partly updated rather than raising.
        On Error Resume Next
        Dim s As String, i As Integer, x As Integer
        s = Get_Font_Name(Font_Display)
        i = ComboItemD(Font_size, Font_size.SelectedIndex)
        If A_left.Checked Then x = 3
        If A_middle.Checked Then x = 4
        If A_Right.Checked Then x = 5
        Call Set_Font(Sample_text, s, i, F_bold.Checked, F_Italic.Checked, F_underline.Checked, 0, x)
        change = -1
    End Sub

    ''' <summary>
    ''' The style and alignment handlers have no guard of their own and rely on the loaded check
    ''' inside change_sample.
    ''' </summary>
    Private Sub F_bold_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles F_bold.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub F_Italic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles F_Italic.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub f_underline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles F_underline.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub Font_size_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_size.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Call change_sample()
    End Sub

    Private Sub A_left_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_left.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub A_middle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_middle.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub A_Right_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_Right.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub Cancel_Label_CheckedChanged(sender As Object, e As EventArgs) Handles Cancel_Label.CheckedChanged
        ' Cancel_list is usable only while the option is ticked. When it is unticked, OK stores
        ' position 0.
        If Cancel_Label.Checked = True Then
            Cancel_list.Enabled = True
        Else
            Cancel_list.Enabled = False
        End If
        change = -1
    End Sub

    Private Sub Input_text_TextChanged(sender As Object, e As EventArgs) Handles Input_text.TextChanged
        change = -1
    End Sub

    Private Sub Cancel_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cancel_list.SelectedIndexChanged
        ' Like the text handler, this has no loaded guard, so changes made while Load is running
        ' also set change, which Load and Shown then clear.
        change = -1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call LoadHelpButton(Tag)
    End Sub

End Class
