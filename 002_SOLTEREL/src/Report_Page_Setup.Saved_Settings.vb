' Loads saved report page settings into this setup form's controls when it opens, and writes them
' back into the shared Custom settings and two settings files when it closes.
' Directory_Page_Setup_Load calls the setup routines in a fixed order and then resets pass1. The
' closing handler saves a group of settings only when that group's flag (pass1, pass3,
' Custom_Alignment_change, Custom_Divider_Change, Custom_Page_Numbering,
' Custom_Alphabetical_change) equals -1. The mode, break and mirror settings at the end of the
' closing handler are saved on every close that reaches them.
Imports System.IO

Partial Public Class Report_Page_Setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load resets pass1 to 0, and Setup_Grid_Values resets pass3 and Custom_Alignment_change to 0,
    ''' so those groups are saved only if something sets their flag to -1 after loading.
    ''' </summary>
    Private Sub Directory_Page_Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim size As Integer
        Dim width As Single
        Dim height As Single
        Try
            If pass1 = -1 Then
                ' Val reads the leading number of the text, so blank or non-numeric text counts as
                ' 0; custom sizes above 80 are cut to 80 before the page size is worked out.
                If Val(custom_width.Text) > 80 Then
                    custom_width.Text = 80
                    MsgBox("Please note the custom size entered is greater than the maximum size Pastoral Care can handle. The width is now being reset to 80cm.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
                If Val(custom_height.Text) > 80 Then
                    custom_height.Text = 80
                    MsgBox("Please note the custom size entered is greater than the maximum size Pastoral Care can handle. The height is now being reset to 80cm.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
                ' The stored page code comes from the selected item. Known codes map to fixed
                ' width and height pairs in the same units as the custom size, and 16 uses the
                ' custom boxes. Any other code leaves width and height at 0.
                size = ComboItemD(Page_size, Page_size.SelectedIndex)
                Custom.Page_setting = size
                Select Case size
                    Case 10
                        width = 29.7
                        height = 42
                    Case 11
                        width = 21
                        height = 29.7
                    Case 12
                        width = 14.8
                        height = 21.0
                    Case 13
                        width = 21.6
                        height = 28
                    Case 14
                        width = 21.6
                        height = 35.6
                    Case 15
                        width = 22
                        height = 11
                    Case 16
                        width = Val(custom_width.Text)
                        height = Val(custom_height.Text)
                End Select

                ' Each margin is capped so that the opposite pair leaves at least 2 units of page.
                ' Left is checked against the current right, then right against the new left. For
                ' example, with width 21, right 2 and left 19, the limit is 21-2-2=17, so left
                ' becomes 17.
                If Val(m_left.Text) > width - 2 - Val(m_right.Text) Then m_left.Text = width - 2 - Val(m_right.Text)
                If Val(m_right.Text) > width - 2 - Val(m_left.Text) Then m_right.Text = width - 2 - Val(m_left.Text)
                If Val(m_top.Text) > height - 2 - Val(m_bottom.Text) Then m_top.Text = height - 2 - Val(m_bottom.Text)
                If Val(m_bottom.Text) > height - 2 - Val(m_top.Text) Then m_bottom.Text = height - 2 - Val(m_top.Text)
                ' A cap can go below zero when the other margin is large or the page is small, so
                ' negatives are raised to 0 here, before the total checks.
                If Val(m_left.Text) < 0 Then m_left.Text = 0
                If Val(m_top.Text) < 0 Then m_top.Text = 0
                If Val(m_right.Text) < 0 Then m_right.Text = 0
                If Val(m_bottom.Text) < 0 Then m_bottom.Text = 0

                ' This can still fail after clamping. For example, with width 21, left 0 and right
                ' 30, left becomes -11 and then 0, while right stays 30, so 0+30 > 21.
                If Val(m_left.Text) + Val(m_right.Text) > width Then
                    MsgBox("The left and right margins entered are greater than the size of the page, please enter new values.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    ' Cancelling keeps the form open, and Exit Sub skips every later save in this
                    ' handler, including the grid and alignment files.
                    e.Cancel = True
                    Exit Sub
                End If
                If Val(m_top.Text) + Val(m_bottom.Text) > height Then
                    MsgBox("The top and bottom margins entered are greater than the size of the page, please enter new values.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    e.Cancel = True
                    Exit Sub
                End If

                ' -1 means portrait and 0 means landscape; Setup_Page_Variables reads the value
                ' back with the same meaning.
                If Portrait.Checked = True Then
                    Custom.Portrait_Paper = -1
                Else
                    Custom.Portrait_Paper = 0
                End If
                Custom.Custom_width = Val(custom_width.Text)
                Custom.Custom_Height = Val(custom_height.Text)
                Custom.left_margin = Val(m_left.Text)
                Custom.Top_margin = Val(m_top.Text)
                Custom.Right_margin = Val(m_right.Text)
                Custom.bottom_margin = Val(m_bottom.Text)
                Custom.Mirror_Margins = Mirror_Margins.Checked
                Custom.Mirror_Gutter = Val(Gutter.Text)

                ' 0 means records flow down the columns and -1 means across, matching the check in
                ' Setup_Page_Variables.
                If Down_Columns.Checked = True Then
                    Custom.Spare_Setup_interger_1 = 0
                Else
                    Custom.Spare_Setup_interger_1 = -1
                End If
                ' The column count is kept as the combo index, not as a number read from the item
                ' text, so the item order must stay the same.
                Custom.columns = columns.SelectedIndex
                Custom.columns_gap = Val(Column_spacing.Text)
            End If

            If pass3 = -1 Then
                ' The file is deleted and rewritten with two lines: Grid_type, then
                ' Grid_Spacing_amount.
                Dim fn As String = local_setting_path & "Grid_Settings.dat" 'write setting to file
                If File.Exists(fn) = True Then File.Delete(fn)
                Dim xWriter As New StreamWriter(fn)
                xWriter.WriteLine(Grid_type)
                xWriter.WriteLine(Grid_Spacing_amount)
                xWriter.Close()
                xWriter.Dispose()
            End If
            ' An unchecked Alignment_bars box is recorded twice: as -1 in Custom_Alignment_bars,
            ' and by a file holding the single line "Alignment". When the box is checked, the file
            ' is only deleted and the value becomes 0, which Setup_Grid_Values turns back into a
            ' checked box.
            If Custom_Alignment_change = -1 Then
                Dim fn As String = local_setting_path & "Alignment_Settings.dat"
                If File.Exists(fn) = True Then File.Delete(fn)

                If Alignment_bars.Checked = False Then
                    Custom_Alignment_bars = -1
                    Dim xWriter As New StreamWriter(fn)
                    xWriter.WriteLine("Alignment")
                    xWriter.Close()
                    xWriter.Dispose()
                Else
                    Custom_Alignment_bars = 0
                End If
            End If

            If Custom_Divider_Change = -1 Then
                Custom.Enable_Record_line = line_records.Checked
                Custom.Enable_Page_line = line_page.Checked
                Custom.Line_records_colour = Common_Font_Colour.Get_Color_Name(line_records_colour)
                Custom.Line_page_colour = Common_Font_Colour.Get_Color_Name(line_page_colour)
                Custom.Line_records_weight = line_records_weight.SelectedIndex
                Custom.Line_page_weight = line_page_weight.SelectedIndex
            End If
            If Custom_Page_Numbering = -1 Then
                Custom.Numbering_Color = Common_Font_Colour.Get_Color_Name(number_colour)
                Custom.Numbering_Font = Common_Font_Colour.Get_Font_Name(number_font)
                ' Location is 0 for left, 1 for middle and 2 for right. If none of the three is
                ' checked, the previous value stays.
                If number_location_left.Checked = True Then Custom.Numbering_Location = 0
                If number_location_middle.Checked = True Then Custom.Numbering_Location = 1
                If number_location_right.Checked = True Then Custom.Numbering_Location = 2
                Custom.Numbering_Bold = number_bold.Checked
                Custom.Numbering_Italic = Number_italic.Checked
                Custom.Numbering_Underline = number_underline.Checked
                Custom.Numbering_Alternate = number_alternate.Checked
                Custom.Add_Numbering = activate_page_numbering.Checked
                ' The font size is the value behind the selected item, read the same way as the
                ' page size code.
                Custom.Numbering_Font_Size = ComboItemD(number_font_size, number_font_size.SelectedIndex)
            End If
            If Custom_Alphabetical_change = -1 Then
                Custom.Add_Alphabetical = Add_Alphabetical.Checked
                Custom.Alpabetical_Colour = Common_Font_Colour.Get_Color_Name(Colour_Alpha)
                Custom.Alpabetical_Back_Colour = Common_Font_Colour.Get_Color_Name(Alpha_Background_colour)
                Custom.Alpabetical_font_size = ComboItemD(alpha_font, alpha_font.SelectedIndex)
                Custom.Alpabetical_font = Common_Font_Colour.Get_Font_Name(Font_Display)
                Custom.Alpha_Bold = alpha_bold.Checked
                Custom.Alpha_Left = alpha_left.Checked
                Custom.Alpha_Middle = alpha_middle.Checked
                Custom.Alpha_Right = alpha_right.Checked
                Custom.Alpha_Bold = alpha_bold.Checked
                Custom.Alpha_Italic = Alpha_Italic.Checked
                Custom.Alpha_underline = Alpha_Underline.Checked
            End If

            ' These settings are written whenever no exception or cancel stops the handler first,
            ' so the gutter and mirror values are kept even when pass1 is not -1.
            Custom.Family_mode = Family_mode.Checked
            Custom.Individual_mode = Individual_mode.Checked
            Custom.Mirror_Gutter = Val(Gutter.Text)
            Custom.Mirror_Margins = Mirror_Margins.Checked

            Custom.Include_Title = Include_Title.Checked
            Custom.Include_page_break = Include_page_break.Checked
            Custom.force_break_between_records = force_break_between_records.Checked
            Custom.After_record = After_record.Checked
            Custom.After_alpha = after_alpha.Checked

        Catch ex As Exception
            ' Any exception is passed to err with a context string. The close is not cancelled, so
            ' settings assigned before the failure stay and later ones are skipped.
            Dim emsg As String = ""
            err("Custom Report Directory Page Setup closing form", ex, emsg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Reverses the page-size part of the closing handler by putting the stored Custom values back
    ''' into the controls.
    ''' </summary>
    Sub Setup_Page_Variables()
        Dim size As Integer = Custom.Page_setting
        Dim notfound As Integer

        ' The stored code is matched against the value behind each item, not against the index, so
        ' reordering the items does not break saved settings.
        For x As Integer = 0 To Page_size.Items.Count - 1 'set variable that tells us which item is selected
            If size = ComboItemD(Page_size, x) Then 'loop to find which number is used eg 10 is A3
                Page_size.SelectedIndex = x
                notfound = -1
                Exit For
            End If
        Next
        ' notfound starts at 0, so when no item carries the stored code the second item is
        ' selected instead.
        If notfound = 0 Then Page_size.SelectedIndex = 1

        If Custom.Portrait_Paper = -1 Then
            Portrait.Checked = True
        Else
            Landscape.Checked = True
        End If
        ' The numbers are converted implicitly to text for the boxes, and the closing handler
        ' converts them back with Val.
        custom_width.Text = Custom.Custom_width
        custom_height.Text = Custom.Custom_Height
        m_left.Text = Custom.left_margin
        m_top.Text = Custom.Top_margin
        m_right.Text = Custom.Right_margin
        m_bottom.Text = Custom.bottom_margin
        columns.SelectedIndex = Custom.columns
        If Custom.Spare_Setup_interger_1 = 0 Then
            Down_Columns.Checked = True
        Else
            Across_Columns.Checked = True
        End If
        Column_spacing.Text = Custom.columns_gap
        Mirror_Margins.Checked = Custom.Mirror_Margins
        Gutter.Text = Custom.Mirror_Gutter
    End Sub
    Private Sub Directory_Page_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Every key press reaches LoadHelpKey together with the form's Tag.
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Directory_Page_Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' When loaded equals -1, the controls are not filled at all.
        If loaded <> -1 Then
            Try
                LoadHelp(Me)
                Dim item_names As String() = {"Page Size", "Work Area Grid", "Page Numbering", "Alphabetical Separators", "Divider Lines", "Miscellaneous"}
                Dim item_numbers As Integer() = {0, 1, 2, 3, 4, 5}
                ' Item_list gets six entries, named above and numbered 0 to 5, for the sections of
                ' the form.
                Create_List(item_names, item_numbers, Item_list)
                Prepare_Tab(TabControl, -1)
                ' The alphabetical size combo is filled here, before setup_Alphabetical selects
                ' the stored size in it.
                Common_Font_Colour.Set_Font_Size_combo(alpha_font, -1)
                Setup_Page_Size()
                setup_Page_Numbering()
                Setup_Grid_Values()
                setup_Alphabetical()
                setup_miscellanous()
                ' Setup_Page_Variables runs after Setup_Page_Size because it searches the
                ' Page_size items for the stored code.
                Setup_Page_Variables()
                setup_line()
                Custom_Change = 0
                ' Resetting pass1 after all controls are filled means the page-size group is saved
                ' only if pass1 later becomes -1.
                pass1 = 0

            Catch ex As Exception
                Dim emsg As String = ""
                err("Custom Report Page Setup Load", ex, emsg, 0)
            End Try
        End If
    End Sub
    Sub setup_line()
        ' Items are added on every call. The stored weight is an index from 0 to 7, so all eight
        ' items must exist before SelectedIndex is set below.
        line_records_weight.Items.Add("Size 1")
        line_records_weight.Items.Add("Size 2")
        line_records_weight.Items.Add("Size 3")
        line_records_weight.Items.Add("Size 4")
        line_records_weight.Items.Add("Size 5")
        line_records_weight.Items.Add("Size 6")
        line_records_weight.Items.Add("Size 7")
        line_records_weight.Items.Add("Size 8")
        line_page_weight.Items.Add("Size 1")
        line_page_weight.Items.Add("Size 2")
        line_page_weight.Items.Add("Size 3")
        line_page_weight.Items.Add("Size 4")
        line_page_weight.Items.Add("Size 5")
        line_page_weight.Items.Add("Size 6")
        line_page_weight.Items.Add("Size 7")
        line_page_weight.Items.Add("Size 8")
        Common_Font_Colour.Setup_Colour_Combo(line_records_colour, Custom.Line_records_colour, 0)
        Common_Font_Colour.Setup_Colour_Combo(line_page_colour, Custom.Line_page_colour, 0)
        line_records_weight.SelectedIndex = Custom.Line_records_weight
        line_page_weight.SelectedIndex = Custom.Line_page_weight
        line_records.Checked = Custom.Enable_Record_line
        line_page.Checked = Custom.Enable_Page_line
    End Sub
    Sub setup_miscellanous()
        Include_Title.Checked = Custom.Include_Title
        Include_page_break.Checked = Custom.Include_page_break
        force_break_between_records.Checked = Custom.force_break_between_records
        After_record.Checked = Custom.After_record
        after_alpha.Checked = Custom.After_alpha
        Add_Alphabetical.Checked = Custom.Add_Alphabetical
        Family_mode.Checked = Custom.Family_mode
        Individual_mode.Checked = Custom.Individual_mode
    End Sub
    Sub setup_Alphabetical()
        Dim temp As String

        ' An empty stored font name falls back to Arial in the font combo.
        If Len(Custom.Alpabetical_font) > 0 Then
            temp = Custom.Alpabetical_font
        Else
            temp = "Arial"
        End If
        Common_Font_Colour.Setup_Fonts_Combo(Font_Display, temp)
        Common_Font_Colour.Setup_Font_Size(alpha_font, Custom.Alpabetical_font_size)
        Common_Font_Colour.Setup_Colour_Combo(Colour_Alpha, Custom.Alpabetical_Colour, 0)
        Common_Font_Colour.Setup_Colour_Combo(Alpha_Background_colour, Custom.Alpabetical_Back_Colour, -1)
        alpha_bold.Checked = Custom.Alpha_Bold
        Alpha_Italic.Checked = Custom.Alpha_Italic
        Alpha_Underline.Checked = Custom.Alpha_underline

        ' Add_Alphabetical is also set by setup_miscellanous from the same stored value, so the
        ' call order does not change the result.
        Add_Alphabetical.Checked = Custom.Add_Alphabetical
        alpha_left.Checked = Custom.Alpha_Left
        alpha_middle.Checked = Custom.Alpha_Middle
        alpha_right.Checked = Custom.Alpha_Right

    End Sub
    Sub Setup_Grid_Values()
        ' The spacing is stored as a combo index and is restored directly.
        grid_spacing.SelectedIndex = Grid_Spacing_amount
        ' 0 selects lines, 1 dots and 2 none. Any other value leaves the radio buttons as they
        ' are.
        Select Case Grid_type
            Case 0
                grid_lines.Checked = True
            Case 1
                grid_dots.Checked = True
            Case 2
                grid_none.Checked = True
        End Select
        pass3 = 0
        ' A value of 0 means the bars were on when last saved. For any other value, the box keeps
        ' its designer state.
        If Custom_Alignment_bars = 0 Then Alignment_bars.Checked = True
        Custom_Alignment_change = 0 'enable that the program doesnt nessary change the setting
    End Sub
End Class
