' Provides the object tools for the sub-report designer form: selecting, removing, reordering,
' nudging, placing and editing the properties of the on-screen objects in ObjectArray. Each
' control in ObjectArray is paired by index with a Sub_Objects(Current_Sub_Active, index) record,
' and the selected object is whichever control has an Aqua BackColor, which Current_object finds
' for every tool handler. Property editing copies the record into the staging slot Objects(160),
' opens a dialog, then copies the slot back. Moves and removals set Custom_Change and call
' Work_out_Special_Objects_positions(2), and Z-order changes mark an object and then renumber the
' Zorder of every active object through Organise_SetZorder.
Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    Sub Reset_Sub_Text_Properties(ByVal pos As Integer)
        ' Any failure below is skipped, so a bad colour name or font call leaves the control
        ' partly updated instead of raising.
        On Error Resume Next
        Dim x As String = Sub_Objects(Current_Sub_Active, pos).ForColor
        ' An empty stored colour falls back to Black before the name is converted to a Color.
        If Len(x) = 0 Then x = "Black"
        Dim color2 As Color = Color.FromName(x)
        ObjectArray(pos).ForeColor = color2
        ' All font settings come from the active sub's record for this index, so the record must
        ' be up to date before this is called, which is why the properties handler copies slot 160
        ' back first.
        Custom_Common.Set_Font(ObjectArray(pos), Sub_Objects(Current_Sub_Active, pos).Font, Sub_Objects(Current_Sub_Active, pos).Font_Size, Sub_Objects(Current_Sub_Active, pos).Font_Bold, Sub_Objects(Current_Sub_Active, pos).Font_Italic, Sub_Objects(Current_Sub_Active, pos).Font_Underline, True, Sub_Objects(Current_Sub_Active, pos).Font_Alignment)
    End Sub
    Sub Get_coordiates(ByVal pos As Integer)
        ' Scales the control's pixel position by the constant, divides by ten and adds the margin.
        ' For example, Top 100 gives 100 * 0.264583333 / 10 = 2.6458, and with Top_margin 1 that
        ' is 3.6458, shown as 3.65 after rounding.
        Dim Y As Single = ((ObjectArray(pos).Top * 0.264583333) / 10) + Custom.Top_margin
        Dim X As Single = ((ObjectArray(pos).Left * 0.264583333) / 10) + Custom.left_margin
        Y = Math.Round(Y, 2)
        X = Math.Round(X, 2)
        Co_ordinate_label.Text = "X:" & X & " Y:" & Y
    End Sub
    Sub Object_not_active()
        ' Greys out every tool that needs a selected object and clears the coordinate readout; the
        ' remove handler calls this once the selection is gone.
        btn_properties.Enabled = False
        btn_remove.Enabled = False
        tool_send_to_front.Enabled = False
        tool_send_to_back.Enabled = False
        tool_location.Enabled = False
        Tool_Alignment.Enabled = False
        btn_up.Enabled = False
        Btn_left.Enabled = False
        Btn_down.Enabled = False
        Btn_right.Enabled = False
        Co_ordinate_label.Text = ""
    End Sub
    Function Current_object() As Integer
        ' Selection is marked only by an Aqua BackColor, so this returns the lowest such index, or
        ' -1 when none is highlighted. Deselecting an object therefore means resetting its
        ' BackColor.
        For x As Integer = 0 To UBound(ObjectArray)
            If ObjectArray(x).BackColor = Color.Aqua Then Return x
        Next
        Return -1
    End Function
    Sub Organise_SetZorder()
        Z_Order.Items.Clear()
        ' active is an Integer, so assigning True stores -1, and it remains 0 when no object in
        ' the active sub has its status set.
        Dim active As Integer = 0
        For x As Integer = 0 To UBound(ObjectArray)
            If Sub_Objects(Current_Sub_Active, x).status = True Then
                active = True
                Dim y As Integer
                ' y is the key passed to ListBuild with the object's index. An object marked -1 by
                ' "send to front" keeps -1, below every other key; the rest get Zorder + 100000,
                ' so "send to back" (Zorder 1000) gives key 101000.
                If Sub_Objects(Current_Sub_Active, x).Zorder > -1 Then
                    y = Sub_Objects(Current_Sub_Active, x).Zorder + 100000
                Else
                    y = -1
                End If
                CommonClass.ListBuild(Z_Order, y, x)
            End If
        Next
        ' Renumbers Zorder 0, 1, 2 ... in the order the entries sit in Z_Order, so the -1 and 1000
        ' markers set by the front/back tools are replaced with ordinary positions.
        Dim z As Integer = 0
        For x As Integer = 0 To Z_Order.Items.Count - 1
            Sub_Objects(Current_Sub_Active, CommonClass.ListItemD(Z_Order, x)).Zorder = z
            z += 1
        Next
        ' Enables or disables the work area depending on whether any active object was found.
        Turn_Object_Control_on_off(active)
    End Sub
    Sub Return_Focus_To_object()
        ' Uses the same Aqua test as Current_object, so focus returns to the selected control and
        ' nothing happens when none is selected.
        For x As Integer = 0 To UBound(ObjectArray)
            If ObjectArray(x).BackColor = Color.Aqua Then
                ObjectArray(x).Focus()
                Exit For
            End If
        Next
    End Sub
    Sub Turn_Object_Control_on_off(ByVal fnt As Integer)
        ' fnt is an Integer, so -1 (True) enables these controls and 0 disables them; the same
        ' value drives the False comparison below.
        V_Scroll.Enabled = fnt
        H_Scroll.Enabled = fnt
        Work_Area.Enabled = fnt
        If fnt = False Then
            Work_Area.BackColor = Color.WhiteSmoke
            Co_ordinate_label.Text = ""
        Else
            Work_Area.BackColor = Color.White
        End If
    End Sub
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Try
            Dim object_numb As Integer = Current_object()
            If object_numb = -1 Then
                MsgBox("Please select which object that you would like to remove first", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' MsgBox returns the button pressed, and only No stops here; the removal is kept only
            ' as a status flag and a hidden control, so the index stays reserved.
            Dim info As Integer = MsgBox("Please confirm that you wish to remove this object", vbQuestion + vbYesNo, PC)
            If info = vbNo Then Exit Sub
            Custom_Change = True
            ' Resetting the BackColor from Aqua is what deselects the object for Current_object.
            ObjectArray(object_numb).BackColor = Color.White
            ObjectArray(object_numb).Visible = False
            Sub_Objects(Current_Sub_Active, object_numb).status = 0
            ' Removing object 0 also clears the status of every header object of the active sub,
            ' across the second dimension of Sub_Header_objects.
            If object_numb = 0 Then
                For x As Integer = 0 To UBound(Sub_Header_objects, 2)
                    Sub_Header_objects(Current_Sub_Active, x).status = 0
                Next
            End If
            Co_ordinate_label.Text = ""
            Object_not_active()
            Work_out_Special_Objects_positions(2)
            ' Searches for any remaining active object; if none is left, the work area is greyed
            ' out and disabled, matching what Organise_SetZorder does.
            Dim active As Integer = 0
            For x As Integer = 0 To UBound(ObjectArray)
                If Sub_Objects(Current_Sub_Active, x).status = True Then
                    active = True
                    Exit For
                End If
            Next
            If active = 0 Then
                Turn_Object_Control_on_off(0)
            End If
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Remove", ex, "", 0)
        End Try
    End Sub
    Private Sub can_grow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' loaded is checked first, so checkbox changes are not flagged as user edits until loaded
        ' is non-zero.
        If loaded = 0 Then Exit Sub
        Custom_Change = True
    End Sub
    Private Sub can_shrink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loaded = 0 Then Exit Sub
        Custom_Change = True
    End Sub
    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub
    Private Sub tool_send_to_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_front.Click
        Try
            Dim object_numb As Integer = Current_object()
            If object_numb = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = True
            ' The control is moved in front visually, and its record gets Zorder -1 so that
            ' Organise_SetZorder gives it the lowest key before renumbering.
            ObjectArray(object_numb).BringToFront()
            Sub_Objects(Current_Sub_Active, object_numb).Zorder = -1
            Organise_SetZorder()
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Send to Front", ex, "", 0)
        End Try
    End Sub
    Private Sub tool_send_to_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_back.Click
        Try
            Dim object_numb As Integer = Current_object()
            If object_numb = -1 Then
                MsgBox("Please select which object that you would like to send to the back", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(object_numb).SendToBack()
            ' 1000 gives this object a higher key than any object whose Zorder is below 1000 when
            ' Organise_SetZorder rebuilds the list.
            Sub_Objects(Current_Sub_Active, object_numb).Zorder = 1000
            Organise_SetZorder()
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Send to Back", ex, "", 0)
        End Try
    End Sub
    Private Sub tool_location_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_location.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please select an object first", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' pass1 tells Custom_Location which kind of object it is editing: 0 for most objects,
            ' 1 for a vertical line and 2 for a horizontal line. ug keeps the same value because
            ' the dialog overwrites pass1.
            pass1 = 0
            Dim ug As Integer = 0
            If ObjectArray(numb1).Tag.ToString = "VLINE" Then
                pass1 = 1
                ug = 1
            End If
            If ObjectArray(numb1).Tag.ToString = "HLINE" Then
                pass1 = 2
                ug = 2
            End If
            ' Position and size are converted with the same formula as Get_coordiates and passed
            ' to the dialog in pass_1 to pass_4; width and height get no margin.
            pass_1 = Math.Round(((ObjectArray(numb1).Left * 0.264583333) / 10) + Custom.left_margin, 2)
            pass_2 = Math.Round(((ObjectArray(numb1).Top * 0.264583333) / 10) + Custom.Top_margin, 2)
            pass_3 = Math.Round(((ObjectArray(numb1).Width * 0.264583333) / 10), 2)
            pass_4 = Math.Round(((ObjectArray(numb1).Height * 0.264583333) / 10), 2)
            Custom_Location.ShowDialog()
            ' The dialog reports a cancel by leaving pass1 at -1, and the control is then left
            ' unchanged.
            If pass1 = -1 Then Exit Sub
            ' Reverses the conversion. For example, pass_1 = 3.0 with left_margin 0.5 gives (2.5 /
            ' 0.264583333) * 10 = 94.49, which becomes Left 94.
            ObjectArray(numb1).Left = ((pass_1 - Custom.left_margin) / 0.264583333) * 10
            ObjectArray(numb1).Top = ((pass_2 - Custom.Top_margin) / 0.264583333) * 10
            ' A vertical line keeps its width and a horizontal line keeps its height, so only the
            ' dimension along the line can be edited.
            If ug <> 1 Then ObjectArray(numb1).Width = ((pass_3) / 0.264583333) * 10
            If ug <> 2 Then ObjectArray(numb1).Height = ((pass_4) / 0.264583333) * 10
            ' Clamps the result inside the work area: negative values become 0 and overflow on the
            ' right or bottom is pulled back by the control's own size.
            If ObjectArray(numb1).Top < 0 Then ObjectArray(numb1).Top = 0
            If ObjectArray(numb1).Left < 0 Then ObjectArray(numb1).Left = 0
            If ObjectArray(numb1).Left + ObjectArray(numb1).Width > Work_Area.Width Then
                ObjectArray(numb1).Left = Work_Area.Width - ObjectArray(numb1).Width
            End If
            If ObjectArray(numb1).Top + ObjectArray(numb1).Height > Work_Area.Height Then
                ObjectArray(numb1).Top = Work_Area.Height - ObjectArray(numb1).Height
            End If
            Get_coordiates(numb1)
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Location", ex, "", 0)
        End Try
    End Sub
    Private Sub Tool_Alignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Alignment.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please select which object you would like to align", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' The selected control is handed to the alignment dialog through memory_object; a
            ' pass1 of 0 after the dialog means nothing is recorded, otherwise its value is kept
            ' in memory_active.
            memory_object = ObjectArray(numb1)
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then Exit Sub
            memory_active = pass1
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Alignment", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_properties.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please select an object first", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' In the first sub, index 17 is treated as the bar code object and gets no properties
            ' dialog.
            If Available_Subs.SelectedIndex = 0 And numb1 = 17 Then
                MsgBox("No properties exist for the Bar Code object", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            ' In sub 16, every object except index 0 is treated as RTF text and gets no properties
            ' dialog.
            If Available_Subs.SelectedIndex = 16 And numb1 > 0 Then
                MsgBox("No properties exist for this object as the object displays RTF text which is formatted when the data is entered.", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            CommonSub.CursorBusy()
            pass1 = 160 ' 160 HOLDS THE TEMPORARY VALUES FOR THE OBJECTS, SO THAT CHANGES ARE NOT AUTOMATICALLY SAVED
            ' The dialogs edit slot 160, not the record itself, and each branch copies the slot
            ' back into the record after its dialog closes.
            Copy_object_values_to_160(numb1)
            If ObjectArray(numb1).Tag.ToString = "VLINE" Then
                pass2 = 1
                Dim lineForm As New Custom_Properties_Line
                lineForm.ShowDialog()
                ' The line dialog takes pass2 = 1 or 2 for the line direction; the stored colour
                ' memory is refreshed from ForColor only when pass2 is 0 after the dialog.
                Copy_object_values_back(numb1)
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Objects(Current_Sub_Active, numb1).ForColor
            ElseIf ObjectArray(numb1).Tag.ToString = "HLINE" Then
                pass2 = 2
                Dim lineForm As New Custom_Properties_Line
                lineForm.ShowDialog()
                Copy_object_values_back(numb1)
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Objects(Current_Sub_Active, numb1).ForColor
            ElseIf ObjectArray(numb1).Tag.ToString = "FRAME" Then
                Dim frameForm As New Custom_Properties_Frame
                frameForm.ShowDialog()
                Copy_object_values_back(numb1)
                ' Frames and labels refresh the colour memory from FillColor instead of ForColor.
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Objects(Current_Sub_Active, numb1).FillColor
            ElseIf ObjectArray(numb1).Tag.ToString = "LABEL" Then
                ' pass3 is set to -1 for every sub except sub 0, which gets pass3 = 0 and
                ' Activate_sub_label_cancel = 1 before the label dialog opens.
                pass3 = -1
                If Current_Sub_Active = 0 Then
                    pass3 = 0
                    Activate_sub_label_cancel = 1
                End If
                Dim labelForm As New Custom_Properties_Label
                labelForm.ShowDialog()
                Copy_object_values_back(numb1)
                ' The label text is pushed to the control even if pass2 is not 0 afterwards, while
                ' the font and colour refresh happen only when pass2 is 0.
                ObjectArray(numb1).Text = Sub_Objects(Current_Sub_Active, numb1).Label_text
                If pass2 = 0 Then
                    Reset_Sub_Text_Properties(numb1)
                    Second_Level_Background_Colour_Memory(numb1) = Sub_Objects(Current_Sub_Active, numb1).FillColor
                End If
            Else
                ' Any other object is typed by a numeric Tag. Val yields 0 for non-numeric text,
                ' so such tags, and a tag of 0, open no dialog.
                Dim xx As Integer = Val(ObjectArray(numb1).Tag.ToString)
                If xx > 1 Then
                    ' Objects captioned "INDIVIDUAL NAME", in any case, set Custom_individual_Name
                    ' to 2 for the object dialog; every other numeric object sets it to 0.
                    If UCase(ObjectArray(numb1).Text) = "INDIVIDUAL NAME" Then
                        Custom_individual_Name = 2
                    Else
                        Custom_individual_Name = 0
                    End If
                    pass2 = 0
                    Dim objectForm As New Custom_Properties_Object
                    objectForm.ShowDialog()
                    Copy_object_values_back(numb1)
                    If pass2 = 0 Then
                        Second_Level_Background_Colour_Memory(numb1) = Sub_Objects(Current_Sub_Active, numb1).FillColor
                        Reset_Sub_Text_Properties(numb1)
                    End If
                End If
                ' A tag of 1 opens the header dialog, owned by this form, with no staging copy
                ' back.
                If xx = 1 Then
                    Dim headerForm As New Report_Sub_Reports_Header
                    headerForm.ShowDialog(Me)
                End If
            End If
100:
            Return_Focus_To_object()
            ' Clears the staging slot's status after every path that reaches here, including the
            ' header dialog and non-numeric tags; the early Exit Sub checks above leave it
            ' untouched.
            Objects(160).status = 0
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Properties", ex, "", 0)
        End Try
    End Sub
    Sub Copy_object_values_to_160(ByVal pos As Integer)
        ' Copies every field of the record into slot 160, including status, so the dialogs can
        ' change the copy freely.
        Objects(160).status = Sub_Objects(Current_Sub_Active, pos).status
        Objects(160).Height = Sub_Objects(Current_Sub_Active, pos).Height
        Objects(160).width = Sub_Objects(Current_Sub_Active, pos).width
        Objects(160).Top = Sub_Objects(Current_Sub_Active, pos).Top
        Objects(160).Left = Sub_Objects(Current_Sub_Active, pos).Left
        Objects(160).Zorder = Sub_Objects(Current_Sub_Active, pos).Zorder
        Objects(160).ForColor = Sub_Objects(Current_Sub_Active, pos).ForColor
        Objects(160).FillColor = Sub_Objects(Current_Sub_Active, pos).FillColor
        Objects(160).Font = Sub_Objects(Current_Sub_Active, pos).Font
        Objects(160).Font_Size = Sub_Objects(Current_Sub_Active, pos).Font_Size
        Objects(160).Font_Bold = Sub_Objects(Current_Sub_Active, pos).Font_Bold
        Objects(160).Font_Italic = Sub_Objects(Current_Sub_Active, pos).Font_Italic
        Objects(160).Font_Underline = Sub_Objects(Current_Sub_Active, pos).Font_Underline
        Objects(160).Font_Alignment = Sub_Objects(Current_Sub_Active, pos).Font_Alignment
        Objects(160).Line_weight = Sub_Objects(Current_Sub_Active, pos).Line_weight
        Objects(160).Label_text = Sub_Objects(Current_Sub_Active, pos).Label_text
        Objects(160).Label_Cancel = Sub_Objects(Current_Sub_Active, pos).Label_Cancel
        Objects(160).Label_Cancel_position = Sub_Objects(Current_Sub_Active, pos).Label_Cancel_position
        Objects(160).Can_Grow = Sub_Objects(Current_Sub_Active, pos).Can_Grow
        Objects(160).Can_Shrink = Sub_Objects(Current_Sub_Active, pos).Can_Shrink
    End Sub
    Sub Copy_object_values_back(ByVal pos As Integer)
        ' Copies every field back except status, so a dialog cannot change whether the object is
        ' active.
        Sub_Objects(Current_Sub_Active, pos).Height = Objects(160).Height
        Sub_Objects(Current_Sub_Active, pos).width = Objects(160).width
        Sub_Objects(Current_Sub_Active, pos).Top = Objects(160).Top
        Sub_Objects(Current_Sub_Active, pos).Left = Objects(160).Left
        Sub_Objects(Current_Sub_Active, pos).Zorder = Objects(160).Zorder
        Sub_Objects(Current_Sub_Active, pos).ForColor = Objects(160).ForColor
        Sub_Objects(Current_Sub_Active, pos).FillColor = Objects(160).FillColor
        Sub_Objects(Current_Sub_Active, pos).Font = Objects(160).Font
        Sub_Objects(Current_Sub_Active, pos).Font_Size = Objects(160).Font_Size
        Sub_Objects(Current_Sub_Active, pos).Font_Bold = Objects(160).Font_Bold
        Sub_Objects(Current_Sub_Active, pos).Font_Italic = Objects(160).Font_Italic
        Sub_Objects(Current_Sub_Active, pos).Font_Underline = Objects(160).Font_Underline
        Sub_Objects(Current_Sub_Active, pos).Font_Alignment = Objects(160).Font_Alignment
        Sub_Objects(Current_Sub_Active, pos).Line_weight = Objects(160).Line_weight
        Sub_Objects(Current_Sub_Active, pos).Label_text = Objects(160).Label_text
        Sub_Objects(Current_Sub_Active, pos).Label_Cancel = Objects(160).Label_Cancel
        Sub_Objects(Current_Sub_Active, pos).Label_Cancel_position = Objects(160).Label_Cancel_position
        Sub_Objects(Current_Sub_Active, pos).Can_Grow = Objects(160).Can_Grow
        Sub_Objects(Current_Sub_Active, pos).Can_Shrink = Objects(160).Can_Shrink
    End Sub
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            Custom_Change = True
            ' Moves the control up one pixel and clamps it at 0. Unlike the location dialog, the
            ' arrow buttons clamp only on the side they move toward.
            ObjectArray(numb1).Top = ObjectArray(numb1).Top - 1
            If ObjectArray(numb1).Top < 0 Then ObjectArray(numb1).Top = 0
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Up", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_right.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(numb1).Left = ObjectArray(numb1).Left + 1
            ' Clamps at the right edge. For example, with Work_Area.Width 500 and Width 100, Left
            ' 400 becomes 401 and is then reset to 400.
            If ObjectArray(numb1).Left + ObjectArray(numb1).Width > Work_Area.Width Then
                ObjectArray(numb1).Left = Work_Area.Width - ObjectArray(numb1).Width
            End If
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Right", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(numb1).Top = ObjectArray(numb1).Top + 1
            ' Same clamp for the bottom edge, using the work area and control heights.
            If ObjectArray(numb1).Top + ObjectArray(numb1).Height > Work_Area.Height Then
                ObjectArray(numb1).Top = Work_Area.Height - ObjectArray(numb1).Height
            End If
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Down", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_left.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(numb1).Left = ObjectArray(numb1).Left - 1
            If ObjectArray(numb1).Left < 0 Then ObjectArray(numb1).Left = 0
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Sub Left", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_move_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_move_up.Click
        ' Custom_Change is set whatever Move_Up returns, so the design is marked as changed even
        ' when the entry does not move.
        If CommonClass.Move_Up(Available_Subs) = True Then
        End If
        Custom_Change = True
    End Sub
    Private Sub Btn_move_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_move_down.Click
        ' As with moving up, the result of Move_Down is ignored and the change flag is set anyway.
        If CommonClass.Move_Down(Available_Subs) = True Then
        End If
        Custom_Change = True
    End Sub
End Class
