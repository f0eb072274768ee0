''' <summary>
''' A dialog that picks one font style (text colour, fill colour, font, size, bold, italic,
''' underline, alignment) and applies it in bulk to every active report object in the report areas
''' the user ticks. Load fills the controls with defaults (Black on Transparent, Arial, size 10,
''' left aligned) and disables any area checkbox whose flag in Objects(100) to Objects(104) has
''' status 0. Once Shown sets loaded, each control's change handler redraws Sample_text through
''' change_sample and marks change. OK copies the controls into the object_ fields, and the Do_
''' routines copy those fields onto every entry with status -1 in the shared object arrays for each
''' ticked area. Propertie_change is raised only if something was edited, and Cancel leaves pass2 at
''' -1.
''' </summary>
Public Class Custom_Report_All_Properties

    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1; the change handlers exit while it is 0, so
    ''' filling the controls during Load neither redraws the preview nor counts as a user edit.
    ''' </summary>
    Dim loaded As Integer
    Dim pos As Integer
    ''' <summary>
    ''' Set to -1 by any edit after Shown. The OK button copies it into Propertie_change, so closing
    ''' with OK and no edits leaves that flag at the 0 set in Load.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' The style fields below are written only by the OK button and read by every Do_ routine, so
    ''' they must be filled before any area routine runs.
    ''' </summary>
    Dim for_Colour As String
    Dim fill_colour As String
    Dim object_font As String
    Dim object_size As Integer
    ''' <summary>
    ''' Bold, italic and underline are assigned straight from the checkbox Boolean, so each holds -1
    ''' for True and 0 for False.
    ''' </summary>
    Dim object_bold As Integer
    Dim object_italic As Integer
    Dim object_underline As Integer
    Dim object_Alignment As Integer

    ''' <summary>
    ''' Disposing on close releases the form and its controls, so this instance cannot be shown
    ''' again after it closes.
    ''' </summary>
    Private Sub Properties_Label_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Custom_Properties_Object_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' One scaling call comes before InitializeComponent and the other after it, so the second one
    ''' runs once the controls exist.
    ''' </summary>
    Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Properties_Label_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            ' Resets the shared flags that tell the caller whether anything changed
            ' (Propertie_change) and whether the dialog was cancelled (pass2).
            Propertie_change = 0
            Call setup_Font_size()
            Call Setup_Font_Properties()
            ' Entries 100 to 104 of Objects act as area flags. An area whose flag has status 0
            ' cannot be ticked, so its Do_ routine can never run.
            If Objects(100).status = 0 Then
                Main_report_Header.Enabled = False
            End If
            If Objects(101).status = 0 Then
                Main_Report_Page_Header.Enabled = False
            End If
            If Objects(102).status = 0 Then
                Main_Report_Page_Footer.Enabled = False
            End If
            ' Sub reports need both flags 103 and 104 to be nonzero; VB's Or evaluates both sides
            ' here.
            If Objects(103).status = 0 Or Objects(104).status = 0 Then
                sub_Reports.Enabled = False
            End If
            pass2 = 0
            change = 0
        Catch ex As Exception
            Dim mytext As String
            mytext = ""
            Call err("Custom Object Properties Load", ex, mytext, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Each step has its own Try with an empty Catch, so a failing colour or font lookup leaves
    ''' that control unset but the later steps still run.
    ''' </summary>
    Sub Setup_Font_Properties()
        Dim font_colour As String = ""
        Dim font_background As String = ""
        Dim font_name As String
        pass2 = 0
        'setup stuff
        F_bold.Checked = False
        F_Italic.Checked = False
        F_underline.Checked = False
        A_left.Checked = True
        Try
            font_colour = "Black"
            Dim f1 As Color = Color.FromName(font_colour)
            Sample_text.ForeColor = f1
            font_background = "Transparent"
            Dim f2 As Color = Color.FromName(font_background)
            Sample_text.BackColor = f2
        Catch ex As Exception
        End Try
        Try
            ' Text defaults to Black and the background to Transparent; the Sample_text colours
            ' set above match these combo selections.
            Setup_Colour_Combo(Colour_Font, font_colour, 0)
            Setup_Colour_Combo(Colour_Background, font_background, -1)
        Catch ex As Exception
        End Try
        Try
            font_name = "Arial"
            Setup_Fonts_Combo(Font_Display, font_name)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selects the size whose item value is 10. For example, with item values 8, 9, 10, 11 the loop
    ''' stops at index 2. If no value matches, index 1 is used, which needs the list to hold at
    ''' least two items.
    ''' </summary>
    Sub setup_Font_size()
        Set_Font_Size_combo(Font_size, -1)
        'find pre selected
        Dim id As Integer
        Dim actual As Integer
        Dim found As Integer
        id = 10
        found = 0
        For actual = 0 To Font_size.Items.Count - 1
            If id = ComboItemD(Font_size, actual) Then
                Font_size.SelectedIndex = actual
                found = -1
                Exit For
            End If
        Next
        If found = 0 Then
            Font_size.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Because And binds tighter than Or, the test covers four index bands: 0 to 7, 21 to 40, 81 to
    ''' 99 and 105 to 107. So Loop1 = 40 is styled, 41 is not, and the area flags 100 to 104 are
    ''' never touched. Indexes above UBound(Objects) are simply never reached.
    ''' </summary>
    Sub Do_main_report()
        Dim Loop1 As Integer
        For Loop1 = 0 To UBound(Objects)
            If Loop1 > -1 And Loop1 < 8 Or Loop1 > 20 And Loop1 < 41 Or Loop1 > 80 And Loop1 < 100 Or Loop1 > 104 And Loop1 < 108 Then
                ' Only entries with status -1 are restyled; inactive slots keep their old values.
                If Objects(Loop1).status = -1 Then
                    Objects(Loop1).ForColor = for_Colour
                    Objects(Loop1).FillColor = fill_colour
                    Objects(Loop1).Font = object_font
                    Objects(Loop1).Font_Size = object_size
                    Objects(Loop1).Font_Bold = object_bold
                    Objects(Loop1).Font_Italic = object_italic
                    Objects(Loop1).Font_Underline = object_underline
                    Objects(Loop1).Font_Alignment = object_Alignment
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Covers Header_Objects 0 to 13 but skips index 2.
    ''' </summary>
    Sub Do_Main_Header()
        Dim Loop1 As Integer
        For Loop1 = 0 To 13
            If Loop1 <> 2 Then
                If Header_Objects(Loop1).status = -1 Then
                    Header_Objects(Loop1).ForColor = for_Colour
                    Header_Objects(Loop1).FillColor = fill_colour
                    Header_Objects(Loop1).Font = object_font
                    Header_Objects(Loop1).Font_Size = object_size
                    Header_Objects(Loop1).Font_Bold = object_bold
                    Header_Objects(Loop1).Font_Italic = object_italic
                    Header_Objects(Loop1).Font_Underline = object_underline
                    Header_Objects(Loop1).Font_Alignment = object_Alignment
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same layout as the main header, shifted by 50: indexes 50 to 63, skipping 52.
    ''' </summary>
    Sub Do_Page_Header()
        Dim Loop1 As Integer
        For Loop1 = 50 To 63
            If Loop1 <> 52 Then
                If Header_Objects(Loop1).status = -1 Then
                    Header_Objects(Loop1).ForColor = for_Colour
                    Header_Objects(Loop1).FillColor = fill_colour
                    Header_Objects(Loop1).Font = object_font
                    Header_Objects(Loop1).Font_Size = object_size
                    Header_Objects(Loop1).Font_Bold = object_bold
                    Header_Objects(Loop1).Font_Italic = object_italic
                    Header_Objects(Loop1).Font_Underline = object_underline
                    Header_Objects(Loop1).Font_Alignment = object_Alignment
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same layout shifted by 100: indexes 100 to 113, skipping 102.
    ''' </summary>
    Sub Do_Page_footer()
        Dim Loop1 As Integer
        For Loop1 = 100 To 113
            If Loop1 <> 102 Then
                If Header_Objects(Loop1).status = -1 Then
                    Header_Objects(Loop1).ForColor = for_Colour
                    Header_Objects(Loop1).FillColor = fill_colour
                    Header_Objects(Loop1).Font = object_font
                    Header_Objects(Loop1).Font_Size = object_size
                    Header_Objects(Loop1).Font_Bold = object_bold
                    Header_Objects(Loop1).Font_Italic = object_italic
                    Header_Objects(Loop1).Font_Underline = object_underline
                    Header_Objects(Loop1).Font_Alignment = object_Alignment
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Restyles four arrays in turn. Sub_Objects uses columns 1 to 44 for each of rows 0 to 25, so
    ''' column 0 is never changed. Sub_Header_objects uses columns 0 to 9. The single-row section
    ''' arrays use the same column ranges.
    ''' </summary>
    Sub do_sub_reports()
        Dim Loop1 As Integer
        Dim Loop2 As Integer
        For Loop1 = 0 To 25
            For Loop2 = 1 To 44
                If Sub_Objects(Loop1, Loop2).status = -1 Then
                    Sub_Objects(Loop1, Loop2).ForColor = for_Colour
                    Sub_Objects(Loop1, Loop2).FillColor = fill_colour
                    Sub_Objects(Loop1, Loop2).Font = object_font
                    Sub_Objects(Loop1, Loop2).Font_Size = object_size
                    Sub_Objects(Loop1, Loop2).Font_Bold = object_bold
                    Sub_Objects(Loop1, Loop2).Font_Italic = object_italic
                    Sub_Objects(Loop1, Loop2).Font_Underline = object_underline
                    Sub_Objects(Loop1, Loop2).Font_Alignment = object_Alignment
                End If
            Next
        Next
        For Loop1 = 0 To 25
            For Loop2 = 0 To 9
                If Sub_Header_objects(Loop1, Loop2).status = -1 Then
                    Sub_Header_objects(Loop1, Loop2).ForColor = for_Colour
                    Sub_Header_objects(Loop1, Loop2).FillColor = fill_colour
                    Sub_Header_objects(Loop1, Loop2).Font = object_font
                    Sub_Header_objects(Loop1, Loop2).Font_Size = object_size
                    Sub_Header_objects(Loop1, Loop2).Font_Bold = object_bold
                    Sub_Header_objects(Loop1, Loop2).Font_Italic = object_italic
                    Sub_Header_objects(Loop1, Loop2).Font_Underline = object_underline
                    Sub_Header_objects(Loop1, Loop2).Font_Alignment = object_Alignment
                End If
            Next
        Next
        For Loop1 = 1 To 44
            If Sub_Section_Objects(Loop1).status = -1 Then
                Sub_Section_Objects(Loop1).ForColor = for_Colour
                Sub_Section_Objects(Loop1).FillColor = fill_colour
                Sub_Section_Objects(Loop1).Font = object_font
                Sub_Section_Objects(Loop1).Font_Size = object_size
                Sub_Section_Objects(Loop1).Font_Bold = object_bold
                Sub_Section_Objects(Loop1).Font_Italic = object_italic
                Sub_Section_Objects(Loop1).Font_Underline = object_underline
                Sub_Section_Objects(Loop1).Font_Alignment = object_Alignment
            End If
        Next
        For Loop1 = 0 To 9
            If Sub_Section_Header_Objects(Loop1).status = -1 Then
                Sub_Section_Header_Objects(Loop1).ForColor = for_Colour
                Sub_Section_Header_Objects(Loop1).FillColor = fill_colour
                Sub_Section_Header_Objects(Loop1).Font = object_font
                Sub_Section_Header_Objects(Loop1).Font_Size = object_size
                Sub_Section_Header_Objects(Loop1).Font_Bold = object_bold
                Sub_Section_Header_Objects(Loop1).Font_Italic = object_italic
                Sub_Section_Header_Objects(Loop1).Font_Underline = object_underline
                Sub_Section_Header_Objects(Loop1).Font_Alignment = object_Alignment
            End If
        Next
    End Sub

    Private Sub btn_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ok.Click
        ' If no area is ticked, a message is shown and the form stays open with nothing changed.
        If Main_Report.Checked = False And Main_report_Header.Checked = False And Main_Report_Page_Header.Checked = False And Main_Report_Page_Footer.Checked = False And sub_Reports.Checked = False Then
            MsgBox("Please select which area that you wish to change the Font details with first", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            Exit Sub
        End If
        Try
            ' The colour lookups share one Try with an empty Catch. If a lookup fails, the colour
            ' field keeps its earlier value and is still applied below.
            If change = -1 Then Propertie_change = -1
            for_Colour = Get_Color_Name(Colour_Font)
            fill_colour = Get_Color_Name(Colour_Background)
        Catch ex As Exception
        End Try
        Try
            object_font = Get_Font_Name(Font_Display)
            object_size = CInt(ComboItemD(Font_size, Font_size.SelectedIndex))
            ' Assigning a Boolean to an Integer stores -1 or 0.
            object_bold = F_bold.Checked
            object_italic = F_Italic.Checked
            object_underline = F_underline.Checked
            ' The stored alignment codes are 0, 1 and 2 (left, middle, right), not the 3, 4 and 5
            ' that change_sample passes for the preview. If no alignment box is checked, the field
            ' keeps its previous value, which starts at 0.
            If A_left.Checked = True Then object_Alignment = 0
            If A_middle.Checked = True Then object_Alignment = 1
            If A_Right.Checked = True Then object_Alignment = 2

            ' Each ticked area is applied on its own, in this order. If an exception is raised
            ' part way through, the earlier areas are already restyled and the form stays open.
            If Main_Report.Checked = True Then Call Do_main_report()
            If Main_report_Header.Checked = True Then Call Do_Main_Header()
            If Main_Report_Page_Header.Checked = True Then Call Do_Page_Header()
            If Main_Report_Page_Footer.Checked = True Then Call Do_Page_footer()
            If sub_Reports.Checked = True Then Call do_sub_reports()

            Me.Close()
        Catch ex As Exception
            Dim mytext As String
            mytext = ""
            Call err("Custom Object Properties OK button", ex, mytext, 0)
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_cancel.Click
        ' Load sets pass2 to 0, so -1 after closing is how a cancel can be told apart from OK.
        pass2 = -1
        Me.Close()
    End Sub
    Private Sub Properties_Line_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' From here on the change handlers act. change_sample draws the first preview, which also
        ' sets change, so change is reset to 0 afterwards to ignore that automatic call.
        loaded = -1
        Call CursorFree()
        Call change_sample()
        change = 0
    End Sub
    Private Sub Colour_Options_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles Colour_Font.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Colour_Font.SelectedIndexChanged
        Try
            ' Skips events raised while Load fills the combo.
            If loaded = 0 Then Exit Sub
            change = -1
            Dim pos_colour As String
            pos_colour = Get_Color_Name(Colour_Font)
            Dim f1 As Color = Color.FromName(pos_colour)
            Sample_text.ForeColor = f1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Colour_Background_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles Colour_Background.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Colour_Background.SelectedIndexChanged
        Try
            ' Guarded the same way, so the default Transparent selection made during Load is not
            ' counted as an edit.
            If loaded = 0 Then Exit Sub
            Dim pos_colour As String
            pos_colour = Get_Color_Name(Colour_Background)
            change = -1
            Dim f1 As Color = Color.FromName(pos_colour)
            Sample_text.BackColor = f1
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Font_Display_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles Font_Display.DrawItem
        Call Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Font_Display.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Call change_sample()
    End Sub
    ''' <summary>
    ''' Rebuilds the preview from the current controls. On Error Resume Next lets it carry on past a
    ''' failed lookup, so the preview may show only some of the settings.
    ''' </summary>
    Sub change_sample()
        If loaded = 0 Then Exit Sub
        On Error Resume Next
        Dim font_name As String
        Dim size_value As Integer
        Dim font_alignment As Integer
        font_name = Get_Font_Name(Font_Display)
        size_value = CInt(ComboItemD(Font_size, Font_size.SelectedIndex))
        ' The alignment tests run in order, so if more than one box were checked, the last match
        ' (right) would win.
        If A_left.Checked = True Then font_alignment = 3
        If A_middle.Checked = True Then font_alignment = 4
        If A_Right.Checked = True Then font_alignment = 5
        change = -1
        Call Set_Font(Sample_text, font_name, size_value, F_bold.Checked, F_Italic.Checked, F_underline.Checked, 0, font_alignment)
    End Sub

    ''' <summary>
    ''' The checkbox handlers call straight through; the loaded test inside change_sample is what
    ''' blocks them during Load.
    ''' </summary>
    Private Sub F_bold_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles F_bold.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub F_Italic_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles F_Italic.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub f_underline_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles F_underline.CheckedChanged
        Call change_sample()
    End Sub

    ''' <summary>
    ''' Repeats the loaded test that change_sample also does.
    ''' </summary>
    Private Sub Font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_size.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Call change_sample()
    End Sub

    ''' <summary>
    ''' Each alignment change redraws the preview with the newly checked option.
    ''' </summary>
    Private Sub A_left_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles A_left.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub A_middle_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles A_middle.CheckedChanged
        Call change_sample()
    End Sub

    Private Sub A_Right_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles A_Right.CheckedChanged
        Call change_sample()
    End Sub

    ''' <summary>
    ''' Marks the form as edited without touching the preview or any style field.
    ''' </summary>
    Private Sub can_grow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        change = -1
    End Sub

    Private Sub can_shrink_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        change = -1
    End Sub

    ''' <summary>
    ''' Opens the help for this form, keyed on the form's Tag, the same value the KeyDown handler
    ''' passes.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call Help_Setup.LoadHelpButton(Tag)
    End Sub

End Class
