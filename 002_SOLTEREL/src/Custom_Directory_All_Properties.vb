''' <summary>
''' Lets the user pick one set of text formatting (fore and fill colour, font, size, bold, italic,
''' underline and alignment), previews it on Sample_text, and on OK writes it into each active entry
''' among the first eight of Startup_Shutdown.Objects. Load fills the controls with defaults: black
''' on transparent, Arial, size 10, plain, left aligned. Shown then sets loaded, so the selection
''' handlers start redrawing the preview and flagging change. OK copies the controls into the
''' form-level fields before calling Do_main_report, which reads only those fields, so that order
''' must hold. Cancel sets Startup_Shutdown.pass2 to -1 and applies nothing.
''' </summary>
Public Class Custom_Directory_All_Properties

    ''' <summary>
    ''' loaded is 0 until Shown and -1 afterwards, and change becomes -1 once anything is edited; -1
    ''' stands for true throughout, matching VB's conversion of True.
    ''' </summary>
    Dim loaded, pos, change As Integer

    Dim for_Colour, fill_colour, object_font As String
    ''' <summary>
    ''' Filled only by btn_ok_Click. The bold, italic and underline fields hold -1 or 0 because a
    ''' checked Boolean converts to -1.
    ''' </summary>
    Dim object_size, object_bold, object_italic, object_underline, object_Alignment As Integer


    ''' <summary>
    ''' A disposed form cannot be shown again, so each use of this dialog needs a new instance.
    ''' </summary>
    Private Sub Properties_Label_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'get rid of objects to release resources
        Me.Dispose()

    End Sub

    Private Sub Custom_Properties_Object_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Help_Setup.LoadHelpKey(e, Me.Tag)

    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Properties_Label_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Help_Setup.LoadHelp(Me)

            ' The shared flags are cleared on every open, so values left by an earlier run of the
            ' dialog do not carry into this one.
            Startup_Shutdown.Propertie_change = 0
            setup_Font_size()
            Setup_Font_Properties()
            Startup_Shutdown.pass2 = 0
            change = 0

        Catch ex As Exception
            Dim variables As String = ""
            err("Custom Object Properties Load", ex, variables, 0)
        End Try

    End Sub

    Sub Setup_Font_Properties()
        ' These locals hide the form-level fields of the same names, so the defaults set here
        ' never reach Do_main_report; only btn_ok_Click fills those fields.
        Dim for_Colour As String = "", fill_colour As String = "", Font As String

        Startup_Shutdown.pass2 = 0

        F_bold.Checked = False
        F_Italic.Checked = False
        F_underline.Checked = False
        A_left.Checked = True

        ' Each step has its own Try, so a failure in the colours does not stop the colour combos
        ' or the font list from being set up.
        Try
            for_Colour = "Black"
            Sample_text.ForeColor = Color.FromName(for_Colour)
            fill_colour = "Transparent"
            Sample_text.BackColor = Color.FromName(fill_colour)
        Catch ex As Exception
        End Try

        Try
            Common_Font_Colour.Setup_Colour_Combo(Colour_Font, for_Colour, 0)
            Common_Font_Colour.Setup_Colour_Combo(Colour_Background, fill_colour, -1)
        Catch ex As Exception
        End Try

        Try
            Font = "Arial"
            Common_Font_Colour.Setup_Fonts_Combo(Font_Display, Font)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub setup_Font_size()
        Common_Font_Colour.Set_Font_Size_combo(Font_size, -1)

        ' Looks for the item whose numeric value is 10. With items 8, 9, 10 and 11 it selects
        ' index 2. If there is no 10 it falls back to index 1, which needs at least two items.
        Dim sizes As Integer = 10
        Dim found As Integer = 0

        For pos As Integer = 0 To Font_size.Items.Count - 1
            If sizes = Common_Combobox.ComboItemD(Font_size, pos) Then
                Font_size.SelectedIndex = pos
                found = -1
                Exit For
            End If
        Next

        If found = 0 Then
            Font_size.SelectedIndex = 1
        End If

    End Sub


    Public Sub Do_main_report()

        Dim count As Integer

        ' The loop walks the whole array, but only indices 0 to 7 with status -1 are changed.
        ' count is never negative, so the first test always passes.
        For count = 0 To UBound(Startup_Shutdown.Objects)
            'is this object active?
            If count > -1 And count < 8 Then
                If Startup_Shutdown.Objects(count).status = -1 Then

                    Startup_Shutdown.Objects(count).ForColor = for_Colour
                    Startup_Shutdown.Objects(count).FillColor = fill_colour
                    Startup_Shutdown.Objects(count).Font = object_font
                    Startup_Shutdown.Objects(count).Font_Size = object_size
                    Startup_Shutdown.Objects(count).Font_Bold = object_bold
                    Startup_Shutdown.Objects(count).Font_Italic = object_italic
                    Startup_Shutdown.Objects(count).Font_Underline = object_underline
                    Startup_Shutdown.Objects(count).Font_Alignment = object_Alignment
                End If
            End If
        Next

    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Try

            ' The shared change flag is only ever raised here, never cleared; Load resets it.
            If change = -1 Then Startup_Shutdown.Propertie_change = -1

            ' If reading a colour fails the error is swallowed, the colour fields keep their
            ' previous values, and the font settings below are still applied.
            for_Colour = Common_Font_Colour.Get_Color_Name(Colour_Font)
            fill_colour = Common_Font_Colour.Get_Color_Name(Colour_Background)

        Catch ex As Exception
        End Try

        Try

            object_font = Common_Font_Colour.Get_Font_Name(Font_Display)
            object_size = Common_Combobox.ComboItemD(Font_size, Font_size.SelectedIndex)
            object_bold = F_bold.Checked
            object_italic = F_Italic.Checked
            object_underline = F_underline.Checked
            ' The stored alignment is 0, 1 or 2 for left, middle or right. The preview in
            ' change_sample uses 3, 4 and 5 instead.
            If A_left.Checked = True Then object_Alignment = 0
            If A_middle.Checked = True Then object_Alignment = 1
            If A_Right.Checked = True Then object_Alignment = 2

            Do_main_report()

            ' Closing fires FormClosing, which disposes the form.
            Me.Close()

        Catch ex As Exception
            Dim variables As String = ""
            err("Custom Object Properties OK button", ex, variables, 0)
        End Try


    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Startup_Shutdown.pass2 = -1
        Me.Close()
    End Sub

    Private Sub Properties_Line_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' loaded must be set first, or change_sample would exit without drawing the initial
        ' preview. change_sample marks change, so it is reset afterwards; opening and pressing OK
        ' untouched then does not count as an edit.
        loaded = -1
        CursorFree()
        change_sample()
        change = 0
    End Sub

    Private Sub Colour_Options_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Font.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Colour_Font.SelectedIndexChanged
        Try

            ' Skips selection events raised while Load fills the combo.
            If loaded = 0 Then Exit Sub
            change = -1
            Sample_text.ForeColor = Color.FromName(Common_Font_Colour.Get_Color_Name(Colour_Font))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Colour_Background_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Background.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Colour_Background.SelectedIndexChanged
        Try

            If loaded = 0 Then Exit Sub
            Dim colour_name As String = Common_Font_Colour.Get_Color_Name(Colour_Background)
            change = -1
            Sample_text.BackColor = Color.FromName(colour_name)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Font_Display_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Font_Display.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_Display.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        change_sample()
    End Sub

    Sub change_sample()
        If loaded = 0 Then Exit Sub
        ' A failing read here does not stop the method: later steps still run and Set_Font
        ' receives whatever values were obtained.
        On Error Resume Next

        Dim align_no As Integer
        Dim Font As String
        Dim size As Integer

        Font = Common_Font_Colour.Get_Font_Name(Font_Display)
        size = Common_Combobox.ComboItemD(Font_size, Font_size.SelectedIndex)
        ' If no alignment button is checked, align_no stays 0.
        If A_left.Checked = True Then align_no = 3
        If A_middle.Checked = True Then align_no = 4
        If A_Right.Checked = True Then align_no = 5

        change = -1
        Custom_Common.Set_Font(Sample_text, Font, size, F_bold.Checked, F_Italic.Checked, F_underline.Checked, 0, align_no)

    End Sub

    ''' <summary>
    ''' The check box and radio handlers do not test loaded themselves; they rely on the test at the
    ''' top of change_sample.
    ''' </summary>
    Private Sub F_bold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_bold.CheckedChanged

        change_sample()
    End Sub

    Private Sub F_Italic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_Italic.CheckedChanged

        change_sample()
    End Sub

    Private Sub f_underline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_underline.CheckedChanged

        change_sample()
    End Sub

    Private Sub Font_size_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Font_size.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        change_sample()
    End Sub

    Private Sub A_left_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A_left.CheckedChanged

        change_sample()
    End Sub

    Private Sub A_middle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A_middle.CheckedChanged

        change_sample()
    End Sub

    Private Sub A_Right_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A_Right.CheckedChanged

        change_sample()
    End Sub

    Private Sub can_grow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        change = -1
    End Sub

    Private Sub can_shrink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        change = -1
    End Sub


    ''' <summary>
    ''' Opens help with the same Tag that the KeyDown handler passes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

End Class
