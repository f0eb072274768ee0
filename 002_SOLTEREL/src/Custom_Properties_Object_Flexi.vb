''' <summary>
''' Dialog that edits the display settings of one entry in the shared Objects array. The entry is
''' picked by the index in pass1, and pass2 picks one of three grouped kinds: address (6), family
''' contacts (7) or personal details (8). Load copies the entry's font, colours, alignment, grow and
''' shrink flags, and its ordered list of tickable sub-items into the controls. Shown then sets
''' loaded, so later control events redraw Sample_text and raise the change flag. Only the OK
''' handler writes back to Objects(pos), storing each sub-item's list index as its position and its
''' tick as its active flag. Cancel sets pass2 to -1 instead, and closing the form disposes it.
''' </summary>
Public Class Custom_Properties_Object_Flexi

    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1. While it is 0, the SelectedIndexChanged
    ''' handlers and change_sample return early, so filling the controls in Load neither redraws the
    ''' sample nor counts as an edit.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Index into Objects, copied from pass1 at load; every read and write in this form goes
    ''' through Objects(pos).
    ''' </summary>
    Dim pos As Integer
    ''' <summary>
    ''' Copied from pass2 at load; 6, 7 or 8 picks which sub-items and extra check boxes are shown,
    ''' checked and saved.
    ''' </summary>
    Dim Current_object As Integer
    ''' <summary>
    ''' Dirty flag. Edit handlers set it to -1, or to True, which is -1 as an Integer. It is cleared
    ''' at the end of Load and in Shown, and OK passes it on to Propertie_change only when it is -1.
    ''' </summary>
    Dim change As Integer

    Private Sub Properties_Label_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form disposes itself whenever it closes, whether by OK, Cancel or the window's close
        ' box, so an instance is not reused after closing.
        Me.Dispose()
    End Sub

    Private Sub Custom_Properties_Object_Flexi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes the key event and the help Tag chosen in Load to the help handler.
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' The two scaling calls bracket InitializeComponent: the auto mode is set before the
        ' controls are built and the rescale runs after.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Properties_Label_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Help_Setup.LoadHelp(Me)
            ' Only OK sets this flag again, so after Cancel it stays 0.
            Propertie_change = 0 'reset change flag

            pos = pass1
            ' The help Tag depends on the entry index and on whether Custom_Report_Help is 0; any
            ' pos other than 5, 6 or 7 leaves Tag as it was.
            If Custom_Report_Help = 0 Then
                Select Case pos
                    Case 5
                        Me.Tag = 82
                    Case 6
                        Me.Tag = 190
                    Case 7
                        Me.Tag = 191
                End Select
            Else
                Select Case pos
                    Case 5
                        Me.Tag = 197
                    Case 6
                        Me.Tag = 198
                    Case 7
                        Me.Tag = 199
                End Select
            End If

            ' pass2 has to be read here, before Setup_Font_Properties resets it to 0 as the cancel
            ' value.
            Current_object = pass2
            setup_Font_size()
            Setup_Font_Properties()
            Setup_can_Grow_Schrink()
            setup_current_object()
            Startup_Shutdown.pass2 = 0
            ' The setup calls above run while loaded is still 0. The grow, shrink, ItemCheck and
            ' Include handlers do not check loaded and still set change, so it is cleared here.
            change = 0
        Catch ex As Exception
            Dim SourceComponent As String = ""
            Error_Control.err("Custom Object Flexi Load", ex, SourceComponent, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Fills Variable_objects in display-position order. For each position i from 0 up, it scans
    ''' the slots x for the one whose Flexi_Object_Position equals i. It then adds an item named
    ''' after that slot's Flexi_Object_Number, with the number as item data, ticked when
    ''' Flexi_Object_Active is -1.
    ''' </summary>
    Sub setup_current_object()
        ' loads the Currently selected objects on this page of the details.
        Dim i As Integer
        Dim c As Object
        Dim test As Integer
        If Current_object = 6 Then
            ' Address
            Dont_Label.Visible = True
            Include_State.Visible = True
            Include_Country.Visible = True
            Include_map.Visible = True
            Dont_Label.Checked = Objects(pos).Dont_Print_Residential
            Include_State.Checked = Objects(pos).Include_State
            Include_Country.Checked = Objects(pos).Include_country
            Include_map.Checked = Objects(pos).Include_Map
            ' With address_format -1 the state is always included, and the option is hidden so it
            ' cannot be turned off.
            If address_format = -1 Then
                Include_State.Checked = True
                Include_State.Visible = False
            End If
            i = 0
            ' Example: if slot 0 holds position 1 and slot 1 holds position 0, the first inner
            ' pass adds slot 1 at i=0. The second pass adds slot 0 at i=1, which makes i=2 and
            ' ends the loop. The outer loop ends only after each position 0 and 1 has been found
            ' in some slot.
            Do Until i = 2
                Dim x As Integer = 0
                Do
                    If Objects(pos).Flexi_Object_Position(x) = i Then
                        If Objects(pos).Flexi_Object_Active(x) = -1 Then
                            c = True
                        Else
                            c = False
                        End If
                        test = Objects(pos).Flexi_Object_Number(x)
                        Select Case test
                            Case 0
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Residential Address", 0), c)
                            Case 1
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Postal Address", 1), c)
                        End Select
                        i = i + 1
                    End If
                    x = x + 1
                Loop Until x > 1
            Loop
            ' Tests list indices, so it uses the first two display positions. Dont_Label is only
            ' enabled here, never disabled.
            If Variable_objects.GetItemChecked(0) And Variable_objects.GetItemChecked(1) Then
                Dont_Label.Enabled = True
            End If
            ' Include_map follows the tick of whichever entry carries data 0 (Residential),
            ' wherever the user has moved it in the list.
            For k As Integer = 0 To Variable_objects.Items.Count - 1
                If ListItemD(Variable_objects, k) = 0 Then
                    Include_map.Enabled = Variable_objects.GetItemChecked(k)
                End If
            Next
        End If

        If Current_object = 7 Then
            ' Family
            i = 0
            ' Same position scan as the address block, over four slots and positions 0 to 3; the
            ' family kind has no extra check boxes.
            Do Until i = 4
                Dim x As Integer = 0
                Do
                    If Objects(pos).Flexi_Object_Position(x) = i Then
                        If Objects(pos).Flexi_Object_Active(x) = -1 Then
                            c = True
                        Else
                            c = False
                        End If
                        test = Objects(pos).Flexi_Object_Number(x)
                        Select Case test
                            Case 0
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Family Phone", 0), c)
                            Case 1
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Family Mobile", 1), c)
                            Case 2
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Family Email", 2), c)
                            Case 3
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Family Fax", 3), c)
                        End Select
                        i = i + 1
                    End If
                    x = x + 1
                Loop Until x > 3
            Loop
        End If

        If Current_object = 8 Then
            ' Personal details Objects
            Adult_Personal_details.Visible = True
            Child_Personal_details.Visible = True
            Display_Name.Visible = True
            Adult_Personal_details.Checked = Objects(pos).Adult_Personal_Details
            Child_Personal_details.Checked = Objects(pos).Child_Personal_Details
            Display_Name.Checked = Objects(pos).Display_Name_in_Family_mode_only
            i = 0
            ' Same scan over 14 slots and positions 0 to 13, after the three personal-details
            ' check boxes have been shown and loaded.
            Do Until i = 14
                Dim x As Integer = 0
                Do
                    If Objects(pos).Flexi_Object_Position(x) = i Then
                        If Objects(pos).Flexi_Object_Active(x) = -1 Then
                            c = True
                        Else
                            c = False
                        End If
                        test = Objects(pos).Flexi_Object_Number(x)
                        Select Case test
                            Case 0
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Mobile", 0), c)
                            Case 1
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Email", 1), c)
                            Case 2
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Other Surname", 2), c)
                            Case 3
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Middle Name", 3), c)
                            Case 4
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Occupation", 4), c)
                            Case 5
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Birth Date", 5), c)
                            Case 6
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("School Year", 6), c)
                            Case 7
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Title", 7), c)
                            Case 8
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Gender", 8), c)
                            Case 9
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Individual Condition", 9), c)
                            Case 10
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Business Phone", 10), c)
                            Case 11
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Business Email", 11), c)
                            Case 12
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Business Fax", 12), c)
                            Case 13
                                Variable_objects.Items.Add(New Common_ListItem.ItemData("Actual/Preferred Name", 13), c)
                        End Select
                        i = i + 1
                    End If
                    x = x + 1
                Loop Until x > 13
            Loop
        End If

    End Sub
    Sub Setup_can_Grow_Schrink()

        ' loads up the check boxes with if the objects can be adjusted.
        can_grow.Checked = Objects(pos).Can_Grow
        can_shrink.Checked = Objects(pos).Can_Shrink
    End Sub

    Sub Setup_Font_Properties()

        Dim tmp As String = ""
        Dim temp As String = ""

        Dim Sample As String

        ' Reset to 0 so the caller reads "not cancelled" unless Cancel later sets -1; Load has
        ' already copied the object kind out of pass2.
        pass2 = 0 ' reset cancel value

        'display format
        F_bold.Checked = Objects(pos).Font_Bold
        F_Italic.Checked = Objects(pos).Font_Italic ' Font_Italic
        F_underline.Checked = Objects(pos).Font_Underline 'Font_underline
        ' Stored alignment 0, 1 or 2 ticks left, middle or right; any other value ticks none of
        ' them.
        Select Case Objects(pos).Font_Alignment
            Case 0
                A_left.Checked = True
            Case 1
                A_middle.Checked = True
            Case 2
                A_Right.Checked = True
        End Select

        ' Try changing Sample Text approprietly.
        Try
            ' tmp and temp are declared outside this Try, so the colour combos below still receive
            ' whatever names were read even if building the sample colours throws.
            tmp = Objects(pos).ForColor
            Dim ForeCol As Color = Color.FromName(tmp)
            Sample_text.ForeColor = ForeCol

            temp = Objects(pos).FillColor
            Dim BackCol As Color = Color.FromName(temp)
            Sample_text.BackColor = BackCol

        Catch ex As Exception
            ' Error Dump
        End Try

        ' setup colours into combo
        Try
            ' Each of the three setup steps has its own Try, so a failure in one is dropped
            ' silently and the next still runs.
            Common_Font_Colour.Setup_Colour_Combo(Colour_Font, tmp, 0)
            Common_Font_Colour.Setup_Colour_Combo(Colour_Background, temp, -1)
        Catch ex As Exception
            ' Error Dump
        End Try
        ' Find the best Font to use for display
        Try
            Sample = Objects(pos).Font
            Common_Font_Colour.Setup_Fonts_Combo(Font_Display, Sample)
        Catch ex As Exception
            ' Error Dump
        End Try
    End Sub
    Sub setup_Font_size()
        ' Find and display the best Font size to display.
        Common_Font_Colour.Set_Font_Size_combo(Font_size, -1)
        Dim temp As Integer
        Dim allowed As Integer
        Dim sample As Integer
        Dim ok_to_show_sample As Integer
        ' setup font size
        sample = Objects(pos).Font_Size
        ok_to_show_sample = 0
        ' The size combo has just been filled and is now searched for the stored size by item
        ' data, not by index.
        allowed = Font_size.Items.Count - 1

        For temp = 0 To allowed
            If sample = ComboItemD(Font_size, temp) Then
                Font_size.SelectedIndex = temp
                ok_to_show_sample = True
                ' The first entry whose data matches is selected.
                Exit For

            End If
        Next
        If ok_to_show_sample Then
            'No Action
        Else
            ' If no entry matches the stored size, ok_to_show_sample stays 0 and index 1, the
            ' second entry, is selected. Example: stored size 13 with no 13 in the list gives
            ' index 1.
            Font_size.SelectedIndex = 1
        End If

    End Sub
    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' save Label when Exiting to the catalogue amount.
        Dim sample As String
        Dim Obj_on As Integer = 0
        Dim Do_obj_on As Integer
        Dim Objectnumber As Integer
        Try
            ' Both checks run before anything is written, so a failed check leaves Objects(pos)
            ' as it was.
            For x As Integer = 0 To Variable_objects.Items.Count - 1
                ' Obj_on becomes -1 (True as an Integer) if any entry is ticked.
                If Variable_objects.GetItemChecked(x) Then Obj_on = True
            Next
            If Obj_on = False Then
                MsgBox("Before exiting you need to make at least one object Active by placing a tick beside it.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Current_object = 8 Then
                If Adult_Personal_details.Checked = False And Child_Personal_details.Checked = False Then
                    MsgBox("You need to choose either to include 'Adult' or 'Children' personal details first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            ' This catches edits from every handler, because True stored in the Integer change is
            ' -1.
            If change = -1 Then
                Propertie_change = change ' set the change flag if changes have been detected.
            End If
            ' If reading or storing the colours throws, the error is dropped and the second Try
            ' still saves everything else.
            sample = Common_Font_Colour.Get_Color_Name(Colour_Font)
            Objects(pos).ForColor = sample
            sample = Common_Font_Colour.Get_Color_Name(Colour_Background)
            Objects(pos).FillColor = sample

        Catch ex As Exception
            ' Dump error
        End Try
        Try
            Objects(pos).Font = Common_Font_Colour.Get_Font_Name(Font_Display)
            ' The stored size is the item data of the selected entry, not its index.
            Objects(pos).Font_Size = ComboItemD(Font_size, Font_size.SelectedIndex)

            Objects(pos).Font_Bold = F_bold.Checked
            Objects(pos).Font_Italic = F_Italic.Checked
            Objects(pos).Font_Underline = F_underline.Checked
            ' If no alignment button is ticked, Font_Alignment keeps its old value.
            If A_left.Checked Then Objects(pos).Font_Alignment = 0
            If A_middle.Checked Then Objects(pos).Font_Alignment = 1
            If A_Right.Checked Then Objects(pos).Font_Alignment = 2
            Objects(pos).Can_Grow = can_grow.Checked
            Objects(pos).Can_Shrink = can_shrink.Checked


            ' Everything well upto this point record what if anything is active for this session.
            For x As Integer = 0 To Variable_objects.Items.Count - 1
                Do_obj_on = Variable_objects.GetItemChecked(x)
                If Do_obj_on = True Then Obj_on = True
                Objectnumber = ListItemD(Variable_objects, x)
                Objects(pos).Flexi_Object_Position(Objectnumber) = x
                Objects(pos).Flexi_Object_Active(Objectnumber) = Do_obj_on
            Next

            ' Address options are saved with the other values.
            If Current_object = 6 Then
                Objects(pos).Dont_Print_Residential = Dont_Label.Checked
                Objects(pos).Include_State = Include_State.Checked
                Objects(pos).Include_country = Include_Country.Checked
                Objects(pos).Include_Map = Include_map.Checked
            End If


            ' These three values are saved after the checks at the top have passed.
            If Current_object = 8 Then
                Objects(pos).Adult_Personal_Details = Adult_Personal_details.Checked
                Objects(pos).Child_Personal_Details = Child_Personal_details.Checked
                Objects(pos).Display_Name_in_Family_mode_only = Display_Name.Checked
            End If
            ' Close runs only when every write above succeeded. An exception goes to Error_Control
            ' and leaves the dialog open, keeping the writes already made.
            Me.Close()
            ' Takes users selected font, size and bold characteristics and Saves
            ' these values for display and printing in PaperCut

        Catch ex As Exception
            Error_Control.err("Custom Directory Object Flexi OK button", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Signals cancel to the caller through pass2. Nothing in Objects(pos) has been written,
        ' and Propertie_change keeps the 0 set in Load.
        pass2 = -1
        Me.Close()

    End Sub
    Private Sub Btn_up_Click(sender As Object, e As EventArgs) Handles Btn_up.Click
        ' The result of Move_Up is not used, so change is flagged whether or not an item actually
        ' moved; the new list order is what OK saves as positions.
        If Move_Up(Variable_objects) = True Then
        End If

        change = -1
    End Sub

    Private Sub Btn_down_Click(sender As Object, e As EventArgs) Handles Btn_down.Click
        ' As with Btn_up, change is flagged regardless of what Move_Down reports.
        If Move_Down(Variable_objects) = True Then
        End If
        change = -1
    End Sub

    Private Sub Properties_Line_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1 ' form is loaded and shown
        CursorFree()
        ' Draws the sample once with the loaded settings now that loaded is -1; this also sets
        ' change as a side effect.
        change_sample()
        change = 0 ' drawing the sample on show is not an edit

    End Sub

#Region "Font Routines"

    Private Sub Colour_Options_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Font.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e) ' Draw colours in

    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Font.SelectedIndexChanged
        ' change fonts forcolour into sample text background 
        '  Options listbox to change the background colour of sample text. 

        Try
            ' loaded is still 0 while Load fills this combo, so the initial selection neither
            ' recolours the sample nor flags an edit.
            If loaded = False Then Exit Sub
            Dim Test As String
            Dim backcolour As Color

            Test = Common_Font_Colour.Get_Color_Name(Colour_Font)
            change = -1 ' change has been made
            ' Color.FromName turns the selected name into the sample's text colour.
            backcolour = Color.FromName(Test)
            Sample_text.ForeColor = backcolour

        Catch ex As Exception
            ' Dump error
        End Try

    End Sub

    Private Sub Colour_Background_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Background.DrawItem
        'Change background colour display
        Common_Font_Colour.Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Background.SelectedIndexChanged
        'change Background to backcolour of sample text.
        Try
            ' Same guard as the font colour combo: the initial selection during Load is ignored.
            If loaded = False Then Exit Sub
            Dim Test As String
            Dim backcolour As Color
            Test = Common_Font_Colour.Get_Color_Name(Colour_Background)
            change = -1 ' change has been made
            backcolour = Color.FromName(Test)
            Sample_text.BackColor = backcolour

        Catch ex As Exception
            ' Dump error 
        End Try

    End Sub

    Private Sub Font_Display_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Font_Display.DrawItem
        'display fonts in font style before selecting.
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_Display.SelectedIndexChanged
        ' check what was selected and make this the new font for the display test
        If loaded = False Then Exit Sub
        change_sample()

    End Sub
    Sub change_sample()

        ' This guard makes change_sample, and every handler that only calls it, do nothing until
        ' Shown.
        If loaded = False Then Exit Sub
        change = -1 ' change has been made

        Dim Font As String

        ' On Error Resume Next lets a failed font or size lookup carry on to Set_Font with
        ' whatever was obtained.
        On Error Resume Next
        Font = Common_Font_Colour.Get_Font_Name(Font_Display)
        Dim size As Integer = ComboItemD(Font_size, Font_size.SelectedIndex)

        Dim align As Integer
        ' StringAlignment Near, Center and Far are 0, 1 and 2, matching the stored Font_Alignment
        ' values; with no button ticked, align stays 0 (Near).
        If A_left.Checked Then align = StringAlignment.Near
        If A_middle.Checked Then align = StringAlignment.Center
        If A_Right.Checked Then align = StringAlignment.Far

        Set_Font(Sample_text, Font, size, F_bold.Checked, F_Italic.Checked, F_underline.Checked, 0, align)

    End Sub

    Private Sub F_bold_CheckedChanged(sender As Object, e As EventArgs) Handles F_bold.CheckedChanged
        ' Bold, italic and underline redraw the sample and, through change_sample, flag an edit
        ' once the form is shown.
        change_sample()
    End Sub

    Private Sub F_Italic_CheckedChanged(sender As Object, e As EventArgs) Handles F_Italic.CheckedChanged
        change_sample()
    End Sub

    Private Sub f_underline_CheckedChanged(sender As Object, e As EventArgs) Handles F_underline.CheckedChanged
        change_sample()
    End Sub

    Private Sub Font_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Font_size.SelectedIndexChanged
        ' check what was selected and make this the new font size for the display test
        If loaded = False Then Exit Sub
        change_sample()

    End Sub

    Private Sub A_left_CheckedChanged(sender As Object, e As EventArgs) Handles A_left.CheckedChanged
        ' Ticking one alignment button also unticks the previous one, so two CheckedChanged events
        ' each redraw the sample.
        change_sample()
    End Sub

    Private Sub A_middle_CheckedChanged(sender As Object, e As EventArgs) Handles A_middle.CheckedChanged
        change_sample()
    End Sub

    Private Sub A_Right_CheckedChanged(sender As Object, e As EventArgs) Handles A_Right.CheckedChanged
        change_sample()
    End Sub

#End Region

    Private Sub can_grow_CheckedChanged(sender As Object, e As EventArgs) Handles can_grow.CheckedChanged
        ' This handler does not check loaded, so Setup_can_Grow_Schrink also sets change during
        ' Load; Load clears it at the end.
        change = -1
    End Sub

    Private Sub can_shrink_CheckedChanged(sender As Object, e As EventArgs) Handles can_shrink.CheckedChanged
        change = -1
    End Sub

    Private Sub Variable_objects_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Variable_objects.ItemCheck
        ' ItemCheck fires before the tick changes: e.NewValue holds the coming state, while
        ' GetItemChecked still returns the current state of the other entries.
        change = -1
        If Current_object = 6 Then
            ' checking for addresses
            If loaded = -1 Then
                Dim testing As Integer = 0
                ' check if all fields are ok.
                If e.Index = 0 Then ' residential
                    If e.NewValue = CheckState.Checked Then
                        If Variable_objects.GetItemChecked(1) Then
                            Dont_Label.Enabled = True
                            testing = True
                        End If
                    End If
                End If
                If e.Index = 1 Then ' postal
                    If e.NewValue = CheckState.Checked Then
                        If Variable_objects.GetItemChecked(0) Then
                            Dont_Label.Enabled = True
                            testing = True
                        End If
                    End If
                End If
                If testing = 0 Then
                    Dont_Label.Enabled = False
                End If
            End If

            ' The map option follows the residential entry, and is cleared when that entry is unticked.
            ' This block runs even before the form is shown.
            If ListItemD(Variable_objects, e.Index) = 0 Then ' residential
                If e.NewValue = CheckState.Checked Then
                    Include_map.Enabled = True
                Else
                    Include_map.Enabled = False
                    ' Clearing Include_map fires its CheckedChanged handler, which sets change
                    ' again.
                    Include_map.Checked = False
                End If
            End If

        End If

    End Sub

    Private Sub Variable_objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Variable_objects.SelectedIndexChanged

    End Sub

    Private Sub Adult_Personal_details_CheckedChanged(sender As Object, e As EventArgs) Handles Adult_Personal_details.CheckedChanged
        ' True stored in the Integer change is -1, so OK treats this edit like all the others.
        change = True
    End Sub

    Private Sub Child_Personal_details_CheckedChanged(sender As Object, e As EventArgs) Handles Child_Personal_details.CheckedChanged
        change = True
    End Sub

    Private Sub Include_map_CheckedChanged(sender As Object, e As EventArgs) Handles Include_map.CheckedChanged
        change = True
    End Sub

    Private Sub Include_State_CheckedChanged(sender As Object, e As EventArgs) Handles Include_State.CheckedChanged
        change = True
    End Sub

    Private Sub Include_Country_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Country.CheckedChanged
        change = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the help topic for the Tag chosen in Load.
        Help_Setup.LoadHelpButton(Tag) ' Load Help

    End Sub
End Class
