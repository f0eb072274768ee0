''' <summary>
''' Lets a user move and resize report header/footer labels with the mouse, one instance per watched
''' control, while keeping the selection highlight, position readout, guide lines and edge snapping
''' in step. MouseDown decides between an interior drag and an edge resize. MouseMove either tracks
''' which edge is hovered or applies the drag or resize. MouseUp clamps the label into the work
''' area, snaps it to nearby edges and applies any pending alignment chosen from the right-click
''' dialog. Instances share one label array, so selecting a label resets the highlight of the
''' others.
''' </summary>
Module Work_Area_Class3

''' <summary>
''' Each instance handles the mouse events of the one control given to the constructor; the other
''' fields are shared form controls that it enables, moves or updates.
''' </summary>
Public Class ResizeableControl_Header_footer_Reports

    ''' <summary>
    ''' WithEvents lets the Handles clauses below receive this control's mouse events, and each
    ''' handler casts sender back to a Control.
    ''' </summary>
    Private WithEvents mControl As Control
    ''' <summary>
    ''' True between a press in a control's edge band and the release, and together with mEdge it
    ''' gates resizing in MouseMove. An interior press clears it again.
    ''' </summary>
    Private mMouseDown As Boolean = False
    ''' <summary>
    ''' Edge under the cursor, set by the hover branch of MouseMove and reset on MouseLeave.
    ''' </summary>
    Private mEdge As EdgeEnum = EdgeEnum.None
    ''' <summary>
    ''' Width in pixels of the edge band, used both for hit testing and for the navy marker drawn on
    ''' that edge.
    ''' </summary>
    Private mWidth As Integer = 4
    ''' <summary>
    ''' Records that a marker was painted with CreateGraphics, so the next None edge refreshes once
    ''' to erase it rather than on every move.
    ''' </summary>
    Private mOutlineDrawn As Boolean = False
    Private frm As Form
    ''' <summary>
    ''' Is 1 while an interior drag is in progress. The EventArgs MouseUp handler resets it to 0,
    ''' which sends MouseMove back to hover detection.
    ''' </summary>
    Private mouse_move_active As Integer
    ''' <summary>
    ''' Offset added to the cursor's form-client position to get the control's new Location during a
    ''' drag.
    ''' </summary>
    Private cordinates As Point
    ''' <summary>
    ''' All labels on the surface. Indexes line up with Third_Level_Background_Colour_Memory when
    ''' colours are restored.
    ''' </summary>
    Private ObjectArray() As System.Windows.Forms.Label
    Private Wk As Control
    Private Wk_page As Control
    Private Active_control As System.Windows.Forms.Control
    ''' <summary>
    ''' Index in ObjectArray of the control selected by the last press.
    ''' </summary>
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
    ''' Is -1 during a press so snap_lines shows guides, and 0 after release so calls made during
    ''' hover moves return at once.
    ''' </summary>
    Private snap_line_active As Integer
    ''' <summary>
    ''' Position in centimetres captured at press by opt 1 of Get_coordiates and compared at release
    ''' to detect a move.
    ''' </summary>
    Private memoryx As Single
    Private memoryY As Single
    Private MousePosition As Point
    ''' <summary>
    ''' MouseDown sets this to 0, so the first MouseMove after a press is swallowed and only flips
    ''' it to -1.
    ''' </summary>
    Private first_move As Integer
    ''' <summary>
    ''' Only stores references and validates nothing, so every argument must be a live control
    ''' before any mouse event fires. The watched control must be in ObjectArray to receive the
    ''' highlight.
    ''' </summary>
    Public Sub New(ByVal Control As Control, ByVal work_area As Panel,
                   ByVal work_page As Panel, ByVal form1 As Form,
                   ByVal ObjectArray1() As System.Windows.Forms.Label,
                   ByVal Co_ordinate_label2 As Label, ByVal btn_properties1 As Button,
                   ByVal btn_remove1 As Button, ByVal tool_send_to_front1 As ToolStripButton,
                   ByVal tool_send_to_back1 As ToolStripButton, ByVal tool_location1 As ToolStripButton,
                   ByVal Tool_Alignment1 As ToolStripButton, ByVal btn_up1 As Button,
                   ByVal Btn_left1 As Button, ByVal Btn_down1 As Button, ByVal Btn_right1 As Button,
                   ByVal snap_live_V1 As Label, ByVal snap_live_H1 As Label)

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
    End Sub

    Private Sub mControl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseDown

        ' Any failing statement, such as ToString on a label with no Tag, is skipped and the
        ' handler carries on.
        On Error Resume Next

        first_move = 0

        Dim pass1 As String
        Dim Control_active As Control
        Control_active = CType(sender, Control)
        ' opt 1 stores the starting position in memoryx/memoryY for the move test at release.
        Get_coordiates(Control_active, 1)

        ' Turns the guides on before calling snap_lines, which returns early while the flag is 0.
        snap_line_active = -1
        snap_lines(Control_active)
        Dim Counter As Integer
        ' The pressed control turns Aqua, enables the editing buttons and records its index. Every
        ' other visible label gets back its remembered background colour, with TRANSPARENT painted
        ' White.
        For Counter = 0 To UBound(ObjectArray)
            If ObjectArray(Counter) Is Control_active Then
                Control_active.BackColor = Color.Aqua
                btn_properties.Enabled = True
                btn_remove.Enabled = True
                btn_up.Enabled = True
                Btn_left.Enabled = True
                Btn_down.Enabled = True
                Btn_right.Enabled = True
                tool_location.Enabled = True
                Tool_Alignment.Enabled = True
                tool_send_to_front.Enabled = True
                tool_send_to_back.Enabled = True
                current_control = Counter
            Else
                If ObjectArray(Counter).Visible = True Then
                    If UCase(Third_Level_Background_Colour_Memory(Counter)) = "TRANSPARENT" Then
                        pass1 = "White"
                    Else
                        pass1 = Third_Level_Background_Colour_Memory(Counter)
                    End If
                    Dim background_colour As System.Drawing.Color
                    background_colour = Color.FromName(pass1)
                    ObjectArray(Counter).BackColor = background_colour
                End If
            End If
        Next


        ' Provisionally marks a left press; the checks below decide between a resize (edge band)
        ' and a drag (interior).
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mMouseDown = True
        End If

        ' These four tests exit when the press is within 5 px of the left or top, or beyond
        ' Width-8 or Height-8, leaving mMouseDown set so MouseMove resizes. A VLINE skips the X
        ' tests and an HLINE skips the Y tests. Example: a label 80 wide pressed at X 40 passes
        ' both X tests, since 40 is at least 5 and not past 72.
        If Control_active.Tag.ToString <> "VLINE" Then
            If ((-e.X) > -5) Then
                Exit Sub
            End If
        End If
        If Control_active.Tag.ToString <> "VLINE" Then
            If (-e.X) < (Control_active.Width - 8) * -1 Then
                Exit Sub
            End If
        End If

        If Control_active.Tag.ToString <> "HLINE" Then
            If ((-e.Y) > -5) Then
                Exit Sub
            End If
        End If
        If Control_active.Tag.ToString <> "HLINE" Then
            If (-e.Y) < (Control_active.Height - 8) * -1 Then
                Exit Sub
            End If
        End If

        ' An interior press: this is a drag, not a resize.
        mMouseDown = False
        mouse_move_active = 1 'left button
        ' Stores minus the grab point and the offsets of the work area and page, so adding the
        ' cursor's form-client position in MouseMove gives a Location inside the work area.
        ' Example: grab X 30, Wk.Left 10, page Left 20 and cursor at form X 200 give Left 140.
        cordinates = New Point(-e.X - Wk.Left - Wk_page.Left, -e.Y - Wk.Top - Wk_page.Top)
        Control_active.Cursor = Cursors.Hand
    End Sub

    Private Sub mControl_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseUp

        On Error Resume Next

        Dim Control_active As Control
        Control_active = CType(sender, Control)
        mMouseDown = False
        ' Stops snap_lines and hides both guides now that the press is over.
        snap_line_active = 0
        snap_live_V.Visible = False
        snap_live_H.Visible = False
        ' Minimum sizes after a resize: ordinary labels at least 19 wide and 15 tall, an HLINE at
        ' least 15 wide and a VLINE at least 15 tall. The thin dimension of a line is left
        ' untouched.
        If Control_active.Tag.ToString <> "HLINE" And Control_active.Tag.ToString <> "VLINE" Then

            If Control_active.Height < 15 Then
                Control_active.Height = 15
            End If
            If Control_active.Width < 19 Then
                Control_active.Width = 19
            End If

        Else

            If Control_active.Tag.ToString = "HLINE" Then
                If Control_active.Width < 15 Then
                    Control_active.Width = 15
                End If
            End If

            If Control_active.Tag.ToString = "VLINE" Then
                If Control_active.Height < 15 Then
                    Control_active.Height = 15
                End If
            End If

        End If

        ' Clamps into Wk in this order: negative positions become 0, overhanging right and bottom
        ' edges are pulled back, and a control still larger than Wk is shrunk to Wk and pinned at
        ' 0. Example: Wk width 500, Left 450 and Width 100 give Left 400.
        If Control_active.Top < 0 Then
            Control_active.Top = 0
        End If

        If Control_active.Left < 0 Then
            Control_active.Left = 0
        End If


        If (Control_active.Left + Control_active.Width) > Wk.Width Then
            Control_active.Left = Wk.Width - Control_active.Width
        End If

        If (Control_active.Top + Control_active.Height) > Wk.Height Then
            Control_active.Top = Wk.Height - Control_active.Height
        End If


        If Control_active.Height > Wk.Height Then
            Control_active.Height = Wk.Height
            Control_active.Top = 0
        End If

        If Control_active.Width > Wk.Width Then
            Control_active.Width = Wk.Width
            Control_active.Left = 0
        End If

        ' Snapping runs after clamping, and the position comparison after snapping, so
        ' Custom_Change reflects the final place.
        Snap_lock_objects(Control_active)
        Get_coordiates(Control_active, 2)

        'If no box drawn and two memories on
        If e.Button = Windows.Forms.MouseButtons.Left And memory_active > 0 Then
            Select Case memory_active
                Case 1 'top
                    memory_object.Top = Control_active.Top

                Case 2 'left
                    memory_object.Left = Control_active.Left

                Case 3 'height
                    memory_object.Height = Control_active.Height

                Case 4 'width
                    memory_object.Width = Control_active.Width

                Case 5 'top vline
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString = "VLINE" Then
                            ObjectArray(Counter).Top = Control_active.Top
                        End If
                    Next

                Case 6 'Height vline
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString = "VLINE" Then
                            ObjectArray(Counter).Height = Control_active.Height
                        End If
                    Next

                Case 7 'left hline
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString = "HLINE" Then
                            ObjectArray(Counter).Left = Control_active.Left
                        End If
                    Next

                Case 8 'Width hline
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString = "HLINE" Then
                            ObjectArray(Counter).Width = Control_active.Width
                        End If
                    Next

                Case 9 'top
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString <> "VLINE" And ObjectArray(Counter).Tag.ToString <> "HLINE" _
                        And ObjectArray(Counter).Tag.ToString <> "FRAME" And ObjectArray(Counter).Tag.ToString <> "LABEL" Then
                            ObjectArray(Counter).Top = Control_active.Top
                        End If
                    Next

                Case 10 'left
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString <> "VLINE" And ObjectArray(Counter).Tag.ToString <> "HLINE" _
                        And ObjectArray(Counter).Tag.ToString <> "FRAME" And ObjectArray(Counter).Tag.ToString <> "LABEL" Then
                            ObjectArray(Counter).Left = Control_active.Left
                        End If
                    Next

                Case 11 'height
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString <> "VLINE" And ObjectArray(Counter).Tag.ToString <> "HLINE" _
                        And ObjectArray(Counter).Tag.ToString <> "FRAME" And ObjectArray(Counter).Tag.ToString <> "LABEL" Then
                            ObjectArray(Counter).Height = Control_active.Height
                        End If
                    Next

                Case 12 'width
                    Dim Counter As Integer
                    For Counter = 0 To UBound(ObjectArray)
                        If ObjectArray(Counter).Tag.ToString <> "VLINE" And ObjectArray(Counter).Tag.ToString <> "HLINE" _
                        And ObjectArray(Counter).Tag.ToString <> "FRAME" And ObjectArray(Counter).Tag.ToString <> "LABEL" Then
                            ObjectArray(Counter).Width = Control_active.Width
                        End If
                    Next

            End Select

            ' Cleared so that later releases do not repeat the alignment.
            memory_active = 0

        End If

        ' A right release remembers this control and shows the alignment dialog at the cursor. A
        ' non-zero pass1 after the dialog closes becomes the pending memory_active choice.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            memory_object = CType(Control_active, Label)
            Dim form_obj As New Custom_Alignment
            form_obj.StartPosition = FormStartPosition.Manual
            form_obj.Location = System.Windows.Forms.Cursor.Position
            form_obj.ShowDialog()
            form_obj.Dispose()
            If pass1 = 0 Then Exit Sub
            memory_active = pass1
        End If

    End Sub

    Private Sub mControl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseMove

        On Error Resume Next

        ' Skips the first move after a press. It also skips the very first move before any press,
        ' since the field starts at 0.
        If first_move = 0 Then
            first_move = -1
            Exit Sub
        End If


        Dim Control_active As Control
        Control_active = CType(sender, Control)
        ' A Graphics object is created for each move and disposed below. What it draws does not
        ' persist and is wiped by Refresh.
        Dim canvas As Graphics = Control_active.CreateGraphics()

        Dim allowance As Integer

        Control_active.Focus()
        ' Updates the guide lines as the control moves; it does nothing unless a press is in
        ' progress.
        snap_lines(Control_active)
        Select Case mEdge
            Case EdgeEnum.Left
                ' Paints a navy band on the hovered edge as a resize hint.
                canvas.FillRectangle(Brushes.Navy, 0, 0, mWidth, Control_active.Height)
                mOutlineDrawn = True
            Case EdgeEnum.Right
                canvas.FillRectangle(Brushes.Navy, Control_active.Width - (mWidth * 2 - 1), 0, Control_active.Width, Control_active.Height)
                mOutlineDrawn = True
            Case EdgeEnum.Top
                canvas.FillRectangle(Brushes.Navy, 0, 0, Control_active.Width, mWidth)
                mOutlineDrawn = True
            Case EdgeEnum.Bottom
                canvas.FillRectangle(Brushes.Navy, 0, Control_active.Height - (mWidth * 2 - 2), Control_active.Width, mWidth)
                mOutlineDrawn = True
            Case EdgeEnum.None
                If mOutlineDrawn Then
                    Control_active.Refresh()
                    mOutlineDrawn = False
                End If
            Case EdgeEnum.TopLeft
            Case Else
        End Select
        canvas.Dispose()


        ' Resizing uses e.X/e.Y relative to the control, so the edge follows the cursor. Example
        ' for the left edge: Left 100, Width 80 and cursor at X -10 give Left 90 and Width 90.
        ' Custom_Change is set to mark the layout as changed.
        If mMouseDown And mEdge <> EdgeEnum.None Then ' if the mouse is down and we are on an edge then resize
            Custom_Change = -1
            Control_active.SuspendLayout()

            ' allowance is used only by the TopLeft case.
            If Control_active.Tag.ToString = "VLINE" Or Control_active.Tag.ToString = "HLINE" Then
                allowance = 0
            Else
                allowance = 10
            End If

            Select Case mEdge
                Case EdgeEnum.TopLeft

                    Control_active.SetBounds(Control_active.Left + e.X - allowance, Control_active.Top + e.Y - allowance, _
                    Control_active.Width, Control_active.Height)

                Case EdgeEnum.Left

                    Control_active.SetBounds(Control_active.Left + e.X, Control_active.Top, Control_active.Width - e.X, _
                    Control_active.Height)

                Case EdgeEnum.Right

                    ' Width - (Width - e.X) reduces to e.X, so the right edge lands under the
                    ' cursor.
                    Control_active.SetBounds(Control_active.Left, Control_active.Top, Control_active.Width - _
                    (Control_active.Width - e.X), Control_active.Height)

                Case EdgeEnum.Top
                    Control_active.SetBounds(Control_active.Left, Control_active.Top + e.Y, Control_active.Width, _
                    Control_active.Height - e.Y)

                Case EdgeEnum.Bottom
                    ' Reduces to e.Y: a cursor at Y 30 makes the height 30.
                    Control_active.SetBounds(Control_active.Left, Control_active.Top, Control_active.Width, _
                    Control_active.Height - (Control_active.Height - e.Y))
                Case Else

            End Select
            Control_active.ResumeLayout()
        Else
            ' No resize is under way, so this either follows the cursor during an interior drag or
            ' classifies the hover position as an edge.
            Select Case mouse_move_active
                Case 1 'Button left
                    If e.Button = Windows.Forms.MouseButtons.Left Then

                        If mouse_move_active = 1 Then
                            ' Control.MousePosition is qualified because the class has its own
                            ' MousePosition field.
                            Dim newCordinates As Point = frm.PointToClient(System.Windows.Forms.Control.MousePosition)
                            newCordinates.Offset(cordinates.X, cordinates.Y)
                            Control_active.Location = newCordinates
                            ' opt 0 only updates the readout while dragging.
                            Get_coordiates(Control_active, 0)
                        End If
                    End If

                Case Else
                    ' Tested in the order left, right, top, bottom, so a corner picks a horizontal
                    ' resize. The bands are X at most 4, X beyond Width-5, Y at most 6 and Y
                    ' beyond Height-5. A VLINE never gets left or right, and an HLINE never gets
                    ' top or bottom.
                    If e.X <= mWidth And Control_active.Tag.ToString <> "VLINE" Then ' then we are on the left
                        If (Control_active.Text = "VLINE") = False Then
                            Control_active.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Left
                        End If
                    ElseIf e.X > Control_active.Width - (mWidth + 1) And Control_active.Tag.ToString <> "VLINE" Then 'the we are on the right
                        If (Control_active.Text = "VLINE") = False Then
                            Control_active.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Right
                        End If
                    ElseIf e.Y <= mWidth + 2 And Control_active.Tag.ToString <> "HLINE" Then 'then we are on the top
                        Control_active.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Top
                    ElseIf e.Y > Control_active.Height - (mWidth + 1) And Control_active.Tag.ToString <> "HLINE" Then 'then we on the bottom
                        Control_active.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Bottom
                    Else
                        Control_active.Cursor = Cursors.Default
                        mEdge = EdgeEnum.None
                    End If
            End Select

        End If


    End Sub


    ''' <summary>
    ''' Also handles MouseUp. It ends the drag by clearing mouse_move_active and restoring the
    ''' default cursor.
    ''' </summary>
    Private Sub mControl_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mControl.MouseUp

        On Error Resume Next

        Dim Control_active As Control
        Control_active = CType(sender, Control)

        Control_active.Cursor = Cursors.Default
        mouse_move_active = 0
    End Sub

    Private Sub mControl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mControl.MouseLeave

        On Error Resume Next

        Dim Control_active As Control
        Control_active = CType(sender, Control)
        ' Clears the edge and repaints so any navy band left by MouseMove disappears.
        mEdge = EdgeEnum.None
        Control_active.Refresh()
    End Sub

    Private Sub mControl_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mControl.DoubleClick
        ' Forwards to btn_properties' Click handler.
        btn_properties.PerformClick()
    End Sub

    Private Enum EdgeEnum
        None
        Right
        Left
        Top
        Bottom
        TopLeft
    End Enum

    ''' <summary>
    ''' Shows the vertical guide at c's Left when at least two visible labels, c counted among them,
    ''' share that Left, and the horizontal guide likewise for Top. Exits early when
    ''' Custom_Alignment_bars is -1 or no press is active.
    ''' </summary>
    Public Sub snap_lines(ByVal c As Object)
        On Error Resume Next
        If Custom_Alignment_bars = -1 Then Exit Sub

        If snap_line_active = 0 Then Exit Sub

        Dim spot As Integer
        spot = c.Left

        'left
        Dim count_counter As Integer
        Dim total_count As Integer
        Dim obtain_count As Integer
        total_count = 0
        For count_counter = 0 To UBound(ObjectArray)
            If ObjectArray(count_counter).Visible = True Then
                If ObjectArray(count_counter).Left = spot Then
                    total_count = total_count + 1
                    ' Two matches suffice when c is visible: c itself plus one other label.
                    If total_count = 2 Then
                        obtain_count = -1
                        Exit For
                    End If
                End If
            End If
        Next
        'display

        If obtain_count = -1 Then
            snap_live_V.Left = c.left
            snap_live_V.Top = 0
            ' Guides span the whole work area height or width.
            snap_live_V.Height = Wk.Height
            snap_live_V.Visible = True
        Else
            snap_live_V.Visible = False
        End If
        'top
        spot = c.top
        total_count = 0
        ' Reset because the left pass may have set it to -1.
        obtain_count = 0
        For count_counter = 0 To UBound(ObjectArray)
            If ObjectArray(count_counter).Visible = True Then
                If ObjectArray(count_counter).Top = spot Then
                    total_count = total_count + 1
                    If total_count = 2 Then
                        obtain_count = -1
                        Exit For
                    End If
                End If
            End If
        Next

        If obtain_count = -1 Then
            snap_live_H.Top = c.top
            snap_live_H.Left = 0
            snap_live_H.Width = Wk.Width
            snap_live_H.Visible = True
        Else
            snap_live_H.Visible = False
        End If


    End Sub


    ''' <summary>
    ''' Converts pixels to centimetres with 0.264583333 mm per pixel (25.4 mm over 96 dpi) divided
    ''' by 10, adds the work area offset, rounds to 2 places and shows X then Y. Example: Top 100
    ''' with Wk.Top 0 gives 2.65. opt 1 records the start, opt 2 sets Custom_Change when either axis
    ''' moved more than 0.04 cm, and opt 0 only displays.
    ''' </summary>
    Public Sub Get_coordiates(ByVal c As Object, ByVal opt As Integer)

        On Error Resume Next
        Dim my_single As Single
        Dim my_single2 As Single

        my_single = (c.Top * 0.264583333) / 10 + ((Wk.Top * 0.264583333) / 10)
        my_single2 = (c.Left * 0.264583333) / 10 + ((Wk.Left * 0.264583333) / 10)
        my_single = System.Math.Round(my_single, 2)
        my_single2 = System.Math.Round(my_single2, 2)
        Co_ordinate_label.Text = "X:" & my_single2 & " Y:" & my_single

        If opt = 1 Then
            memoryx = my_single2
            memoryY = my_single
        End If

        If opt = 2 Then

            If memoryx < my_single2 - 0.04 Then Custom_Change = -1
            If memoryx > my_single2 + 0.04 Then Custom_Change = -1
            If memoryY < my_single - 0.04 Then Custom_Change = -1
            If memoryY > my_single + 0.04 Then Custom_Change = -1

        End If

    End Sub


    ''' <summary>
    ''' Nudges c onto the nearest Left and nearest Top of other visible labels within 15 px, unless
    ''' Custom_Alignment_bars is -1. VLINEs are neither snapped nor used as targets horizontally,
    ''' and HLINEs likewise vertically.
    ''' </summary>
    Public Sub Snap_lock_objects(ByVal c As Object)

        On Error Resume Next


        If Custom_Alignment_bars = -1 Then Exit Sub


        If c.tag.ToString <> "VLINE" Then
            Dim spot, present_direction, pressent_dif, closest_dif, comp_result As Integer

            spot = c.Left
            ' 99999 starts the search above any in-range distance, so the first candidate under 15
            ' px wins.
            pressent_dif = 99999
            closest_dif = 0
            Dim flag1 As Integer
            flag1 = 0
            Dim counter As Integer
            For counter = 0 To UBound(ObjectArray)
                If ObjectArray(counter).Visible = True Then
                    If ObjectArray(counter).Tag.ToString <> "VLINE" Then
                        ' Labels already at spot, c included, are skipped because a distance of 0
                        ' would move nothing.
                        If ObjectArray(counter).Left <> spot Then
                            comp_result = spot
                            present_direction = ObjectArray(counter).Left
                            If work_out_position(pressent_dif, closest_dif, comp_result, present_direction) Then
                                flag1 = -1
                            End If
                        End If
                    End If
                End If
            Next
            ' Moves c onto the nearest edge found unless that would carry it past the work area.
            ' Example: c.Left 103 with neighbours at 100 and
            ' 110 gives distances 3 and 7, direction 1, so c.Left becomes 100.
            If flag1 = -1 Then
                If closest_dif = 1 Then
                    c.Left = c.Left - pressent_dif
                ElseIf c.Left + pressent_dif + c.Width <= Wk.Width Then
                    c.Left = c.Left + pressent_dif
                End If
            End If
        End If

        If c.tag.ToString <> "HLINE" Then
            Dim spot, present_direction, pressent_dif, closest_dif, comp_result As Integer

            ' Same search for the top edge. Direction 1 moves c up, and direction 2 moves it down
            ' only if the bottom stays inside Wk.
            spot = c.top
            pressent_dif = 99999
            closest_dif = 0
            Dim flag1 As Integer
            flag1 = 0
            Dim counter As Integer
            For counter = 0 To UBound(ObjectArray)
                If ObjectArray(counter).Visible = True Then
                    If ObjectArray(counter).Tag.ToString <> "HLINE" Then
                        If ObjectArray(counter).Top <> spot Then
                            comp_result = spot
                            present_direction = ObjectArray(counter).Top
                            If work_out_position(pressent_dif, closest_dif, comp_result, present_direction) Then
                                flag1 = -1
                            End If
                        End If
                    End If
                End If
            Next
            If flag1 = -1 Then
                If closest_dif = 1 Then
                    c.top = c.top - pressent_dif
                ElseIf c.top + pressent_dif + c.Height <= Wk.Height Then
                    c.top = c.top + pressent_dif
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes the absolute distance between pos1 and pos2. When it is under 15 and smaller than
    ''' adjustment_pos, it overwrites adjustment_pos with the distance and direction_pos with 1
    ''' (pos2 less than pos1, move back) or 2 (move forward), then returns True. Equal positions
    ''' return 0, which callers treat as False. Example: pos1 103 and pos2 110 give distance 7 and
    ''' direction 2.
    ''' </summary>
    Public Function work_out_position(ByRef adjustment_pos As Integer, ByRef direction_pos As Integer, ByVal pos1 As Integer, ByVal pos2 As Integer)

        On Error Resume Next

        If pos1 = pos2 Then Return 0

        Dim dif1, dif2 As Integer
        If pos1 > pos2 Then
            dif1 = pos2 - pos1
            dif2 = 1
        End If
        If pos1 < pos2 Then
            dif1 = pos1 - pos2
            dif2 = 2
        End If
        ' Both subtractions above are negative, so this takes the absolute value.
        If dif1 < 0 Then dif1 = dif1 * -1


        If dif1 < 15 Then

            If dif1 < adjustment_pos Then
                adjustment_pos = dif1
                direction_pos = dif2
                Return True
            End If

        End If
        Return False


    End Function


End Class
End Module
