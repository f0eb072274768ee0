''' <summary>
''' Lets the user lay out one band of a custom report (report header, page header or page footer,
''' chosen from pass2 in Load) by adding, moving, styling and removing items drawn from a fixed pool
''' of designer labels, each standing for a label, line, frame or data object. Each item's stored
''' state lives in the shared Header_Objects array at idx + Current_Header_Objects_lowerbound, and
''' ObjectArray holds the matching on-screen label. load_in_Header_object_setup pushes stored values
''' onto the labels, and FormClosing copies the label geometry back. A slot with status -1 is in use
''' and shown, while 0 is free; the selected item is the label whose BackColor is Aqua, which most
''' toolbar actions look up through Current_object. Property dialogs edit a copy held in
''' Objects(160), exchanged through Copy_object_values_to_160 and Copy_object_values_back.
''' </summary>
Public Class Report_Header_Footer
    ''' <summary>
    ''' Band being edited: 1 report header, 2 page header, 3 page footer, set in Load from pass2. It
    ''' picks which of Objects(100), (101) and (102) holds the band's Can_Shrink and Can_Grow flags,
    ''' and Report_Mode 3 also fixes the work area to the footer height.
    ''' </summary>
    Dim Report_Mode As Integer
    ''' <summary>
    ''' Set to True (-1) by the Shown handler. Load runs its one-time setup only while this is still
    ''' 0, and the check box handlers ignore changes made before it is set, so Load filling the
    ''' boxes does not count as an edit.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' State for dragging the page with the mouse. page_move_active is set between MouseDown and
    ''' MouseUp, and the two memory positions hold the last mouse point seen. page_moving blocks
    ''' re-entry while a scroll step is running DoEvents.
    ''' </summary>
    Dim page_move_active, Xmouse_memory_position, Ymouse_memory_position, page_moving As Integer
    ''' <summary>
    ''' Position of the last item placed by each add button. Each button advances its own value on
    ''' every click and wraps it within a small range, so repeated adds do not land exactly on top
    ''' of each other.
    ''' </summary>
    Dim vline_start_pos, Hline_start_pos, frame_start_pos, label_start_pos As Integer
    Public Structure Dimensions
        Dim Height As Integer
        Dim width As Integer
        Dim Top As Integer
        Dim Left As Integer
    End Structure
    ''' <summary>
    ''' Size and position of each pool label as set in the designer, captured by setup_objects
    ''' before any stored values are applied. Load_Object and the add buttons use it as the default
    ''' size, and the objects dialog uses it as the default place, when an item is shown again.
    ''' </summary>
    Dim Object_start(Max_header_objects) As Dimensions
    ''' <summary>
    ''' On-screen labels, one per pool slot; index idx pairs with Header_Objects(idx +
    ''' Current_Header_Objects_lowerbound). The Tag of each label gives its kind: "LABEL", "VLINE",
    ''' "HLINE", "FRAME", or a number for a data object.
    ''' </summary>
    Dim ObjectArray(Max_header_objects) As Label

    ''' <summary>
    ''' Saves the band's check box flags and the final geometry of every pool label back to the
    ''' shared arrays before the form goes away. It is the only place in this form where positions
    ''' changed on screen are written into Header_Objects.
    ''' </summary>
    Private Sub Report_Header_Footer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Report_Mode picks the band's own record among Objects(100) to Objects(102); a mode
            ' other than 1 to 3 saves no flags.
            Select Case Report_Mode
                Case 1
                    Objects(100).Can_Shrink = can_shrink.Checked
                    Objects(100).Can_Grow = can_grow.Checked
                Case 2
                    Objects(101).Can_Shrink = can_shrink.Checked
                    Objects(101).Can_Grow = can_grow.Checked
                Case 3
                    Objects(102).Can_Shrink = can_shrink.Checked
                    Objects(102).Can_Grow = can_grow.Checked
            End Select
            ' Geometry is copied for all slots, hidden ones included, so a hidden label's last
            ' position and size are also kept in its record.
            For vidx As Integer = 0 To UBound(ObjectArray)
                Header_Objects(vidx + Current_Header_Objects_lowerbound).Top = ObjectArray(vidx).Top
                Header_Objects(vidx + Current_Header_Objects_lowerbound).Left = ObjectArray(vidx).Left
                Header_Objects(vidx + Current_Header_Objects_lowerbound).Height = ObjectArray(vidx).Height
                Header_Objects(vidx + Current_Header_Objects_lowerbound).width = ObjectArray(vidx).Width
            Next
            Me.Dispose()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header closing", ex, PassString, 0)
        End Try
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Sets the band from pass2, copies the page and work-area layout from the owning
    ''' Custom_Report, sizes the work area by band and Can Grow, and sets up the scroll bars. On
    ''' first load it also maps the pool labels and applies the stored values. The owner must be a
    ''' Custom_Report, or the CType casts fail and the error goes to err.
    ''' </summary>
    Private Sub Report_Header_Footer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' pass2 values 101, 102 and 103 select report header, page header and page footer.
            ' Me.Tag becomes the value handed to the help calls in KeyDown and the help button.
            ' Any other pass2 leaves Report_Mode at 0, so no band flags are read here or saved on
            ' closing.
            Select Case pass2
                Case 101
                    Me.Text = "Report Header"
                    Report_Mode = 1
                    Me.Tag = 75
                Case 102
                    Me.Text = "Page Header"
                    Report_Mode = 2
                    Me.Tag = 203
                Case 103
                    Me.Text = "Page Footer"
                    Report_Mode = 3
                    Me.Tag = 204
            End Select

            ' The page and work area start as copies of the owner's, so the band is drawn at the
            ' same size and horizontal place as the full report layout. The width is then replaced
            ' with the Header_Footer_Work_Area value.
            Work_page.Width = CType(Owner, Custom_Report).Work_page.Width
            Work_page.Height = CType(Owner, Custom_Report).Work_page.Height
            Work_Area.Left = CType(Owner, Custom_Report).Work_Area.Left
            Work_Area.Top = CType(Owner, Custom_Report).Work_Area.Top
            Work_Area.Left = CType(Owner, Custom_Report).Work_Area.Left
            Work_Area.Width = CType(Owner, Custom_Report).Work_Area.Width
            Work_Area.Width = Header_Footer_Work_Area


            Select Case Report_Mode
                Case 1
                    can_shrink.Checked = Objects(100).Can_Shrink
                    can_grow.Checked = Objects(100).Can_Grow
                Case 2
                    can_shrink.Checked = Objects(101).Can_Shrink
                    can_grow.Checked = Objects(101).Can_Grow
                Case 3
                    ' The footer's work area is placed at the bottom of the owner's work area,
                    ' less the footer height. For example, owner Top 40, owner Height 1000 and
                    ' footer height 120 give Top 920.
                    Work_Area.Top = CType(Owner, Custom_Report).Work_Area.Top + CType(Owner, Custom_Report).Work_Area.Height - CType(Owner, Custom_Report).Objects103.Height
                    can_shrink.Checked = Objects(102).Can_Shrink
                    can_grow.Checked = Objects(102).Can_Grow
            End Select

            ' A header band that can grow gets the owner's full work-area height; otherwise the
            ' area is the band's own height, read from Objects101 or Objects102 on the owner. The
            ' footer always uses its own height and hides the Can Grow box.
            If Report_Mode < 3 Then
                If can_grow.Checked = True Then
                    Work_Area.Height = CType(Owner, Custom_Report).Work_Area.Height
                Else
                    Select Case Report_Mode
                        Case 1
                            Work_Area.Height = CType(Owner, Custom_Report).Objects101.Height
                        Case 2
                            Work_Area.Height = CType(Owner, Custom_Report).Objects102.Height
                    End Select
                End If
            Else
                Work_Area.Height = CType(Owner, Custom_Report).Objects103.Height
                can_grow.Visible = False
            End If

            ' Scroll ranges come from Set_Custom_Scroll_Bars for the page. The extra 100 on the
            ' vertical maximum gives more travel below the page.
            Call Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)
            'carrys on from shown
            V_Scroll.Maximum = V_Scroll.Maximum + 100
            ' For the footer the view is scrolled to the bottom so the footer area is in sight.
            ' V_Scroll_Scroll is called directly because setting Value in code does not raise the
            ' Scroll event.
            If Report_Mode = 3 Then
                V_Scroll.Value = V_Scroll.Maximum
                Call V_Scroll_Scroll(sender, Dummy)
            End If
            ' Everything below runs only while loaded is still 0, so the labels are mapped and
            ' filled once per form instance.
            If loaded = True Then
                Exit Sub
            End If

            Call LoadHelp(Me)
            ' Both arrays are sized to the pool before use. setup_objects must run before
            ' load_in_Header_object_setup, because the latter reads ObjectArray and relies on
            ' Object_start already holding the designer sizes.
            ReDim Object_start(Max_header_objects)
            ReDim Third_Level_Background_Colour_Memory(Max_header_objects)
            Call setup_objects()
            Call load_in_Header_object_setup()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header load", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Applies stored values to every in-use slot, then rebuilds the stacking order and pulls back
    ''' any item lying beyond the work area. Slots whose status is not -1 keep their designer state
    ''' and stay as they are.
    ''' </summary>
    Public Sub load_in_Header_object_setup()
        Try
            For idx As Integer = 0 To UBound(ObjectArray)
                If Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1 Then
                    ' Lines show their colour through BackColor, so the stored ForColor becomes
                    ' the colour memory before Fill_Background_Colour paints them.
                    If ObjectArray(idx).Tag.ToString = "VLINE" Or ObjectArray(idx).Tag.ToString = "HLINE" Then
                        Third_Level_Background_Colour_Memory(idx) = Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor
                        Fill_Background_Colour(idx, Header_Objects, ObjectArray)
                    End If
                    ObjectArray(idx).Top = Header_Objects(idx + Current_Header_Objects_lowerbound).Top
                    ObjectArray(idx).Left = Header_Objects(idx + Current_Header_Objects_lowerbound).Left
                    ObjectArray(idx).Height = Header_Objects(idx + Current_Header_Objects_lowerbound).Height
                    ObjectArray(idx).Width = Header_Objects(idx + Current_Header_Objects_lowerbound).width

                    ' Labels take their text, fill colour and font from the record. A Tag that is
                    ' not a number gives Val 0, so only data-object labels reach the numeric
                    ' branch below.
                    If ObjectArray(idx).Tag.ToString = "LABEL" Then
                        ObjectArray(idx).Text = Header_Objects(idx + Current_Header_Objects_lowerbound).Label_text
                        Third_Level_Background_Colour_Memory(idx) = Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor
                        Call Reset_Header_Text_Properties(idx, Header_Objects, ObjectArray)
                        Fill_Background_Colour(idx, Header_Objects, ObjectArray)
                    End If

                    If ObjectArray(idx).Tag.ToString = "FRAME" Then
                        Third_Level_Background_Colour_Memory(idx) = Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor
                        Fill_Background_Colour(idx, Header_Objects, ObjectArray)
                    End If
                    ' Data objects have numeric Tags; for example "3" gives 3, which is above 0.
                    ' They take fill and font settings like labels, but their text is not
                    ' replaced.
                    If CInt(Val(ObjectArray(idx).Tag.ToString)) > 0 Then
                        Third_Level_Background_Colour_Memory(idx) = Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor
                        Call Reset_Header_Text_Properties(idx, Header_Objects, ObjectArray)
                        Fill_Background_Colour(idx, Header_Objects, ObjectArray)
                    End If
                    ObjectArray(idx).Visible = True
                End If
            Next

            'reset Z order
            Dim Zorder As Integer
            Z_Order.Items.Clear()
            ' Each stored Zorder of 0 or more is offset by 100000 and put into the Z_Order list
            ' with its slot index; ListItemD later reads that index back.
            For idx As Integer = 0 To UBound(ObjectArray)
                If Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1 Then
                    If Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder > -1 Then
                        Zorder = Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder + 100000
                    End If
                    ListBuild(Z_Order, Zorder, idx)

                End If
            Next
            ' BringToFront is applied from the last list row to the first, so the item in row 0 is
            ' brought forward last and ends up on top.
            For idx As Integer = Z_Order.Items.Count - 1 To 0 Step -1
                ObjectArray(ListItemD(Z_Order, idx)).BringToFront()
            Next
            ' Runs after the stored positions are applied, so items saved outside a smaller work
            ' area are pulled back in.
            check_all_objects_fit()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header load in data", ex, PassString, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Only moves items whose Left or Top lies past the far edge of the work area: Left becomes the
    ''' width minus 100, and Top becomes the height minus 20. For example, a width of 700 with Left
    ''' 750 gives Left 600. An item that is only partly outside is left where it is.
    ''' </summary>
    Public Sub check_all_objects_fit()
        For vidx As Integer = 0 To UBound(ObjectArray)
            If Header_Objects(vidx + Current_Header_Objects_lowerbound).status = -1 Then
                If ObjectArray(vidx).Left > Work_Area.Width Then
                    ObjectArray(vidx).Left = Work_Area.Width - 100
                End If
                If ObjectArray(vidx).Top > Work_Area.Height Then
                    ObjectArray(vidx).Top = Work_Area.Height - 20
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Paints a pool label's back colour from the colour memory. A stored fill of "Transparent" (in
    ''' any case) or an empty memory is shown as White on the design surface. The name goes through
    ''' Color.FromName, and On Error Resume Next lets a failure leave the colour unchanged. The
    ''' label painted comes from the ObjectArray parameter.
    ''' </summary>
    Public Sub Fill_Background_Colour(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        On Error Resume Next
        Dim pass As String
        If UCase(Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor) = "TRANSPARENT" Then
            pass = "White"
        Else
            pass = Third_Level_Background_Colour_Memory(pos)
        End If
        If Len(pass) = 0 Then
            pass = "White"
        End If
        Dim TempColor As System.Drawing.Color = Drawing.Color.FromName(pass)
        ObjectArray(pos).backcolor = TempColor
    End Sub
    ''' <summary>
    ''' Fills ObjectArray in order with the designer labels Header1 to Header29. For each slot it
    ''' then builds a ResizeableControl_Header_footer_Reports and records the label's designer
    ''' geometry in Object_start.
    ''' </summary>
    Public Sub setup_objects()
        ObjectArray(0) = Header1
        ObjectArray(1) = Header2
        ObjectArray(2) = Header3
        ObjectArray(3) = Header4
        ObjectArray(4) = Header5
        ObjectArray(5) = Header6
        ObjectArray(6) = Header7
        ObjectArray(7) = Header8
        ObjectArray(8) = Header9
        ObjectArray(9) = Header10
        ObjectArray(10) = Header11
        ObjectArray(11) = Header12
        ObjectArray(12) = Header13
        ObjectArray(13) = Header14
        ObjectArray(14) = Header15
        ObjectArray(15) = Header16
        ObjectArray(16) = Header17
        ObjectArray(17) = Header18
        ObjectArray(18) = Header19
        ObjectArray(19) = Header20
        ObjectArray(20) = Header21
        ObjectArray(21) = Header22
        ObjectArray(22) = Header23
        ObjectArray(23) = Header24
        ObjectArray(24) = Header25
        ObjectArray(25) = Header26
        ObjectArray(26) = Header27
        ObjectArray(27) = Header28
        ObjectArray(28) = Header29

        For vidx As Integer = 0 To UBound(ObjectArray)
            ' Each instance is constructed with its label, the work area, the page, this form, the
            ' whole array, and the toolbar and snap controls.
            Dim newResizableControl As New Work_Area_Class3.ResizeableControl_Header_footer_Reports(ObjectArray(vidx), Work_Area, Work_page, Me, ObjectArray, Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H)

            ' This is captured before load_in_Header_object_setup moves the label, so Object_start
            ' keeps the designer size and place used when an item is added again.
            Object_start(vidx).Height = ObjectArray(vidx).Height
            Object_start(vidx).Left = ObjectArray(vidx).Left
            Object_start(vidx).Top = ObjectArray(vidx).Top
            Object_start(vidx).width = ObjectArray(vidx).Width
        Next

    End Sub
    ''' <summary>
    ''' Handles the help key first. Then, when an item is selected, Delete removes it through
    ''' btn_remove and the arrow keys nudge it by one pixel. The item is then clamped to the work
    ''' area: for example, Left -1 becomes 0, and with a width of 700, Left 651 and Width 50 give
    ''' Left 650.
    ''' </summary>
    Private Sub Report_Header_Footer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Help key handling runs before the selection test, so it works with nothing selected.
        LoadHelpKey(e, Me.Tag)
        Dim pos As Integer = Current_object()
        ' -1 from Current_object means no label has the Aqua selection colour.
        If pos <= -1 Then
            Exit Sub
        End If
        'do whatever key stroke you want
        If e.KeyCode = Keys.Delete Then
            ' PerformClick runs btn_remove_Click, which asks for confirmation before anything is
            ' removed.
            btn_remove.PerformClick()
        End If
        If e.KeyCode = Keys.Down Then
            ' Positions 100, 101 and 102 end the handler without moving anything; for the sideways
            ' keys, 104 does as well.
            If pos = 100 Then
                Exit Sub
            End If
            If pos = 101 Then
                Exit Sub
            End If
            If pos = 102 Then
                Exit Sub
            End If
            ' Custom_Change records that the layout has been edited.
            Custom_Change = True
            ObjectArray(pos).Top = ObjectArray(pos).Top + 1
        End If
        If e.KeyCode = Keys.Up Then
            If pos = 100 Then
                Exit Sub
            End If
            If pos = 101 Then
                Exit Sub
            End If
            If pos = 102 Then
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Top = ObjectArray(pos).Top - 1
        End If
        ' for labels and frames
        If e.KeyCode = Keys.Left Then
            If pos = 100 Then
                Exit Sub
            End If
            If pos = 101 Then
                Exit Sub
            End If
            If pos = 102 Then
                Exit Sub
            End If
            If pos = 104 Then
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Left = ObjectArray(pos).Left - 1
        End If
        If e.KeyCode = Keys.Right Then
            If pos = 100 Then
                Exit Sub
            End If
            If pos = 101 Then
                Exit Sub
            End If
            If pos = 102 Then
                Exit Sub
            End If
            If pos = 104 Then
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Left = ObjectArray(pos).Left + 1
        End If
        ' The clamps run after any key press while an item is selected, not only after arrows, so
        ' any key pulls a stray item back inside the work area.
        If ObjectArray(pos).Top < 0 Then
            ObjectArray(pos).Top = 0
        End If
        If ObjectArray(pos).Left < 0 Then
            ObjectArray(pos).Left = 0
        End If
        'keeps the object from being removed from the area
        If ObjectArray(pos).Left + ObjectArray(pos).Width > Work_Area.Width Then
            ObjectArray(pos).Left = Work_Area.Width - ObjectArray(pos).Width
        End If
        If ObjectArray(pos).Top + ObjectArray(pos).Height > Work_Area.Height Then
            ObjectArray(pos).Top = Work_Area.Height - ObjectArray(pos).Height
        End If
        ' The coordinate readout is refreshed only while the remove button is enabled.
        If btn_remove.Enabled = True Then
            Call Get_coordiates(pos)
        End If
    End Sub
    ''' <summary>
    ''' Places the page so that a scroll value of 0 puts its top just below the ruler. For example,
    ''' Ruler.Top 30, Ruler.Height 20 and Value 50 give Top 0.
    ''' </summary>
    Private Sub V_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles V_Scroll.Scroll
        Try
            Work_page.Top = V_Scroll.Value * -1 + Ruler.Top + Ruler.Height
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Vertical move", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same mapping sideways against Panel2's right edge, keeping the ruler 2 pixels left
    ''' of the page. For example, Panel2.Left 0, Panel2.Width 20 and Value 5 give page Left 15 and
    ''' ruler Left 13.
    ''' </summary>
    Private Sub H_Scroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles H_Scroll.Scroll
        Try
            Dim pos As Integer = H_Scroll.Value * -1 + Panel2.Left + Panel2.Width
            Work_page.Left = pos
            Ruler.Left = pos - 2
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Horizontal Move", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a page drag: records the press point and shows the move cursor until MouseUp.
    ''' </summary>
    Private Sub Work_Area_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseDown
        page_move_active = True
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = System.Windows.Forms.Cursors.NoMove2D
    End Sub
    ''' <summary>
    ''' Turns mouse movement while the button is held into scroll steps, with a dead zone of 1
    ''' pixel. Moving down adds 10 to the vertical value, and moving up subtracts 10 with a floor of
    ''' 0. Moving left adds 5 to the horizontal value, and moving right subtracts 5 with a floor of
    ''' 0. The point is then stored, so each move compares with the previous one.
    ''' </summary>
    Private Sub Work_Area_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseMove
        On Error Resume Next
        ' page_moving stops nested handling while DoEvents lets further mouse messages through.
        If page_moving = True Then
            Exit Sub
        End If
        If page_move_active = True Then
            If Ymouse_memory_position < e.Y - 1 Then
                ' A downward step happens only while Value + 10 stays below Maximum; otherwise the
                ' view stays put.
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = True
                    V_Scroll.Value = V_Scroll.Value + 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                End If
            End If
            If Ymouse_memory_position > e.Y + 1 Then
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = True
                    V_Scroll.Value = V_Scroll.Value - 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                Else
                    ' Near the start, the value is set to exactly 0 rather than stepping past the
                    ' beginning of the range.
                    page_moving = True
                    V_Scroll.Value = 0
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                End If
            End If
            If Xmouse_memory_position > e.X + 1 Then
                ' A horizontal step happens only while Value + 5 stays below Maximum.
                If H_Scroll.Value + 5 < H_Scroll.Maximum Then
                    page_moving = True
                    H_Scroll.Value = H_Scroll.Value + 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                End If
            End If
            If Xmouse_memory_position < e.X - 1 Then
                If H_Scroll.Value - 5 > 0 Then
                    page_moving = True
                    H_Scroll.Value = H_Scroll.Value - 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                Else
                    page_moving = True
                    H_Scroll.Value = 0
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    page_moving = False
                End If
            End If
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and also clears page_moving in case a step was interrupted.
    ''' </summary>
    Private Sub Work_Area_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseUp
        page_move_active = False
        page_moving = False
        Work_Area.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Draws the design grid. Grid_Spacing_amount 0 to 5 gives a spacing of 38 times 0.25, 0.5, 1,
    ''' 2, 3 or 4; for example, amount 2 gives 38-pixel cells. Grid_type 0 draws light blue lines, 1
    ''' draws the ControlPaint dot grid, and 2 draws nothing.
    ''' </summary>
    Private Sub Work_Area_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Work_Area.Paint
        On Error Resume Next
        Dim axa As Single
        Select Case Grid_Spacing_amount
            Case 0
                axa = 0.25
            Case 1
                axa = 0.5
            Case 2
                axa = 1
            Case 3
                axa = 2
            Case 4
                axa = 3
            Case 5
                axa = 4
        End Select
        Dim idx As Integer
        Dim idx_max As Integer
        ' Each direction gets 100 lines, reaching 3800 pixels at a spacing of 38. Work areas wider
        ' than 1850 get 200 lines.
        If Work_Area.Width > 1850 Then
            idx_max = 200
        Else
            idx_max = 100
        End If
        Select Case Grid_type
            Case 0
                Dim tmppen As New System.Drawing.Pen(Color.LightBlue)
                For idx = 0 To idx_max
                    e.Graphics.DrawLine(tmppen, idx * (38 * axa), 0, idx * (38 * axa), idx_max * (38 * axa))
                Next
                For idx = 0 To idx_max
                    e.Graphics.DrawLine(tmppen, 0, idx * (38 * axa), idx_max * (38 * axa), idx * (38 * axa))
                Next
                tmppen.Dispose()
            Case 1
                ' The Single cell size is converted to Integer for the Size; for example, axa 0.25
                ' gives 9.5, which becomes 10.
                System.Windows.Forms.ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New System.Drawing.Size(38 * axa, 38 * axa), Color.Blue)
            Case 2
                'ingore - does nothing
        End Select
    End Sub


    Private Sub Objects9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Turning the wheel toward the user (negative Delta) scrolls down 20 while there is room below
    ''' Maximum. Turning it away scrolls up 20 with a floor of 0. The wheel is ignored while the
    ''' work area is disabled, which Turn_Object_Control_on_off does when no item is shown.
    ''' </summary>
    Private Sub Report_Header_Footer_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        On Error Resume Next
        If Work_Area.Enabled = False Then
            Exit Sub
        End If
        If e.Delta < 0 Then
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value = V_Scroll.Value + 20
                V_Scroll_Scroll(sender, Dummy)
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
        If e.Delta > 0 Then
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value = V_Scroll.Value - 20
                V_Scroll_Scroll(sender, Dummy)
                System.Windows.Forms.Application.DoEvents()
            Else
                V_Scroll.Value = 0
                V_Scroll_Scroll(sender, Dummy)
                Work_page.Refresh()
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the objects dialog, then shows each checked data object and hides each unchecked one.
    ''' ListItemD gives the data-object number, which Load_Object matches against the numeric Tags.
    ''' A checked item goes to the designer position stored in Object_start(pos - 1).
    ''' </summary>
    Private Sub btn_object_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_object.Click
        Dim pos As Integer
        Dim PassString As String
        Try
            Report_Header_Footer_Objects.ShowDialog()

            For idx As Integer = 0 To Report_Header_Footer_Objects.Data_Objects.Items.Count - 1
                pos = ListItemD(Report_Header_Footer_Objects.Data_Objects, idx)

                If Report_Header_Footer_Objects.Data_Objects.GetItemChecked(idx) = True Then
                    With Object_start(pos - 1)
                        Call Load_Object(pos, -1, Object_start(pos - 1).Left, Object_start(pos - 1).Top)
                    End With
                Else
                    ' The 33 and 24 are never read when hiding, since Load_Object uses the
                    ' position only when displaying.
                    Call Load_Object(pos, 0, 33, 24)
                End If
            Next
            ' The dialog is disposed only after its checked list has been read.
            Report_Header_Footer_Objects.Dispose()
            Exit Sub
        Catch ex As Exception
            PassString = ""
            err("Report Header Objects", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Finds the pool label whose numeric Tag equals pos and shows it (display -1) or hides it
    ''' (display 0). Showing acts only on a free slot: it resets the record to black text,
    ''' transparent fill, Arial 10 and the designer size, at the given position. An item already
    ''' shown is left as it is, and hiding changes only a slot in use. The loop stops at the first
    ''' matching label.
    ''' </summary>
    Private Sub Load_Object(ByVal pos As Integer, ByVal display As Integer, ByVal x_pos As Integer, ByVal Y_pos As Integer)
        Try
            For idx As Integer = 0 To UBound(ObjectArray)
                If Val(ObjectArray(idx).Tag.ToString) = pos Then
                    ' True is -1 here, so display must be exactly -1 to show.
                    If display = True Then
                        If Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0 Then
                            Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor = "Black"
                            Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor = "Transparent"
                            Third_Level_Background_Colour_Memory(idx) = "Transparent"
                            Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = -1
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font = "Arial"
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Size = 10
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Bold = 0
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Italic = 0
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Underline = 0
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Alignment = 0
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Can_Grow = -1
                            Header_Objects(idx + Current_Header_Objects_lowerbound).Can_Shrink = -1
                            ObjectArray(idx).Height = Object_start(idx).Height
                            ObjectArray(idx).Font = New System.Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
                            ObjectArray(idx).Left = x_pos
                            ObjectArray(idx).Top = Y_pos
                            ObjectArray(idx).Width = Object_start(idx).width
                            ObjectArray(idx).BackColor = Color.White
                            ObjectArray(idx).Visible = True
                            ObjectArray(idx).BringToFront()
                            Call Organise_SetZorder()
                            Call Return_Focus_To_object()
                            Custom_Change = True
                            ' When the slot shown is index 2, the logo name stored for the current
                            ' band is cleared: Header_logo, Page_logo or Footer_logo.
                            If idx = 2 Then
                                Select Case Report_Mode
                                    Case 1
                                        Custom.Header_logo = ""
                                    Case 2
                                        Custom.Page_logo = ""
                                    Case 3
                                        Custom.Footer_logo = ""
                                End Select
                            End If
                        End If
                        Exit Sub
                    Else
                        If Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1 Then
                            Custom_Change = True
                            Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0
                            ObjectArray(idx).Visible = False
                        End If
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header load object", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the form as shown, enabling the check box handlers and stopping Load from repeating
    ''' its one-time setup.
    ''' </summary>
    Private Sub Report_Header_Footer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        loaded = True
    End Sub
    ''' <summary>
    ''' Adds a label in the first free "LABEL" slot after asking for its text through
    ''' Custom_Label_Start, whose pass1 of -1 cancels. The position used for both Left and Top goes
    ''' 2, 4 ... 22, then wraps to 3 and cycles 3, 5 ... 21. It advances on every click, even when
    ''' the add is cancelled or no slot is free.
    ''' </summary>
    Private Sub btn_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_label.Click
        Try
            If label_start_pos = 0 Then
                label_start_pos = 2
            Else
                label_start_pos = label_start_pos + 2
                If label_start_pos > 22 Then
                    label_start_pos = 3
                End If
            End If
            For idx As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(idx).Tag.ToString = "LABEL" Then
                    If Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0 Then
                        ' The dialog opens only once a free slot has been found, and the text it
                        ' returns arrives in PassA.
                        Custom_Label_Start.ShowDialog()
                        If pass1 = -1 Then
                            Exit Sub
                        End If
                        Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor = "Black"
                        Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(idx) = "Transparent"
                        Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = -1
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Size = 10
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Bold = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Italic = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Underline = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Font_Alignment = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Label_text = PassA
                        ObjectArray(idx).Text = PassA
                        ObjectArray(idx).Height = Object_start(idx).Height
                        ObjectArray(idx).Top = ObjectArray(idx).Top
                        ObjectArray(idx).Font = New System.Drawing.Font("Arial", 10, Drawing.FontStyle.Regular)
                        ObjectArray(idx).Left = label_start_pos
                        ObjectArray(idx).Top = label_start_pos
                        ObjectArray(idx).Width = 145
                        ObjectArray(idx).Height = 20
                        ObjectArray(idx).BackColor = Color.White
                        ObjectArray(idx).Visible = True
                        ' A new label is brought to the front with Zorder -1, and
                        ' Organise_SetZorder then renumbers every shown item.
                        ObjectArray(idx).BringToFront()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            ' Reached only when every LABEL slot already has status -1.
            MsgBox("No more labels can be added to this area", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header Label", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a black vertical line in the first free "VLINE" slot, at Top 2 with its designer
    ''' height, sent behind other items. Its Left goes 2, 22, 42 ... 182, then wraps to 15 and
    ''' cycles 15, 35 ... 195.
    ''' </summary>
    Private Sub btn_Vline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vline.Click
        Try
            If vline_start_pos = 0 Then
                vline_start_pos = 2
            Else
                vline_start_pos = vline_start_pos + 20
                If vline_start_pos > 200 Then
                    vline_start_pos = 15
                End If
            End If
            For idx As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(idx).Tag.ToString = "VLINE" Then
                    If Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0 Then
                        Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Line_weight = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(idx) = "Black"
                        ' The line is sent to the back on screen and stored with Zorder 999999
                        ' before Organise_SetZorder renumbers all shown items.
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = 999999
                        ObjectArray(idx).Top = 2
                        ObjectArray(idx).Height = Object_start(idx).Height
                        ObjectArray(idx).Left = vline_start_pos
                        ObjectArray(idx).BackColor = Color.Black
                        ObjectArray(idx).Visible = True
                        ObjectArray(idx).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more vertical lines can be added to this area", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header V Line", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a black horizontal line in the first free "HLINE" slot at Left 20 with its designer
    ''' height. Its Top goes 5, 15, then wraps to 7 and alternates 7, 17.
    ''' </summary>
    Private Sub btn_Hline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Hline.Click
        Try
            If Hline_start_pos = 0 Then
                Hline_start_pos = 5
            Else
                Hline_start_pos = Hline_start_pos + 10
                If Hline_start_pos > 20 Then
                    Hline_start_pos = 7
                End If
            End If
            For idx As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(idx).Tag.ToString = "HLINE" Then
                    If Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0 Then
                        Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Line_weight = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(idx) = "Black"
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = 999999
                        ObjectArray(idx).Top = Hline_start_pos
                        ObjectArray(idx).Height = Object_start(idx).Height
                        ObjectArray(idx).Left = 20
                        ObjectArray(idx).BackColor = Color.Black
                        ObjectArray(idx).Visible = True
                        ObjectArray(idx).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more horizontal lines can be added to this area", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header H Line", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a frame in the first free "FRAME" slot with its designer width and height and a
    ''' transparent fill, which is shown as White. Left and Top both take 2, 7, 12, 17, 22, then 4,
    ''' 9, 14, 19, 24, repeating from 4.
    ''' </summary>
    Private Sub Btn_Border_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Border.Click
        Try
            If frame_start_pos = 0 Then
                frame_start_pos = 2
            Else
                frame_start_pos = frame_start_pos + 5
                If frame_start_pos > 25 Then
                    frame_start_pos = 4
                End If
            End If
            For idx As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(idx).Tag.ToString = "FRAME" Then
                    If Header_Objects(idx + Current_Header_Objects_lowerbound).status = 0 Then
                        Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Line_weight = 0
                        Header_Objects(idx + Current_Header_Objects_lowerbound).ForColor = "Black"
                        Header_Objects(idx + Current_Header_Objects_lowerbound).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(idx) = "Transparent"
                        Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = 999999
                        ObjectArray(idx).Top = frame_start_pos
                        ObjectArray(idx).Width = Object_start(idx).width
                        ObjectArray(idx).Height = Object_start(idx).Height
                        ObjectArray(idx).Left = frame_start_pos
                        ObjectArray(idx).BackColor = Color.White
                        ObjectArray(idx).Visible = True
                        ObjectArray(idx).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more frames can be added to this area", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report header Frame", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Applies one slot's stored text colour and font to its pool label; an empty ForColor falls
    ''' back to Black. Set_Font receives the record's font name, size, bold, italic and underline,
    ''' then True, then the alignment.
    ''' </summary>
    Public Sub Reset_Header_Text_Properties(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)   'pos is a zero based array
        On Error Resume Next
        Dim pass As String = Header_Objects(pos + Current_Header_Objects_lowerbound).ForColor
        If Len(pass) = 0 Then
            pass = "Black"
        End If
        Dim TempColor As System.Drawing.Color = Drawing.Color.FromName(pass)
        ObjectArray(pos).ForeColor = TempColor
        Call Set_Font(ObjectArray(pos), Header_Objects(pos + Current_Header_Objects_lowerbound).Font, Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Size, Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Bold, Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Italic, Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Underline, True, Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Alignment)
    End Sub

    ''' <summary>
    ''' Shows the item's position in the readout: each pixel value is multiplied by 0.264583333,
    ''' divided by 10, added to the report margin and rounded to 2 places. For example, Top 100
    ''' gives 2.6458, and with a Top_margin of 1 the readout shows Y:3.65.
    ''' </summary>
    Public Sub Get_coordiates(ByVal pos As Integer)
        Dim Y_Position As Single
        Dim X_Position As Single
        Y_Position = ((ObjectArray(pos).Top * 0.264583333 / 10) + Custom.Top_margin)
        X_Position = ((ObjectArray(pos).Left * 0.264583333 / 10) + Custom.left_margin)
        Y_Position = System.Math.Round(Y_Position, 2)
        X_Position = System.Math.Round(X_Position, 2)
        Co_ordinate_label.Text = "X:" & X_Position & " Y:" & Y_Position
    End Sub
    ''' <summary>
    ''' Disables every tool that acts on a selected item and clears the readout; btn_remove calls it
    ''' after an item is removed.
    ''' </summary>
    Public Sub Object_not_active()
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
    ''' <summary>
    ''' Returns the index of the first label whose BackColor is Aqua, or -1 if there is none.
    ''' Selection is recorded only by that colour, so setting a selected label's BackColor in code
    ''' deselects it, as btn_remove does.
    ''' </summary>
    Public Function Current_object() As Integer
        For idx As Integer = 0 To UBound(ObjectArray)
            If ObjectArray(idx).BackColor = Color.Aqua Then
                Current_object = idx
                Exit Function
            End If
        Next
        Current_object = -1
    End Function
    ''' <summary>
    ''' Rebuilds Z_Order from every shown item, entering a stored Zorder of 0 or more as that value
    ''' plus 100000, and -1 as -1. Each item's Zorder is then rewritten as its row in that list,
    ''' counting from 0. Finally it enables the work area and scroll bars if at least one item is
    ''' shown, and disables them if none is.
    ''' </summary>
    Public Sub Organise_SetZorder()
        Dim Turn_All_off As Integer = 0
        Dim Zorder As Integer
        Dim idx As Integer
        Z_Order.Items.Clear()
        For idx = 0 To UBound(ObjectArray)
            If Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1 Then
                Turn_All_off = True
                If Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder > -1 Then
                    Zorder = Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder + 100000
                Else
                    Zorder = -1
                End If
                ListBuild(Z_Order, Zorder, idx)
            End If
        Next
        Dim pass As Integer = 0
        For idx = 0 To Z_Order.Items.Count - 1
            ' ListItemD returns the slot index that ListBuild stored for that list row.
            Header_Objects(ListItemD(Z_Order, idx) + Current_Header_Objects_lowerbound).Zorder = pass
            pass = pass + 1
        Next
        Call Turn_Object_Control_on_off(Turn_All_off)
    End Sub
    ''' <summary>
    ''' Gives focus back to the selected label after a toolbar button or dialog has taken it.
    ''' </summary>
    Public Sub Return_Focus_To_object()
        For idx As Integer = 0 To UBound(ObjectArray)
            If ObjectArray(idx).BackColor = Color.Aqua Then
                ObjectArray(idx).Focus()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' fnt is used as a Boolean for Enabled: 0 disables, and any non-zero value, such as True (-1),
    ''' enables. When disabled, the work area turns WhiteSmoke and the readout is cleared.
    ''' </summary>
    Public Sub Turn_Object_Control_on_off(ByVal fnt As Integer)
        V_Scroll.Enabled = fnt
        H_Scroll.Enabled = fnt
        Work_Area.Enabled = fnt
        If fnt = 0 Then
            Work_Area.BackColor = Color.WhiteSmoke
            Co_ordinate_label.Text = ""
        Else
            Work_Area.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected item after confirmation: it resets BackColor to White to deselect,
    ''' hides the label, frees the slot and disables the item tools. If no shown item remains, the
    ''' work area and scroll bars are turned off; the loop leaves the method as soon as it finds one
    ''' shown item.
    ''' </summary>
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Dim idx As Integer
        Dim Turn_All_off As Integer
        Try
            idx = Current_object()
            If idx = -1 Then
                MsgBox("Please select which object that you would like to remove first", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            ' Turn_All_off first holds the MsgBox answer, and is then reused as the any-shown
            ' flag.
            Turn_All_off = MsgBox("Please confirm that you wish to remove this object", MsgBoxStyle.Question + vbYesNo, Pc)
            If Turn_All_off = vbNo Then
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(idx).BackColor = Color.White
            ObjectArray(idx).Visible = False
            ' False stores 0, the free status.
            Header_Objects(idx + Current_Header_Objects_lowerbound).status = False
            Co_ordinate_label.Text = ""
            Call Object_not_active()
            Turn_All_off = False
            For idx = 0 To UBound(ObjectArray)
                If Header_Objects(idx + Current_Header_Objects_lowerbound).status = -1 Then
                    Turn_All_off = True
                    Exit Sub
                End If
            Next
            If Turn_All_off = False Then
                Call Turn_Object_Control_on_off(0)
            End If
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Remove", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only after Shown. It switches the work area between the owner's full height and the
    ''' band's own height, then pulls back items lying past the new edge. The footer's height never
    ''' changes here.
    ''' </summary>
    Private Sub can_grow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles can_grow.CheckedChanged
        If loaded = True Then
            If can_grow.Checked = True Then
                Work_Area.Height = CType(Owner, Custom_Report).Work_Area.Height
            Else
                Select Case Report_Mode
                    Case 3
                        Exit Sub
                    Case 1
                        Work_Area.Height = CType(Owner, Custom_Report).Objects101.Height
                    Case 2
                        Work_Area.Height = CType(Owner, Custom_Report).Objects102.Height
                End Select
            End If
            Call check_all_objects_fit()
            Custom_Change = True
        End If
    End Sub

    ''' <summary>
    ''' Records a change only after Shown; the box value itself is saved in FormClosing.
    ''' </summary>
    Private Sub can_shrink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles can_shrink.CheckedChanged
        If loaded = True Then
            Custom_Change = True
        End If
    End Sub
    ''' <summary>
    ''' Me.Tag holds the band's help value set in Load.
    ''' </summary>
    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Brings the selected item forward and stores Zorder -1, the same value new labels get, before
    ''' Organise_SetZorder renumbers the items.
    ''' </summary>
    Private Sub tool_send_to_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_front.Click
        Dim idx As Integer
        Try
            idx = Current_object()
            If idx = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(idx).BringToFront()
            Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = -1
            Call Organise_SetZorder()
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Send to Front", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the selected item back and stores Zorder 1000 before Organise_SetZorder renumbers the
    ''' items.
    ''' </summary>
    Private Sub tool_send_to_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_back.Click
        Dim idx As Integer
        Try
            idx = Current_object()
            If idx = -1 Then
                MsgBox("Please select which object that you would like to send to the back", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(idx).SendToBack()
            Header_Objects(idx + Current_Header_Objects_lowerbound).Zorder = 1000
            Call Organise_SetZorder()
            Call Return_Focus_To_object()

        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Send to Back", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the location dialog with the item's position and size in readout units, passed in
    ''' pass_1 to pass_4, and with pass1 set to 1 for vertical lines, 2 for horizontal lines and 0
    ''' otherwise. After the dialog closes (pass1 -1 cancels), the values are turned back into
    ''' pixels, skipping width for vertical lines and height for horizontal ones, then clamped to
    ''' the work area.
    ''' </summary>
    Private Sub tool_location_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_location.Click
        Dim pos As Integer
        Dim Object_type As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            pass1 = 0
            Object_type = 0
            If ObjectArray(pos).Tag.ToString = "VLINE" Then
                pass1 = 1
                Object_type = 1
            End If
            If ObjectArray(pos).Tag.ToString = "HLINE" Then
                pass1 = 2
                Object_type = 2
            End If
            pass_1 = System.Math.Round(ObjectArray(pos).Left * 0.264583333 / 10 + Custom.left_margin, 2)
            pass_2 = System.Math.Round(ObjectArray(pos).Top * 0.264583333 / 10 + Custom.Top_margin, 2)
            pass_3 = System.Math.Round(ObjectArray(pos).Width * 0.264583333 / 10, 2)
            pass_4 = System.Math.Round(ObjectArray(pos).Height * 0.264583333 / 10, 2)
            Custom_Location.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            ' This reverses Get_coordiates. With a left margin of 1, an entry of 3.65 gives (2.65
            ' / 0.264583333) * 10, about 100.16, which is stored as 100.
            ObjectArray(pos).Left = ((pass_1 - Custom.left_margin) / 0.264583333) * 10
            ObjectArray(pos).Top = ((pass_2 - Custom.Top_margin) / 0.264583333) * 10
            If Object_type <> 1 Then
                ObjectArray(pos).Width = (pass_3 / 0.264583333) * 10
            End If
            If Object_type <> 2 Then
                ObjectArray(pos).Height = (pass_4 / 0.264583333) * 10
            End If
            ' The top-left clamps run before the far-edge clamps, so an item larger than the area
            ' ends with its far edge flush and a negative Left or Top.
            If ObjectArray(pos).Top < 0 Then
                ObjectArray(pos).Top = 0
            End If
            If ObjectArray(pos).Left < 0 Then
                ObjectArray(pos).Left = 0
            End If
            'keeps the object from being removed from the area
            If ObjectArray(pos).Left + ObjectArray(pos).Width > Work_Area.Width Then
                ObjectArray(pos).Left = Work_Area.Width - ObjectArray(pos).Width
            End If
            If ObjectArray(pos).Top + ObjectArray(pos).Height > Work_Area.Height Then
                ObjectArray(pos).Top = Work_Area.Height - ObjectArray(pos).Height
            End If
            Call Get_coordiates(pos)
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Location", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected label to the alignment dialog through memory_object. A non-zero pass1
    ''' from the dialog is kept in memory_active.
    ''' </summary>
    Private Sub Tool_Alignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Alignment.Click
        Dim pos As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            memory_object = ObjectArray(pos)
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then
                Exit Sub
            End If
            memory_active = pass1
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Alignment", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected item's properties: its record is copied into Objects(160), pass1 = 160
    ''' names that slot, and the dialog matching the Tag opens. After it closes the copy is written
    ''' back, and when pass2 is 0 the colour memory (and, for labels and data objects, the font and
    ''' text colour) is refreshed. Objects(160).status is reset to 0 at the end.
    ''' </summary>
    Private Sub btn_properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_properties.Click
        Dim pos As Integer
        Dim Error_state As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub
            End If
            CursorBusy()
            pass1 = 160
            Call Copy_object_values_to_160(pos)

            Select Case ObjectArray(pos).Tag.ToString
                Case "VLINE"
                    ' pass2 is set to 1 or 2 for the line dialog and is read again after it
                    ' closes.
                    pass2 = 1
                    Dim PropertiesNF As New Custom_Properties_Line
                    PropertiesNF.ShowDialog()
                    Call Copy_object_values_back(pos)
                    If pass2 = 0 Then
                        Third_Level_Background_Colour_Memory(pos) = Header_Objects(pos + Current_Header_Objects_lowerbound).ForColor
                    End If
                Case "HLINE"
                    pass2 = 2
                    Dim PropertiesNF As New Custom_Properties_Line
                    PropertiesNF.ShowDialog()
                    Call Copy_object_values_back(pos)
                    If pass2 = 0 Then
                        Third_Level_Background_Colour_Memory(pos) = Header_Objects(pos + Current_Header_Objects_lowerbound).ForColor
                    End If
                Case "FRAME"
                    Dim PropertiesNF As New Custom_Properties_Frame
                    PropertiesNF.ShowDialog()

                    Call Copy_object_values_back(pos)

                    If pass2 = 0 Then
                        Third_Level_Background_Colour_Memory(pos) = Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor
                    End If
                Case "LABEL"
                    ' pass3 is set to True before the label dialog opens.
                    pass3 = True
                    Dim PropertiesNF As New Custom_Properties_Label
                    PropertiesNF.ShowDialog()

                    Call Copy_object_values_back(pos)
                    ' Label text is reapplied whatever pass2 comes back as.
                    ObjectArray(pos).Text = Header_Objects(pos + Current_Header_Objects_lowerbound).Label_text
                    If pass2 = 0 Then
                        Call Reset_Header_Text_Properties(pos, Header_Objects, ObjectArray)
                        Third_Level_Background_Colour_Memory(pos) = Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor
                    End If
                Case Else
                    ' Data objects with Tag 1, 2 or 4 use the object dialog. Tag 3 opens the logo
                    ' dialog with pass3 set to the band, and nothing is copied back for it here.
                    Error_state = Val(ObjectArray(pos).Tag.ToString)
                    Select Case Error_state
                        Case 1, 2, 4
                            pass2 = 0
                            Dim PropertiesNF As New Custom_Properties_Object
                            PropertiesNF.ShowDialog()

                            Call Copy_object_values_back(pos)

                            If pass2 = 0 Then
                                Third_Level_Background_Colour_Memory(pos) = Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor
                                Call Reset_Header_Text_Properties(pos, Header_Objects, ObjectArray)
                            End If
                        Case 3
                            pass3 = Report_Mode
                            Dim PropertiesNF As New Custom_Properties_Logo
                            PropertiesNF.ShowDialog()
                    End Select


            End Select
100:        Call Return_Focus_To_object()

            Objects(160).status = 0
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Properties", ex, PassString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every stored field of the slot, geometry included, into the scratch record
    ''' Objects(160) that the property dialogs edit.
    ''' </summary>
    Public Sub Copy_object_values_to_160(ByVal pos As Integer)
        Objects(160).status = Header_Objects(pos + Current_Header_Objects_lowerbound).status
        Objects(160).Height = Header_Objects(pos + Current_Header_Objects_lowerbound).Height
        Objects(160).width = Header_Objects(pos + Current_Header_Objects_lowerbound).width
        Objects(160).Top = Header_Objects(pos + Current_Header_Objects_lowerbound).Top
        Objects(160).Left = Header_Objects(pos + Current_Header_Objects_lowerbound).Left
        Objects(160).Zorder = Header_Objects(pos + Current_Header_Objects_lowerbound).Zorder
        Objects(160).ForColor = Header_Objects(pos + Current_Header_Objects_lowerbound).ForColor
        Objects(160).FillColor = Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor
        Objects(160).Font = Header_Objects(pos + Current_Header_Objects_lowerbound).Font
        Objects(160).Font_Size = Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Size
        Objects(160).Font_Bold = Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Bold
        Objects(160).Font_Italic = Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Italic
        Objects(160).Font_Underline = Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Underline
        Objects(160).Font_Alignment = Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Alignment
        Objects(160).Line_weight = Header_Objects(pos + Current_Header_Objects_lowerbound).Line_weight
        Objects(160).Label_text = Header_Objects(pos + Current_Header_Objects_lowerbound).Label_text
        Objects(160).Can_Grow = Header_Objects(pos + Current_Header_Objects_lowerbound).Can_Grow
        Objects(160).Can_Shrink = Header_Objects(pos + Current_Header_Objects_lowerbound).Can_Shrink
    End Sub
    ''' <summary>
    ''' Reverses Copy_object_values_to_160, writing the whole record back from Objects(160),
    ''' geometry included.
    ''' </summary>
    Public Sub Copy_object_values_back(ByVal pos As Integer)
        Header_Objects(pos + Current_Header_Objects_lowerbound).status = Objects(160).status
        Header_Objects(pos + Current_Header_Objects_lowerbound).Height = Objects(160).Height
        Header_Objects(pos + Current_Header_Objects_lowerbound).width = Objects(160).width
        Header_Objects(pos + Current_Header_Objects_lowerbound).Top = Objects(160).Top
        Header_Objects(pos + Current_Header_Objects_lowerbound).Left = Objects(160).Left
        Header_Objects(pos + Current_Header_Objects_lowerbound).Zorder = Objects(160).Zorder
        Header_Objects(pos + Current_Header_Objects_lowerbound).ForColor = Objects(160).ForColor
        Header_Objects(pos + Current_Header_Objects_lowerbound).FillColor = Objects(160).FillColor
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font = Objects(160).Font
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Size = Objects(160).Font_Size
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Bold = Objects(160).Font_Bold
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Italic = Objects(160).Font_Italic
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Underline = Objects(160).Font_Underline
        Header_Objects(pos + Current_Header_Objects_lowerbound).Font_Alignment = Objects(160).Font_Alignment
        Header_Objects(pos + Current_Header_Objects_lowerbound).Line_weight = Objects(160).Line_weight
        Header_Objects(pos + Current_Header_Objects_lowerbound).Label_text = Objects(160).Label_text
        Header_Objects(pos + Current_Header_Objects_lowerbound).Can_Grow = Objects(160).Can_Grow
        Header_Objects(pos + Current_Header_Objects_lowerbound).Can_Shrink = Objects(160).Can_Shrink
    End Sub
    ''' <summary>
    ''' Moves the selected item up one pixel, stopping at 0, then refreshes the readout and focus.
    ''' </summary>
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        Dim pos As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Top = ObjectArray(pos).Top - 1
            If ObjectArray(pos).Top < 0 Then
                ObjectArray(pos).Top = 0
            End If
            Call Get_coordiates(pos)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Up", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected item right one pixel, stopping when its right edge meets the work area's
    ''' width.
    ''' </summary>
    Private Sub Btn_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_right.Click
        Dim pos As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Left = ObjectArray(pos).Left + 1
            If ObjectArray(pos).Left + ObjectArray(pos).Width > Work_Area.Width Then
                ObjectArray(pos).Left = Work_Area.Width - ObjectArray(pos).Width
            End If
            Call Get_coordiates(pos)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Right", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected item down one pixel, stopping when its bottom edge meets the work area's
    ''' height.
    ''' </summary>
    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click
        Dim pos As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Top = ObjectArray(pos).Top + 1
            If ObjectArray(pos).Top + ObjectArray(pos).Height > Work_Area.Height Then
                ObjectArray(pos).Top = Work_Area.Height - ObjectArray(pos).Height
            End If
            Call Get_coordiates(pos)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Down", ex, PassString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected item left one pixel, stopping at 0.
    ''' </summary>
    Private Sub Btn_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_left.Click
        Dim pos As Integer
        Try
            pos = Current_object()
            If pos = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(pos).Left = ObjectArray(pos).Left - 1
            If ObjectArray(pos).Left < 0 Then
                ObjectArray(pos).Left = 0
            End If
            Call Get_coordiates(pos)
            Call Return_Focus_To_object()
        Catch ex As Exception
            Dim PassString As String = ""
            err("Custom Report Left", ex, PassString, 0)
        End Try
    End Sub

    Private Sub Header1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header1.Click

    End Sub

    Private Sub Header2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header2.Click

    End Sub

End Class
