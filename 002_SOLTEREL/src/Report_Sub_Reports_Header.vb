' Provides the designer window for the header band of one sub report. Twenty-five designer labels
' act as text labels, vertical and horizontal lines and frames, and the user adds, moves, resizes,
' restacks and edits them on a scrollable, gridded work page. On load, the sizes and the can-grow
' setting come from the owning Report_Sub_Reports form, and each active entry of
' Sub_Header_objects in the row Current_Sub_Active is copied onto its label; on closing, positions
' and sizes are copied back. The selected object is the one whose BackColor is Aqua, and every
' toolbar action finds it that way; edits set Custom_Change and pass values to dialogs through
' shared pass variables.
Imports Custom_Report.Custom_Structure
Imports Custom_Report.Startup_Shutdown

Public Class Report_Sub_Reports_Header
    Dim Report_Mode As Integer ' 1 active, 2 deactive, 3 view
    ''' <summary>
    ''' Holds True once the form has been shown; the check-box handlers ignore changes before then,
    ''' and Load skips its one-time setup when it is already set.
    ''' </summary>
    Dim loaded As Integer

    ''' <summary>
    ''' Writes the editor state back before the form goes: the two check boxes go into slot 0 of
    ''' Sub_Objects for the active sub report, and every one of the 25 label slots, active or not,
    ''' has its on-screen Top, Left, Height and Width stored in Sub_Header_objects.
    ''' </summary>
    Private Sub Report_Header_Footer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Any exception is passed to Error_Control.err, so a failure here skips the rest of
            ' the copy and the Dispose call.
            Sub_Objects(Current_Sub_Active, 0).Can_Shrink = can_shrink.Checked
            Sub_Objects(Current_Sub_Active, 0).Can_Grow = can_grow.Checked
            ' Positions are taken from the controls, not from the store, because dragging, arrow
            ' keys and the location dialog all move only the labels.
            For count1 = 0 To UBound(ObjectArray) ' store object values
                Sub_Header_objects(Current_Sub_Active, count1).Top = ObjectArray(count1).Top
                Sub_Header_objects(Current_Sub_Active, count1).Left = ObjectArray(count1).Left
                Sub_Header_objects(Current_Sub_Active, count1).Height = ObjectArray(count1).Height
                Sub_Header_objects(Current_Sub_Active, count1).width = ObjectArray(count1).Width
            Next
            MyBase.Dispose()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header closing", ex, ErrString)
        End Try
    End Sub
    ''' <summary>
    ''' Plain pixel geometry record, used to remember each label's designer-time size and position.
    ''' </summary>
    Structure Dimensions
        Dim Height As Integer
        Dim width As Integer
        Dim Top As Integer
        Dim Left As Integer
    End Structure
    ''' <summary>
    ''' Panning state for dragging the empty work area: page_move_active is set between mouse down
    ''' and up, the two memory positions hold the last mouse point, and page_moving blocks re-entry
    ''' while a scroll step is being drawn.
    ''' </summary>
    Dim page_move_active As Integer
    Dim Xmouse_memory_position As Integer
    Dim Ymouse_memory_position As Integer
    Dim page_moving As Integer

    ''' <summary>
    ''' Starting offsets for the next new vertical line, horizontal line, frame and label; each add
    ''' button steps its own value so that new objects do not land exactly on top of each other.
    ''' </summary>
    Dim vline_start_pos As Integer
    Dim Hline_start_pos As Integer
    Dim frame_start_pos As Integer
    Dim label_start_pos As Integer
    ''' <summary>
    ''' Geometry of each label as the designer laid it out, captured in setup_objects and reused as
    ''' the default size when a slot is turned into a new object.
    ''' </summary>
    Dim Object_start(24) As Dimensions

    ''' <summary>
    ''' Slots 0 to 24 map to the labels Header1 to Header25; each label's Tag ("LABEL", "VLINE",
    ''' "HLINE" or "FRAME") fixes what kind of object that slot can hold, and the slot index is also
    ''' the index into Sub_Header_objects.
    ''' </summary>
    Dim ObjectArray(24) As Label

    Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it,
        ' so the pair brackets the designer-built controls.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Copies page and work-area sizes from the owning Report_Sub_Reports form, so the owner must
    ''' be set and must be of that type; otherwise the cast throws and the error trap reports it.
    ''' </summary>
    Private Sub Report_Header_Footer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caption uses the owner's selected sub report, so Available_Subs must have a
            ' selection when this form opens.
            Text = CType(Owner, Report_Sub_Reports).Available_Subs.SelectedItem.ToString + " Sub Report Header"
            Work_page.Width = CType(Owner, Report_Sub_Reports).Work_page.Width
            Work_page.Height = CType(Owner, Report_Sub_Reports).Work_page.Height

            Work_Area.Left = CType(Owner, Report_Sub_Reports).Work_Area.Left
            Work_Area.Top = CType(Owner, Report_Sub_Reports).Work_Area.Top
            Work_Area.Left = CType(Owner, Report_Sub_Reports).Work_Area.Left
            Work_Area.Width = CType(Owner, Report_Sub_Reports).Work_Area.Width
            ' The header area is sized to the owner's Sub1 band by default and is only widened to
            ' the owner's full work-area height when can grow is ticked, as the check below does.
            Work_Area.Height = CType(Owner, Report_Sub_Reports).Sub1.Height

            ' Setting these check boxes fires their CheckedChanged handlers, but those return at
            ' once because loaded is still False here.
            can_shrink.Checked = Sub_Objects(Current_Sub_Active, 0).Can_Shrink
            can_grow.Checked = Sub_Objects(Current_Sub_Active, 0).Can_Grow

            If can_grow.Checked = True Then
                Work_Area.Height = CType(Owner, Report_Sub_Reports).Work_Area.Height
            Else
                Work_Area.Height = CType(Owner, Report_Sub_Reports).Sub1.Height
            End If

            ' Set_Custom_Scroll_Bars sets up the scroll bars for the page first, and the extra 100
            ' is added after it so that the page can scroll a little further down.
            Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

            V_Scroll.Maximum += 100 ' as work page is being made bigger
            ' In mode 3 the view starts scrolled to the bottom; V_Scroll_Scroll is called by hand
            ' because setting Value in code does not raise the Scroll event.
            If Report_Mode = 3 Then
                V_Scroll.Value = V_Scroll.Maximum
                V_Scroll_Scroll(sender, Dummy)
            End If

            ' Everything after this point runs only once per form, so repeated loads do not
            ' rebuild the label slots.
            If loaded = True Then Exit Sub

            LoadHelp(Me)
            ' Object_start and the colour memory are resized to Max_sub_header_objects before
            ' setup_objects fills Object_start, so this ReDim must come first; it also clears any
            ' earlier contents.
            ReDim Object_start(Max_sub_header_objects)

            ReDim Third_Level_Background_Colour_Memory(Max_sub_header_objects)
            setup_objects()

            ' Needs ObjectArray filled by setup_objects, because it reads each label's Tag and
            ' writes into the labels.
            load_in_Header_object_setup()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header load", ex, ErrString)
        End Try

    End Sub
    ''' <summary>
    ''' Copies each active entry of Sub_Header_objects for Current_Sub_Active onto its label,
    ''' colours it by kind, then restacks the labels from their stored Zorder values and pulls any
    ''' stray object back inside the work area.
    ''' </summary>
    Sub load_in_Header_object_setup()
        Dim Zoc1 As Integer
        Try
            Dim count1, count As Integer
            For count = 0 To UBound(ObjectArray)
                ' Inactive slots are left as the designer made them, so their labels keep their
                ' design-time visibility and geometry.
                If Sub_Header_objects(Current_Sub_Active, count).status = True Then
                    ' A line is drawn as a filled label, so its line colour (ForColor) is put in
                    ' the colour memory and painted as the label's background.
                    If ObjectArray(count).Tag.ToString = "VLINE" Or ObjectArray(count).Tag.ToString = "HLINE" Then
                        Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).ForColor
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If

                    ObjectArray(count).Top = Sub_Header_objects(Current_Sub_Active, count).Top
                    ObjectArray(count).Left = Sub_Header_objects(Current_Sub_Active, count).Left
                    ObjectArray(count).Height = Sub_Header_objects(Current_Sub_Active, count).Height
                    ObjectArray(count).Width = Sub_Header_objects(Current_Sub_Active, count).width

                    ' Labels take their text, fore colour and font from the store, and their fill
                    ' colour becomes the background.
                    If ObjectArray(count).Tag.ToString = "LABEL" Then
                        ObjectArray(count).Text = Sub_Header_objects(Current_Sub_Active, count).Label_text
                        Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).FillColor
                        Reset_Header_Text_Properties(count, Header_Objects, ObjectArray)
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If

                    ' A frame's fill colour is shown as its background; a Transparent fill is
                    ' painted white by Fill_Background_Colour.
                    If ObjectArray(count).Tag.ToString = "FRAME" Then
                        Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).FillColor
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If
                    ObjectArray(count).Visible = True
                End If
            Next count

            ' REBUILD Z-ORDER

            Z_Order.Items.Clear()
            For count1 = 0 To UBound(ObjectArray)
                If Sub_Header_objects(Current_Sub_Active, count1).status = True Then
                    ' Explicit Zorder values are offset by 100000 before being handed to ListBuild
                    ' with the slot index; for example stored orders 3 and 999999 give keys 100003
                    ' and 1099999.
                    If Sub_Header_objects(Current_Sub_Active, count1).Zorder > -1 Then Zoc1 = Sub_Header_objects(Current_Sub_Active, count1).Zorder + 100000
                    ListBuild(Z_Order, Zoc1, count1)
                End If
            Next

            'REBUILD Z-ORDER AND load in
            For count1 = Z_Order.Items.Count - 1 To 0 Step -1
                ' Walking the list backwards means the entry at list position 0 receives
                ' BringToFront last and so ends on top; ListItemD turns each list position back
                ' into a slot index.
                ObjectArray(ListItemD(Z_Order, count1)).BringToFront()
            Next

            check_all_objects_fit()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header load in data", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Pulls an active object back inside the work area only when its top-left corner lies beyond
    ''' an edge. For example, with a work area 600 pixels wide, a label at Left 650 moves to Left
    ''' 500; an object that merely overhangs the edge is left alone.
    ''' </summary>
    Sub check_all_objects_fit()
        For count1 = 0 To UBound(ObjectArray)
            If Sub_Header_objects(Current_Sub_Active, count1).status = True Then
                If ObjectArray(count1).Left > Work_Area.Width Then ObjectArray(count1).Left = Work_Area.Width - 100
                If ObjectArray(count1).Top > Work_Area.Height Then ObjectArray(count1).Top = Work_Area.Height - 20
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works out a slot's background colour: a Transparent fill shows as White, otherwise the name
    ''' kept in Third_Level_Background_Colour_Memory is used, and an empty name also falls back to
    ''' White. The Objects argument is not read.
    ''' </summary>
    Sub Fill_Background_Colour(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        ' With On Error Resume Next, a bad slot index or missing label makes the assignment fail
        ' silently and leaves the colour unchanged.
        On Error Resume Next

        Dim colour As String
        If UCase(Sub_Header_objects(Current_Sub_Active, pos).FillColor) = "TRANSPARENT" Then
            colour = "White"
        Else
            colour = Third_Level_Background_Colour_Memory(pos)
        End If

        If Len(colour) = 0 Then colour = "White"
        ' Colour names are stored as text, so Color.FromName turns them back into a Color; "Black"
        ' and "White" are the names the add buttons store.
        Dim myColour As Color = Color.FromName(colour)

        ObjectArray(pos).backcolor = myColour

    End Sub

    ''' <summary>
    ''' Binds the 25 designer labels to slots 0 to 24; the order matters because slot numbers index
    ''' Sub_Header_objects and the colour memory.
    ''' </summary>
    Sub setup_objects()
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

        For count1 = 0 To UBound(ObjectArray)
            ' Each label gets a ResizeableControl_Header_footer_Reports helper that is given the
            ' work area, the page, this form, the whole label array and the toolbar controls and
            ' snap lines; the helper itself is not kept in a variable here.
            Dim myResize3 As New Work_Area_Class3.ResizeableControl_Header_footer_Reports(ObjectArray(count1), Work_Area, Work_page, Me, ObjectArray, Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H)
            ' The designer geometry is recorded after each label is wired up, and the add buttons
            ' later copy these heights and widths when a slot is turned into a new object.
            Object_start(count1).Height = ObjectArray(count1).Height
            Object_start(count1).Left = ObjectArray(count1).Left
            Object_start(count1).Top = ObjectArray(count1).Top
            Object_start(count1).width = ObjectArray(count1).Width
        Next
    End Sub

    ''' <summary>
    ''' Handles help keys first, then, if an object is selected, Delete asks to remove it and each
    ''' arrow key nudges it by one pixel. After any key the object is clamped so it sits fully
    ''' inside the work area.
    ''' </summary>
    Private Sub Report_Header_Footer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' With On Error Resume Next, any failure in these steps is skipped rather than reported.
        On Error Resume Next

        LoadHelpKey(e, Tag)

        ' Current_object finds the selection by its Aqua background; with nothing selected only
        ' the help key handling has run.
        Dim found As Integer = Current_object()
        If found = -1 Then Exit Sub

        If e.KeyCode = Keys.Delete Then btn_remove.PerformClick()

        If e.KeyCode = Keys.Down Then Custom_Change = True : ObjectArray(found).Top += 1
        If e.KeyCode = Keys.Up Then Custom_Change = True : ObjectArray(found).Top -= 1
        If e.KeyCode = Keys.Left Then Custom_Change = True : ObjectArray(found).Left -= 1
        If e.KeyCode = Keys.Right Then Custom_Change = True : ObjectArray(found).Left += 1

        If ObjectArray(found).Top < 0 Then ObjectArray(found).Top = 0
        If ObjectArray(found).Left < 0 Then ObjectArray(found).Left = 0

        ' Right and bottom clamps keep the whole object inside the area. For example, a 145 pixel
        ' wide label moved to Left 500 in a 600 pixel area is put back to Left 455.
        If ObjectArray(found).Left + ObjectArray(found).Width > Work_Area.Width Then ObjectArray(found).Left = Work_Area.Width - ObjectArray(found).Width
        If ObjectArray(found).Top + ObjectArray(found).Height > Work_Area.Height Then ObjectArray(found).Top = Work_Area.Height - ObjectArray(found).Height

        ' The coordinate readout is refreshed only while btn_remove is enabled, which
        ' Object_not_active turns off when nothing is active.
        If btn_remove.Enabled = True Then
            Get_coordiates(found)
        End If
    End Sub

    ''' <summary>
    ''' Moves the page up by the scroll value under a fixed ruler. For example, with Ruler.Top 25,
    ''' Ruler.Height 20 and Value 100, the page Top becomes -55. Other handlers call this directly
    ''' after changing Value in code.
    ''' </summary>
    Private Sub V_Scroll_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles V_Scroll.Scroll
        Try
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Vertical move", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Shifts both the page and the ruler left by the scroll value, starting just right of the
    ''' vertical scroll bar, so the ruler markings stay lined up with the page.
    ''' </summary>
    Private Sub H_Scroll_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles H_Scroll.Scroll
        Try
            Dim temp As Integer = (H_Scroll.Value * -1) + V_Scroll.Left + V_Scroll.Width
            Work_page.Left = temp
            Ruler.Left = temp
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Horizontal Move", ex, ErrString)
        End Try
    End Sub


    Private Sub Work_Area_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Work_Area.DoubleClick
    End Sub

    ''' <summary>
    ''' Pressing on the empty work area, not on an object, starts panning the page, and the cursor
    ''' shows the pan mode until the button is released.
    ''' </summary>
    Private Sub Work_Area_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseDown
        page_move_active = True
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = Cursors.NoMove2D
    End Sub

    ''' <summary>
    ''' While panning, each mouse move of more than one pixel scrolls the page a fixed step: 10
    ''' vertically and 5 horizontally, against the scroll maximum or down to 0. The last mouse point
    ''' is then stored, so the next move is measured from here.
    ''' </summary>
    Private Sub Work_Area_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseMove
        On Error Resume Next
        ' Application.DoEvents inside a step can deliver further MouseMove events; page_moving
        ' makes those return at once instead of scrolling again mid-step.
        If page_moving = True Then Exit Sub
        If page_move_active = True Then
            ' Dragging downwards raises the vertical value, which moves the page up; the step is
            ' taken only if it stays below Maximum.
            If Ymouse_memory_position < e.Y - 1 Then
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = True
                    V_Scroll.Value += 10
                    V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                End If
            End If

            If Ymouse_memory_position > e.Y + 1 Then
                ' Dragging upwards lowers the value by 10, or snaps it to 0 when a full step would
                ' reach 0 or below, so the page always returns exactly to its top.
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = True
                    V_Scroll.Value -= 10
                    V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                Else
                    page_moving = True
                    V_Scroll.Value = 0
                    V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                End If
            End If

            ' In the horizontal case, dragging left raises the value, and dragging right lowers it
            ' or snaps it to 0 in the same way as the vertical case.
            If Xmouse_memory_position > e.X + 1 Then
                If H_Scroll.Value + 5 < H_Scroll.Maximum Then
                    page_moving = True
                    H_Scroll.Value += 5
                    H_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                End If
            End If
            If Xmouse_memory_position < e.X - 1 Then
                If H_Scroll.Value - 5 > 0 Then
                    page_moving = True
                    H_Scroll.Value -= 5
                    H_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                Else
                    page_moving = True
                    H_Scroll.Value = 0
                    H_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = False
                End If
            End If
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Ending a drag clears both flags, so a page_moving left set by an error under On Error Resume
    ''' Next does not block the next pan.
    ''' </summary>
    Private Sub Work_Area_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseUp
        page_move_active = False
        page_moving = False
        Work_Area.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Draws the background grid in the style chosen by Grid_type (0 draws lines, 1 draws a dot
    ''' grid, 2 draws nothing), with a spacing of 38 pixels times a factor picked from
    ''' Grid_Spacing_amount. For example, setting 2 gives factor 1 and lines every 38 pixels, and
    ''' setting 0 gives every 9.5 pixels.
    ''' </summary>
    Private Sub Work_Area_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Work_Area.Paint
        On Error Resume Next

        Dim factor As Single

        '******  set up your grid spacing and type
        Select Case Grid_Spacing_amount
            Case 0 : factor = 0.25
            Case 1 : factor = 0.5
            Case 2 : factor = 1
            Case 3 : factor = 2
            Case 4 : factor = 3
            Case 5 : factor = 4
        End Select

        Dim count As Integer
        ' Wide areas get 201 lines each way instead of 101, so the grid reaches further. With
        ' factor 1 that covers 7600 pixels rather than 3800.
        If Work_Area.Width > 1850 Then count = 200 Else count = 100
        Select Case Grid_type
            Case 0 'DRAW GRID
                Dim mypen As New Pen(Color.LightBlue)

                For count1 = 0 To count
                    e.Graphics.DrawLine(mypen, count1 * (38 * factor), 0, count1 * (38 * factor), 38 * factor * count)
                Next count1

                For count2 = 0 To count
                    e.Graphics.DrawLine(mypen, 0, count2 * (38 * factor), 38 * factor * count, count2 * (38 * factor))
                Next count2
                ' The pen is disposed once both directions are drawn; case 1 creates no pen.
                mypen.Dispose()

            Case 1
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(38 * factor, 38 * factor), Color.Blue)


            Case 2 '' DO NOTHING
        End Select
    End Sub

    Private Sub Objects9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Scrolls the page 20 units per wheel event, down for a negative Delta and up for a positive
    ''' one, and snaps to the top instead of going below 0. It does nothing while the work area is
    ''' disabled, that is, while no objects are active.
    ''' </summary>
    Private Sub Report_Header_Footer_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        On Error Resume Next
        If Work_Area.Enabled = False Then Exit Sub
        If e.Delta < 0 Then
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value += 20
                V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                Application.DoEvents()
            End If
        End If
        If e.Delta > 0 Then
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value -= 20
                V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                Application.DoEvents()
            Else
                V_Scroll.Value = 0
                V_Scroll_Scroll(sender, CType(Dummy, ScrollEventArgs))
                Work_page.Refresh()
                Application.DoEvents()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shown comes after Load, so from here on the check-box handlers act on changes made by the
    ''' user.
    ''' </summary>
    Private Sub Report_Header_Footer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = True
    End Sub

    ''' <summary>
    ''' Turns the first free LABEL slot into a new label after asking for its text in
    ''' Custom_Label_Start. A Cancel there is signalled by pass1 being True and leaves the slot
    ''' free.
    ''' </summary>
    Private Sub btn_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_label.Click
        Try
            ' Start offsets run 2, 4, ... 22 over the first clicks; the next step passes 22 and
            ' wraps to 3, and later clicks then cycle 3, 5, ... 21.
            If label_start_pos = 0 Then
                label_start_pos = 2
            Else
                label_start_pos += 2
                If label_start_pos > 22 Then
                    label_start_pos = 3
                End If
            End If
            For count = 0 To UBound(ObjectArray)

                If ObjectArray(count).Tag.ToString = "LABEL" Then
                    ' A status of 0 marks a free slot; only the first free LABEL slot is used, and
                    ' the Exit Sub below stops the search.
                    If Sub_Header_objects(Current_Sub_Active, count).status = 0 Then
                        Custom_Label_Start.ShowDialog()
                        If pass1 = True Then Exit Sub
                        ' New labels start black on transparent, Arial 10 regular, left aligned,
                        ' with Zorder -1, which is the value send-to-front uses.
                        Sub_Header_objects(Current_Sub_Active, count).ForColor = "Black"
                        Sub_Header_objects(Current_Sub_Active, count).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(count) = "Transparent"
                        Sub_Header_objects(Current_Sub_Active, count).status = True
                        Sub_Header_objects(Current_Sub_Active, count).Zorder = -1
                        Sub_Header_objects(Current_Sub_Active, count).Font_Size = 10
                        Sub_Header_objects(Current_Sub_Active, count).Font_Bold = 0
                        Sub_Header_objects(Current_Sub_Active, count).Font_Italic = 0
                        Sub_Header_objects(Current_Sub_Active, count).Font_Underline = 0
                        Sub_Header_objects(Current_Sub_Active, count).Font_Alignment = 0
                        Sub_Header_objects(Current_Sub_Active, count).Label_text = PassA
                        ObjectArray(count).Text = PassA
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Top = ObjectArray(count).Top
                        ObjectArray(count).Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)

                        ' The new label lands at the same value for Left and Top, so labels step
                        ' diagonally, and is sized 145 by 20 pixels.
                        ObjectArray(count).Left = label_start_pos
                        ObjectArray(count).Top = label_start_pos

                        ObjectArray(count).Width = 145
                        ObjectArray(count).Height = 20
                        ' The transparent fill is shown as white, matching what
                        ' Fill_Background_Colour paints.
                        ObjectArray(count).BackColor = Color.White
                        ObjectArray(count).Visible = True
                        ObjectArray(count).BringToFront()
                        ' Renumbers all active objects so their stored Zorder matches the list
                        ' order; it also enables the work area and scroll bars, since at least one
                        ' object is now active.
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True

                        Exit Sub
                    End If
                End If
            Next

            ' Reached only when every LABEL slot is already in use, or when there are no LABEL
            ' slots.
            MsgBox("No more labels can be added to this area", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report sub  header Label", ex, ErrString)
        End Try

    End Sub

    ''' <summary>
    ''' Turns the first free VLINE slot into a black vertical line at Top 2, with its designer
    ''' height and its Left taken from vline_start_pos. That value runs 2, 22, ... 182, then wraps
    ''' to 15 and cycles 15, 35, ... 195.
    ''' </summary>
    Private Sub btn_Vline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vline.Click
        Try
            If vline_start_pos = 0 Then
                vline_start_pos = 2
            Else
                vline_start_pos += 20
                If vline_start_pos > 200 Then
                    vline_start_pos = 15
                End If
            End If
            For count = 0 To UBound(ObjectArray)

                If ObjectArray(count).Tag.ToString = "VLINE" Then
                    If Sub_Header_objects(Current_Sub_Active, count).status = 0 Then
                        Sub_Header_objects(Current_Sub_Active, count).status = True
                        Sub_Header_objects(Current_Sub_Active, count).Line_weight = 0
                        Sub_Header_objects(Current_Sub_Active, count).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(count) = "Black"
                        ' Lines and frames get Zorder 999999 and SendToBack, so new shapes sit
                        ' behind labels both on screen and in the renumbered order.
                        Sub_Header_objects(Current_Sub_Active, count).Zorder = 999999
                        ObjectArray(count).Top = 2
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = vline_start_pos
                        ' The colour memory is set to "Black" above so that later repaints from
                        ' the store keep the line black.
                        ObjectArray(count).BackColor = Color.Black
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next

            MsgBox("No more vertical lines can be added to this area", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header V Line", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the first free HLINE slot into a black horizontal line at Left 20 with its designer
    ''' height. Its Top comes from Hline_start_pos, which is 5 on the first click and then
    ''' alternates 15, 7, 17, 7, 17 because any value above 20 wraps to 7.
    ''' </summary>
    Private Sub btn_Hline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Hline.Click
        Try
            If Hline_start_pos = 0 Then
                Hline_start_pos = 5

            Else
                Hline_start_pos += 10
                If Hline_start_pos > 20 Then
                    Hline_start_pos = 7
                End If
            End If

            For count = 0 To UBound(ObjectArray)

                If ObjectArray(count).Tag.ToString = "HLINE" Then
                    If Sub_Header_objects(Current_Sub_Active, count).status = 0 Then
                        Sub_Header_objects(Current_Sub_Active, count).status = True
                        Sub_Header_objects(Current_Sub_Active, count).Line_weight = 0
                        Sub_Header_objects(Current_Sub_Active, count).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(count) = "Black"
                        Sub_Header_objects(Current_Sub_Active, count).Zorder = 999999
                        ObjectArray(count).Top = Hline_start_pos
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = 20
                        ObjectArray(count).BackColor = Color.Black
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next

            MsgBox("No more horizontal lines can be added to this area", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header H Line", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the first free FRAME slot into a frame with its designer width and height, placed on a
    ''' diagonal. The offset runs 2, 7, 12, 17, 22, then wraps to 4 and cycles 4, 9, 14, 19, 24.
    ''' </summary>
    Private Sub Btn_Border_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Border.Click
        Try
            If frame_start_pos = 0 Then
                frame_start_pos = 2
            Else
                frame_start_pos += 5
                If frame_start_pos > 25 Then
                    frame_start_pos = 4
                End If
            End If
            For count = 0 To UBound(ObjectArray)
                If ObjectArray(count).Tag.ToString = "FRAME" Then
                    If Sub_Header_objects(Current_Sub_Active, count).status = 0 Then
                        Sub_Header_objects(Current_Sub_Active, count).status = True
                        Sub_Header_objects(Current_Sub_Active, count).Line_weight = 0
                        Sub_Header_objects(Current_Sub_Active, count).ForColor = "Black"
                        ' The Transparent fill is stored in both the object and the colour memory,
                        ' and the frame is shown white on screen.
                        Sub_Header_objects(Current_Sub_Active, count).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(count) = "Transparent"
                        Sub_Header_objects(Current_Sub_Active, count).Zorder = 999999
                        ObjectArray(count).Top = frame_start_pos
                        ObjectArray(count).Width = Object_start(count).width
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = frame_start_pos
                        ObjectArray(count).BackColor = Color.White
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next

            MsgBox("No more frames can be added to this area", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header Frame", ex, ErrString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies a label's stored text colour and font to its control; an empty colour name falls
    ''' back to Black. Set_Font receives the font name, size, bold, italic, underline and alignment.
    ''' The Objects argument is not read.
    ''' </summary>
    Sub Reset_Header_Text_Properties(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        On Error Resume Next
        Dim colour As String = Sub_Header_objects(Current_Sub_Active, pos).ForColor

        If Len(colour) = 0 Then colour = "Black"
        Dim myColour As Color = Color.FromName(colour)

        ObjectArray(pos).ForeColor = myColour


        Set_Font(ObjectArray(pos), Sub_Header_objects(Current_Sub_Active, pos).Font, Sub_Header_objects(Current_Sub_Active, pos).Font_Size, Sub_Header_objects(Current_Sub_Active, pos).Font_Bold, Sub_Header_objects(Current_Sub_Active, pos).Font_Italic, Sub_Header_objects(Current_Sub_Active, pos).Font_Underline, -1, Sub_Header_objects(Current_Sub_Active, pos).Font_Alignment)
    End Sub

    ''' <summary>
    ''' Shows the selected object's position in the readout: each pixel value is multiplied by
    ''' 0.264583333, divided by 10, offset by the report margin and rounded to 2 places. For
    ''' example, Top 100 with Top_margin 1 gives 3.65 and Y:3.65.
    ''' </summary>
    Sub Get_coordiates(ByVal pos As Integer)
        Dim co_vert As Single = CType(ObjectArray(pos).Top * 0.264583333 / 10 + Custom.Top_margin, Single)
        Dim co_horiz As Single = CType(ObjectArray(pos).Left * 0.264583333 / 10 + Custom.left_margin, Single)
        co_vert = Math.Round(co_vert, 2)
        co_horiz = Math.Round(co_horiz, 2)
        Co_ordinate_label.Text = "X:" + CStr(co_horiz) + " Y:" + CStr(co_vert)
    End Sub
    ''' <summary>
    ''' Disables every toolbar control that needs a selected object and clears the coordinate
    ''' readout; it is used after an object is removed.
    ''' </summary>
    Sub Object_not_active()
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
    ''' The selection is marked only by an Aqua background, so this returns the first slot painted
    ''' Aqua, or -1 when none is. Any code that paints a label Aqua therefore selects it for every
    ''' toolbar action.
    ''' </summary>
    Function Current_object() As Integer
        For count = 0 To UBound(ObjectArray)
            If ObjectArray(count).BackColor = Color.Aqua Then Current_object = count : Exit Function
        Next
        Current_object = -1
    End Function

    ''' <summary>
    ''' Rebuilds the Z_Order list from all active objects, then stores each object's list position
    ''' (0, 1, 2, ...) as its new Zorder. Keys are Zorder plus 100000, or -1 for objects marked
    ''' Zorder -1. For example, orders -1, 3 and 1000 give keys -1, 100003 and 101000.
    ''' </summary>
    Sub Organise_SetZorder()
        ' build fresh zorder
        Z_Order.Items.Clear()
        ' fnt ends True if any object is active and is then used to enable or disable the editing
        ' area.
        Dim fnt As Integer = False
        Dim Zoc As Integer
        For count = 0 To UBound(ObjectArray)
            If Sub_Header_objects(Current_Sub_Active, count).status = True Then
                fnt = True
                If Sub_Header_objects(Current_Sub_Active, count).Zorder > -1 Then Zoc = Sub_Header_objects(Current_Sub_Active, count).Zorder + 100000 Else Zoc = -1
                ListBuild(Z_Order, Zoc, count)
            End If
        Next
        Dim zo As Integer = 0

        For count = 0 To Z_Order.Items.Count - 1
            Sub_Header_objects(Current_Sub_Active, ListItemD(Z_Order, count)).Zorder = zo
            zo += 1
        Next
        Turn_Object_Control_on_off(fnt)
    End Sub
    Sub Return_Focus_To_object()
        For count = 0 To UBound(ObjectArray)
            If ObjectArray(count).BackColor = Color.Aqua Then ObjectArray(count).Focus() : Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Enables or disables scrolling and the work area together; when disabled, the area turns
    ''' WhiteSmoke and the readout is cleared, which shows that there is nothing left to edit.
    ''' </summary>
    Sub Turn_Object_Control_on_off(ByVal fnt As Integer)
        V_Scroll.Enabled = fnt
        H_Scroll.Enabled = fnt
        Work_Area.Enabled = fnt
        If fnt = 0 Then Work_Area.BackColor = Color.WhiteSmoke : Co_ordinate_label.Text = "" Else Work_Area.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Removes the selected object after a Yes/No confirmation. The slot is marked free so the add
    ''' buttons can reuse it, and when no active object remains the work area is disabled.
    ''' </summary>
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Try

            Dim count As Integer = Current_object()
            If count = -1 Then
                MsgBox("Please select which object that you would like to remove first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            Dim answer As Integer = MsgBox("Please confirm that you wish to remove this object", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If answer = vbNo Then Exit Sub ' do nothing

            Custom_Change = True
            ' Painting the label white removes the Aqua selection mark, so Current_object no
            ' longer finds the hidden label.
            ObjectArray(count).BackColor = Color.White  ' deactivate the object
            ObjectArray(count).Visible = False
            Sub_Header_objects(Current_Sub_Active, count).status = False
            Co_ordinate_label.Text = ""
            Object_not_active()

            'check if all objects have been removed
            Dim test As Integer = False
            ' The answer variable is reused here as the loop counter; the scan stops at the first
            ' slot still active.
            For answer = 0 To UBound(ObjectArray)
                If Sub_Header_objects(Current_Sub_Active, answer).status = True Then test = True : Exit For
            Next
            If test = False Then Turn_Object_Control_on_off(test)
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Remove", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Resizes the header area when can grow changes: ticked uses the owner's full work-area
    ''' height, unticked returns to the owner's Sub1 height and pulls objects lying below it back
    ''' inside.
    ''' </summary>
    Private Sub can_grow_CheckedChanged(sender As Object, e As EventArgs) Handles can_grow.CheckedChanged
        If loaded = False Then Exit Sub
        If can_grow.Checked = True Then
            Work_Area.Height = CType(Owner, Report_Sub_Reports).Work_Area.Height
        Else
            Work_Area.Height = CType(Owner, Report_Sub_Reports).Sub1.Height
            check_all_objects_fit()
        End If
        Custom_Change = True
    End Sub

    ''' <summary>
    ''' Only flags the report as changed; the value itself is stored when the form closes.
    ''' </summary>
    Private Sub can_shrink_CheckedChanged(sender As Object, e As EventArgs) Handles can_shrink.CheckedChanged
        If loaded = False Then Exit Sub
        Custom_Change = True
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Brings the selected object to the front on screen and gives it Zorder -1, the lowest key,
    ''' before renumbering, so its stored order matches what is shown.
    ''' </summary>
    Private Sub tool_send_to_front_Click(sender As Object, e As EventArgs) Handles tool_send_to_front.Click

        Try
            Dim count As Integer = Current_object()
            If count = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(count).BringToFront()
            Sub_Header_objects(Current_Sub_Active, count).Zorder = -1     'send to front

            Organise_SetZorder()
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header sub Send to Front", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selected object behind the others and gives it Zorder 1000, a high key, before
    ''' renumbering; renumbering then replaces 1000 with the object's list position.
    ''' </summary>
    Private Sub tool_send_to_back_Click(sender As Object, e As EventArgs) Handles tool_send_to_back.Click
        Try
            Dim count As Integer = Current_object()
            If count = -1 Then
                MsgBox("Please select which object that you would like to send to the back", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(count).SendToBack()
            Sub_Header_objects(Current_Sub_Active, count).Zorder = 1000
            Organise_SetZorder()
            Return_Focus_To_object()

        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Send to Back", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens Custom_Location to edit the selected object's position and size in report units,
    ''' converting between pixels and those units both ways. Vertical lines keep their width and
    ''' horizontal lines keep their height.
    ''' </summary>
    Private Sub tool_location_Click(sender As Object, e As EventArgs) Handles tool_location.Click
        Try
            Dim count As Integer = Current_object()
            If count = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            ' Before the dialog, pass1 tells it the kind of object: 0 for a frame or label, 1 for
            ' a vertical line, 2 for a horizontal line. The dialog sets pass1 to True when
            ' cancelled.
            pass1 = 0
            ' store pass values to end points
            Dim line_object As Integer = 0
            If ObjectArray(count).Tag.ToString = "VLINE" Then pass1 = 1 : line_object = 1
            If ObjectArray(count).Tag.ToString = "HLINE" Then pass1 = 2 : line_object = 2
            ' Each value is the pixel value times 0.264583333 divided by 10, rounded to 2 places.
            ' Left and Top also add the report margins, while Width and Height have no margin.
            pass_1 = Math.Round(ObjectArray(count).Left * 0.264583333 / 10 + Custom.left_margin, 2)
            pass_2 = Math.Round(ObjectArray(count).Top * 0.264583333 / 10 + Custom.Top_margin, 2)
            pass_3 = Math.Round(ObjectArray(count).Width * 0.264583333 / 10, 2)
            pass_4 = Math.Round(ObjectArray(count).Height * 0.264583333 / 10, 2)

            Custom_Location.ShowDialog()
            If pass1 = True Then Exit Sub

            ' The inverse step: (value minus margin) divided by 0.264583333 times 10, rounded when
            ' it is stored as an integer pixel. For example, 3.65 with margin 1 gives about
            ' 100.16, so Left becomes 100.
            ObjectArray(count).Left = (pass_1 - Custom.left_margin) / 0.264583333 * 10 ' recalculate
            ObjectArray(count).Top = (pass_2 - Custom.Top_margin) / 0.264583333 * 10
            If line_object <> 1 Then ObjectArray(count).Width = pass_3 / 0.264583333 * 10
            If line_object <> 2 Then ObjectArray(count).Height = pass_4 / 0.264583333 * 10
            ' After resizing, the object is clamped so it lies fully inside the work area, in the
            ' same way as for arrow-key moves.
            If ObjectArray(count).Top < 0 Then ObjectArray(count).Top = 0
            If ObjectArray(count).Left < 0 Then ObjectArray(count).Left = 0

            If ObjectArray(count).Left + ObjectArray(count).Width > Work_Area.Width Then ObjectArray(count).Left = Work_Area.Width - ObjectArray(count).Width
            If ObjectArray(count).Top + ObjectArray(count).Height > Work_Area.Height Then ObjectArray(count).Top = Work_Area.Height - ObjectArray(count).Height

            Get_coordiates(count)
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report header sub Location", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the selected label to Custom_Alignment2 through memory_object; pass1 comes back False
    ''' when nothing is chosen, otherwise its value is stored in memory_active.
    ''' </summary>
    Private Sub Tool_Alignment_Click(sender As Object, e As EventArgs) Handles Tool_Alignment.Click
        Try
            Dim found As Integer = Current_object()
            If found = -1 Then  ' if no object found selected popup message and exit
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If
            memory_object = ObjectArray(found)
            Custom_Alignment2.ShowDialog()
            If pass1 = False Then Exit Sub
            memory_active = pass1
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report sub header Alignment", ex, ErrString)
        End Try
    End Sub
    ''' <summary>
    ''' Edits the selected object's properties in the dialog for its kind. The store entry is copied
    ''' into the scratch slot Objects(160), the dialog edits that slot, and the values are copied
    ''' back; pass2 equal to 0 afterwards leads to the colour memory being refreshed.
    ''' </summary>
    Private Sub btn_properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_properties.Click
        Try
            Dim count As Integer = Current_object()
            If count = -1 Then  ' if no object found selected popup message and exit
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If
            CursorBusy()
            ' Setting pass1 to 160 tells the property dialogs which entry of Objects to edit.
            pass1 = 160 ' pass array number for uniqueness ie just to go back and use this object 
            Copy_object_values_to_160(count)
            If ObjectArray(count).Tag.ToString = "VLINE" Then
                ' pass2 tells Custom_Properties_Line which kind of line it is editing: 1 for
                ' vertical and 2 for horizontal.
                pass2 = 1
                Call New Custom_Properties_Line().ShowDialog()
                Copy_object_values_back(count)
                ' For a line, the new line colour becomes the background colour memory, because
                ' lines are drawn as filled labels.
                If pass2 = 0 Then Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).ForColor

            ElseIf ObjectArray(count).Tag.ToString = "HLINE" Then
                pass2 = 2
                Call New Custom_Properties_Line().ShowDialog()
                Copy_object_values_back(count)
                If pass2 = 0 Then Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).ForColor

            ElseIf ObjectArray(count).Tag.ToString = "FRAME" Then
                Call New Custom_Properties_Frame().ShowDialog()
                Copy_object_values_back(count)
                If pass2 = 0 Then Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).FillColor

            ElseIf ObjectArray(count).Tag.ToString = "LABEL" Then
                ' pass3 is set to True before Custom_Properties_Label opens.
                pass3 = True
                Call New Custom_Properties_Label().ShowDialog()
                Copy_object_values_back(count)
                ' The label text is refreshed after every label dialog, but the font, fore colour
                ' and fill memory are refreshed only when pass2 is 0.
                ObjectArray(count).Text = Sub_Header_objects(Current_Sub_Active, count).Label_text
                If pass2 = 0 Then
                    Reset_Header_Text_Properties(count, Header_Objects, ObjectArray)
                    Third_Level_Background_Colour_Memory(count) = Sub_Header_objects(Current_Sub_Active, count).FillColor
                End If

            End If

100:
            Return_Focus_To_object()
            ' The scratch slot is marked inactive again once the edit is finished.
            Objects(160).status = False

        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Sub Report Header Properties", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every stored property of one slot into the scratch entry Objects(160).
    ''' Copy_object_values_back must move the same fields, or edits to a missing field would be
    ''' lost.
    ''' </summary>
    Sub Copy_object_values_to_160(ByVal pos As Integer)
        With Objects(160)
            .status = Sub_Header_objects(Current_Sub_Active, pos).status
            .Height = Sub_Header_objects(Current_Sub_Active, pos).Height
            .width = Sub_Header_objects(Current_Sub_Active, pos).width
            .Top = Sub_Header_objects(Current_Sub_Active, pos).Top
            .Left = Sub_Header_objects(Current_Sub_Active, pos).Left
            .Zorder = Sub_Header_objects(Current_Sub_Active, pos).Zorder
            .ForColor = Sub_Header_objects(Current_Sub_Active, pos).ForColor
            .FillColor = Sub_Header_objects(Current_Sub_Active, pos).FillColor
            .Font = Sub_Header_objects(Current_Sub_Active, pos).Font
            .Font_Size = Sub_Header_objects(Current_Sub_Active, pos).Font_Size
            .Font_Bold = Sub_Header_objects(Current_Sub_Active, pos).Font_Bold
            .Font_Italic = Sub_Header_objects(Current_Sub_Active, pos).Font_Italic
            .Font_Underline = Sub_Header_objects(Current_Sub_Active, pos).Font_Underline
            .Font_Alignment = Sub_Header_objects(Current_Sub_Active, pos).Font_Alignment
            .Line_weight = Sub_Header_objects(Current_Sub_Active, pos).Line_weight
            .Label_text = Sub_Header_objects(Current_Sub_Active, pos).Label_text
            .Can_Grow = Sub_Header_objects(Current_Sub_Active, pos).Can_Grow
            .Can_Shrink = Sub_Header_objects(Current_Sub_Active, pos).Can_Shrink
        End With
    End Sub

    ''' <summary>
    ''' The reverse of Copy_object_values_to_160: every field of Objects(160) overwrites the slot in
    ''' Sub_Header_objects for Current_Sub_Active, including status and Zorder.
    ''' </summary>
    Sub Copy_object_values_back(ByVal pos As Integer)
        With Objects(160)
            Sub_Header_objects(Current_Sub_Active, pos).status = .status
            Sub_Header_objects(Current_Sub_Active, pos).Height = .Height
            Sub_Header_objects(Current_Sub_Active, pos).width = .width
            Sub_Header_objects(Current_Sub_Active, pos).Top = .Top
            Sub_Header_objects(Current_Sub_Active, pos).Left = .Left
            Sub_Header_objects(Current_Sub_Active, pos).Zorder = .Zorder
            Sub_Header_objects(Current_Sub_Active, pos).ForColor = .ForColor
            Sub_Header_objects(Current_Sub_Active, pos).FillColor = .FillColor
            Sub_Header_objects(Current_Sub_Active, pos).Font = .Font
            Sub_Header_objects(Current_Sub_Active, pos).Font_Size = .Font_Size
            Sub_Header_objects(Current_Sub_Active, pos).Font_Bold = .Font_Bold
            Sub_Header_objects(Current_Sub_Active, pos).Font_Italic = .Font_Italic
            Sub_Header_objects(Current_Sub_Active, pos).Font_Underline = .Font_Underline
            Sub_Header_objects(Current_Sub_Active, pos).Font_Alignment = .Font_Alignment
            Sub_Header_objects(Current_Sub_Active, pos).Line_weight = .Line_weight
            Sub_Header_objects(Current_Sub_Active, pos).Label_text = .Label_text
            Sub_Header_objects(Current_Sub_Active, pos).Can_Grow = .Can_Grow
            Sub_Header_objects(Current_Sub_Active, pos).Can_Shrink = .Can_Shrink
        End With
    End Sub


    ''' <summary>
    ''' Moves the selected object up one pixel, stopping at the top edge, and updates the readout.
    ''' Unlike the arrow keys, only the edge being moved towards is checked.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        Try
            Dim found As Integer = Current_object()
            If found = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(found).Top -= 1
            If ObjectArray(found).Top < 0 Then ObjectArray(found).Top = 0
            Get_coordiates(found)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Up", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected object right one pixel, keeping its right edge inside the work area. For
    ''' example, a 145 pixel label in a 600 pixel area stops at Left 455.
    ''' </summary>
    Private Sub Btn_right_Click(sender As Object, e As EventArgs) Handles Btn_right.Click
        Try
            Dim found As Integer = Current_object()
            If found = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(found).Left += 1
            If ObjectArray(found).Left + ObjectArray(found).Width > Work_Area.Width Then ObjectArray(found).Left = Work_Area.Width - ObjectArray(found).Width
            Get_coordiates(found)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Right", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected object down one pixel, keeping its bottom edge inside the work area
    ''' height.
    ''' </summary>
    Private Sub Btn_down_Click(sender As Object, e As EventArgs) Handles Btn_down.Click
        Try
            Dim found As Integer = Current_object()
            If found = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(found).Top += 1
            If ObjectArray(found).Top + ObjectArray(found).Height > Work_Area.Height Then ObjectArray(found).Top = Work_Area.Height - ObjectArray(found).Height
            Get_coordiates(found)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Down", ex, ErrString)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected object left one pixel, stopping at Left 0, then returns focus to it so
    ''' arrow keys keep working.
    ''' </summary>
    Private Sub Btn_left_Click(sender As Object, e As EventArgs) Handles Btn_left.Click
        Try
            Dim found As Integer = Current_object()
            If found = -1 Then
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = True
            ObjectArray(found).Left -= 1
            If ObjectArray(found).Left < 0 Then ObjectArray(found).Left = 0
            Get_coordiates(found)
            Return_Focus_To_object()
        Catch ex As Exception                                                  'ERROR TRAP
            Dim ErrString As String = String.Empty
            Error_Control.err("Custom Report Left", ex, ErrString)
        End Try
    End Sub
End Class
