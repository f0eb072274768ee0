''' <summary>
''' Turns a report label into an object the user can select, drag, resize and align with the mouse,
''' with one ResizeableControl_Sub_Reports instance per label. MouseDown highlights the pressed
''' label among all labels in the shared array, toggles the toolbar and arrow buttons, and chooses
''' between resizing (press near an edge) and moving (press inside). MouseMove then outlines the
''' hovered edge, resizes or follows the cursor, and shows guide lines where edges line up. MouseUp
''' clamps the label into the work area, snaps it to nearby edges, applies any pending alignment
''' command picked from a right-click dialog, and clicks the refresh button. Labels whose Tag is "1"
''' cannot be moved, and cannot be resized on their left, right or top edges.
''' </summary>
Module Wory_Area_Class2
    Public Class ResizeableControl_Sub_Reports

        ''' <summary>
        ''' Records which border of the label the pointer is over; hover tests in MouseMove set it,
        ''' and MouseMove reads it to pick the outline and the resize rule.
        ''' </summary>
        Private Enum EdgeEnum
            None
            Right
            Left
            Top
            Bottom
            TopLeft
        End Enum

        ''' <summary>
        ''' The label this instance manages; WithEvents wires it to the Handles clauses below, so
        ''' each handler's sender is this label.
        ''' </summary>
        Private WithEvents mControl As Control
        Private mMouseDown As Boolean = False
        Private mEdge As EdgeEnum = EdgeEnum.None
        Private frm As Form
        ''' <summary>
        ''' Set to 1 while a press inside the label is dragging it; MouseDown sets it and the
        ''' EventArgs MouseUp handler clears it.
        ''' </summary>
        Private mouse_move_active As Integer
        ''' <summary>
        ''' Grab offset added to the form-client cursor position during a drag, so the label keeps
        ''' the same point under the cursor.
        ''' </summary>
        Private cordinates As Point
        ''' <summary>
        ''' Every label on the layout; the handlers highlight, snap against and align across it. Its
        ''' index n also selects the matching stored colour in
        ''' Second_Level_Background_Colour_Memory, so the two must stay in step. Only the array
        ''' reference is kept, so reassigning or redimensioning the caller's variable leaves this
        ''' instance on the old array.
        ''' </summary>
        Private ObjectArray() As Label
        Private Wk As Control
        Private Wk_page As Control
        ''' <summary>
        ''' Width in pixels of the band along each edge that counts as a resize grip, and the
        ''' thickness of the navy outline painted there.
        ''' </summary>
        Private mWidth As Integer = 4
        Private mOutlineDrawn As Boolean = False
        Private Active_control As Control
        Private current_control As Integer
        Private Co_ordinate_label As Label
        Private btn_properties As Button
        Private btn_remove As Button
        Private tool_send_to_front As ToolStripButton
        Private tool_send_to_back As ToolStripButton
        Private tool_location As ToolStripButton
        Private Tool_Alignment As ToolStripButton
        Private btn_up As Button
        Private Btn_left As Button
        Private Btn_down As Button
        Private Btn_right As Button
        Private snap_live_V As Label
        Private snap_live_H As Label
        ''' <summary>
        ''' Set to -1 from MouseDown until MouseUp sets it to 0; snap_lines does nothing while it is
        ''' 0, so guides only appear during a press.
        ''' </summary>
        Private snap_line_active As Integer
        ''' <summary>
        ''' Position in centimetres recorded by Get_coordiates at MouseDown and compared at MouseUp
        ''' to tell whether the label really moved.
        ''' </summary>
        Private memoryx As Single
        Private memoryY As Single
        Private MousePosition As Point
        Private Refresh_button As Button
        ''' <summary>
        ''' Reset to 0 by MouseDown; the first MouseMove only flips it to -1 and returns, so that
        ''' move event changes nothing.
        ''' </summary>
        Private First_move As Integer
        ''' <summary>
        ''' Only stores the references; the label's mouse events reach this object through the
        ''' WithEvents field, so no handler is added here.
        ''' </summary>
        Public Sub New(ByVal Control As Control, ByVal work_area As Panel, ByVal work_page As Panel, ByVal form1 As Form, ByVal ObjectArray1() As Label, ByVal Co_ordinate_label2 As Label, ByVal btn_properties1 As Button, ByVal btn_remove1 As Button, ByVal tool_send_to_front1 As ToolStripButton, tool_send_to_back1 As ToolStripButton, ByVal tool_location1 As ToolStripButton, ByVal Tool_Alignment1 As ToolStripButton, ByVal btn_up1 As Button, ByVal Btn_left1 As Button, ByVal Btn_down1 As Button, ByVal Btn_right1 As Button, ByVal snap_live_V1 As Label, ByVal snap_live_H1 As Label, ByVal Refresh_button1 As Button)
            mControl = Control
            Wk = work_area
            ObjectArray = ObjectArray1
            frm = form1
            Wk_page = work_page
            Co_ordinate_label = Co_ordinate_label2
            btn_properties = btn_properties1
            btn_remove = btn_remove1
            tool_send_to_front = tool_send_to_front1
            tool_send_to_back = tool_send_to_back1
            tool_location = tool_location1
            Tool_Alignment = Tool_Alignment1
            btn_up = btn_up1
            Btn_left = Btn_left1
            Btn_down = Btn_down1
            Btn_right = Btn_right1
            snap_live_V = snap_live_V1
            snap_live_H = snap_live_H1
            Refresh_button = Refresh_button1
        End Sub

        ''' <summary>
        ''' Selects the pressed label and chooses the gesture. A press within 5 pixels of the left
        ''' or top edge, or within 8 of the right or bottom edge, leaves mMouseDown True, so
        ''' MouseMove resizes along the edge found while hovering. A press further inside turns on
        ''' dragging instead.
        ''' </summary>
        Private Sub mControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseDown
            On Error Resume Next
            ' Re-arms the skip of the first MouseMove; the Get_coordiates call with option 1 then
            ' stores the starting position for the change test at MouseUp.
            First_move = 0
            Dim ctrl As Control = CType(sender, Control)
            Dim Color As String
            Get_coordiates(ctrl, 1)
            snap_line_active = -1
            snap_lines(ctrl)
            ' Walks all labels: the pressed one turns aqua and enables the properties and remove
            ' buttons, while every other visible label gets back its stored background colour and
            ' hidden ones are left as they are.
            For n = 0 To UBound(ObjectArray)
                If ObjectArray(n) Is ctrl Then
                    ctrl.BackColor = System.Drawing.Color.Aqua
                    btn_properties.Enabled = True
                    btn_remove.Enabled = True
                    ' A Tag of "1" marks a label that may not be moved or reordered, so the nudge
                    ' arrows and the location, alignment and front/back tools are disabled for it.
                    If ctrl.Tag.ToString = "1" Then
                        btn_up.Enabled = False
                        Btn_left.Enabled = False
                        Btn_down.Enabled = False
                        Btn_right.Enabled = False
                        tool_location.Enabled = False
                        Tool_Alignment.Enabled = False
                        tool_send_to_front.Enabled = False
                        tool_send_to_back.Enabled = False
                    Else
                        btn_up.Enabled = True
                        Btn_left.Enabled = True
                        Btn_down.Enabled = True
                        Btn_right.Enabled = True
                        tool_location.Enabled = True
                        Tool_Alignment.Enabled = True
                        tool_send_to_front.Enabled = True
                        tool_send_to_back.Enabled = True
                    End If
                    current_control = n
                Else
                    If ObjectArray(n).Visible = True Then
                        ' A stored colour of "TRANSPARENT", in any letter case, is shown as White
                        ' while the label is unselected; other stored values are passed to
                        ' Color.FromName as colour names.
                        If UCase(Second_Level_Background_Colour_Memory(n)) = "TRANSPARENT" Then
                            Color = "White"
                        Else
                            Color = Second_Level_Background_Colour_Memory(n)
                        End If
                        ObjectArray(n).BackColor = System.Drawing.Color.FromName(Color)
                    End If
                End If
            Next
            ' Only a left press can start a resize; the edge tests below decide whether the press
            ' stays a resize or becomes a drag.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                mMouseDown = True
            End If
            ' Vertical lines skip the horizontal test and horizontal lines skip the vertical one.
            ' The negated comparisons mean that e.X < 5 or e.X > Width - 8 exits. For a
            ' 100-pixel-wide label, X = 3 or X = 95 leaves the press as a resize, while X = 50
            ' falls through.
            If ctrl.Tag.ToString <> "VLINE" Then
                If -e.X > -5 Then
                    Exit Sub
                End If
                If -e.X < (ctrl.Width - 8) * -1 Then
                    Exit Sub
                End If
            End If
            If ctrl.Tag.ToString <> "HLINE" Then
                If -e.Y > -5 Then
                    Exit Sub
                End If
                If -e.Y < (ctrl.Height - 8) * -1 Then
                    Exit Sub
                End If
            End If
            ' Reaching this point means the press is inside the label, so resizing is cancelled
            ' and dragging starts.
            mMouseDown = False
            mouse_move_active = 1
            ' Both panel offsets are subtracted because MouseMove measures the cursor in the
            ' form's client coordinates. Adding this offset to that point yields a Location that
            ' keeps the pressed point under the cursor, provided the label sits in the work area
            ' and the work area sits in the page.
            cordinates = New Point(-e.X - Wk.Left - Wk_page.Left, -e.Y - Wk.Top - Wk_page.Top)
            ' Locked labels still get mouse_move_active set, but they keep their cursor, and the
            ' same check in MouseMove stops them again.
            If check_if_Allowed_top_page_object(ctrl) = -1 Then
                Exit Sub
            End If
            ctrl.Cursor = Cursors.Hand
        End Sub
        ''' <summary>
        ''' Finishes a press: hides the guides, enforces minimum sizes and the work-area bounds,
        ''' snaps, decides whether anything changed, then applies or arms an alignment command
        ''' before clicking the refresh button.
        ''' </summary>
        Private Sub mControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseUp
            On Error Resume Next
            Dim ctrl As Control = CType(sender, Control)

            mMouseDown = False
            ' Turning guides off here makes later hover moves skip snap_lines until the next
            ' press.
            snap_line_active = 0
            snap_live_V.Visible = False
            snap_live_H.Visible = False
            ' Boxes must stay at least 19 pixels wide and 15 high. A line keeps only a 15-pixel
            ' minimum length, so a horizontal line's height and a vertical line's width are left
            ' alone.
            If ctrl.Tag.ToString <> "HLINE" And ctrl.Tag.ToString <> "VLINE" Then
                If ctrl.Height < 15 Then
                    ctrl.Height = 15
                End If
                If ctrl.Width < 19 Then
                    ctrl.Width = 19
                End If
            Else
                If ctrl.Tag.ToString = "HLINE" Then
                    If ctrl.Width < 15 Then
                        ctrl.Width = 15
                    End If
                End If
                If ctrl.Tag.ToString = "VLINE" Then
                    If ctrl.Height < 15 Then
                        ctrl.Height = 15
                    End If
                End If
            End If
            ' Pulls the label back inside the work area, first off negative coordinates and then
            ' off the far edges. For a 500-pixel-wide area, Left 480 with Width 40 becomes Left
            ' 460.
            If ctrl.Top < 0 Then
                ctrl.Top = 0
            End If
            If ctrl.Left < 0 Then
                ctrl.Left = 0
            End If
            If ctrl.Left + ctrl.Width > Wk.Width Then
                ctrl.Left = Wk.Width - ctrl.Width
            End If
            If ctrl.Top + ctrl.Height > Wk.Height Then
                ctrl.Top = Wk.Height - ctrl.Height
            End If
            ' A label larger than the area is cut to the area's size and pinned to the origin,
            ' overriding the shifts above.
            If ctrl.Height > Wk.Height Then
                ctrl.Height = Wk.Height
                ctrl.Top = 0
            End If
            If ctrl.Width > Wk.Width Then
                ctrl.Width = Wk.Width
                ctrl.Left = 0
            End If
            ' Snapping runs after clamping and may shift the label by less than 15 pixels; a shift
            ' right or down is skipped if it would cross the far edge.
            Snap_lock_objects(ctrl)
            ' Option 2 compares the final position with the one stored at MouseDown and sets
            ' Custom_Change to -1 if either axis moved by more than 0.04 cm.
            Get_coordiates(ctrl, 2)
            ' memory_active holds a command chosen earlier from the right-click dialog. The next
            ' left release applies it with the released label as the source, then clears it. Cases
            ' 1 to 4 copy one of Top, Left, Height or Width onto the right-clicked label stored in
            ' memory_object.
            If e.Button = Windows.Forms.MouseButtons.Left And memory_active > 0 Then
                Select Case memory_active
                    Case 1
                        memory_object.Top = ctrl.Top
                    Case 2
                        memory_object.Left = ctrl.Left
                    Case 3
                        memory_object.Height = ctrl.Height
                    Case 4
                        memory_object.Width = ctrl.Width
                    ' Cases 5 and 6 copy Top or Height to every VLINE label, and cases 7 and 8
                    ' copy Left or Width to every HLINE label.
                    Case 5
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString = "VLINE" Then
                                ObjectArray(n).Top = ctrl.Top
                            End If
                        Next
                    Case 6
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString = "VLINE" Then
                                ObjectArray(n).Height = ctrl.Height
                            End If
                        Next
                    Case 7
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString = "HLINE" Then
                                ObjectArray(n).Left = ctrl.Left
                            End If
                        Next
                    Case 8
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString = "HLINE" Then
                                ObjectArray(n).Width = ctrl.Width
                            End If
                        Next
                    ' Cases 9 to 12 copy Top, Left, Height or Width to every label whose Tag is
                    ' none of VLINE, HLINE, FRAME or LABEL, hidden ones included.
                    Case 9
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString <> "VLINE" And ObjectArray(n).Tag.ToString <> "HLINE" And ObjectArray(n).Tag.ToString <> "FRAME" And ObjectArray(n).Tag.ToString <> "LABEL" Then
                                ObjectArray(n).Top = ctrl.Top
                            End If
                        Next
                    Case 10
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString <> "VLINE" And ObjectArray(n).Tag.ToString <> "HLINE" And ObjectArray(n).Tag.ToString <> "FRAME" And ObjectArray(n).Tag.ToString <> "LABEL" Then
                                ObjectArray(n).Left = ctrl.Left
                            End If
                        Next
                    Case 11
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString <> "VLINE" And ObjectArray(n).Tag.ToString <> "HLINE" And ObjectArray(n).Tag.ToString <> "FRAME" And ObjectArray(n).Tag.ToString <> "LABEL" Then
                                ObjectArray(n).Height = ctrl.Height
                            End If
                        Next
                    Case 12
                        For n = 0 To UBound(ObjectArray)
                            If ObjectArray(n).Tag.ToString <> "VLINE" And ObjectArray(n).Tag.ToString <> "HLINE" And ObjectArray(n).Tag.ToString <> "FRAME" And ObjectArray(n).Tag.ToString <> "LABEL" Then
                                ObjectArray(n).Width = ctrl.Width
                            End If
                        Next
                End Select
                memory_active = 0
            End If

            ' A right release stores this label as the alignment target and shows the
            ' Custom_Alignment dialog modally at the cursor. After the dialog closes, a nonzero
            ' pass1 becomes the pending command for the next left release.
            If e.Button = Windows.Forms.MouseButtons.Right Then

                memory_object = ctrl
                Dim f2 As New Custom_Alignment
                f2.StartPosition = FormStartPosition.Manual
                f2.Location = Cursor.Position
                f2.ShowDialog()
                f2.Dispose()
                ' When no command was chosen, the handler returns here and the refresh button is
                ' not clicked for this release.
                If pass1 = 0 Then Exit Sub
                memory_active = pass1
            End If
            ' Every other path ends by running the refresh button's Click handler.
            Refresh_button.PerformClick()
        End Sub
        ''' <summary>
        ''' Does three jobs per move: paints or erases the edge outline, resizes while a left press
        ''' began on an edge, and otherwise drags or updates the hovered edge. An Exit Sub inside
        ''' the Using block still disposes the Graphics object.
        ''' </summary>
        Private Sub mControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseMove
            On Error Resume Next
            ' Skips exactly one move event after each press.
            If First_move = 0 Then
                First_move = -1
                Exit Sub
            End If
            Dim ctrl As Control = CType(sender, Control)
            ' Outlines are drawn straight onto the label through CreateGraphics, so they vanish on
            ' the next repaint; the None case calls Refresh to wipe them once the pointer leaves
            ' an edge.
            Using g As Graphics = ctrl.CreateGraphics()
            ctrl.Focus()
            snap_lines(ctrl)
            Select Case mEdge
                Case EdgeEnum.Left
                    If check_if_Allowed_top_page_object(ctrl) = -1 Then
                        Exit Sub
                    End If
                    ' Left, Right and Top outlines are not drawn for locked labels, but the Bottom
                    ' outline and the bottom resize have no such check.
                    g.FillRectangle(System.Drawing.Brushes.Navy, 0, 0, mWidth, ctrl.Height)
                    mOutlineDrawn = True
                Case EdgeEnum.Right
                    If check_if_Allowed_top_page_object(ctrl) = -1 Then
                        Exit Sub
                    End If
                    g.FillRectangle(System.Drawing.Brushes.Navy, ctrl.Width - (mWidth * 2) + 1, 0, ctrl.Width, ctrl.Height)
                    mOutlineDrawn = True
                Case EdgeEnum.Top
                    If check_if_Allowed_top_page_object(ctrl) = -1 Then
                        Exit Sub
                    End If
                    g.FillRectangle(System.Drawing.Brushes.Navy, 0, 0, ctrl.Width, mWidth)
                    mOutlineDrawn = True
                Case EdgeEnum.Bottom
                    g.FillRectangle(System.Drawing.Brushes.Navy, 0, ctrl.Height - (mWidth * 2) + 2, ctrl.Width, mWidth)
                    mOutlineDrawn = True
                Case EdgeEnum.None
                    If mOutlineDrawn Then
                        ctrl.Refresh()
                        mOutlineDrawn = False
                    End If
                Case EdgeEnum.TopLeft

            End Select
            End Using

            ' Resizing uses the pointer's position inside the label, so on each move event the
            ' dragged edge follows the cursor. Custom_Change is set to -1 as soon as a resize step
            ' runs.
            If mMouseDown And mEdge <> EdgeEnum.None Then
                Custom_Change = -1
                ctrl.SuspendLayout()
                Dim d As Integer
                ' d only matters in the TopLeft case, where the label is shifted by the pointer
                ' offset minus d: 10 for boxes and 0 for lines.
                If ctrl.Tag.ToString = "VLINE" Or ctrl.Tag.ToString = "HLINE" Then
                    d = 0
                Else
                    d = 10
                End If
                Select Case mEdge
                    Case EdgeEnum.TopLeft
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        ctrl.SetBounds(ctrl.Left + e.X - d, ctrl.Top + e.Y - d, ctrl.Width, ctrl.Height)
                    Case EdgeEnum.Left
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        ' On the left edge, a move of e.X pixels shifts Left by e.X and shrinks
                        ' Width by the same amount, so the right edge stays put; e.X = -6 on an
                        ' 80-wide label gives Width 86.
                        ctrl.SetBounds(ctrl.Left + e.X, ctrl.Top, ctrl.Width - e.X, ctrl.Height)
                    Case EdgeEnum.Right
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        ' On the right and bottom edges, the size simply becomes e.X or e.Y, so a
                        ' pointer at X = 95 on an 80-wide label widens it to 95. The top edge
                        ' mirrors the left-edge rule.
                        ctrl.SetBounds(ctrl.Left, ctrl.Top, ctrl.Width - (ctrl.Width - e.X), ctrl.Height)
                    Case EdgeEnum.Top
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        ctrl.SetBounds(ctrl.Left, ctrl.Top + e.Y, ctrl.Width, ctrl.Height - e.Y)
                    Case EdgeEnum.Bottom
                        ctrl.SetBounds(ctrl.Left, ctrl.Top, ctrl.Width, ctrl.Height - (ctrl.Height - e.Y))
                End Select

                ctrl.ResumeLayout()
            Else
                ' Select Case True takes the first true test, so a drag in progress wins over the
                ' hover tests, and at a corner the left or right test wins over top or bottom.
                Select Case True
                    Case mouse_move_active = 1
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            If mouse_move_active = 1 Then
                                If check_if_Allowed_top_page_object(ctrl) = -1 Then
                                    Exit Sub
                                End If
                                ' The cursor in form-client coordinates plus the grab offset from
                                ' MouseDown gives the new location; Get_coordiates with option 0
                                ' only updates the position readout.
                                Dim d As Point = frm.PointToClient(Control.MousePosition)
                                d.Offset(cordinates.X, cordinates.Y)
                                ctrl.Location = d
                                Get_coordiates(ctrl, 0)
                            End If
                        End If
                    ' The hover grips are X up to mWidth (4) on the left, X above Width - 5 on the
                    ' right, Y up to 6 at the top and Y above Height - 5 at the bottom. Vertical
                    ' lines get no left or right grip, and horizontal lines get no top or bottom
                    ' grip.
                    Case e.X <= mWidth And ctrl.Tag.ToString <> "VLINE"
                        If ctrl.Text <> "VLINE" Then
                            If check_if_Allowed_top_page_object(ctrl) = -1 Then
                                Exit Sub
                            End If
                            ctrl.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Left
                        End If
                    Case e.X > ctrl.Width - (mWidth + 1) And ctrl.Tag.ToString <> "VLINE"
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        If ctrl.Text <> "VLINE" Then
                            ctrl.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Right
                        End If
                    ' Locked labels get no top grip, but the bottom test below has no lock check.
                    Case e.Y <= mWidth + 2 And ctrl.Tag.ToString <> "HLINE"
                        If check_if_Allowed_top_page_object(ctrl) = -1 Then
                            Exit Sub
                        End If
                        ctrl.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Top
                    Case e.Y > ctrl.Height - (mWidth + 1) And ctrl.Tag.ToString <> "HLINE"
                        ctrl.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Bottom
                    ' Anywhere else resets the cursor and clears the edge, which lets the None
                    ' branch above erase a leftover outline on the next move.
                    Case Else
                        ctrl.Cursor = Cursors.Default
                        mEdge = EdgeEnum.None
                End Select

            End If
        End Sub
        ''' <summary>
        ''' Second handler for the same MouseUp event, bound through a plain EventArgs signature; it
        ''' restores the default cursor and ends dragging.
        ''' </summary>
        Private Sub mControl_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.MouseUp
            On Error Resume Next
            Dim ctrl As Control = CType(sender, Control)
            ctrl.Cursor = Cursors.Default
            mouse_move_active = 0
        End Sub
        ''' <summary>
        ''' Leaving the label forgets the hovered edge and repaints the label, which removes any
        ''' outline drawn through CreateGraphics.
        ''' </summary>
        Private Sub mControl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.MouseLeave
            On Error Resume Next
            Dim ctrl As Control = CType(sender, Control)
            mEdge = EdgeEnum.None
            ctrl.Refresh()
        End Sub
        ''' <summary>
        ''' Reuses the properties button for a double-click; the preceding MouseDown has already
        ''' selected this label and enabled that button.
        ''' </summary>
        Private Sub mControl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.DoubleClick
            btn_properties.PerformClick()
        End Sub
        ''' <summary>
        ''' Shows a vertical guide at the label's Left and a horizontal guide at its Top when enough
        ''' visible labels share that coordinate. A visible label in ObjectArray matches itself, so
        ''' a count of 2 then means one other match. For example, with the label and one other label
        ''' both at Left 120, the vertical guide appears at X 120 across the full area height.
        ''' </summary>
        Public Sub snap_lines(ByVal c As Object)
            On Error Resume Next
            ' When Custom_Alignment_bars is -1, guides are turned off altogether.
            If Custom_Alignment_bars = -1 Then Exit Sub
            If snap_line_active = 0 Then Exit Sub

            Dim x1 As Integer = c.Left
            Dim overlap_counter As Integer = 0
            Dim activate As Integer = 0
            For n = 0 To UBound(ObjectArray)
                If ObjectArray(n).Visible = True Then
                    If ObjectArray(n).Left = x1 Then
                        overlap_counter = overlap_counter + 1
                        If overlap_counter = 2 Then
                            activate = -1
                            Exit For
                        End If
                    End If
                End If
            Next
            If activate = -1 Then
                snap_live_V.Left = c.left
                snap_live_V.Top = 0
                snap_live_V.Height = Wk.Height
                snap_live_V.Visible = True
            Else
                snap_live_V.Visible = False
            End If

            ' The same count for Top drives the horizontal guide.
            x1 = c.top
            overlap_counter = 0
            activate = 0
            For n = 0 To UBound(ObjectArray)
                If ObjectArray(n).Visible = True Then
                    If ObjectArray(n).Top = x1 Then
                        overlap_counter = overlap_counter + 1
                        If overlap_counter = 2 Then
                            activate = -1
                            Exit For
                        End If
                    End If
                End If
            Next
            If activate = -1 Then
                snap_live_H.Top = c.top
                snap_live_H.Left = 0
                snap_live_H.Width = Wk.Width
                snap_live_H.Visible = True
            Else
                snap_live_H.Visible = False
            End If

        End Sub
        ''' <summary>
        ''' Shows the label's position in centimetres and, depending on opt, records it (1),
        ''' compares it with the recorded one (2) or only displays it (0). Locked labels blank the
        ''' readout instead.
        ''' </summary>
        Public Sub Get_coordiates(ByVal c As Object, ByVal opt As Integer)
            If c.Tag.ToString = "1" Then
                Co_ordinate_label.Text = ""
                Exit Sub
            End If

            On Error Resume Next
            ' 0.264583333 is 25.4 / 96, the millimetres per pixel at 96 DPI, and dividing by 10
            ' gives centimetres; the work area's own offset is added. Top 200 with Wk.Top 0 gives
            ' 5.29166..., which rounds to 5.29.
            Dim y As Single = (((c.Top * 0.264583333) / 10) + (Wk.Top * 0.264583333 / 10))
            Dim x As Single = (((c.Left * 0.264583333) / 10) + (Wk.Left * 0.264583333 / 10))

            y = Math.Round(y, 2)
            x = Math.Round(x, 2)
            Co_ordinate_label.Text = "X:" & x & " Y:" & y

            If opt = 1 Then
                memoryx = x
                memoryY = y
            End If
            ' A tolerance of 0.04 cm on each side absorbs rounding, so a label released where it
            ' was pressed does not set Custom_Change.
            If opt = 2 Then
                If memoryx < x - 0.04 Then
                    Custom_Change = -1
                End If
                If memoryx > x + 0.04 Then
                    Custom_Change = -1
                End If
                If memoryY < y - 0.04 Then
                    Custom_Change = -1
                End If
                If memoryY > y + 0.04 Then
                    Custom_Change = -1
                End If
            End If

        End Sub
        ''' <summary>
        ''' Snaps the label's Left and then its Top to the nearest edge of another visible label
        ''' less than 15 pixels away, using work_out_position to keep the closest candidate. In the
        ''' horizontal pass, vertical-line labels are neither snapped nor used as targets, and
        ''' horizontal lines are treated the same way in the vertical pass. Labels already exactly
        ''' aligned are not candidates.
        ''' </summary>
        Public Sub Snap_lock_objects(ByVal c As Object)
            On Error Resume Next
            If Custom_Alignment_bars = -1 Then Exit Sub
            If c.tag.ToString <> "VLINE" Then
                Dim position1 As Integer = c.Left
                Dim adjustment_pos As Integer = 99999
                Dim direction_pos As Integer = 0
                Dim found_something As Integer = 0
                Dim pos1 As Integer
                Dim pos2 As Integer
                For n = 0 To UBound(ObjectArray)
                    If ObjectArray(n).Visible = True Then
                        If ObjectArray(n).Tag.ToString <> "VLINE" Then
                            ' Index 0 is never used as a snap target.
                            If n <> 0 Then
                                If ObjectArray(n).Left <> position1 Then
                                    pos1 = position1 : pos2 = ObjectArray(n).Left
                                    If work_out_position(adjustment_pos, direction_pos, pos1, pos2) Then
                                        found_something = -1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                ' Direction 1 means the label is right of its target, so it moves left by the gap:
                ' for Left 103 and a target at 100, the gap is 3 and Left becomes 100. A move to
                ' the right is skipped if it would push the label past the work area's right edge.
                If found_something = -1 Then
                    If direction_pos = 1 Then
                        c.Left = c.Left - adjustment_pos
                    ElseIf c.Left + adjustment_pos + c.Width <= Wk.Width Then
                        c.Left = c.Left + adjustment_pos
                    End If
                End If
            End If

            ' The vertical pass repeats this with Top, Height and the work area's height.
            If c.tag.ToString <> "HLINE" Then
                Dim position1 As Integer = c.top
                Dim adjustment_pos As Integer = 99999
                Dim direction_pos As Integer = 0
                Dim found_something As Integer = 0
                Dim pos1 As Integer
                Dim pos2 As Integer
                For n = 0 To UBound(ObjectArray)
                    If ObjectArray(n).Visible = True Then
                        If ObjectArray(n).Tag.ToString <> "HLINE" Then
                            If n <> 0 Then
                                If ObjectArray(n).Top <> position1 Then
                                    pos1 = position1 : pos2 = ObjectArray(n).Top
                                    If work_out_position(adjustment_pos, direction_pos, pos1, pos2) Then
                                        found_something = -1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
                If found_something = -1 Then
                    If direction_pos = 1 Then
                        c.top = c.top - adjustment_pos
                    ElseIf c.top + adjustment_pos + c.Height <= Wk.Height Then
                        c.top = c.top + adjustment_pos
                    End If
                End If
            End If

        End Sub
        ''' <summary>
        ''' Compares a candidate coordinate pos2 with the label's pos1. If their distance is below
        ''' 15 and below the best so far in adjustment_pos, it stores that distance and its
        ''' direction (1 when pos1 is larger, 2 when smaller) and returns True. Callers start
        ''' adjustment_pos at 99999, so the first candidate in range always wins.
        ''' </summary>
        Public Function work_out_position(ByRef adjustment_pos As Integer, ByRef direction_pos As Integer, ByVal pos1 As Integer, ByVal pos2 As Integer)
            On Error Resume Next
            ' Equal positions are not a snap; this returns 0, which callers read as False.
            If pos1 = pos2 Then
                Return 0
            End If
            Dim temp As Integer
            Dim direction As Integer
            If pos1 > pos2 Then
                temp = pos2 - pos1
                direction = 1
            End If
            If pos1 < pos2 Then
                temp = pos1 - pos2
                direction = 2
            End If
            ' The difference is made positive so that distance, not sign, is compared; direction
            ' carries the sign.
            If temp < 0 Then temp = temp * -1
            If temp < 15 Then
                If temp < adjustment_pos Then
                    adjustment_pos = temp
                    direction_pos = direction
                    Return True
                End If
            End If
            Return False
        End Function
        ''' <summary>
        ''' Returns -1 for a label whose Tag reads as the number 1 and 0 otherwise; every caller
        ''' stops its move or resize step on -1.
        ''' </summary>
        Public Function check_if_Allowed_top_page_object(ByVal c As Label) As Integer
            If Val(c.Tag.ToString) = 1 Then
                Return -1
            Else
                Return 0
            End If

        End Function

    End Class

End Module
