' Lets the user select, drag, resize and align label objects on a layout panel with the mouse, by
' handling the mouse events of one wrapped control through WithEvents. Hovering near an edge marks
' that edge in mEdge; a mouse down then either starts a resize (press near an edge) or a drag
' (press in the interior), highlights the selection and enables toolbar buttons by tag. Mouse move
' performs the drag or resize, paints an edge strip and shows guide lines. Mouse up clamps size
' and position to the work area, snaps to nearby objects, flags coordinate changes and applies any
' pending alignment chosen from the right-click dialog.
Imports System.Drawing.Image
Module Work_Area_Class
    Public Class ResizeableControl

        ''' <summary>
        ''' The single control whose mouse events this instance handles; every handler below casts
        ''' sender back to Control and works on it.
        ''' </summary>
        Dim WithEvents mControl As Control


        ''' <summary>
        ''' Edge under the cursor, chosen by the hover branch of mouse move and read by both the
        ''' painting and the resizing code; None means no resize is pending.
        ''' </summary>
        Private Enum EdgeEnum
            None = 0
            Right = 1
            Left = 2
            Top = 3
            Bottom = 4
            TopLeft = 5
        End Enum

        ''' <summary>
        ''' mMouseDown is True only while the left button is held after a press near an edge, which
        ''' together with a non-None mEdge switches mouse move into resizing.
        ''' </summary>
        Private mMouseDown As Boolean = False, mEdge As EdgeEnum = EdgeEnum.None
        Private frm As Form
        ''' <summary>
        ''' Set to 1 by an interior mouse down and cleared to 0 by the EventArgs mouse up handler;
        ''' while 1 with the left button held, mouse move drags the control.
        ''' </summary>
        Private mouse_move_active As Integer
        ''' <summary>
        ''' Offset from the cursor's form-client position to the control's new Location, computed at
        ''' mouse down and applied on every drag move.
        ''' </summary>
        Private cordinates As Point
        Dim ObjectArray() As Label
        Dim Wk As Control
        Dim Wk_page As Control
        ''' <summary>
        ''' Width in pixels of the edge band used both for hover detection and for the painted navy
        ''' strip.
        ''' </summary>
        Private mWidth As Integer = 4
        Dim mOutlineDrawn As Boolean = False
        Private Active_control As Control
        Private current_control As Integer
        Dim Co_ordinate_label As Label
        Dim btn_properties As Button
        Dim btn_remove As Button
        Dim tool_send_to_front As ToolStripButton
        Dim tool_send_to_back As ToolStripButton
        Dim tool_location As ToolStripButton
        Dim Tool_Alignment As ToolStripButton
        Dim ToolStripButton_All_Font As ToolStripButton
        Dim btn_up As Button
        Dim Btn_left As Button
        Dim Btn_down As Button
        Dim Btn_right As Button
        Dim snap_live_V As Label
        Dim snap_live_H As Label
        ''' <summary>
        ''' -1 from mouse down until mouse up, which sets it to 0; snap_lines does nothing while it
        ''' is 0, so guide lines appear only during a press.
        ''' </summary>
        Dim snap_line_active As Integer
        ''' <summary>
        ''' Coordinates recorded at mouse down by Get_coordiates with opt 1, compared at mouse up
        ''' with opt 2 to decide whether the object really moved.
        ''' </summary>
        Dim memoryx As Single
        Dim memoryY As Single
        Dim MousePosition As Point
        Dim Refresh_button As Button
        ''' <summary>
        ''' 0 right after a mouse down (and before any press), so the first following mouse move
        ''' exits early for every tag except 101, 102 and 103.
        ''' </summary>
        Dim first_move As Integer
        ''' <summary>
        ''' Keeps references to the designer's shared controls so the handlers can toggle toolbar
        ''' buttons, show guide lines, update the coordinate label and trigger a refresh; nothing is
        ''' created or validated here.
        ''' </summary>
        Public Sub New(ByVal Control As Control, ByVal work_area As Panel, ByVal work_page As Panel, ByVal form1 As Form, ByVal ObjectArray1() As Label, ByVal Co_ordinate_label2 As Label, ByVal btn_properties1 As Button, ByVal btn_remove1 As Button, ByVal tool_send_to_front1 As ToolStripButton, ByVal tool_send_to_back1 As ToolStripButton, ByVal tool_location1 As ToolStripButton, ByVal Tool_Alignment1 As ToolStripButton, ByVal ToolStripButton1_All_Font1 As ToolStripButton, ByVal btn_up1 As Button, ByVal Btn_left1 As Button, ByVal Btn_down1 As Button, ByVal Btn_right1 As Button, ByVal snap_live_V1 As Label, ByVal snap_live_H1 As Label, ByVal Refresh_button1 As Button)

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
            ToolStripButton_All_Font = ToolStripButton1_All_Font1
            btn_up = btn_up1
            Btn_left = Btn_left1
            Btn_down = Btn_down1
            Btn_right = Btn_right1
            snap_live_V = snap_live_V1
            snap_live_H = snap_live_H1
            Refresh_button = Refresh_button1
        End Sub
        ''' <summary>
        ''' Selects the pressed object and prepares either a drag or a resize. The order matters:
        ''' the left-button flag is set before the edge tests, so a press near an edge exits with
        ''' mMouseDown still True and mouse move resizes; an interior press clears it again and arms
        ''' dragging instead.
        ''' </summary>
        Private Sub mControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseDown
            On Error Resume Next
            first_move = 0
            Dim cc As Control
            cc = sender
            ' opt 1 stores the starting coordinates in memoryx and memoryY for the change test at
            ' mouse up.
            Get_coordiates(cc, 1)

            ' Enables snap_lines for the duration of this press.
            snap_line_active = -1

            snap_lines(cc)
            Dim rev_Colour As String
            Dim xa As Integer
            ' Walks every object: the pressed one turns Aqua and becomes current_control, every
            ' other visible one gets back its remembered background colour.
            For xa = 0 To UBound(ObjectArray)
                If ObjectArray(xa) Is cc Then
                    cc.BackColor = Color.Aqua
                    btn_properties.Enabled = True
                    btn_remove.Enabled = True

                    ' Tags 101, 102, 103 and 105 mark objects whose position tools stay disabled;
                    ' any other tag enables the nudge buttons and layout tools.
                    If cc.Tag.ToString = "101" Or cc.Tag.ToString = "102" Or cc.Tag.ToString = "103" Or cc.Tag.ToString = "105" Then
                        btn_up.Enabled = False
                        Btn_left.Enabled = False
                        Btn_down.Enabled = False
                        Btn_right.Enabled = False
                        tool_location.Enabled = False
                        Tool_Alignment.Enabled = False
                        ToolStripButton_All_Font.Enabled = False
                        tool_send_to_front.Enabled = False
                        tool_send_to_back.Enabled = False
                    Else
                        btn_up.Enabled = True
                        Btn_left.Enabled = True
                        Btn_down.Enabled = True
                        Btn_right.Enabled = True
                        tool_location.Enabled = True
                        ToolStripButton_All_Font.Enabled = True
                        Tool_Alignment.Enabled = True
                        tool_send_to_front.Enabled = True
                        tool_send_to_back.Enabled = True
                    End If

                    current_control = xa
                Else
                    If ObjectArray(xa).Visible = True Then
                        ' A remembered colour of Transparent (in any letter case) is shown as
                        ' White; other names are resolved with Color.FromName, so an unknown name
                        ' gives an empty colour.
                        If UCase(Startup_Shutdown.Object_background_colour_memory(xa)) = "TRANSPARENT" Then
                            rev_Colour = "White"
                        Else
                            rev_Colour = Startup_Shutdown.Object_background_colour_memory(xa)
                        End If

                        Dim Cf As Color
                        Cf = Color.FromName(rev_Colour)
                        ObjectArray(xa).BackColor = Cf

                    End If
                End If
            Next xa



            If e.Button = Windows.Forms.MouseButtons.Left Then
                mMouseDown = True
            End If

            ' For a non-VLINE object a press within 5 pixels of the left side or 8 of the right
            ' side ends here as a resize press. Example with Width 100: e.X 3 gives -3 > -5 and
            ' exits; e.X 95 gives -95 < -92 and exits; e.X 50 passes. VLINE objects skip this
            ' test, so only the vertical test applies to them.
            If cc.Tag.ToString <> "VLINE" Then
                If -e.X > -5 Then Exit Sub
                If -e.X < ((cc.Width - 8) * -1) Then Exit Sub
            End If

            ' Same test on Y against the top and bottom, skipped for HLINE objects, which are
            ' judged only by X.
            If cc.Tag.ToString <> "HLINE" Then
                If -e.Y > -5 Then Exit Sub
                If -e.Y < ((cc.Height - 8) * -1) Then Exit Sub
            End If


            ' Only interior presses reach here, so resizing is cancelled and drag mode is armed
            ' instead.
            mMouseDown = False

            mouse_move_active = 1

            ' The grab offset is negated and the panel offsets subtracted, so adding it to the
            ' cursor's form-client position later gives the control's Location inside the work
            ' area. Example: cursor x 300 on the form, Wk_page.Left 20, Wk.Left 10, e.X 15 gives
            ' Left 300 - 15 - 10 - 20 = 255.
            cordinates = New Point((-e.X - Wk.Left - Wk_page.Left), (-e.Y - Wk.Top - Wk_page.Top))

            ' Tags 101 to 103 leave before the Hand cursor is set, although mouse_move_active is
            ' already 1; mouse move repeats the same tag checks before dragging.
            If check_if_Allowed_top_page_object(cc) = True Then
                Exit Sub
            End If
            If check_if_Allowed_bottom_page_object(cc) = True Then
                Exit Sub
            End If
            cc.Cursor = Cursors.Hand

        End Sub
        ''' <summary>
        ''' Finishes a drag or resize: enforces minimum sizes, keeps the object inside the work
        ''' area, snaps it, flags any change and handles the right-click alignment dialog and its
        ''' pending action.
        ''' </summary>
        Private Sub mControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseUp
            On Error Resume Next
            Dim cc As Control
            cc = sender
            mMouseDown = False
            ' Turns guide lines off again; snap_lines returns early until the next mouse down.
            snap_line_active = 0
            snap_live_V.Visible = False
            snap_live_H.Visible = False

            ' Ordinary objects are kept at least 19 by 15 pixels; a line is only held to a
            ' 15-pixel length along its own direction, so its thickness can stay small.
            If cc.Tag.ToString <> "HLINE" And cc.Tag.ToString <> "VLINE" Then
                If cc.Height < 15 Then cc.Height = 15
                If cc.Width < 19 Then cc.Width = 19

            Else
                If cc.Tag.ToString = "HLINE" Then
                    If cc.Width < 15 Then cc.Width = 15
                End If
                If cc.Tag.ToString = "VLINE" Then
                    If cc.Height < 15 Then cc.Height = 15
                End If
            End If
            ' Position is clamped first and oversize last: an object wider than Wk would be pushed
            ' to a negative Left by the right-edge clamp, and the later width check then shrinks
            ' it to Wk.Width and resets Left to 0.
            If cc.Top < 0 Then cc.Top = 0
            If cc.Left < 0 Then cc.Left = 0

            If cc.Left + cc.Width > Wk.Width Then
                cc.Left = Wk.Width - cc.Width
            End If

            If cc.Top + cc.Height > Wk.Height Then
                cc.Top = Wk.Height - cc.Height
            End If

            If cc.Height > Wk.Height Then
                cc.Height = Wk.Height
                cc.Top = 0
            End If
            If cc.Width > Wk.Width Then
                cc.Width = Wk.Width
                cc.Left = 0
            End If

            ' Runs after snapping, so the change test and the shown X/Y use the snapped position.
            Snap_lock_objects(cc)
            ' opt 2 compares with the position stored at mouse down and sets Custom_Change when X
            ' or Y moved by more than 0.04.
            Get_coordiates(cc, 2)

            ' A pending alignment (set by the dialog on an earlier right-click) is applied on the
            ' next left-button release: cases 1 to 4 copy one property from this object to the
            ' remembered object, cases 5 to 8 copy to every VLINE or HLINE, and cases 9 to 12 copy
            ' to every object that is not a line, FRAME or LABEL, including this one.
            If e.Button = Windows.Forms.MouseButtons.Left And memory_active > 0 Then
                Select Case memory_active
                    Case 1
                        memory_object.Top = cc.Top
                    Case 2
                        memory_object.Left = cc.Left
                    Case 3
                        memory_object.Height = cc.Height
                    Case 4
                        memory_object.Width = cc.Width
                    Case 5
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString = "VLINE" Then
                                ObjectArray(cr).Top = cc.Top
                            End If
                        Next cr
                    Case 6
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString = "VLINE" Then
                                ObjectArray(cr).Height = cc.Height
                            End If
                        Next cr
                    Case 7
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString = "HLINE" Then
                                ObjectArray(cr).Left = cc.Left
                            End If
                        Next cr
                    Case 8
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString = "HLINE" Then
                                ObjectArray(cr).Width = cc.Width
                            End If
                        Next cr
                    Case 9
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString <> "VLINE" And ObjectArray(cr).Tag.ToString <> "HLINE" And ObjectArray(cr).Tag.ToString <> "FRAME" And ObjectArray(cr).Tag.ToString <> "LABEL" Then
                                ObjectArray(cr).Top = cc.Top
                            End If
                        Next cr
                    Case 10
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString <> "VLINE" And ObjectArray(cr).Tag.ToString <> "HLINE" And ObjectArray(cr).Tag.ToString <> "FRAME" And ObjectArray(cr).Tag.ToString <> "LABEL" Then
                                ObjectArray(cr).Left = cc.Left
                            End If
                        Next cr
                    Case 11
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString <> "VLINE" And ObjectArray(cr).Tag.ToString <> "HLINE" And ObjectArray(cr).Tag.ToString <> "FRAME" And ObjectArray(cr).Tag.ToString <> "LABEL" Then
                                ObjectArray(cr).Height = cc.Height
                            End If
                        Next cr
                    Case 12
                        Dim cr As Integer
                        For cr = 0 To UBound(ObjectArray)
                            If ObjectArray(cr).Tag.ToString <> "VLINE" And ObjectArray(cr).Tag.ToString <> "HLINE" And ObjectArray(cr).Tag.ToString <> "FRAME" And ObjectArray(cr).Tag.ToString <> "LABEL" Then
                                ObjectArray(cr).Width = cc.Width
                            End If
                        Next cr

                End Select
                ' Cleared after one use, so each dialog choice is applied to exactly one following
                ' left-button release.
                memory_active = 0
            End If
            ' A right-click remembers this object as the alignment source or target and opens the
            ' alignment dialog modally at the cursor.
            If e.Button = Windows.Forms.MouseButtons.Right Then

                memory_object = cc

                Dim p1 As New Custom_Alignment
                p1.StartPosition = FormStartPosition.Manual
                p1.Location = Cursor.Position
                p1.ShowDialog()
                p1.Dispose()
                ' pass1 is read after the dialog closes; 0 leaves no pending action and also skips
                ' the refresh below.
                If pass1 = 0 Then Exit Sub
                memory_active = pass1
            End If

            ' Clicks the designer's refresh button so its own handler redraws the layout after
            ' every release that gets this far.
            Refresh_button.PerformClick()

        End Sub

        ''' <summary>
        ''' Runs in one of two modes: while a resize is armed (mMouseDown and a non-None mEdge) it
        ''' changes the bounds from the cursor position; otherwise it either drags the control or,
        ''' when not dragging, picks the edge under the cursor and sets the matching cursor.
        ''' </summary>
        Private Sub mControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mControl.MouseMove
            On Error Resume Next

            Dim ctrlSender As Control = sender
            Dim g As Graphics

            ' Only the first move after a press is affected; first_move becomes -1 so later moves
            ' pass through.
            If first_move = 0 Then
                first_move = -1
                If ctrlSender.Tag.ToString = "101" Or ctrlSender.Tag.ToString = "102" Or ctrlSender.Tag.ToString = "103" Then

                Else
                    Exit Sub
                End If
            End If

            ctrlSender.Focus()
            snap_lines(ctrlSender)
            ' Paints a navy strip over the hovered edge as a resize hint, unless the tag forbids
            ' that edge; EdgeEnum.None repaints the control once to erase an earlier strip.
            Select Case mEdge

                Case EdgeEnum.Left
                    If check_if_Allowed_top_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    g = ctrlSender.CreateGraphics
                    g.FillRectangle(Brushes.Navy, 0, 0, mWidth, ctrlSender.Height)
                    g.Dispose()
                    mOutlineDrawn = True
                Case EdgeEnum.Right
                    If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_top_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    g = ctrlSender.CreateGraphics
                    ' With mWidth 4 the right strip starts at Width - 7; the bottom strip below
                    ' starts at Height - 6.
                    g.FillRectangle(Brushes.Navy, (ctrlSender.Width - (mWidth * 2) + 1), 0, ctrlSender.Width, ctrlSender.Height)
                    g.Dispose()
                    mOutlineDrawn = True
                Case EdgeEnum.Top
                    If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_top_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_sub_report(ctrlSender) = True Then
                        Exit Sub
                    End If
                    g = ctrlSender.CreateGraphics
                    g.FillRectangle(Brushes.Navy, 0, 0, ctrlSender.Width, mWidth)
                    g.Dispose()
                    mOutlineDrawn = True
                Case EdgeEnum.Bottom
                    If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                        Exit Sub
                    End If
                    If check_if_Allowed_sub_report(ctrlSender) = True Then
                        Exit Sub
                    End If
                    g = ctrlSender.CreateGraphics
                    g.FillRectangle(Brushes.Navy, 0, (ctrlSender.Height - (mWidth * 2)) + 2, ctrlSender.Width, mWidth)
                    g.Dispose()
                    mOutlineDrawn = True
                Case EdgeEnum.None
                    If mOutlineDrawn Then
                        ctrlSender.Refresh()
                        mOutlineDrawn = False
                    End If
                Case EdgeEnum.TopLeft
                    'nothing today

            End Select
            ' mEdge is used as a Boolean here, so any edge other than None counts. Custom_Change
            ' is set on every resizing move, whether or not the size actually changes.
            If mMouseDown = True And mEdge Then
                Custom_Change = -1
                ctrlSender.SuspendLayout()
                Dim modify As Integer


                ' The 10-pixel correction is used only by the TopLeft move and is 0 for lines.
                If ctrlSender.Tag.ToString = "VLINE" Or ctrlSender.Tag.ToString = "HLINE" Then
                    modify = 0
                Else
                    modify = 10
                End If

                Select Case mEdge

                    Case EdgeEnum.TopLeft
                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ctrlSender.SetBounds((ctrlSender.Left + e.X - modify), (ctrlSender.Top + e.Y - modify), _
                        ctrlSender.Width, ctrlSender.Height)

                    Case EdgeEnum.Left
                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ' e.X is relative to the control, so a cursor left of it is negative.
                        ' Example: Left 50, Width 100, e.X -6 gives Left 44 and Width 106, keeping
                        ' the right side fixed.
                        ctrlSender.SetBounds(ctrlSender.Left + e.X, ctrlSender.Top, _
                        ctrlSender.Width - e.X, ctrlSender.Height)

                    Case EdgeEnum.Right

                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If


                        ' Width - (Width - e.X) reduces to e.X, so the new width equals the
                        ' cursor's distance from the left side; the bottom case sets the height to
                        ' e.Y in the same way.
                        ctrlSender.SetBounds(ctrlSender.Left, ctrlSender.Top, _
                        ctrlSender.Width - (ctrlSender.Width - e.X), ctrlSender.Height)

                    Case EdgeEnum.Top

                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ctrlSender.SetBounds(ctrlSender.Left, ctrlSender.Top + e.Y, _
                        ctrlSender.Width, ctrlSender.Height - e.Y)


                    Case EdgeEnum.Bottom
                        If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If

                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ctrlSender.SetBounds(ctrlSender.Left, ctrlSender.Top, _
                        ctrlSender.Width, ctrlSender.Height - (ctrlSender.Height - e.Y))

                End Select
                ctrlSender.ResumeLayout()
            Else

                ' Select Case True takes the first true case in order, so drag mode wins over edge
                ' detection, and at a corner the left or right edge wins over the top or bottom
                ' one. While mouse_move_active is 1 without the left button, no edge is picked.
                Select Case True

                    Case mouse_move_active = 1
                        If e.Button = Windows.Forms.MouseButtons.Left Then

                            If mouse_move_active = 1 Then

                                If check_if_Allowed_top_page_object(ctrlSender) = True Then
                                    Exit Sub
                                End If
                                If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                                    Exit Sub
                                End If


                                Dim p As Point
                                ' The cursor is converted to frm client coordinates and shifted by
                                ' the grab offset saved at mouse down; the result is treated as
                                ' the control's Location in its parent.
                                p = frm.PointToClient(Control.MousePosition)
                                p.Offset(cordinates.X, cordinates.Y)

                                ctrlSender.Location = p

                                ' opt 0 only refreshes the coordinate label during the drag.
                                Get_coordiates(ctrlSender, 0)


                            End If
                        End If
                    ' Hover zones with mWidth 4: e.X <= 4 is the left edge, e.X > Width - 5 the
                    ' right edge, e.Y <= 6 the top edge and e.Y > Height - 5 the bottom edge. An
                    ' Exit Sub from a tag check leaves mEdge as it was.
                    Case e.X <= mWidth And ctrlSender.Tag.ToString <> "VLINE"


                        If ctrlSender.Text <> "VLINE" Then
                            If check_if_Allowed_top_page_object(ctrlSender) = True Then
                                Exit Sub
                            End If
                            If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                                Exit Sub
                            End If
                            If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                                Exit Sub
                            End If
                            ctrlSender.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Left
                        End If
                    Case e.X > ctrlSender.Width - (mWidth + 1) And ctrlSender.Tag.ToString <> "VLINE"
                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If

                        If ctrlSender.Text <> "VLINE" Then
                            ctrlSender.Cursor = Cursors.SizeWE
                            mEdge = EdgeEnum.Right
                        End If

                    Case e.Y <= mWidth + 2 And ctrlSender.Tag.ToString <> "HLINE"
                        If check_if_Allowed_top_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ctrlSender.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Top

                    Case e.Y > ctrlSender.Height - (mWidth + 1) And ctrlSender.Tag.ToString <> "HLINE"
                        If check_if_Allowed_bottom_page_object(ctrlSender) = True Then
                            Exit Sub
                        End If

                        If check_if_Allowed_sub_report_at_end_object(ctrlSender) = True Then
                            Exit Sub
                        End If
                        If check_if_Allowed_sub_report(ctrlSender) = True Then
                            Exit Sub
                        End If
                        ctrlSender.Cursor = Cursors.SizeNS
                        mEdge = EdgeEnum.Bottom

                    Case Else
                        ctrlSender.Cursor = Cursors.Default
                        mEdge = EdgeEnum.None

                End Select

            End If
        End Sub
        ''' <summary>
        ''' Each check returns -1 when the tag's numeric value matches its restricted kind and 0
        ''' otherwise; Val turns a non-numeric tag such as VLINE into 0, so it never matches. This
        ''' one matches 105, the next 103, then 101 or 102, and the last 104.
        ''' </summary>
        Public Function check_if_Allowed_sub_report_at_end_object(ByVal c As Label) As Integer
            If Val(c.Tag.ToString) = 105 Then
                check_if_Allowed_sub_report_at_end_object = -1
            Else
                check_if_Allowed_sub_report_at_end_object = 0
            End If
        End Function
        Public Function check_if_Allowed_bottom_page_object(ByVal c As Label) As Integer
            If Val(c.Tag.ToString) = 103 Then
                check_if_Allowed_bottom_page_object = -1
            Else
                check_if_Allowed_bottom_page_object = 0
            End If
        End Function
        Public Function check_if_Allowed_top_page_object(ByVal c As Label) As Integer
            If Val(c.Tag.ToString) = 101 Then
                check_if_Allowed_top_page_object = -1
            ElseIf Val(c.Tag.ToString) = 102 Then
                check_if_Allowed_top_page_object = -1
            Else
                check_if_Allowed_top_page_object = 0
            End If
        End Function
        Public Function check_if_Allowed_sub_report(ByVal c As Label) As Integer
            If Val(c.Tag.ToString) = 104 Then
                check_if_Allowed_sub_report = -1
            Else
                check_if_Allowed_sub_report = 0
            End If
        End Function
        ''' <summary>
        ''' A second MouseUp handler that ends drag mode and restores the default cursor.
        ''' </summary>
        Private Sub mControl_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.MouseUp
            On Error Resume Next
            Dim c As Control
            c = sender
            c.Cursor = Cursors.Default
            mouse_move_active = 0
        End Sub
        ''' <summary>
        ''' Leaving the control clears the hovered edge and repaints to remove any navy strip.
        ''' </summary>
        Private Sub mControl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.MouseLeave
            On Error Resume Next
            Dim c As Control
            c = sender

            mEdge = EdgeEnum.None
            c.Refresh()

        End Sub
        Private Sub mControl_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mControl.DoubleClick
            btn_properties.PerformClick()

        End Sub
        ''' <summary>
        ''' Shows the vertical guide at c.Left when at least two visible objects share that Left,
        ''' and the horizontal guide at c.Top on the same rule. The moving control counts itself
        ''' when visible, so count 2 means one other object lines up.
        ''' </summary>
        Public Sub snap_lines(ByVal c As Object)
            On Error Resume Next

            ' Guides are off when Custom_Alignment_bars is -1, and outside a press because
            ' snap_line_active is 0.
            If Custom_Alignment_bars = -1 Then
                Exit Sub
            End If
            If snap_line_active = 0 Then Exit Sub

            Dim checker As Integer

            checker = c.Left

            Dim count As Integer
            Dim finderV As Integer
            count = 0
            finderV = 0
            Dim xx As Integer
            For xx = 0 To UBound(ObjectArray)

                If ObjectArray(xx).Visible = True Then
                    If ObjectArray(xx).Left = checker Then
                        count = count + 1
                        If count = 2 Then
                            finderV = -1
                            Exit For

                        End If
                    End If
                End If


            Next xx
            If finderV = -1 Then
                snap_live_V.Left = c.left
                snap_live_V.Top = 0
                ' The guide spans the full height of the work area; the horizontal guide below
                ' spans its full width.
                snap_live_V.Height = Wk.Height
                snap_live_V.Visible = True
            Else
                snap_live_V.Visible = False

            End If
            checker = c.top

            count = 0
            finderV = 0
            For xx = 0 To UBound(ObjectArray)

                If ObjectArray(xx).Visible = True Then
                    If ObjectArray(xx).Top = checker Then
                        count = count + 1
                        If count = 2 Then
                            finderV = -1
                            Exit For

                        End If
                    End If
                End If


            Next xx
            If finderV = -1 Then
                snap_live_H.Top = c.top
                snap_live_H.Left = 0
                snap_live_H.Width = Wk.Width
                snap_live_H.Visible = True
            Else
                snap_live_H.Visible = False
            End If

        End Sub
        ''' <summary>
        ''' Builds the X/Y text by scaling the object's position plus the work area's offset by
        ''' 0.264583333, dividing by 10 and rounding to 2 places. Example: Top 100 with Wk.Top 0
        ''' gives 26.4583333 / 10 = 2.6458, shown as 2.65.
        ''' </summary>
        Public Sub Get_coordiates(ByVal c As Object, ByVal opt As Integer)
            ' Objects tagged 101, 102, 103 or 105 show no coordinates and leave the stored values
            ' and Custom_Change untouched.
            If c.Tag.ToString = "101" Or c.Tag.ToString = "102" Or c.Tag.ToString = "103" Or c.Tag.ToString = "105" Then
                Co_ordinate_label.Text = ""
            Else
                On Error Resume Next
                Dim calc_y As Single
                Dim calc_x As Single
                calc_y = ((c.Top * 0.264583333) / 10) + ((Wk.Top * 0.264583333) / 10)
                calc_x = ((c.Left * 0.264583333) / 10) + ((Wk.Left * 0.264583333) / 10)

                calc_x = Math.Round(calc_x, 2)
                calc_y = Math.Round(calc_y, 2)
                Co_ordinate_label.Text = "X:" & calc_x & " Y:" & calc_y
                If opt = 1 Then
                    memoryx = calc_x
                    memoryY = calc_y
                End If

                If opt = 2 Then
                    ' The 0.04 tolerance means a change smaller than one unit in the second
                    ' decimal place is not counted as a move.
                    If memoryx < calc_x - 0.04 Then Custom_Change = -1
                    If memoryx > calc_x + 0.04 Then Custom_Change = -1

                    If memoryY < calc_y - 0.04 Then Custom_Change = -1
                    If memoryY > calc_y + 0.04 Then Custom_Change = -1
                End If
            End If
        End Sub
        ''' <summary>
        ''' Pulls the object to the nearest Left and the nearest Top of other visible objects when
        ''' the gap is under 15 pixels. VLINE objects are not snapped sideways and HLINE objects not
        ''' vertically, and objects at array indices 100, 101, 102 and 104 are never used as
        ''' targets.
        ''' </summary>
        Public Sub Snap_lock_objects(ByVal c As Object)
            On Error Resume Next
            If Custom_Alignment_bars = -1 Then
                Exit Sub
            End If

            Dim check_V As Integer
            Dim check_D As Integer
            Dim count As Integer

            Dim ax As Integer
            Dim ay As Integer
            If c.tag.ToString <> "VLINE" Then

                ax = c.Left
                ' check_V starts at 99999 so the first gap under 15 becomes the best; check_D
                ' records whether to move back (1) or forward (2).
                check_V = 99999
                check_D = 0
                count = 0

                For yy = 0 To UBound(ObjectArray)

                    If ObjectArray(yy).Visible = True Then
                        If ObjectArray(yy).Tag.ToString <> "VLINE" Then
                            If yy <> 100 And yy <> 101 And yy <> 102 And yy <> 104 Then
                                ' Objects already at the same Left, including c itself, are
                                ' skipped so they cannot become the best match.
                                If ObjectArray(yy).Left <> ax Then
                                    ay = ax
                                    Dim yx As Integer
                                    yx = ObjectArray(yy).Left

                                    If work_out_position(check_V, check_D, ay, yx) Then


                                        count = -1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next yy

                ' Example: c.Left 110 and a neighbour at 100 give gap 10 with direction 1, so Left
                ' becomes 100; with c.Left 90 the direction is 2 and Left becomes 100 only if 100
                ' + Width still fits inside Wk.Width.
                If count = -1 Then
                    If check_D = 1 Then
                        c.Left = c.Left - check_V
                    ElseIf c.Left + check_V + c.Width <= Wk.Width Then
                        c.Left = c.Left + check_V
                    End If
                End If
            End If
            ' The vertical pass works on c.top, which the horizontal pass above does not change.
            If c.tag.ToString <> "HLINE" Then

                ay = c.top
                check_V = 99999
                check_D = 0
                count = 0


                For yy = 0 To UBound(ObjectArray)

                    If ObjectArray(yy).Visible = True Then
                        If ObjectArray(yy).Tag.ToString <> "HLINE" Then
                            If yy <> 100 And yy <> 101 And yy <> 102 And yy <> 104 Then
                                If ObjectArray(yy).Top <> ay Then
                                    ax = ay
                                    Dim yx As Integer
                                    yx = ObjectArray(yy).Top

                                    If work_out_position(check_V, check_D, ax, yx) Then


                                        count = -1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next yy

                If count = -1 Then
                    If check_D = 1 Then
                        c.top = c.top - check_V
                    ElseIf c.top + check_V + c.Height <= Wk.Height Then
                        c.top = c.top + check_V
                    End If
                End If
            End If

        End Sub
        ''' <summary>
        ''' Compares c's position pos1 with a neighbour's pos2 and replaces the best gap (ByRef
        ''' adjustment_pos and direction_pos) only when the new gap is under 15 and strictly
        ''' smaller, so among equal gaps the first one found is kept. It returns True only when it
        ''' updated them; equal positions return 0, which the callers treat as False.
        ''' </summary>
        Public Function work_out_position(ByRef adjustment_pos As Integer, ByRef direction_pos As Integer, ByVal pos1 As Integer, ByVal pos2 As Integer)
            On Error Resume Next
            If pos1 = pos2 Then Return 0
            Dim adjustment As Integer
            Dim direction As Integer
            ' Direction 1 means c lies past the neighbour and must move back; direction 2 means it
            ' must move forward. Both differences are turned positive below.
            If pos1 > pos2 Then
                adjustment = pos2 - pos1
                direction = 1
            End If
            If pos1 < pos2 Then
                adjustment = pos1 - pos2
                direction = 2
            End If
            If adjustment < 0 Then
                adjustment = adjustment * -1
            End If
            If adjustment < 15 Then
                If adjustment < adjustment_pos Then
                    adjustment_pos = adjustment
                    direction_pos = direction
                    Return True
                End If
            End If
            Return False

        End Function
    End Class

End Module
