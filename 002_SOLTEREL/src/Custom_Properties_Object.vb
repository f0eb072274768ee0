' Dialog that edits one entry of the shared Objects array, selected by the global pass1, with the
' global pass2 deciding whether the child-names direction controls are shown. Load copies the
' entry's font, colours, alignment, grow/shrink and child-names values into the controls and
' rewinds pass2 to 0. While the dialog is open, control events refresh Sample_text and raise the
' local change flag. OK writes every control back into Objects(pos) and reports edits through
' Propertie_change, while Cancel only sets pass2 to -1 and closes. The loaded flag stays 0 until
' Shown, so events fired while the controls are being filled are ignored.
Option Strict Off


Imports System


Public Class Custom_Properties_Object
    ''' <summary>
    ''' loaded becomes -1 in Shown, pos and Child_names_option are copies of pass1 and pass2 taken
    ''' at Load, and change becomes -1 after any user edit; all use -1 for true and 0 for false.
    ''' </summary>
    Dim loaded, pos, Child_names_option, change As Integer


    Private Sub Properties_Label_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing the global means the next dialog opened hides Individual_option unless its
        ' caller sets the value again.
        Custom_individual_Name = 0
        MyBase.Dispose()
    End Sub
    Private Sub Custom_Properties_Object_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Tag holds the help id, which Load sets to 196 when Custom_Report_Help is -1.
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' The scale call comes before InitializeComponent and the rescale call after it, so the
        ' designer's layout is built between the two.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Properties_Label_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call LoadHelp(Me)

            If Custom_Report_Help = -1 Then Me.Tag = 196
            ' Propertie_change is cleared here and raised only by OK, so Cancel or closing the
            ' window leaves it at 0.
            Propertie_change = 0

            ' pass2 must be copied before the setup calls, because Setup_Font_Properties resets
            ' pass2 to 0.
            Child_names_option = pass2
            pos = pass1

            setup_Font_size()

            Setup_Font_Properties()
            Setup_can_Grow_Schrink()
            Setup_Child_Names()


            pass2 = 0
            change = 0

            ' Only the values 1 and 2 pick a target: 1 reads Sub_Section_Objects(0) and 2 reads
            ' Sub_Objects(Current_Sub_Active, 0). Any value above 0 makes the checkbox visible.
            If Custom_individual_Name > 0 Then
                Individual_option.Visible = True
                If Custom_individual_Name = 1 Then
                    If Sub_Section_Objects(0).Display_Only_in_Family_format Then
                        Individual_option.Checked = True
                    Else
                        Individual_option.Checked = False
                    End If
                End If

                If Custom_individual_Name = 2 Then
                    If Sub_Objects(Current_Sub_Active, 0).Display_Only_in_Family_format Then
                        Individual_option.Checked = True
                    Else
                        Individual_option.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            err("Custom Object Properties Load", ex)
        End Try
    End Sub
    Sub Setup_Child_Names()
        ' Only when Child_names_option is -1 are the buttons moved down to 241 and the form made
        ' 329 high so the direction radio buttons fit. Any other value leaves the designer layout
        ' alone.
        If Child_names_option = -1 Then
            btn_cancel.Top = 241
            btn_ok.Top = 241
            btn_Help.Top = 241
            Me.Height = 329
            ' A direction of 0 selects Horizontal, and every other value selects Vertical. OK
            ' writes back only 0 or 1.
            If Objects(pos).Child_Names_Direction = 0 Then
                Names_Horizontal.Checked = True
            Else
                Names_Vertical.Checked = True
            End If
        End If
    End Sub
    Sub Setup_can_Grow_Schrink()
        can_grow.Checked = Objects(pos).Can_Grow
        can_shrink.Checked = Objects(pos).Can_Shrink
    End Sub
    Sub Setup_Font_Properties()
        Dim focon, ffname, fbcol As String
        ' The colour names start as empty strings so the combo setup below still gets defined
        ' arguments if reading the entry throws.
        focon = ""
        fbcol = ""
        pass2 = 0
        F_bold.Checked = Objects(pos).Font_Bold
        F_Italic.Checked = Objects(pos).Font_Italic
        F_underline.Checked = Objects(pos).Font_Underline
        ' Alignments other than 0, 1 or 2 leave every alignment button unchecked, and OK then
        ' keeps the stored value.
        Select Case Objects(pos).Font_Alignment
            Case 0
                A_left.Checked = True
            Case 1
                A_middle.Checked = True
            Case 2
                A_Right.Checked = True
        End Select
        ' Each Try block has an empty Catch, so a failure in colours, combos or font name skips
        ' only that block and the rest of the setup still runs.
        Try
            focon = Objects(pos).ForColor
            Dim col As Color = Color.FromName(focon)
            Sample_text.ForeColor = col
            fbcol = Objects(pos).FillColor
            Dim fillcol As Color = Color.FromName(fbcol)
            Sample_text.BackColor = fillcol
        Catch ex As Exception

        End Try
        Try

            Call Setup_Colour_Combo(Colour_Font, focon, 0)
            ' The third argument is 0 for the font combo and -1 for the background combo.
            Call Setup_Colour_Combo(Colour_Background, fbcol, -1)
        Catch ex As Exception

        End Try
        Try
            ffname = Objects(pos).Font
            Call Setup_Fonts_Combo(Font_Display, ffname)
        Catch ex As Exception

        End Try

    End Sub
    Sub setup_Font_size()
        Dim fsize, found As Integer
        Call Set_Font_Size_combo(Font_size, -1)
        fsize = Objects(pos).Font_Size
        found = 0
        ' The stored size is searched for in the combo list. For example, a size missing from the
        ' list leaves found at 0, so the second entry (index 1) is selected.
        For X As Integer = 0 To Font_size.Items.Count - 1
            If fsize = ComboItemD(Font_size, X) Then
                Font_size.SelectedIndex = X
                found = -1
                Exit For
            End If
        Next X
        If found = 0 Then Font_size.SelectedIndex = 1
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Dim xx As Integer
        Try
            Dim fcol As String
            ' change is -1 only for edits made after Shown, because Shown resets it after its own
            ' sample refresh.
            If change = -1 Then Propertie_change = -1
            fcol = Get_Color_Name(Colour_Font)
            Objects(pos).ForColor = fcol
            fcol = Get_Color_Name(Colour_Background)
            Objects(pos).FillColor = fcol
        Catch ex As Exception

        End Try
        ' With Option Strict Off, each Checked value becomes -1 for True and 0 for False in xx
        ' before it is stored.
        Try
            Objects(pos).Font = Get_Font_Name(Font_Display)
            Objects(pos).Font_Size = ComboItemD(Font_size, Font_size.SelectedIndex)
            xx = F_bold.Checked
            Objects(pos).Font_Bold = xx
            xx = F_Italic.Checked
            Objects(pos).Font_Italic = xx
            xx = F_underline.Checked
            Objects(pos).Font_Underline = xx
            If A_left.Checked = True Then Objects(pos).Font_Alignment = 0
            If A_middle.Checked = True Then Objects(pos).Font_Alignment = 1
            If A_Right.Checked = True Then Objects(pos).Font_Alignment = 2
            xx = can_grow.Checked
            Objects(pos).Can_Grow = xx
            xx = can_shrink.Checked
            Objects(pos).Can_Shrink = xx
            If Child_names_option = -1 Then
                If Names_Horizontal.Checked = True Then
                    Objects(pos).Child_Names_Direction = 0
                Else
                    Objects(pos).Child_Names_Direction = 1
                End If
            End If
            If Custom_individual_Name > 0 Then
                If Custom_individual_Name = 1 Then
                    xx = Individual_option.Checked
                    Sub_Section_Objects(0).Display_Only_in_Family_format = xx
                End If
                If Custom_individual_Name = 2 Then
                    xx = Individual_option.Checked
                    Sub_Objects(Current_Sub_Active, 0).Display_Only_in_Family_format = xx
                End If

            End If
            ' Close runs only when every write succeeded. An exception goes to err and leaves the
            ' dialog open with the writes made so far kept.
            Me.Close()
        Catch ex As Exception
            err("Custom Object Properties OK button", ex)
        End Try

    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' pass2 is 0 after Load, so -1 here tells Cancel apart from OK or the window's close box,
        ' which both leave it at 0.
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Properties_Line_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The controls are fully set up by now, so setting loaded enables the change handlers.
        loaded = -1
        Call CursorFree()
        change_sample()
        ' change_sample always sets change to -1, and the can_grow and can_shrink handlers are not
        ' guarded by loaded, so the reset stops setup events from counting as edits.
        change = 0
    End Sub

    Private Sub Colour_Options_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Font.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Font.SelectedIndexChanged
        Try
            Dim fcol As String
            If loaded = 0 Then Exit Sub
            ' Unlike the font and size handlers, the colour handlers only recolour Sample_text and
            ' do not call change_sample.
            change = -1
            fcol = Get_Color_Name(Colour_Font)
            Dim col As Color = Color.FromName(fcol)
            Sample_text.ForeColor = col
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Colour_Background_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Colour_Background.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Background.SelectedIndexChanged
        Try
            Dim fcol As String
            If loaded = 0 Then Exit Sub
            fcol = Get_Color_Name(Colour_Background)
            change = -1
            Dim fillcol As Color = Color.FromName(fcol)
            Sample_text.BackColor = fillcol
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Font_Display_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Font_Display.DrawItem
        Call Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_Display.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        change_sample()
    End Sub
    Sub change_sample()
        If loaded = 0 Then Exit Sub
        ' Errors from the helpers are skipped, so a bad font or size leaves the sample as it was.
        On Error Resume Next
        Dim fname As String
        Dim fsize As Integer
        fname = Get_Font_Name(Font_Display)
        fsize = ComboItemD(Font_size, Font_size.SelectedIndex)
        change = -1
        Dim ali As Integer
        ' The stored alignments 0, 1 and 2 are passed to Set_Font as 3, 4 and 5. If no button is
        ' checked, 0 is passed.
        If A_left.Checked = True Then ali = 3
        If A_middle.Checked = True Then ali = 4
        If A_Right.Checked = True Then ali = 5

        Call Set_Font(Me.Sample_text, fname, fsize, F_bold.Checked, F_Italic.Checked, F_underline.Checked, 0, ali)

    End Sub

    Private Sub F_bold_CheckedChanged(sender As Object, e As EventArgs) Handles F_bold.CheckedChanged
        ' The checkbox and alignment handlers rely on the loaded check inside change_sample.
        change_sample()
    End Sub

    Private Sub F_Italic_CheckedChanged(sender As Object, e As EventArgs) Handles F_Italic.CheckedChanged
        change_sample()
    End Sub

    Private Sub f_underline_CheckedChanged(sender As Object, e As EventArgs) Handles F_underline.CheckedChanged
        change_sample()
    End Sub

    Private Sub Font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_size.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        change_sample()
    End Sub

    Private Sub A_left_CheckedChanged(sender As Object, e As EventArgs) Handles A_left.CheckedChanged
        change_sample()
    End Sub

    Private Sub A_middle_CheckedChanged(sender As Object, e As EventArgs) Handles A_middle.CheckedChanged
        change_sample()
    End Sub

    Private Sub A_Right_CheckedChanged(sender As Object, e As EventArgs) Handles A_Right.CheckedChanged
        change_sample()
    End Sub

    Private Sub can_grow_CheckedChanged(sender As Object, e As EventArgs) Handles can_grow.CheckedChanged
        ' These handlers only mark a change, since growing and shrinking do not affect the sample
        ' text.
        change = -1
    End Sub

    Private Sub can_shrink_CheckedChanged(sender As Object, e As EventArgs) Handles can_shrink.CheckedChanged
        change = -1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
End Class
