''' <summary>
''' Lets the user lay out a sub report's header section by placing pre-built designer labels, whose
''' Tag marks them as LABEL, VLINE, HLINE or FRAME objects, on a scrollable work area. Each label's
''' index in ObjectArray matches a slot in Sub_Section_Header_Objects, where status -1 means placed
''' and 0 means free, and adding an object claims the first free slot with the right tag. Load sizes
''' the page from the owning Report_Section_Sub_Reports form, binds the labels, then copies saved
''' geometry, colours and stacking onto them; closing writes the geometry back. The selected object
''' is found by its Aqua background, and the editing tools act on it.
''' </summary>
Public Class Report_Section_Sub_Header

    Dim Report_Mode As Integer 'controls whether the section is a header or trailer etc
    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1, so the can_grow and can_shrink handlers ignore
    ''' the CheckedChanged events that Load fires when it restores the saved settings.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 by a mouse press on the work area and cleared on release; while it is -1, mouse
    ''' movement drags the page.
    ''' </summary>
    Dim page_move_active As Integer
    ''' <summary>
    ''' Mouse position from the previous MouseMove (or the MouseDown); each drag step compares the
    ''' new position with it to decide the scroll direction.
    ''' </summary>
    Dim Xmouse_memory_position As Integer
    Dim Ymouse_memory_position As Integer
    ''' <summary>
    ''' Re-entry guard for the drag: it is -1 while a scroll step runs Application.DoEvents, so a
    ''' MouseMove raised during that pump returns at once instead of starting another step.
    ''' </summary>
    Dim page_moving As Integer
    Dim vline_start_pos As Integer     'start positions when creating objects
    Dim Hline_start_pos As Integer
    Dim frame_start_pos As Integer
    Dim label_start_pos As Integer
    ''' <summary>
    ''' Design-time size and position of each of the 25 labels, captured in setup_objects; the add
    ''' buttons use these as the default size when a free slot is brought into use.
    ''' </summary>
    Dim Object_start() As Dimensions = New Dimensions(24) {}
    ''' <summary>
    ''' The 25 designer labels Header1 to Header25; index n here is always paired with
    ''' Sub_Section_Header_Objects(n) and Third_Level_Background_Colour_Memory(n).
    ''' </summary>
    Dim ObjectArray() As Label = New Label(24) {}
    ''' <summary>
    ''' Plain size and position record; kept separate from the Label so the designer values survive
    ''' later moves and resizes.
    ''' </summary>
    Public Structure Dimensions
        Dim Height As Integer
        Dim width As Integer
        Dim Top As Integer
        Dim Left As Integer
    End Structure

    ''' <summary>
    ''' Before the form goes, saves the grow and shrink check boxes into Sub_Section_Objects(0) and
    ''' copies the on-screen geometry of all 25 labels back into their slots, including free ones,
    ''' so drag and resize changes made by the mouse are kept.
    ''' </summary>
    Private Sub Report_Header_Footer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim pass3 As String
        Try
            Sub_Section_Objects(0).Can_Shrink = can_shrink.Checked
            Sub_Section_Objects(0).Can_Grow = can_grow.Checked
            'labels setup

            For x = 0 To UBound(ObjectArray)
                Sub_Section_Header_Objects(x).Top = ObjectArray(x).Top
                Sub_Section_Header_Objects(x).Left = ObjectArray(x).Left
                Sub_Section_Header_Objects(x).Height = ObjectArray(x).Height
                Sub_Section_Header_Objects(x).width = ObjectArray(x).Width
            Next x

            Me.Dispose()
        Catch ex As Exception
            pass3 = ""
            err("Custom Report header closing", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the two scaling calls wrap the creation of the designer controls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Report_Header_Footer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' DirectCast needs the owner to be a Report_Section_Sub_Reports form with a sub report
            ' selected in Available_subs; any other owner throws, and the Catch below reports it.
            Text = DirectCast(Owner, Report_Section_Sub_Reports).Available_subs.SelectedItem.ToString + " Sub Report Header"

            'Start workpage size
            ''     Work_page resize
            Work_page.Width = DirectCast(Owner, Report_Section_Sub_Reports).Work_page.Width
            Work_page.Height = DirectCast(Owner, Report_Section_Sub_Reports).Work_page.Height
            Work_Area.Left = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Left
            Work_Area.Top = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Top
            Work_Area.Left = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Left
            Work_Area.Width = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Width
            ' Assigning Checked here raises CheckedChanged, but loaded is still 0 at this point,
            ' so those handlers neither resize the area nor set Custom_Change.
            can_shrink.Checked = Sub_Section_Objects(0).Can_Shrink
            can_grow.Checked = Sub_Section_Objects(0).Can_Grow
            ' With can grow ticked the work area takes the owner's full work area height;
            ' otherwise it is limited to the owner's Sub1 height, the same rule
            ' can_grow_CheckedChanged applies later.
            If can_grow.Checked = True Then
                Work_Area.Height = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Height
            Else
                Work_Area.Height = DirectCast(Owner, Report_Section_Sub_Reports).Sub1.Height
            End If

            Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

            ' Adds 100 units of extra vertical travel on top of whatever Set_Custom_Scroll_Bars
            ' chose, so the bottom of the page can be scrolled past.
            V_Scroll.Maximum = V_Scroll.Maximum + 100
            ' In mode 3 the view starts at the bottom: the scroll value goes to its maximum and
            ' the scroll handler is called directly, because setting Value in code does not raise
            ' the Scroll event.
            If Report_Mode = 3 Then
                V_Scroll.Value = V_Scroll.Maximum
                V_Scroll_Scroll(sender, Dummy)
            End If

            If loaded = -1 Then Exit Sub

            'Setup to assign all of the labels to the object class module
            LoadHelp(Me)

            ' These ReDims must come before setup_objects and load_in_Header_object_setup, which
            ' fill both arrays; running them afterwards would wipe the captured designer sizes and
            ' colour memory.
            ReDim Object_start(Max_sub_header_objects)
            ReDim Third_Level_Background_Colour_Memory(Max_sub_header_objects)

            setup_objects()
            load_in_Header_object_setup()

        Catch ex As Exception
            Dim pass3 As String = ""
            err("Custom Report header load", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the saved slots to the labels: for each placed slot it sets colour, position, size
    ''' and, for labels, the text and font, makes it visible, then rebuilds the stacking order and
    ''' pulls stray objects back inside the area. Free slots are left untouched.
    ''' </summary>
    Sub load_in_Header_object_setup()
        'this sub is used inside the form load so as to setup the object dimensions
        Try
            Dim count As Integer
            'labels setup
            For count = 0 To UBound(ObjectArray)
                If Sub_Section_Header_Objects(count).status = -1 Then
                    ' Lines take their colour from ForColor, so the colour memory must be set
                    ' before Fill_Background_Colour, which reads it.
                    If ObjectArray(count).Tag.ToString = "VLINE" Or ObjectArray(count).Tag.ToString = "HLINE" Then
                        Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).ForColor
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If
                    ObjectArray(count).Top = Sub_Section_Header_Objects(count).Top
                    ObjectArray(count).Left = Sub_Section_Header_Objects(count).Left
                    ObjectArray(count).Height = Sub_Section_Header_Objects(count).Height
                    ObjectArray(count).Width = Sub_Section_Header_Objects(count).width
                    ' Labels and frames use FillColor instead; a FillColor of Transparent is
                    ' painted as White by Fill_Background_Colour.
                    If ObjectArray(count).Tag.ToString = "LABEL" Then
                        ObjectArray(count).Text = Sub_Section_Header_Objects(count).Label_text
                        Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).FillColor
                        Reset_Header_Text_Properties(count, Header_Objects, ObjectArray)
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If
                    If ObjectArray(count).Tag.ToString = "FRAME" Then
                        Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).FillColor
                        Fill_Background_Colour(count, Header_Objects, ObjectArray)
                    End If
                    ObjectArray(count).Visible = True
                End If
            Next count
            'Set Zorder by sorting the arraylist
            Z_Order.Items.Clear()
            For x = 0 To UBound(ObjectArray)
                If Sub_Section_Header_Objects(x).status = -1 Then
                    Dim working As Integer
                    ' Sort key: a stored Zorder of 5 becomes 100005, while a slot with no stored
                    ' order (-1) uses its index, which is always below 100000 and so lands ahead
                    ' of every stored order.
                    If Sub_Section_Header_Objects(x).Zorder > -1 Then
                        working = Sub_Section_Header_Objects(x).Zorder + 100000
                    Else
                        working = x
                    End If
                    ListBuild(Z_Order, working, x)
                End If
            Next x
            ' BringToFront is called from the last list item back to the first, so the first item
            ' is raised last and ends up frontmost; a lower key therefore means nearer the front.
            For t = Z_Order.Items.Count - 1 To 0 Step -1
                ObjectArray(ListItemD(Z_Order, t)).BringToFront()
            Next

            Check_all_objects_fit()

        Catch ex As Exception
            Dim pass3 As String = ""
            err("Custom Report header load in data", ex, pass3)
        End Try
    End Sub
   
    ''' <summary>
    ''' Only moves objects whose Left or Top lie past the area's width or height. Example:
    ''' Work_Area.Width 700 and Left 750 gives Left 600; Top 400 with a height of 300 gives Top 280.
    ''' Objects that start inside but overhang the edge are not moved.
    ''' </summary>
    Sub check_all_objects_fit()
        'if teh can shrink or can grow is not active then check that none of the objects go over the edge of the page
        For x = 0 To UBound(ObjectArray)
            If Sub_Section_Header_Objects(x).status = -1 Then
                If ObjectArray(x).Left > Work_Area.Width Then
                    ObjectArray(x).Left = Work_Area.Width - 100
                End If
                If ObjectArray(x).Top > Work_Area.Height Then
                    ObjectArray(x).Top = Work_Area.Height - 20
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Paints the slot's remembered colour as the label background. The slot's FillColor is checked
    ''' first, and Transparent or an empty remembered colour both fall back to White, so a free
    ''' background is never Aqua and cannot be mistaken for the selection.
    ''' </summary>
    Public Sub Fill_Background_Colour(pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        On Error Resume Next
        'Fills the background colour of an object

        Dim colorname As String

        If UCase(Sub_Section_Header_Objects(pos).FillColor) = "TRANSPARENT" Then
            colorname = "White"
        Else
            colorname = Third_Level_Background_Colour_Memory(pos)
        End If

        If Len(colorname) = 0 Then
            colorname = "White"
        End If
        Dim Colours As Color = Color.FromName(colorname)
        ObjectArray(pos).backcolor = Colours

    End Sub

    ''' <summary>
    ''' Binds the 25 designer labels to fixed indexes, then for each one builds a
    ''' ResizeableControl_Header_footer_Reports with the work area, page and tool buttons, and
    ''' records its designer size and position in Object_start.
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
        'assign objects
        For x = 0 To UBound(ObjectArray)
            Dim myinstance As New Work_Area_Class3.ResizeableControl_Header_footer_Reports(ObjectArray(x), Work_Area, Work_page, Me, ObjectArray, Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H)
            Object_start(x).Height = ObjectArray(x).Height
            Object_start(x).Left = ObjectArray(x).Left
            Object_start(x).Top = ObjectArray(x).Top
            Object_start(x).width = ObjectArray(x).Width
        Next x

    End Sub

    ''' <summary>
    ''' Keyboard editing of the selected object: Delete goes through btn_remove, so it asks for
    ''' confirmation, and each arrow key moves the object 1 pixel before it is clamped to the work
    ''' area.
    ''' </summary>
    Private Sub Report_Header_Footer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        Call LoadHelpKey(e, Me.Tag)
        Dim working As Integer
        working = Current_object()
        If working > -1 Then
            If e.KeyCode = Keys.Delete Then
                btn_remove.PerformClick()
            End If
            If e.KeyCode = Keys.Down Then
                Custom_Change = -1
                ObjectArray(working).Top = ObjectArray(working).Top + 1
            End If
            If e.KeyCode = Keys.Up Then
                Custom_Change = -1
                ObjectArray(working).Top = ObjectArray(working).Top - 1
            End If
            If e.KeyCode = Keys.Left Then
                Custom_Change = -1
                ObjectArray(working).Left = ObjectArray(working).Left - 1
            End If
            If e.KeyCode = Keys.Right Then
                Custom_Change = -1
                ObjectArray(working).Left = ObjectArray(working).Left + 1
            End If
            ' Left and top are clamped to 0 first, then right and bottom are pulled back inside.
            ' Example: width 700, object width 145 at Left 556 moved right gives 557, and 557 +
            ' 145 > 700 resets Left to 555.
            If ObjectArray(working).Top < 0 Then ObjectArray(working).Top = 0
            If ObjectArray(working).Left < 0 Then ObjectArray(working).Left = 0
            If ObjectArray(working).Left + ObjectArray(working).Width > Work_Area.Width Then
                ObjectArray(working).Left = Work_Area.Width - ObjectArray(working).Width
            End If
            If ObjectArray(working).Top + ObjectArray(working).Height > Work_Area.Height Then
                ObjectArray(working).Top = Work_Area.Height - ObjectArray(working).Height
            End If
            ' The coordinate readout is only refreshed while btn_remove is enabled, which
            ' Object_not_active turns off when nothing is selected.
            If btn_remove.Enabled Then Get_coordiates(working)
        End If
    End Sub

    Private Sub V_Scroll_Scroll(sender As Object, e As ScrollEventArgs) Handles V_Scroll.Scroll
        'Vertical move to top, bottom and middle positions
        Try
            ' Places the page just below the ruler and shifts it up by the scroll value. Example:
            ' ruler Top 0 and Height 25 with Value 50 gives Work_page.Top -25.
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height
        Catch ex As Exception
            Dim pass3 As String = ""
            err("Custom Report Vertical move", ex, pass3)
        End Try
    End Sub

    Private Sub H_Scroll_Scroll(sender As Object, e As ScrollEventArgs) Handles H_Scroll.Scroll
        Try
            Dim working As Integer
            ' Same idea horizontally, measured from the right edge of Panel2; the ruler is moved
            ' with the page, 2 pixels further left, so its marks stay lined up with the page.
            working = (H_Scroll.Value * -1) + Panel2.Left + Panel2.Width

            Work_page.Left = working
            Ruler.Left = working - 2
        Catch ex As Exception
            Dim pass3 As String = ""
            err("Custom Report Horizontal Move", ex, pass3)
        End Try
    End Sub

    Private Sub Work_Area_MouseDown(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseDown
        page_move_active = -1
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = Cursors.NoMove2D
    End Sub

    ''' <summary>
    ''' Drag-to-scroll: each move of more than 1 pixel since the last event scrolls 10 units
    ''' vertically or 5 horizontally. Dragging down raises the vertical value, and dragging left
    ''' raises the horizontal value.
    ''' </summary>
    Private Sub Work_Area_MouseMove(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseMove
        On Error Resume Next
        If page_moving = -1 Then Exit Sub

        If page_move_active = -1 Then   'mouse drag move controller
            If Ymouse_memory_position < e.Y - 1 Then
                ' The step is only taken while it stays below Maximum, so near the end the last
                ' few units are not scrolled by dragging.
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value + 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If
            If Ymouse_memory_position > e.Y + 1 Then
                ' Scrolling back toward the start is clamped: if a 10-unit step would not stay
                ' above 0, the value is set to exactly 0 instead.
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value - 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    V_Scroll.Value = 0
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If

            End If
            If Xmouse_memory_position > e.X + 1 Then
                If H_Scroll.Value + 5 < H_Scroll.Maximum Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value + 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If
            If Xmouse_memory_position < e.X - 1 Then

                If H_Scroll.Value - 5 > 0 Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value - 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    H_Scroll.Value = 0
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If

            End If
            ' The stored position is updated on every move while dragging, so each step is
            ' measured from the last event rather than from the original press.
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y
        End If
    End Sub

    Private Sub Work_Area_MouseUp(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseUp
        page_move_active = 0
        page_moving = 0
        Work_Area.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Draws the background grid in pixels with a base step of 38 multiplied by GF_Scale. Example:
    ''' Grid_Spacing_amount 1 gives a 19-pixel step, and with the usual 100-line allowance lines run
    ''' from 0 to 1900 pixels; areas wider than 1850 pixels get 200 lines instead.
    ''' </summary>
    Private Sub Work_Area_Paint(sender As Object, e As PaintEventArgs) Handles Work_Area.Paint
        On Error Resume Next

        Dim GF_Scale As Single
        Dim grid_allowance As Integer
        Select Case Grid_Spacing_amount
            Case 0 ' 1m grid 
                GF_Scale = 0.25
            Case 1 ' 2m grid 
                GF_Scale = 0.5
            Case 2 ' 0.25" grid 
                GF_Scale = 1
            Case 3 '0.5" grid"
                GF_Scale = 2
            Case 4 ' 0.75" grid"
                GF_Scale = 3
            Case 5 ' 1" grid 
                GF_Scale = 4
        End Select

        If Work_Area.Width > 1850 Then
            grid_allowance = 200
        Else
            grid_allowance = 100
        End If

        Select Case Grid_type
            Case 0 'lines
                Dim count As Integer
                Dim myPen As New Pen(Color.LightBlue)

                For count = 0 To grid_allowance
                    ' Draws grid_allowance + 1 lines in each direction, each as long as the whole
                    ' grid, so the grid covers a square of step × grid_allowance pixels whatever
                    ' the area's height.
                    e.Graphics.DrawLine(myPen, count * (38 * GF_Scale), 0, count * (38 * GF_Scale), (38 * GF_Scale) * grid_allowance)
                Next count
                For count = 0 To grid_allowance
                    e.Graphics.DrawLine(myPen, 0, count * (38 * GF_Scale), (38 * GF_Scale) * grid_allowance, count * (38 * GF_Scale))
                Next count
                myPen.Dispose()
            Case 1 'dots
                Dim myGridSize As Size
                myGridSize = New Size((38 * GF_Scale), (38 * GF_Scale))
                ' For the dot grid only the clip rectangle of this paint call is redrawn.
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, myGridSize, Color.Blue)
            Case 2 ' none
        End Select

    End Sub

    Private Sub Objects9_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Wheel scrolling is ignored while the work area is disabled, which happens when no objects
    ''' are placed. Each notch moves 20 units: down only if it stays below Maximum, up clamped to 0.
    ''' </summary>
    Private Sub Report_Header_Footer_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        'mouse wheel up and down movement control
        On Error Resume Next
        If Work_Area.Enabled = False Then Exit Sub
        If e.Delta < 0 Then
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value = V_Scroll.Value + 20
                V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()

            End If
        End If
        If e.Delta > 0 Then
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value = V_Scroll.Value - 20
                V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            Else
                V_Scroll.Value = 0
                V_Scroll_Scroll(sender, Dummy)
                Work_page.Refresh()
                Application.DoEvents()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Marks the form as fully shown; from here on, changes to the grow and shrink check boxes
    ''' count as user edits.
    ''' </summary>
    Private Sub Report_Header_Footer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    ''' <summary>
    ''' Adds a label in the first free LABEL slot, placed diagonally at a position that changes with
    ''' each add. The position runs 2, 4, … 22, then wraps to 3 and steps through 3, 5, … 21,
    ''' wrapping to 3 again, so new labels do not land exactly on top of each other.
    ''' </summary>
    Private Sub btn_label_Click(sender As Object, e As EventArgs) Handles btn_label.Click
        Dim pass3 As String
        Try
            If label_start_pos = 0 Then
                label_start_pos = 2
            Else
                label_start_pos = label_start_pos + 2
                If label_start_pos > 22 Then label_start_pos = 3
            End If
            'labels setup
            For count = 0 To UBound(ObjectArray)
                If ObjectArray(count).Tag.ToString = "LABEL" Then
                    If Sub_Section_Header_Objects(count).status = 0 Then
                        ' The text is asked for before anything changes; if the dialog leaves
                        ' pass1 at -1 the sub exits with the slot still free. Otherwise PassA
                        ' holds the text entered.
                        Custom_Label_Start.ShowDialog()
                        If pass1 = -1 Then Exit Sub
                        Sub_Section_Header_Objects(count).ForColor = "Black"
                        Sub_Section_Header_Objects(count).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(count) = "Transparent"
                        Sub_Section_Header_Objects(count).status = -1
                        ' Zorder -1 sorts ahead of every stored order in Organise_SetZorder, so
                        ' the new label is numbered as the frontmost object.
                        Sub_Section_Header_Objects(count).Zorder = -1
                        Sub_Section_Header_Objects(count).Font_Size = 10
                        Sub_Section_Header_Objects(count).Font_Bold = 0
                        Sub_Section_Header_Objects(count).Font_Italic = 0
                        Sub_Section_Header_Objects(count).Font_Underline = 0
                        Sub_Section_Header_Objects(count).Font_Alignment = 0
                        Sub_Section_Header_Objects(count).Label_text = PassA
                        ObjectArray(count).Text = PassA
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Top = ObjectArray(count).Top
                        ObjectArray(count).Font = New Font("Arial", 10, FontStyle.Regular)
                        ObjectArray(count).Left = label_start_pos
                        ObjectArray(count).Top = label_start_pos
                        ObjectArray(count).Width = 145
                        ObjectArray(count).Height = 20
                        ObjectArray(count).BackColor = Color.White
                        ObjectArray(count).Visible = True
                        ObjectArray(count).BringToFront()
                        ' Renumbers every slot's Zorder and re-enables the work area and scroll
                        ' bars, which may have been turned off while nothing was placed.
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub
                    End If
                End If
            Next
            ' Reached only when every LABEL slot is already active.
            MsgBox("No more labels can be added to this area", vbInformation, PC)
            Return_Focus_To_object()
        Catch ex As Exception
            pass3 = ""
            err("Custom Report sub  header Label", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a vertical line in the first free VLINE slot at Top 2. Its Left runs 2, 22, 42, … 182,
    ''' then wraps to 15 and steps through 15, 35, … 195, wrapping to 15 again once it passes 200.
    ''' </summary>
    Private Sub btn_Vline_Click(sender As Object, e As EventArgs) Handles btn_Vline.Click
        Dim pass3 As String
        Try
            If vline_start_pos = 0 Then
                vline_start_pos = 2
            Else
                vline_start_pos = vline_start_pos + 20
                If vline_start_pos > 200 Then vline_start_pos = 15
            End If
            'labels setup
            For count = 0 To UBound(ObjectArray)
                If ObjectArray(count).Tag.ToString = "VLINE" Then
                    If Sub_Section_Header_Objects(count).status = 0 Then
                        Sub_Section_Header_Objects(count).status = -1
                        Sub_Section_Header_Objects(count).Line_weight = 0
                        Sub_Section_Header_Objects(count).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(count) = "Black"
                        ' Zorder 999999 sorts after the other stored orders, and SendToBack below
                        ' puts the line behind them, so a new line starts at the back.
                        Sub_Section_Header_Objects(count).Zorder = 999999

                        ObjectArray(count).Top = 2
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = vline_start_pos
                        ObjectArray(count).BackColor = Color.Black
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more vertical lines can be added to this area", vbInformation, PC)
            Return_Focus_To_object()
        Catch ex As Exception
            pass3 = ""
            err("Custom Report header V Line", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a horizontal line in the first free HLINE slot at Left 20. Its Top starts at 5, then
    ''' 15, and after passing 20 it wraps to 7, so later lines alternate between 7 and 17.
    ''' </summary>
    Private Sub btn_Hline_Click(sender As Object, e As EventArgs) Handles btn_Hline.Click
        Dim pass3 As String
        Try
            If Hline_start_pos = 0 Then
                Hline_start_pos = 5
            Else
                Hline_start_pos = Hline_start_pos + 10
                If Hline_start_pos > 20 Then Hline_start_pos = 7
            End If
            'labels setup
            For count = 0 To UBound(ObjectArray)
                If ObjectArray(count).Tag.ToString = "HLINE" Then
                    If Sub_Section_Header_Objects(count).status = 0 Then
                        Sub_Section_Header_Objects(count).status = -1
                        Sub_Section_Header_Objects(count).Line_weight = 0
                        Sub_Section_Header_Objects(count).ForColor = "Black"
                        Third_Level_Background_Colour_Memory(count) = "Black"
                        Sub_Section_Header_Objects(count).Zorder = 999999

                        ObjectArray(count).Top = Hline_start_pos
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = 20
                        ObjectArray(count).BackColor = Color.Black
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more horizontal lines can be added to this area", vbInformation, PC)
            Return_Focus_To_object()
        Catch ex As Exception
            pass3 = ""
            err("Custom Report header H Line", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a frame in the first free FRAME slot, at its designer size, sent to the back. Its
    ''' corner moves along the diagonal 2, 7, 12, 17, 22, then wraps to 4 and cycles 4, 9, 14, 19,
    ''' 24.
    ''' </summary>
    Private Sub Btn_Border_Click(sender As Object, e As EventArgs) Handles Btn_Border.Click
        Dim pass3 As String
        Try
            If frame_start_pos = 0 Then
                frame_start_pos = 2
            Else
                frame_start_pos = frame_start_pos + 5
                If frame_start_pos > 25 Then frame_start_pos = 4
            End If
            'labels setup
            For count = 0 To UBound(ObjectArray)
                If ObjectArray(count).Tag.ToString = "FRAME" Then
                    If Sub_Section_Header_Objects(count).status = 0 Then
                        Sub_Section_Header_Objects(count).status = -1
                        Sub_Section_Header_Objects(count).Line_weight = 0
                        Sub_Section_Header_Objects(count).ForColor = "Black"
                        ' The fill is stored as Transparent, so when the layout is reloaded
                        ' Fill_Background_Colour paints it White, matching the BackColor set here.
                        Sub_Section_Header_Objects(count).FillColor = "Transparent"
                        Third_Level_Background_Colour_Memory(count) = "Transparent"
                        Sub_Section_Header_Objects(count).Zorder = 999999
                        ObjectArray(count).Top = frame_start_pos
                        ObjectArray(count).Width = Object_start(count).width
                        ObjectArray(count).Height = Object_start(count).Height
                        ObjectArray(count).Left = frame_start_pos
                        ObjectArray(count).BackColor = Color.White
                        ObjectArray(count).Visible = True
                        ObjectArray(count).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more frames can be added to this area", vbInformation, PC)
            Return_Focus_To_object()

        Catch ex As Exception
            pass3 = ""
            err("Custom Report header Frame", ex, pass3)
        End Try
    End Sub
   
    ''' <summary>
    ''' Applies the slot's text styling to its label: the ForColor name, or Black if it is empty,
    ''' becomes the fore colour, then Set_Font applies the font, size, bold, italic, underline and
    ''' alignment flags.
    ''' </summary>
    Public Sub Reset_Header_Text_Properties(pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        On Error Resume Next
        Dim colorname As String
        colorname = Sub_Section_Header_Objects(pos).ForColor
        If Len(colorname) = 0 Then
            colorname = "Black"
        End If
        Dim Colours As Color = Color.FromName(colorname)
        ObjectArray(pos).ForeColor = Colours
        'makes up a label or text property

        Call Set_Font(ObjectArray(pos), Sub_Section_Header_Objects(pos).Font, Sub_Section_Header_Objects(pos).Font_Size, Sub_Section_Header_Objects(pos).Font_Bold, Sub_Section_Header_Objects(pos).Font_Italic, Sub_Section_Header_Objects(pos).Font_Underline, 1, Sub_Section_Header_Objects(pos).Font_Alignment)
       
    End Sub

    ''' <summary>
    ''' Shows the object's position in the units used by the location dialog. Example: Left 100 with
    ''' left_margin 1 gives 100 × 0.264583333 / 10 = 2.6458, plus 1, rounded to 3.65.
    ''' </summary>
    Public Sub Get_coordiates(pos As Integer)
        Dim cooridnate_top As Single
        Dim cooridnate_left As Single
        cooridnate_top = (ObjectArray(pos).Top * 0.264583333 / 10 + Custom.Top_margin)
        cooridnate_left = (ObjectArray(pos).Left * 0.264583333 / 10 + Custom.left_margin)
        cooridnate_top = Math.Round(cooridnate_top, 2)
        cooridnate_left = Math.Round(cooridnate_left, 2)
        Co_ordinate_label.Text = "X:" + CStr(cooridnate_left) + " Y:" + CStr(cooridnate_top)
    End Sub

    ''' <summary>
    ''' Greys out every per-object tool and clears the readout; it is called after a removal, when
    ''' nothing is selected any more.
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
    ''' The selection is recognised only by the exact BackColor Aqua, and the first match in index
    ''' order wins. Code that recolours labels must never use Aqua for a normal background.
    ''' </summary>
    Public Function Current_object() As Integer
        'loops through all the objects to find which object has a blue background from the selected routine.
        For count = 0 To UBound(ObjectArray)
            If ObjectArray(count).BackColor = Color.Aqua Then
                Return count
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Rebuilds the stacking numbers. Placed slots are listed with key -1 if they have no order
    ''' (new or brought to front) or with Zorder + 100000 otherwise, then given Zorder 0, 1, 2 … in
    ''' the list's order. Example: stored orders 3 and 7 plus one -1 become keys -1, 100003 and
    ''' 100007. The flag also decides whether the work area stays enabled.
    ''' </summary>
    Public Sub Organise_SetZorder()
        Z_Order.Items.Clear()
        Dim flag As Integer = 0
        Dim working As Integer
        For x = 0 To UBound(ObjectArray)
            If Sub_Section_Header_Objects(x).status = -1 Then
                flag = -1
                If Sub_Section_Header_Objects(x).Zorder > -1 Then
                    working = Sub_Section_Header_Objects(x).Zorder + 100000
                Else
                    working = -1
                End If
                ListBuild(Z_Order, working, x)
            End If
        Next x
        Dim count As Integer = 0
        For t = 0 To Z_Order.Items.Count - 1
            Sub_Section_Header_Objects(ListItemD(Z_Order, t)).Zorder = count
            count = count + 1
        Next
        ' flag is -1 if at least one slot is placed and 0 if none is.
        Turn_Object_Control_on_off(flag)
    End Sub
    ''' <summary>
    ''' Gives keyboard focus back to the selected object after a button or dialog has taken it; if
    ''' nothing is Aqua, focus is left where it is.
    ''' </summary>
    Public Sub Return_Focus_To_object()
        For x = 0 To UBound(ObjectArray)
            If ObjectArray(x).BackColor = Color.Aqua Then
                ObjectArray(x).Focus()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' fnt is converted to Boolean, so 0 disables and -1 enables the scroll bars and work area; the
    ''' disabled area is shown in WhiteSmoke as a visual cue.
    ''' </summary>
    Public Sub Turn_Object_Control_on_off(fnt As Integer)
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
    ''' Removes the selected object after a Yes/No confirmation, where 7 is the No result. The label
    ''' is hidden and its slot freed so the add buttons can reuse it. Its saved properties stay in
    ''' the slot and are overwritten when the slot is reused.
    ''' </summary>
    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please select which object that you would like to remove first", vbInformation, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            Dim test As Integer = MsgBox("Please confirm that you wish to remove this object", vbQuestion + vbYesNo, PC)
            If test = 7 Then Exit Sub
            Custom_Change = -1
            ' The background is reset from Aqua to White first, otherwise the hidden label would
            ' still be found by Current_object.
            ObjectArray(working).BackColor = Color.White
            ObjectArray(working).Visible = False
            Sub_Section_Header_Objects(working).status = 0
            Co_ordinate_label.Text = ""
            Object_not_active()
            Dim count As Integer = 0
            ' Exits as soon as any slot is still placed; the work area is disabled only when the
            ' last object has been removed.
            For test = 0 To UBound(ObjectArray)
                If Sub_Section_Header_Objects(test).status = -1 Then
                    count = -1
                    Exit Sub
                End If
            Next

            If count = 0 Then Turn_Object_Control_on_off(0)

        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Remove", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Ticking can grow gives the full owner height. Unticking shrinks the area back to the owner's
    ''' Sub1 height and pulls objects that now start below it back inside.
    ''' </summary>
    Private Sub can_grow_CheckedChanged(sender As Object, e As EventArgs) Handles can_grow.CheckedChanged
        If loaded = 0 Then Exit Sub
        If can_grow.Checked = True Then
            Work_Area.Height = DirectCast(Owner, Report_Section_Sub_Reports).Work_Area.Height
        Else
            Work_Area.Height = DirectCast(Owner, Report_Section_Sub_Reports).Sub1.Height
            Check_all_objects_fit()
        End If
        Custom_Change = -1
    End Sub


    Private Sub can_shrink_CheckedChanged(sender As Object, e As EventArgs) Handles can_shrink.CheckedChanged
        If loaded = 0 Then Exit Sub
        Custom_Change = -1
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Brings the object to the front on screen and sets its Zorder to -1, which Organise_SetZorder
    ''' then numbers ahead of every other object.
    ''' </summary>
    Private Sub tool_send_to_front_Click(sender As Object, e As EventArgs) Handles tool_send_to_front.Click

        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", vbInformation, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).BringToFront()
            Sub_Section_Header_Objects(working).Zorder = -1
            Organise_SetZorder()
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report header sub Send to Front", ex, pass3)
        End Try

    End Sub

    Private Sub tool_send_to_back_Click(sender As Object, e As EventArgs) Handles tool_send_to_back.Click
        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please select which object that you would like to send to the back", vbInformation, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).SendToBack()
            ' 1000 sorts after ordinary renumbered values but ahead of the 999999 given to newly
            ' added lines and frames.
            Sub_Section_Header_Objects(working).Zorder = 1000

            Organise_SetZorder()
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Send to Back", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the location dialog with the object's position and size converted to dialog units in
    ''' pass_1 to pass_4, then converts the returned values back to pixels. A pass1 of -1 after the
    ''' dialog means nothing is applied.
    ''' </summary>
    Private Sub tool_location_Click(sender As Object, e As EventArgs) Handles tool_location.Click
        Try
            Dim count As Integer
            Dim line As Integer
            count = Current_object()
            If count = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, PC)
                Return_Focus_To_object()
                Exit Sub
            End If

            pass1 = 0

            line = 0
            ' pass1 tells the dialog the kind of object before it opens: 1 for a vertical line and
            ' 2 for a horizontal line. line keeps that value because the dialog may overwrite
            ' pass1.
            If ObjectArray(count).Tag.ToString = "VLINE" Then
                pass1 = 1
                line = 1
            End If
            If ObjectArray(count).Tag.ToString = "HLINE" Then
                pass1 = 2
                line = 2
            End If

            pass_1 = Math.Round(ObjectArray(count).Left * 0.264583333 / 10 + Custom.left_margin, 2)
            pass_2 = Math.Round(ObjectArray(count).Top * 0.264583333 / 10 + Custom.Top_margin, 2)
            pass_3 = Math.Round(ObjectArray(count).Width * 0.264583333 / 10, 2)
            pass_4 = Math.Round(ObjectArray(count).Height * 0.264583333 / 10, 2)
            Custom_Location.ShowDialog()
            If pass1 = -1 Then Exit Sub
            ' Inverse of the conversion above. Example: 3.65 with left_margin 1 gives 2.65 /
            ' 0.264583333 × 10 = 100.16, stored as the Integer 100, so rounding to two decimal
            ' places does not drift the position.
            ObjectArray(count).Left = (pass_1 - Custom.left_margin) / 0.264583333 * 10
            ObjectArray(count).Top = (pass_2 - Custom.Top_margin) / 0.264583333 * 10
            ' A vertical line keeps its width and a horizontal line keeps its height, so the
            ' dialog cannot change a line's thickness.
            If line <> 1 Then
                ObjectArray(count).Width = pass_3 / 0.264583333 * 10
            End If
            If line <> 2 Then
                ObjectArray(count).Height = pass_4 / 0.264583333 * 10
            End If
            If ObjectArray(count).Top < 0 Then ObjectArray(count).Top = 0
            If ObjectArray(count).Left < 0 Then ObjectArray(count).Left = 0
            If ObjectArray(count).Left + ObjectArray(count).Width > Work_Area.Width Then
                ObjectArray(count).Left = Work_Area.Width - ObjectArray(count).Width
            End If
            If ObjectArray(count).Top + ObjectArray(count).Height > Work_Area.Height Then
                ObjectArray(count).Top = Work_Area.Height - ObjectArray(count).Height
            End If

            Get_coordiates(count)

        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report header sub Location", ex, pass3)
        End Try


    End Sub

    ''' <summary>
    ''' Hands the selected label to the alignment dialog through memory_object. A pass1 of 0
    ''' afterwards means nothing was chosen; any other result is stored in memory_active.
    ''' </summary>
    Private Sub Tool_Alignment_Click(sender As Object, e As EventArgs) Handles Tool_Alignment.Click
        Try
            Dim count As Integer
            count = Current_object()
            If count = -1 Then
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, PC)
                Return_Focus_To_object()
                Exit Sub
            End If

            memory_object = ObjectArray(count)
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then Exit Sub
            memory_active = pass1

        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report sub header Alignment", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected slot through the shared Objects(160) record: the slot is copied in, the
    ''' dialog for its tag is shown, and the result is copied back. When pass2 comes back 0, the
    ''' colour memory and, for labels, the text styling are refreshed. The record's status is reset
    ''' to 0 at the end.
    ''' </summary>
    Private Sub btn_properties_Click(sender As Object, e As EventArgs) Handles btn_properties.Click
        Dim count As Integer
        Dim label_pos As Integer
        Dim pass3 As String
        Dim test As Integer

        Try
            count = Current_object()
            If count = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            CursorBusy()
            pass1 = 160
            Copy_object_values_to_160(count)
            If ObjectArray(count).Tag.ToString = "VLINE" Then
                ' For lines pass2 is set to 1 for a vertical line and 2 for a horizontal line
                ' before Custom_Properties_Line opens, and it is read again after the dialog
                ' closes.
                pass2 = 1
                Dim test3 As New Custom_Properties_Line
                test3.ShowDialog()
                Copy_object_values_back(count)
                If pass2 = 0 Then
                    Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).ForColor
                End If
            ElseIf ObjectArray(count).Tag.ToString = "HLINE" Then
                pass2 = 2
                Dim test2 As New Custom_Properties_Line
                test2.ShowDialog()
                Copy_object_values_back(count)
                If pass2 = 0 Then
                    Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).ForColor
                End If
            ElseIf ObjectArray(count).Tag.ToString = "FRAME" Then
                Dim test5 As New Custom_Properties_Frame
                test5.ShowDialog()
                Copy_object_values_back(count)
                If pass2 = 0 Then
                    Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).FillColor
                End If
            ElseIf ObjectArray(count).Tag.ToString = "LABEL" Then
                Startup_Shutdown.pass3 = -1 'this is for colour so as to control whether or not transparent has to be used
                Dim test4 As New Custom_Properties_Label
                test4.ShowDialog()
                Copy_object_values_back(count)
                ObjectArray(count).Text = Sub_Section_Header_Objects(count).Label_text
                If pass2 = 0 Then
                    Reset_Header_Text_Properties(count, Header_Objects, ObjectArray)
                    Third_Level_Background_Colour_Memory(count) = Sub_Section_Header_Objects(count).FillColor
                End If
            End If
            test = 0
            'sort out font properties
            label_pos = 100

            Return_Focus_To_object()
            Objects(160).status = 0
        Catch ex As Exception
            pass3 = ""
            Call err("Custom Sub Report Header Properties", ex, pass3)
        End Try
    End Sub

    ''' <summary>
    ''' Field-by-field copy of a slot into Objects(160). It must list the same fields as
    ''' Copy_object_values_back, or an edit made in a dialog will be lost or left stale.
    ''' </summary>
    Public Sub Copy_object_values_to_160(pos As Integer)
        Objects(160).status = Sub_Section_Header_Objects(pos).status
        Objects(160).Height = Sub_Section_Header_Objects(pos).Height
        Objects(160).width = Sub_Section_Header_Objects(pos).width
        Objects(160).Top = Sub_Section_Header_Objects(pos).Top
        Objects(160).Left = Sub_Section_Header_Objects(pos).Left
        Objects(160).Zorder = Sub_Section_Header_Objects(pos).Zorder
        Objects(160).ForColor = Sub_Section_Header_Objects(pos).ForColor
        Objects(160).FillColor = Sub_Section_Header_Objects(pos).FillColor
        Objects(160).Font = Sub_Section_Header_Objects(pos).Font
        Objects(160).Font_Size = Sub_Section_Header_Objects(pos).Font_Size
        Objects(160).Font_Bold = Sub_Section_Header_Objects(pos).Font_Bold
        Objects(160).Font_Italic = Sub_Section_Header_Objects(pos).Font_Italic
        Objects(160).Font_Underline = Sub_Section_Header_Objects(pos).Font_Underline
        Objects(160).Font_Alignment = Sub_Section_Header_Objects(pos).Font_Alignment
        Objects(160).Line_weight = Sub_Section_Header_Objects(pos).Line_weight
        Objects(160).Label_text = Sub_Section_Header_Objects(pos).Label_text
        Objects(160).Can_Grow = Sub_Section_Header_Objects(pos).Can_Grow
        Objects(160).Can_Shrink = Sub_Section_Header_Objects(pos).Can_Shrink
    End Sub

    ''' <summary>
    ''' Copies every field back, including status and geometry, so whatever the dialog left in
    ''' Objects(160) replaces the slot completely.
    ''' </summary>
    Public Sub Copy_object_values_back(pos As Integer) 'copy back into object array
        Sub_Section_Header_Objects(pos).status = Objects(160).status
        Sub_Section_Header_Objects(pos).Height = Objects(160).Height
        Sub_Section_Header_Objects(pos).width = Objects(160).width
        Sub_Section_Header_Objects(pos).Top = Objects(160).Top
        Sub_Section_Header_Objects(pos).Left = Objects(160).Left
        Sub_Section_Header_Objects(pos).Zorder = Objects(160).Zorder
        Sub_Section_Header_Objects(pos).ForColor = Objects(160).ForColor
        Sub_Section_Header_Objects(pos).FillColor = Objects(160).FillColor
        Sub_Section_Header_Objects(pos).Font = Objects(160).Font
        Sub_Section_Header_Objects(pos).Font_Size = Objects(160).Font_Size
        Sub_Section_Header_Objects(pos).Font_Bold = Objects(160).Font_Bold
        Sub_Section_Header_Objects(pos).Font_Italic = Objects(160).Font_Italic
        Sub_Section_Header_Objects(pos).Font_Underline = Objects(160).Font_Underline
        Sub_Section_Header_Objects(pos).Font_Alignment = Objects(160).Font_Alignment
        Sub_Section_Header_Objects(pos).Line_weight = Objects(160).Line_weight
        Sub_Section_Header_Objects(pos).Label_text = Objects(160).Label_text
        Sub_Section_Header_Objects(pos).Can_Grow = Objects(160).Can_Grow
        Sub_Section_Header_Objects(pos).Can_Shrink = Objects(160).Can_Shrink
    End Sub
    ''' <summary>
    ''' Moves the selected object up 1 pixel and stops at the top edge; this and the other three
    ''' nudge buttons clamp only the edge they move toward.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click

        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, PC)
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).Top = ObjectArray(working).Top - 1
            If ObjectArray(working).Top < 0 Then ObjectArray(working).Top = 0
            Get_coordiates(working)
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Up", ex, pass3)

        End Try

    End Sub

    ''' <summary>
    ''' Moves the selection 1 pixel right; if that takes its right edge past the work area, Left is
    ''' set back to Work_Area.Width minus the object's width.
    ''' </summary>
    Private Sub Btn_right_Click(sender As Object, e As EventArgs) Handles Btn_right.Click
        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, PC)
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).Left = ObjectArray(working).Left + 1
            If ObjectArray(working).Left + ObjectArray(working).Width > Work_Area.Width Then
                ObjectArray(working).Left = Work_Area.Width - ObjectArray(working).Width
            End If
            Get_coordiates(working)
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Right", ex, pass3)

        End Try

    End Sub

    ''' <summary>
    ''' Moves the selection 1 pixel down; if that takes its bottom edge past the work area, Top is
    ''' set back to Work_Area.Height minus the object's height.
    ''' </summary>
    Private Sub Btn_down_Click(sender As Object, e As EventArgs) Handles Btn_down.Click
        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, PC)
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).Top = ObjectArray(working).Top + 1
            If ObjectArray(working).Top + ObjectArray(working).Height > Work_Area.Height Then
                ObjectArray(working).Top = Work_Area.Height - ObjectArray(working).Height
            End If
            Get_coordiates(working)
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Down", ex, pass3)

        End Try


    End Sub

    ''' <summary>
    ''' Moves the selection 1 pixel left and stops at 0. Like the other nudge buttons, it shows a
    ''' message and leaves focus unchanged when nothing is selected.
    ''' </summary>
    Private Sub Btn_left_Click(sender As Object, e As EventArgs) Handles Btn_left.Click
        Try
            Dim working As Integer
            working = Current_object()
            If working = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, PC)
                Exit Sub
            End If
            Custom_Change = -1
            ObjectArray(working).Left = ObjectArray(working).Left - 1
            If ObjectArray(working).Left < 0 Then ObjectArray(working).Left = 0
            Get_coordiates(working)
            Return_Focus_To_object()
        Catch ex As Exception
            Dim pass3 As String
            pass3 = ""
            err("Custom Report Left", ex, pass3)

        End Try

    End Sub

End Class
