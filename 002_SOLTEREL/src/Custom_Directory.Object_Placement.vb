' Lays out a directory report on the Work_Area design surface, handling toolbar and mouse actions
' that add, hide, restack, align and resize objects on it. Each object is a control in ObjectArray
' paired by index with a settings record in Objects. A status of -1 marks the pair as placed and 0
' as free or hidden, and Tag gives its kind: numbers 1 to 9 for directory fields, or "LABEL",
' "VLINE", "HLINE". Modal dialogs hand their results back through shared variables (pass1, pass3,
' pass_1 to pass_4, PassA), so each dialog must be shown before those values are read. Most edits
' set Custom_Change to -1, and placement or stacking changes are followed by Organise_SetZorder
' and Return_Focus_To_object.
Partial Public Class Custom_Directory
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Releasing the mouse anywhere on the work area clears both page-move flags and puts the
    ''' cursor back to the default, ending any page move in progress.
    ''' </summary>
    Private Sub Work_Area_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseUp

        page_move_active = 0
        page_moving = 0
        Work_Area.Cursor = Cursors.Default

    End Sub
    Private Sub ToolStripButtonAlignment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Alignment.Click


        Dim ID As Integer
        Try

            ' Current_object returns -1 when no object is selected; every object tool checks this
            ' first, explains why it did nothing and hands focus back.
            ID = Current_object()
            If ID = -1 Then
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If


            ' The alignment dialog takes the selected control through memory_object rather than an
            ' index; a pass1 of 0 after it closes leaves memory_active untouched, any other value
            ' is stored there.
            memory_object = ObjectArray(ID)
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then Exit Sub
            memory_active = pass1

        Catch ex As Exception
            Call err("Custom Report Directory Alignment", ex, "", 0)
        End Try

    End Sub

    Private Sub tool_send_to_front_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tool_send_to_front.Click
        Dim ID As Integer
        Try

            ID = Current_object()
            If ID = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            ' The control's stacking and its stored Zorder are changed together so the saved order
            ' agrees with the screen; -1 is the same front marker that newly added objects get.
            Custom_Change = -1
            ObjectArray(ID).BringToFront()
            Objects(ID).Zorder = -1
            Call Organise_SetZorder()
            Return_Focus_To_object()

        Catch ex As Exception
            Call err("Custom Report Directory Send to Front", ex, "", 0)
        End Try

    End Sub

    Private Sub tool_send_to_back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tool_send_to_back.Click
        Dim ID As Integer
        Try

            ID = Current_object()
            If ID = -1 Then
                MsgBox("Please select which object that you would like to send to the back", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            Custom_Change = -1
            ObjectArray(ID).SendToBack()
            ' 1000 is the back marker here, while new lines are given 999999, so a line added
            ' later still sorts behind an object sent to the back this way.
            Objects(ID).Zorder = 1000
            Call Organise_SetZorder()
            Return_Focus_To_object()


        Catch ex As Exception
            Call err("Custom Report Directory Send to Back", ex, "", 0)
        End Try

    End Sub

    Private Sub tool_location_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tool_location.Click

        Dim current As Integer
        Dim line_object As Integer
        Try

            current = Current_object()
            If current = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            ' pass1 tells Custom_Location what kind of object it is editing (1 vertical line, 2
            ' horizontal line, 0 anything else); line_object keeps that kind because the dialog
            ' overwrites pass1, using -1 for cancel.
            pass1 = 0
            line_object = 0

            If ObjectArray(current).Tag.ToString = "VLINE" Then
                pass1 = 1
                line_object = 1
            End If
            If ObjectArray(current).Tag.ToString = "HLINE" Then
                pass1 = 2
                line_object = 2
            End If

            ' Pixel positions are scaled by 0.264583333, divided by 10, offset by the page margin
            ' and rounded to two places; for example Left 100 with left_margin 1 gives 100 *
            ' 0.264583333 / 10 = 2.6458, rounded to 2.65, plus 1 = 3.65. Width and height get no
            ' margin.
            pass_1 = Math.Round((((ObjectArray(current).Left * 0.264583333) / 10) + Custom.left_margin), 2)
            pass_2 = Math.Round((((ObjectArray(current).Top * 0.264583333) / 10) + Custom.Top_margin), 2)
            pass_3 = Math.Round((((ObjectArray(current).Width * 0.264583333) / 10)), 2)
            pass_4 = Math.Round((((ObjectArray(current).Height * 0.264583333) / 10)), 2)

            Custom_Location.ShowDialog()

            If pass1 = -1 Then Exit Sub

            ' The inverse of the scaling above: margin removed first, then divided by 0.264583333
            ' and multiplied by 10; 3.65 with margin 1 gives 2.65 / 0.264583333 * 10 ≈ 100.16,
            ' stored in the integer Left as 100.
            ObjectArray(current).Left = (((pass_1 - Custom.left_margin) / 0.264583333) * 10)
            ObjectArray(current).Top = (((pass_2 - Custom.Top_margin) / 0.264583333) * 10)


            ' A line keeps its thickness: a vertical line ignores the width typed in and a
            ' horizontal line ignores the height.
            If line_object <> 1 Then ObjectArray(current).Width = ((pass_3 / 0.264583333) * 10)
            If line_object <> 2 Then ObjectArray(current).Height = ((pass_4 / 0.264583333) * 10)

            ' Clamps the object onto the work area: negative Top or Left becomes 0, then an object
            ' running past the right or bottom edge is pulled back so that edge lines up with the
            ' area's edge.
            If ObjectArray(current).Top < 0 Then ObjectArray(current).Top = 0
            If ObjectArray(current).Left < 0 Then ObjectArray(current).Left = 0
            If (ObjectArray(current).Left + ObjectArray(current).Width) > Work_Area.Width Then ObjectArray(current).Left = Work_Area.Width - ObjectArray(current).Width
            If (ObjectArray(current).Top + ObjectArray(current).Height) > Work_Area.Height Then ObjectArray(current).Top = Work_Area.Height - ObjectArray(current).Height
            ' Get_coordiates is called with the index only after the final, clamped position has
            ' been set.
            Call Get_coordiates(current)

        Catch ex As Exception
            Call err("Custom Report Directory Location", ex, "", 0)

        End Try

    End Sub

    Private Sub btn_Page_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Page.Click
        Try

            Call CursorBusy()

            Call CursorBusy()
            Directory_Page_Setup.ShowDialog(Me)
            ' In this dialog pass1 = -1 means the new page setup was accepted; any other value
            ' skips straight to the scroll refresh at custom_1 without resizing anything.
            If pass1 <> -1 Then GoTo custom_1
            Custom_Change = -1
            ' Rebuilds the page from the saved Custom settings, resizing Work_page, Work_Area,
            ' Ruler and Panel2 before the scroll bars are recalculated against them.
            Call Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width, Custom.Page_height, Custom.columns, Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin, Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)

            Call Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)


            ' After the page changes size, any placed object whose top-left corner now lies past
            ' the right or bottom edge is moved to 100 pixels inside it; for example a width cut
            ' to 600 moves an object at Left 650 to 500. Objects only partly over the edge are
            ' left where they are.
            For loopc = 0 To UBound(ObjectArray)
                If Objects(loopc).status = -1 Then
                    If ObjectArray(loopc).Left > Work_Area.Width Then ObjectArray(loopc).Left = Work_Area.Width - 100
                    If ObjectArray(loopc).Top > Work_Area.Height Then ObjectArray(loopc).Top = Work_Area.Height - 100

                End If
            Next
custom_1:
            ' Both scroll handlers are rerun with Dummy arguments on both the accepted and the
            ' skipped path, so the view is re-synced whatever the dialog returned.
            Call V_Scroll_Scroll(sender, Dummy)
            Call H_Scroll_Scroll(sender, Dummy)

            If pass3 = -1 Then  ' page setups has changed maybe to maginify so redestroy the screen
                Work_Area.Refresh()
                Work_Area.Invalidate()

            End If

            Call Return_Focus_To_object()


        Catch ex As Exception
            Call err("Custom Report Directory Page", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_object_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_object.Click
        Dim obj As Integer

        Try
            ' All nine boxes are cleared and then ticked only for kinds currently placed, so the
            ' dialog opens showing the report's present contents.
            Directory_Objects.Surname.Checked = False
            Directory_Objects.Adults_combined.Checked = False
            Directory_Objects.Primary.Checked = False
            Directory_Objects.Secondary.Checked = False
            Directory_Objects.Children.Checked = False
            Directory_Objects.Address.Checked = False
            Directory_Objects.Family_details.Checked = False
            Directory_Objects.Personal_Details.Checked = False
            Directory_Objects.Portrait.Checked = False

            For pos = 0 To UBound(ObjectArray)
                If Objects(pos).status = -1 Then
                    ' Val turns the tag into a number; tags such as "LABEL", "VLINE" and "HLINE"
                    ' give 0 and match no case, so only directory fields 1 to 9 affect the boxes.
                    obj = Val(ObjectArray(pos).Tag.ToString)
                    Select Case obj
                        Case 1 : Directory_Objects.Surname.Checked = True
                        Case 2 : Directory_Objects.Adults_combined.Checked = True
                        Case 3 : Directory_Objects.Primary.Checked = True
                        Case 4 : Directory_Objects.Secondary.Checked = True
                        Case 5 : Directory_Objects.Children.Checked = True
                        Case 6 : Directory_Objects.Address.Checked = True
                        Case 7 : Directory_Objects.Family_details.Checked = True
                        Case 8 : Directory_Objects.Personal_Details.Checked = True
                        Case 9 : Directory_Objects.Portrait.Checked = True
                    End Select
                End If
            Next
            Directory_Objects.ShowDialog()

            ' Every field kind is passed to Load_Object with -1 to show it or 0 to hide it;
            ' Load_Object leaves already-placed objects where they are, so the coordinates only
            ' matter for a field being added now.
            If Directory_Objects.Surname.Checked = True Then
                Call Load_Object(1, -1, 33, 24)
            Else
                Call Load_Object(1, 0, 33, 24)
            End If

            If Directory_Objects.Adults_combined.Checked = True Then
                Call Load_Object(2, -1, 33, 50)
            Else
                Call Load_Object(2, 0, 33, 50)
            End If

            If Directory_Objects.Primary.Checked = True Then
                Call Load_Object(3, -1, 33, 76)
            Else
                Call Load_Object(3, 0, 33, 76)
            End If

            If Directory_Objects.Secondary.Checked = True Then
                Call Load_Object(4, -1, 33, 101)
            Else
                Call Load_Object(4, 0, 33, 101)
            End If

            If Directory_Objects.Children.Checked = True Then
                Call Load_Object(5, -1, 33, 128)
            Else
                Call Load_Object(5, 0, 33, 128)
            End If

            If Directory_Objects.Address.Checked = True Then
                Call Load_Object(6, -1, 33, 156)
            Else
                Call Load_Object(6, 0, 33, 156)
            End If

            If Directory_Objects.Family_details.Checked = True Then
                Call Load_Object(7, -1, 33, 236)
            Else
                Call Load_Object(7, 0, 33, 236)
            End If

            If Directory_Objects.Personal_Details.Checked = True Then
                Call Load_Object(8, -1, 33, 310)
            Else
                Call Load_Object(8, 0, 33, 310)
            End If

            If Directory_Objects.Portrait.Checked = True Then
                Call Load_Object(9, -1, 305, 24)
            Else
                ' The coordinates given for hiding are never used, because the hide branch of
                ' Load_Object only changes status and visibility.
                Call Load_Object(9, 0, 33, 24)
            End If

            ' Stacking is reorganised once more after the batch, even if no object changed.
            Call Organise_SetZorder()
            Call Return_Focus_To_object()

        Catch ex As Exception
            Call err("Custom Report Directory Object", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Works on the first control whose numeric tag equals pos: with display -1 it places the
    ''' object if it is free, with display 0 it hides it if placed, and in either case stops after
    ''' that control. A pos that matches no control changes nothing.
    ''' </summary>
    Private Sub Load_Object(ByVal pos As Integer, ByVal display As Integer, ByVal x_pos As Integer, ByVal Y_pos As Integer)
        Try
            For pos_loop = 0 To UBound(ObjectArray)
                If Val(ObjectArray(pos_loop).Tag.ToString) = pos Then
                    If display = -1 Then
                        If Objects(pos_loop).status = 0 Then ' add if it doesnt exist
                            Objects(pos_loop).ForColor = "Black"
                            Objects(pos_loop).FillColor = "Transparent"
                            Object_background_colour_memory(pos_loop) = "Transparent"
                            Objects(pos_loop).status = -1
                            Objects(pos_loop).Zorder = -1
                            Objects(pos_loop).Font = "Arial"
                            Objects(pos_loop).Font_Size = 10
                            Objects(pos_loop).Font_Bold = 0
                            Objects(pos_loop).Font_Italic = 0
                            Objects(pos_loop).Font_Underline = 0
                            Objects(pos_loop).Font_Alignment = 0
                            Objects(pos_loop).Can_Grow = -1
                            Objects(pos_loop).Can_Shrink = -1
                            Objects(pos_loop).Child_Names_Direction = 0
                            ' The height and width come from Object_start, which holds each slot's
                            ' default size, so a re-added object does not keep the size it had
                            ' before it was hidden.
                            ObjectArray(pos_loop).Height = Object_start(pos_loop).Height
                            ObjectArray(pos_loop).Font = New Font("Arial", 10, FontStyle.Regular)

                            ObjectArray(pos_loop).Left = x_pos
                            ObjectArray(pos_loop).Top = Y_pos
                            ObjectArray(pos_loop).Width = Object_start(pos_loop).width
                            ObjectArray(pos_loop).BackColor = Color.White
                            ObjectArray(pos_loop).Visible = True
                            ObjectArray(pos_loop).BringToFront()
                            ' Stacking and focus are refreshed for each object added, so choosing
                            ' several fields in the dialog reorganises the order several times.
                            Call Organise_SetZorder()
                            Call Return_Focus_To_object()
                            Custom_Change = -1
                            ' The kind-specific defaults are filled in only after the common style
                            ' fields above, and only when the object is newly placed.
                            Call Setup_Variable_objects(pos_loop)
                        End If
                        Exit Sub

                    Else
                        ' Hiding only clears status and visibility; the stored settings remain,
                        ' but showing the object again goes through the add branch, which resets
                        ' them to defaults.
                        If Objects(pos_loop).status = -1 Then
                            Custom_Change = -1
                            Objects(pos_loop).status = 0
                            ObjectArray(pos_loop).Visible = False
                        End If
                    End If
                    Exit Sub
                End If
            Next


        Catch ex As Exception
            Call err("Custom Directory load in object", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the per-kind sub-item settings for the object at index x, chosen by its numeric tag:
    ''' 9 sets three portrait slots, 6 two address slots, 7 four slots, 8 fourteen slots plus
    ''' personal-details flags. Other tags are left untouched. In each slot list Number and Position
    ''' equal the slot index, so the default order is the natural one, and Active marks which slots
    ''' start switched on (-1) or off (0).
    ''' </summary>
    Public Sub Setup_Variable_objects(ByVal x As Integer)

        If Val(ObjectArray(x).Tag) = 9 Then
            Objects(x).Portrait_Force_settings = 0
            Objects(x).Portrait_No_Portrait_No_print = 0
            Objects(x).Portrait_Silouette = 0
            Objects(x).Portrait_Object_Number(0) = 0
            Objects(x).Portrait_Object_Active(0) = -1
            Objects(x).Portrait_Object_Position(0) = 0
            Objects(x).Portrait_Object_Number(1) = 1
            Objects(x).Portrait_Object_Active(1) = -1
            Objects(x).Portrait_Object_Position(1) = 1
            Objects(x).Portrait_Object_Number(2) = 2
            Objects(x).Portrait_Object_Active(2) = -1
            Objects(x).Portrait_Object_Position(2) = 2
        End If

        ' Address objects start with only the first slot on and the state, country and map options
        ' off.
        If Val(ObjectArray(x).Tag) = 6 Then
            Objects(x).Flexi_Object_Number(0) = 0
            Objects(x).Flexi_Object_Active(0) = -1
            Objects(x).Flexi_Object_Position(0) = 0
            Objects(x).Flexi_Object_Number(1) = 1
            Objects(x).Flexi_Object_Active(1) = 0
            Objects(x).Flexi_Object_Position(1) = 1
            Objects(x).Include_State = 0
            Objects(x).Include_country = 0
            Objects(x).Include_Map = 0
            ' The state is switched on by default only when the shared address_format is -1.
            If address_format = -1 Then Objects(x).Include_State = -1
        End If

        ' Family-detail objects start with the first two of their four slots on.
        If Val(ObjectArray(x).Tag) = 7 Then
            Objects(x).Flexi_Object_Number(0) = 0
            Objects(x).Flexi_Object_Active(0) = -1
            Objects(x).Flexi_Object_Position(0) = 0
            Objects(x).Flexi_Object_Number(1) = 1
            Objects(x).Flexi_Object_Active(1) = -1
            Objects(x).Flexi_Object_Position(1) = 1
            Objects(x).Flexi_Object_Number(2) = 2
            Objects(x).Flexi_Object_Active(2) = 0
            Objects(x).Flexi_Object_Position(2) = 2
            Objects(x).Flexi_Object_Number(3) = 3
            Objects(x).Flexi_Object_Active(3) = 0
            Objects(x).Flexi_Object_Position(3) = 3
        End If

        ' Personal-detail objects show details for adults and children and start with only the
        ' first two of their fourteen slots on.
        If Val(ObjectArray(x).Tag) = 8 Then
            Objects(x).Adult_Personal_Details = -1
            Objects(x).Child_Personal_Details = -1
            Objects(x).Display_Name_in_Family_mode_only = -1
            Objects(x).Flexi_Object_Number(0) = 0
            Objects(x).Flexi_Object_Active(0) = -1
            Objects(x).Flexi_Object_Position(0) = 0
            Objects(x).Flexi_Object_Number(1) = 1
            Objects(x).Flexi_Object_Active(1) = -1
            Objects(x).Flexi_Object_Position(1) = 1
            Objects(x).Flexi_Object_Number(2) = 2
            Objects(x).Flexi_Object_Active(2) = 0
            Objects(x).Flexi_Object_Position(2) = 2
            Objects(x).Flexi_Object_Number(3) = 3
            Objects(x).Flexi_Object_Active(3) = 0
            Objects(x).Flexi_Object_Position(3) = 3
            Objects(x).Flexi_Object_Number(4) = 4
            Objects(x).Flexi_Object_Active(4) = 0
            Objects(x).Flexi_Object_Position(4) = 4
            Objects(x).Flexi_Object_Number(5) = 5
            Objects(x).Flexi_Object_Active(5) = 0
            Objects(x).Flexi_Object_Position(5) = 5
            Objects(x).Flexi_Object_Number(6) = 6
            Objects(x).Flexi_Object_Active(6) = 0
            Objects(x).Flexi_Object_Position(6) = 6
            Objects(x).Flexi_Object_Number(7) = 7
            Objects(x).Flexi_Object_Active(7) = 0
            Objects(x).Flexi_Object_Position(7) = 7
            Objects(x).Flexi_Object_Number(8) = 8
            Objects(x).Flexi_Object_Active(8) = 0
            Objects(x).Flexi_Object_Position(8) = 8
            Objects(x).Flexi_Object_Number(9) = 9
            Objects(x).Flexi_Object_Active(9) = 0
            Objects(x).Flexi_Object_Position(9) = 9
            Objects(x).Flexi_Object_Number(10) = 10
            Objects(x).Flexi_Object_Active(10) = 0
            Objects(x).Flexi_Object_Position(10) = 10
            Objects(x).Flexi_Object_Number(11) = 11
            Objects(x).Flexi_Object_Active(11) = 0
            Objects(x).Flexi_Object_Position(11) = 11
            Objects(x).Flexi_Object_Number(12) = 12
            Objects(x).Flexi_Object_Active(12) = 0
            Objects(x).Flexi_Object_Position(12) = 12
            Objects(x).Flexi_Object_Number(13) = 13
            Objects(x).Flexi_Object_Active(13) = 0
            Objects(x).Flexi_Object_Position(13) = 13
        End If

    End Sub

    Private Sub btn_label_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_label.Click


        Try

            ' Each click staggers the new label's start point: the first is at 20, then each one
            ' 20 further on, and once past 200 it wraps to 30 (20, 40 ... 200, then 30, 50 ...).
            ' The position advances even when the dialog is cancelled or no slot is free.
            If label_start_pos = 0 Then
                label_start_pos = 20
            Else
                label_start_pos = label_start_pos + 20
                If label_start_pos > 200 Then label_start_pos = 30
            End If

            ' Labels come from a fixed pool of "LABEL" slots; the first free one (status 0) is
            ' used, and the text dialog only opens once a free slot has been found.
            For loopc = 0 To UBound(ObjectArray)
                If ObjectArray(loopc).Tag.ToString = "LABEL" Then
                    If Objects(loopc).status = 0 Then
                        Custom_Label_Start.ShowDialog()
                        ' pass1 = -1 means the label dialog was cancelled, leaving the slot free;
                        ' otherwise PassA carries the text typed in.
                        If pass1 = -1 Then Exit Sub
                        Objects(loopc).ForColor = "Black"
                        Objects(loopc).FillColor = "Transparent"
                        Object_background_colour_memory(loopc) = "Transparent"
                        Objects(loopc).status = -1
                        Objects(loopc).Zorder = -1
                        Objects(loopc).Font = "Arial"
                        Objects(loopc).Font_Size = 10
                        Objects(loopc).Font_Bold = 0
                        Objects(loopc).Font_Italic = 0
                        Objects(loopc).Font_Underline = 0
                        Objects(loopc).Font_Alignment = 0
                        Objects(loopc).Label_text = PassA
                        ObjectArray(loopc).Text = PassA
                        ObjectArray(loopc).Height = Object_start(loopc).Height
                        ObjectArray(loopc).Top = ObjectArray(loopc).Top

                        ObjectArray(loopc).Font = New Font("Arial", 10, FontStyle.Regular)

                        ' The same staggered value is used for both Left and Top, so successive
                        ' labels step diagonally, each at a fixed size of 145 by 20.
                        ObjectArray(loopc).Left = label_start_pos
                        ObjectArray(loopc).Top = label_start_pos
                        ObjectArray(loopc).Width = 145
                        ObjectArray(loopc).Height = 20
                        ObjectArray(loopc).BackColor = Color.White
                        ObjectArray(loopc).Visible = True
                        ObjectArray(loopc).BringToFront()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1

                        Exit Sub

                    End If
                End If
            Next
            ' Reached only when every "LABEL" slot is already in use.
            MsgBox("No more labels can be added to this custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()

        Catch ex As Exception
            Call err("Custom Report Directory Label", ex, "", 0)

        End Try


    End Sub
    Private Sub btn_Vline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Vline.Click
        Dim loopc As Integer

        Try

            ' Vertical lines step sideways from 20 in tens and wrap to 25 once past 130 (20, 30
            ' ... 130, then 25, 35 ...), so repeated clicks do not stack lines on top of each
            ' other.
            If vline_start_pos = 0 Then
                vline_start_pos = 20
            Else
                vline_start_pos = vline_start_pos + 10
                If vline_start_pos > 130 Then vline_start_pos = 25
            End If

            ' Takes the first free "VLINE" slot; a new line is always placed at Top 50 with its
            ' default length from Object_start.
            For loopc = 0 To UBound(ObjectArray)
                If ObjectArray(loopc).Tag.ToString = "VLINE" Then
                    If Objects(loopc).status = 0 Then
                        Objects(loopc).status = -1
                        Objects(loopc).Line_weight = 0
                        Objects(loopc).ForColor = "Black"
                        Object_background_colour_memory(loopc) = "Black"
                        ' Lines get a very large Zorder and are sent to the back, so other objects
                        ' are drawn over them.
                        Objects(loopc).Zorder = 999999
                        ObjectArray(loopc).Top = 50
                        ObjectArray(loopc).Height = Object_start(loopc).Height
                        ObjectArray(loopc).Left = vline_start_pos
                        ObjectArray(loopc).BackColor = Color.Black
                        ObjectArray(loopc).Visible = True
                        ObjectArray(loopc).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub

                    End If
                End If
            Next
            MsgBox("No more vertical lines can be added to this custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()

        Catch ex As Exception
            Call err("Custom Report Directory V Line", ex, "", 0)

        End Try
    End Sub


    Private Sub btn_Hline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Hline.Click
        Dim loopc As Integer

        Try

            ' Horizontal lines step down from 20 in tens and wrap to 25 once past 150; here the
            ' stepped value sets Top, while Left is always 20.
            If Hline_start_pos = 0 Then
                Hline_start_pos = 20
            Else
                Hline_start_pos = Hline_start_pos + 10
                If Hline_start_pos > 150 Then Hline_start_pos = 25
            End If

            ' Takes the first free "HLINE" slot, giving it its default length from Object_start
            ' and the same back-of-stack Zorder as vertical lines.
            For loopc = 0 To UBound(ObjectArray)
                If ObjectArray(loopc).Tag.ToString = "HLINE" Then
                    If Objects(loopc).status = 0 Then
                        Objects(loopc).status = -1
                        Objects(loopc).Line_weight = 0
                        Objects(loopc).ForColor = "Black"
                        Object_background_colour_memory(loopc) = "Black"
                        Objects(loopc).Zorder = 999999
                        ObjectArray(loopc).Top = Hline_start_pos
                        ObjectArray(loopc).Width = Object_start(loopc).width
                        ObjectArray(loopc).Left = 20
                        ObjectArray(loopc).BackColor = Color.Black
                        ObjectArray(loopc).Visible = True
                        ObjectArray(loopc).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub

                    End If
                End If
            Next
            ' Reached only when every "HLINE" slot is already in use.
            MsgBox("No more horizontal lines can be added to this custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()

        Catch ex As Exception
            Call err("Custom Report Directory H Line", ex, "", 0)

        End Try
    End Sub

End Class
