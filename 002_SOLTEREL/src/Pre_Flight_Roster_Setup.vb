' Provides the roster print setup dialog, where the user picks page layout, cell sizing, name and
' date formats, fonts, colours, shading and an optional closing comment. Load fills every list and
' selects its default; Shown then copies the shared Roster_Split_Duty and Roster_Disable_Project
' values into their checkboxes and sets the loaded marker. The checkbox handlers enable or disable
' the controls that depend on them, and the owner-drawn font and colour lists are painted by
' shared helpers. Closing first checks the comment text and colour clashes, then writes the split
' and disable options back and sets Roster_Setup_Active from Test_Roster_Layout_Change. Reset puts
' every control back to the same defaults that Load selects.
Imports System.ComponentModel
Imports System.Drawing.Text
Public Class Pre_Flight_Roster_Setup
    ''' <summary>
    ''' Stays 0 until the first Shown event sets it to -1. Load compares it with True, which
    ''' converts to -1 here, so population runs only on a Load that comes before any Shown.
    ''' </summary>
    Dim loaded As Integer

    ''' <summary>
    ''' Runs however the form goes away, so Roster_Setup_Active ends as 0 after disposal even when
    ''' Btn_Close set it to -1 just before closing.
    ''' </summary>
    Private Sub Pre_Flight_Roster_Setup_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        Roster_Setup_Active = 0
    End Sub

    Private Sub Pre_Flight_Roster_Setup_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
    End Sub
    ''' <summary>
    ''' Passes the form's Tag to the help lookup, the same key that btn_Help_Click uses.
    ''' </summary>
    Private Sub PreFlight_Roster_Setup_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' Runs before InitializeComponent, when the designer controls do not exist yet; the
        ' matching rescale call runs after they have been created.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub PreFlight_Roster_Setup_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Once Shown has set loaded to -1, a later Load only recentres the form and skips
        ' refilling, which would otherwise add every list entry a second time.
        If loaded = True Then
            Me.StartPosition = FormStartPosition.CenterScreen
            Exit Sub
        End If
        ' Publishes this instance through a shared variable so code outside the form can reach its
        ' controls.
        Access_Form_Roster_Setup = Me

        ' Moves the left edge to ten times the form's width, so a 400-pixel form gets Left = 4000.
        Me.Left = Me.Width * 10
        LoadHelp(Me)

        Page_Layout.Items.Add("A4 Landscape")
        Page_Layout.Items.Add("A4 Portrait")
        Page_Layout.Items.Add("A3 Landscape")
        Page_Layout.Items.Add("A3 Portrait")
        ' Each list gets index 0 as its default here, and Btn_Reset selects index 0 again, so the
        ' first entry added is the default in both places.
        Page_Layout.SelectedIndex = 0

        Cell_sizing.Items.Add("Auto Size Cells")
        Cell_sizing.Items.Add("Set Duty Columns Equal")
        Cell_sizing.SelectedIndex = 0

        Name_Format.Items.Add("Given Name, Surname")
        Name_Format.Items.Add("Initial, Surname")
        Name_Format.Items.Add("Surname, Given Name")
        Name_Format.Items.Add("Surname")
        Name_Format.Items.Add("Given Name, Surname Initial")
        Name_Format.SelectedIndex = 0

        Date_Format.Items.Add("dd/mm/yyyy")
        Date_Format.Items.Add("dd-mon-yyyy")
        Date_Format.Items.Add("dd-month-yyyy")

        Date_Format.SelectedIndex = 0


        ' The fifteen entries "1" to "15" sit at indexes 0 to 14, so SelectedIndex 0 selects "1".
        cell_amount.Items.Add("1")
        cell_amount.Items.Add("2")
        cell_amount.Items.Add("3")
        cell_amount.Items.Add("4")
        cell_amount.Items.Add("5")
        cell_amount.Items.Add("6")
        cell_amount.Items.Add("7")
        cell_amount.Items.Add("8")
        cell_amount.Items.Add("9")
        cell_amount.Items.Add("10")
        cell_amount.Items.Add("11")
        cell_amount.Items.Add("12")
        cell_amount.Items.Add("13")
        cell_amount.Items.Add("14")
        cell_amount.Items.Add("15")


        cell_amount.SelectedIndex = 0

        ' Font sizes go up in steps of one from 8 to 12, then in steps of two to 20; 13, 15, 17
        ' and 19 are not offered. Both size lists get the same nine entries.
        Call ComboBuild(Grid_Font_Size, "8", 8)
        Call ComboBuild(Grid_Font_Size, "9", 9)
        Call ComboBuild(Grid_Font_Size, "10", 10)
        Call ComboBuild(Grid_Font_Size, "11", 11)
        Call ComboBuild(Grid_Font_Size, "12", 12)
        Call ComboBuild(Grid_Font_Size, "14", 14)
        Call ComboBuild(Grid_Font_Size, "16", 16)
        Call ComboBuild(Grid_Font_Size, "18", 18)
        Call ComboBuild(Grid_Font_Size, "20", 20)

        Call ComboBuild(Title_Font_size, "8", 8)
        Call ComboBuild(Title_Font_size, "9", 9)
        Call ComboBuild(Title_Font_size, "10", 10)
        Call ComboBuild(Title_Font_size, "11", 11)
        Call ComboBuild(Title_Font_size, "12", 12)
        Call ComboBuild(Title_Font_size, "14", 14)
        Call ComboBuild(Title_Font_size, "16", 16)
        Call ComboBuild(Title_Font_size, "18", 18)
        Call ComboBuild(Title_Font_size, "20", 20)


        Grid_Font_Size.SelectedIndex = 0
        Title_Font_size.SelectedIndex = 0


        ' Both font lists start on Arial. Btn_Reset looks up the same name with Find_Font_Name, so
        ' a new default must be changed in both places.
        Call Setup_Fonts_Combo(Grid_Font, "Arial")
        Call Setup_Fonts_Combo(Title_font, "Arial")

        ' The colour names given here are the defaults that Btn_Reset restores through
        ' Find_Color_Name, so these names and those calls must stay the same.
        Call Setup_Colour_Combo(Grid_color, "Black", 0)
        Call Setup_Colour_Combo(Title_colour, "Black", 0)
        Call Setup_Colour_Combo(Duty_Shading_Colour, "LightGray", 0)
        Call Setup_Colour_Combo(Event_Shading_Colour, "LightGray", 0)
        Call Setup_Colour_Combo(Grid_Shading_Colour, "LightYellow", 0)
        Call Setup_Colour_Combo(Alternate_Shading_Colour, "LightGray", 0)
        Call Setup_Colour_Combo(Personal_Highlight, "DarkGray", 0)
        ' Clears the shared pass1 flag once the lists are filled.
        pass1 = False
    End Sub

    ''' <summary>
    ''' Runs after Load, so the checkboxes show the current shared values rather than designer
    ''' defaults.
    ''' </summary>
    Public Sub PreFlight_Roster_Setup_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Only -1 ticks the box; 0 or any other value leaves it clear. -1 is also what True
        ' becomes when Btn_Close writes Checked back into a numeric variable.
        If Roster_Disable_Project = -1 Then
            Disable_Event.Checked = True
        Else
            Disable_Event.Checked = False
        End If

        If Roster_Split_Duty = -1 Then
            Split_Duty.Checked = True
        Else
            Split_Duty.Checked = False
        End If

        ' Marks the first display as complete, so any later Load takes the early exit.
        loaded = -1
    End Sub

    Private Sub grid_comment_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Include_comment.CheckedChanged
        ' The message box and its three alignment options are only enabled while a closing comment
        ' is requested; Btn_Close enforces non-empty text under the same condition.
        If Include_comment.Checked = True Then
            message.Enabled = True
            O_left.Enabled = True
            O_middle.Enabled = True
            O_Right.Enabled = True
        Else
            message.Enabled = False
            O_left.Enabled = False
            O_middle.Enabled = False
            O_Right.Enabled = False
        End If
    End Sub
    Private Sub roster_page_margin_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles roster_page_margin.KeyPress
        ' Key filtering for the margin field is done by the shared Numbers_Only helper; Btn_Reset
        ' writes "0" into this box.
        Call Numbers_Only(e, False)
    End Sub

    Private Sub roster_page_margin_TextChanged(sender As System.Object, e As System.EventArgs) Handles roster_page_margin.TextChanged

    End Sub

    Private Sub Title_font_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Title_font.DrawItem
        ' The font lists are owner-drawn; this helper receives the combo itself as well as the
        ' event data, while the colour lists pass only sender and e.
        Call Draw_Font_Combo(Title_font, sender, e)
    End Sub


    Private Sub Title_font_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Title_font.SelectedIndexChanged

    End Sub

    Private Sub Grid_Font_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Grid_Font.DrawItem
        Call Draw_Font_Combo(Grid_Font, sender, e)
    End Sub


    Private Sub Grid_Font_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Grid_Font.SelectedIndexChanged

    End Sub

    Private Sub Grid_color_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Grid_color.DrawItem
        ' All seven colour lists share this painter, which works from sender, so one routine
        ' serves every colour combo.
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Grid_color_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Grid_color.SelectedIndexChanged

    End Sub

    Private Sub Title_colour_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Title_colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Title_colour_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Title_colour.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Duty_Shading_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Duty_Shading_Colour.SelectedIndexChanged

    End Sub

    Private Sub Duty_Fill_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Duty_Fill.CheckedChanged
        ' A shading colour can only be changed while its fill option is ticked. Btn_Reset clearing
        ' the box raises this handler and disables the list.
        If Duty_Fill.Checked = True Then
            Duty_Shading_Colour.Enabled = True
        Else
            Duty_Shading_Colour.Enabled = False
        End If
    End Sub

    Private Sub side_fill_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles side_fill.CheckedChanged
        If side_fill.Checked = True Then
            Event_Shading_Colour.Enabled = True
        Else
            Event_Shading_Colour.Enabled = False
        End If

    End Sub


    Private Sub Event_Shading_Colour_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Event_Shading_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Event_Shading_Colour_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Event_Shading_Colour.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_DrawItem1(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Grid_Shading_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles Grid_Shading_Colour.SelectedIndexChanged

    End Sub

    Private Sub Grid_fill_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Grid_fill.CheckedChanged
        If Grid_fill.Checked = True Then
            Grid_Shading_Colour.Enabled = True
        Else
            Grid_Shading_Colour.Enabled = False
        End If
    End Sub

    Private Sub Alternate_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Alternate_Date.CheckedChanged
        ' Enabling the alternate shading colour also turns on the clash check with the personal
        ' highlight in Btn_Close.
        If Alternate_Date.Checked = True Then
            Alternate_Shading_Colour.Enabled = True
        Else
            Alternate_Shading_Colour.Enabled = False
        End If
    End Sub

    Private Sub Alternate_Shading_Colour_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Alternate_Shading_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Alternate_Shading_Colour_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Alternate_Shading_Colour.SelectedIndexChanged

    End Sub

    Private Sub Personal_Highlight_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Personal_Highlight.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Personal_Highlight_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Personal_Highlight.SelectedIndexChanged

    End Sub


    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub


    ''' <summary>
    ''' Each failed check shows a message and returns before anything is written, so the shared
    ''' settings stay unchanged and the form stays open until the problem is fixed.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Dim A1 As String, A2 As String

        If Include_comment.Checked = True Then
            ' Trim makes text of only spaces count as empty, so "   " is rejected like "".
            If Len(Trim(message.Text)) = 0 Then
                MsgBox("You have chosen to add a comment at the end of the roster, please enter the text you would like to display before continuing", MsgBoxStyle.Information, Pc)
                message.Focus()
                Exit Sub
            End If
        End If
        ' With the defaults (alternate LightGray, personal DarkGray, grid LightYellow) all three
        ' colour checks pass. Changing the personal highlight to LightYellow with Grid_fill ticked
        ' fails the third check.
        If Alternate_Date.Checked = True Then
            A1 = Get_Color_Name(Alternate_Shading_Colour)
            A2 = Get_Color_Name(Personal_Highlight)
            If A1 = A2 Then
                MsgBox("Please note you have chosen the same colour for the high lighting colour for Personal Rosters and for shading alternative days. Both these options need to have different colours to display the roster correctly, please change one of them.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If
        ' This comparison depends only on Grid_fill, so it also runs when Alternate_Date is clear
        ' and the alternate colour is not in use.
        If Grid_fill.Checked = True Then
            A1 = Get_Color_Name(Alternate_Shading_Colour)
            A2 = Get_Color_Name(Grid_Shading_Colour)
            If A1 = A2 Then
                MsgBox("Please note you have chosen the same colour for the grid background shading and for shading alternate days. Both these options need to have different colours to display the roster correctly, please change one of them.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

        End If
        ' The personal highlight is compared here whether or not Enable_Highlight_Colour is
        ' ticked.
        If Grid_fill.Checked = True Then
            A1 = Get_Color_Name(Grid_Shading_Colour)
            A2 = Get_Color_Name(Personal_Highlight)
            If A1 = A2 Then
                MsgBox("Please note you have chosen the same colour for the high lighting colour for Personal Rosters and for the grid background shading. Both these options need to have different colours to display the roster correctly, please change one of them.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If

        ' Boolean Checked values are written straight into the shared settings; Shown reads them
        ' back by testing for -1.
        Roster_Split_Duty = Split_Duty.Checked
        Roster_Disable_Project = Disable_Event.Checked

        ' Roster_Setup_Active becomes -1 only when Test_Roster_Layout_Change reports True, and 0
        ' otherwise.
        If Test_Roster_Layout_Change() = True Then
            Roster_Setup_Active = -1
        Else
            Roster_Setup_Active = 0
        End If


        Me.Close()
    End Sub

    ''' <summary>
    ''' Restores the same defaults that Load selects. Setting the checkboxes raises their
    ''' CheckedChanged handlers, so dependent controls such as the shading lists and the comment box
    ''' are enabled or disabled to match.
    ''' </summary>
    Private Sub Btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Reset.Click
        Split_Duty.Checked = False
        ' The shared split and disable values are cleared here straight away, unlike Btn_Close,
        ' which only writes them after validation.
        Roster_Split_Duty = 0
        Roster_Disable_Project = 0
        Disable_Event.Checked = False

        Page_Layout.SelectedIndex = 0
        Cell_sizing.SelectedIndex = 0
        Name_Format.SelectedIndex = 0
        Date_Format.SelectedIndex = 0
        cell_amount.SelectedIndex = 0
        Grid_Font_Size.SelectedIndex = 0
        Title_Font_size.SelectedIndex = 0

        Title_Left.Checked = True
        Grid_left.Checked = True


        title_Bold.Checked = False
        Title_Italic.Checked = False
        Title_Underline.Checked = False

        Grid_Bold.Checked = False
        Grid_Italic.Checked = False
        Grid_underline.Checked = False

        v_centre.Checked = False
        substitute.Checked = True
        broad.Checked = False
        Alternate_Date.Checked = False
        Grid_fill.Checked = False
        Duty_Fill.Checked = False

        side_fill.Checked = False
        Include_comment.Checked = False
        O_left.Checked = True
        ' cell_amount and both font-size lists were already set to index 0 above; selecting them
        ' again leaves the same result.
        cell_amount.SelectedIndex = 0
        Title_Font_size.SelectedIndex = 0
        Grid_Font_Size.SelectedIndex = 0
        roster_page_margin.Text = "0"
        Call Find_Font_Name(Grid_Font, "Arial")
        Call Find_Font_Name(Title_font, "Arial")
        Call Find_Color_Name(Grid_color, "Black")
        Call Find_Color_Name(Title_colour, "Black")
        Call Find_Color_Name(Duty_Shading_Colour, "LightGray")
        Call Find_Color_Name(Event_Shading_Colour, "LightGray")
        Call Find_Color_Name(Grid_Shading_Colour, "LightYellow")
        ' Ticking this box re-enables Personal_Highlight through its handler before the default
        ' DarkGray is selected.
        Enable_Highlight_Colour.Checked = True
        Call Find_Color_Name(Alternate_Shading_Colour, "LightGray")
        message.Text = ""
        Call Find_Color_Name(Personal_Highlight, "DarkGray")
        ' After a reset, Roster_Setup_Active is 0 without consulting Test_Roster_Layout_Change.
        Roster_Setup_Active = 0
    End Sub

    Private Sub Title_Font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Title_Font_size.SelectedIndexChanged

    End Sub

    Private Sub Enable_Highlight_Colour_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Highlight_Colour.CheckedChanged
        If Enable_Highlight_Colour.Checked = True Then
            Personal_Highlight.Enabled = True
        Else
            Personal_Highlight.Enabled = False
        End If
    End Sub

    Private Sub broad_CheckedChanged(sender As Object, e As EventArgs) Handles broad.CheckedChanged
        ' While the shared Roster_Template_Ignore_Message flag is True, ticking the box raises no
        ' notice, so code that sets broad from stored settings can do so without a popup.
        If Roster_Template_Ignore_Message = True Then Exit Sub
        ' The notice appears only when the box becomes ticked, not when it is cleared.
        If broad.Checked = True Then
            MsgBox("Please note that the darken line option between dates will only work when the format is chosen of having the dates run down the left hand side of the report. If you choose the format of the dates running along the top of the report this function is ignored.", MsgBoxStyle.Information, Pc)
        End If
    End Sub
End Class
