' Runs the layout canvas of the sub-report designer. A fixed pool of controls in ObjectArray is
' shown, hidden and positioned on Work_Area, while Sub_Objects(Current_Sub_Active, i) holds each
' slot i's active flag, style and stored geometry for the selected sub report. Toolbar buttons and
' the object picker dialog switch free slots on by resetting their style and placing them at
' cascading start positions. Arrow keys nudge the selected control, and mouse drags, scroll bars
' and the wheel pan the work page. After most changes, Work_out_Special_Objects_positions keeps
' slot 0 pinned across the top and pushes the other active controls below it, Custom_Change is
' set, and Update_Records later copies the live geometry back into Sub_Objects.
Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

#Region "variable"

#End Region

    Private Sub Report_Header_Footer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any runtime error from here on is skipped and execution carries on with the next
        ' statement, so an out-of-range index or a failed helper call does not stop the nudge and
        ' clamp steps below.
        On Error Resume Next
        Help_Setup.LoadHelpKey(e, Me.Tag)
        ' Current_object gives the index of the selected control, and -1 means nothing is
        ' selected, in which case no key acts on an object.
        Dim Object_id As Integer = Current_object()
        If Object_id > -1 Then

            'object key=delete
            If e.KeyCode = Keys.Delete Then
                ' Delete reuses the remove button's click handler, so removing by key and by
                ' button follow the same path.
                btn_remove.PerformClick()
            End If

            'key down
            If e.KeyCode = Keys.Down Then
                ' Slots 100, 101 and 102 can never be nudged by any arrow key. Exit Sub here also
                ' skips the clamping and repositioning steps at the end of this handler.
                If Object_id = 100 Then
                    Exit Sub
                End If
                If Object_id = 101 Then
                    Exit Sub
                End If
                If Object_id = 102 Then
                    Exit Sub
                End If
                Custom_Change = True
                ObjectArray(Object_id).Top += 1
            End If
            'object up arror
            If e.KeyCode = Keys.Up Then
                If Object_id = 100 Then
                    Exit Sub
                End If
                If Object_id = 101 Then
                    Exit Sub
                End If
                If Object_id = 102 Then
                    Exit Sub
                End If
                Custom_Change = True
                ObjectArray(Object_id).Top -= 1
            End If


            'object left
            If e.KeyCode = Keys.Left Then
                ' Slot 104 may still move up and down, but it is locked horizontally in both the
                ' Left and Right branches.
                If Object_id = 100 Then
                    Exit Sub
                End If
                If Object_id = 101 Then
                    Exit Sub
                End If
                If Object_id = 102 Then
                    Exit Sub
                End If
                If Object_id = 104 Then
                    Exit Sub
                End If
                Custom_Change = True
                ObjectArray(Object_id).Left -= 1
            End If
            'object right
            If e.KeyCode = Keys.Right Then
                If Object_id = 100 Then
                    Exit Sub
                End If
                If Object_id = 101 Then
                    Exit Sub
                End If
                If Object_id = 102 Then
                    Exit Sub
                End If
                If Object_id = 104 Then
                    Exit Sub
                End If
                Custom_Change = True
                ObjectArray(Object_id).Left += 1
            End If

            ' The control is kept fully inside Work_Area. Example: a control 145 wide at Left 400
            ' in a 500-wide area overflows to 545, so Left is pulled back to 500 - 145 = 355.
            If ObjectArray(Object_id).Top < 0 Then
                ObjectArray(Object_id).Top = 0
            End If
            If ObjectArray(Object_id).Left < 0 Then
                ObjectArray(Object_id).Left = 0
            End If
            If ObjectArray(Object_id).Left + ObjectArray(Object_id).Width > Work_Area.Width Then
                ObjectArray(Object_id).Left = Work_Area.Width - ObjectArray(Object_id).Width
            End If
            If ObjectArray(Object_id).Top + ObjectArray(Object_id).Height > Work_Area.Height Then
                ObjectArray(Object_id).Top = Work_Area.Height - ObjectArray(Object_id).Height
            End If
            ' Mode 2 pushes any active control that now overlaps slot 0 back below it, so a
            ' control cannot be nudged up into the pinned top object.
            Work_out_Special_Objects_positions(2)
            ' The coordinate readout is refreshed only while the remove button is enabled, which
            ' this form uses as its sign that a removable object is selected.
            If btn_remove.Enabled = True Then
                Get_coordiates(Object_id)
            End If
        End If
    End Sub

    Private Sub V_Scroll_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles V_Scroll.Scroll
        Try
            ' The page sits just under the ruler and moves up by the scroll value. Example: Value
            ' 100, Ruler.Top 0 and Ruler.Height 25 give Work_page.Top = -100 + 25 = -75.
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height
        Catch ex As Exception
            Dim ErrString As String = ""
            Error_Control.err("Custom Report Sub Vertical move", ex, ErrString, 0)
        End Try
    End Sub

    Private Sub H_Scroll_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles H_Scroll.Scroll
        Try
            ' The page starts at the right edge of Panel2 and moves left by the scroll value.
            Dim Work_Page_left As Integer = (H_Scroll.Value * -1) + Panel2.Left + Panel2.Width
            Work_page.Left = Work_Page_left
            ' The ruler tracks the page horizontally, kept 2 pixels left of it, so its marks stay
            ' aligned with the page while it scrolls.
            Ruler.Left = Work_Page_left - 2
        Catch ex As Exception
            Dim ErrString As String = ""
            Error_Control.err("Custom Report Sub Horizontal Move", ex, ErrString, 0)
        End Try
    End Sub

    Private Sub Work_Area_DoubleClick(sender As Object, e As EventArgs) Handles Work_Area.DoubleClick
        ' A double click on the canvas opens the same object picker as the toolbar button.
        btn_object.PerformClick()
    End Sub

    Private Sub Work_Area_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseDown
        ' Pressing on the empty canvas starts a page drag. The press position is remembered so
        ' that MouseMove can tell which way the pointer travels.
        page_move_active = True
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = Cursors.NoMove2D
    End Sub

    Private Sub Work_Area_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseMove
        On Error Resume Next
        ' page_moving is -1 while a scroll step is in progress. Application.DoEvents inside that
        ' step can deliver further MouseMove events, and this check drops them instead of starting
        ' a nested step.
        If page_moving = -1 Then
            Exit Sub
        End If
        ' The drag only runs while the flag set in MouseDown reads as -1, the numeric form of True
        ' in VB, and MouseUp sets it back to 0.
        If page_move_active = -1 Then

            ' Each pointer movement of more than 1 pixel scrolls by a fixed 10 units, whatever the
            ' distance moved. Moving the pointer down raises the scroll value, so the page moves
            ' up.
            If Ymouse_memory_position < e.Y - 1 Then
                ' A step is taken only while it stays below Maximum, so near the end the page
                ' stops rather than landing exactly on the limit.
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = -1
                    V_Scroll.Value += 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If
            ' Moving the pointer up scrolls back by 10. When that would reach 0 or below, the
            ' value is set to exactly 0 so the top of the page is always reachable.
            If Ymouse_memory_position > e.Y + 1 Then
                If (V_Scroll.Value - 10) > 0 Then
                    page_moving = -1
                    V_Scroll.Value -= 10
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
            ' Horizontal steps are 5 units. Moving the pointer left raises the horizontal value
            ' and shifts the page left, and moving it right steps back towards 0.
            If Xmouse_memory_position > e.X + 1 Then
                If H_Scroll.Value + 5 < H_Scroll.Maximum Then
                    page_moving = -1
                    H_Scroll.Value += 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If
            If Xmouse_memory_position < e.X - 1 Then
                If H_Scroll.Value - 5 > 0 Then
                    page_moving = -1
                    H_Scroll.Value -= 5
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
            ' The reference point advances on every move, so each event is judged only against the
            ' previous pointer position, not against where the drag began.
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y

        End If
    End Sub


    Private Sub Work_Area_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseUp
        ' Both flags are cleared so that a later MouseMove without a button press does not pan,
        ' and an interrupted scroll step cannot leave the guard stuck.
        page_move_active = 0
        page_moving = 0
        Work_Area.Cursor = Cursors.Default
    End Sub

    Private Sub Work_Area_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Work_Area.Paint

        On Error Resume Next
        ' Grid_Spacing_amount from 0 to 5 maps to a scale on a 38-pixel base cell. Example: 2
        ' gives 38 pixels and 0 gives 9.5. Any other value leaves the scale at 0, which collapses
        ' every line onto the origin.
        Dim Multiplicanton_area As Single
        Select Case Grid_Spacing_amount
            Case 0
                Multiplicanton_area = 0.25
            Case 1
                Multiplicanton_area = 0.5
            Case 2
                Multiplicanton_area = 1.0
            Case 3
                Multiplicanton_area = 2.0
            Case 4
                Multiplicanton_area = 3.0
            Case 5
                Multiplicanton_area = 4.0
        End Select
        Dim max As Integer
        ' Wide canvases get twice as many grid lines so the grid still reaches the far edge.
        If Work_Area.Width > 1850 Then
            max = 200
        Else
            max = 100
        End If
        Select Case Grid_type
            Case 0
                Dim x As Integer
                Dim MyPen As Pen = New Pen(Drawing.Color.LightBlue)
                ' Draws max + 1 vertical and then max + 1 horizontal lines, each 38 * scale * max
                ' long. Example: scale 1 and max 100 gives lines every 38 pixels, 3800 pixels
                ' long.
                For x = 0 To max
                    e.Graphics.DrawLine(MyPen, x * (38 * Multiplicanton_area), 0, x * (38 * Multiplicanton_area), 38 * Multiplicanton_area * max)
                Next
                For x = 0 To max
                    e.Graphics.DrawLine(MyPen, 0, x * (38 * Multiplicanton_area), 38 * Multiplicanton_area * max, x * (38 * Multiplicanton_area))
                Next
                MyPen.Dispose()
            Case 1
                ' Grid type 1 draws a dot grid only over the invalidated clip area. CInt rounds
                ' the cell size, so 9.5 becomes 10.
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(CInt(38 * Multiplicanton_area), CInt(38 * Multiplicanton_area)), Color.Blue)
            ' Grid type 2 draws no grid at all.
            Case 2
        End Select
    End Sub

    Private Sub Report_Sub_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        On Error Resume Next
        If Work_Area.Enabled = False Then
            Exit Sub
        End If
        ' A negative Delta means the wheel turned towards the user, and the page scrolls down by
        ' 20 units, but only while the step stays below Maximum.
        If e.Delta < 0 Then
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value += 20
                V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            End If
        End If
        If e.Delta > 0 Then
            ' Scrolling up clamps to 0 in the same way as the drag code, so repeated wheel turns
            ' always reach the top of the page.
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value -= 20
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


    Private Sub btn_object_Click(sender As Object, e As EventArgs) Handles btn_object.Click
        Try
            Dim Special_Functionality As Integer
            Dim Family_Indicator_Active As Integer = 0

            ' If any entry of Objects up to Current_Objects_Upperbound is active, the
            ' repositioning after the dialog uses mode 2 (push below slot 0). Otherwise it uses
            ' mode 1 (shift everything down as a block).
            For Counter As Integer = 0 To Current_Objects_Upperbound
                If Objects(Counter).status = True Then
                    Special_Functionality = 2
                    Family_Indicator_Active = True
                    Exit For
                End If
            Next
            ' Family_Indicator_Active is an Integer, so the True stored above becomes -1 and this
            ' test is True only when no active entry was found.
            If Family_Indicator_Active = False Then
                Special_Functionality = 1
            End If
            Report_Sub_Reports_Objects.Data_Objects.Items.Clear()
            ' Only controls with non-blank text and a positive numeric Tag are offered. Slots
            ' tagged with words such as LABEL or VLINE give 0 from Val and are left out of the
            ' picker.
            For y As Integer = 0 To UBound(ObjectArray)
                If Len(Trim(ObjectArray(y).Text)) > 0 AndAlso Val(ObjectArray(y).Tag) > 0 Then
                    CommonClass.ListBuild(Report_Sub_Reports_Objects.Data_Objects, ObjectArray(y).Text, Val(ObjectArray(y).Tag))
                End If
            Next
            ' The dialog is modal, so its checked items are read only after the user closes it.
            Report_Sub_Reports_Objects.ShowDialog()
            ' Each list item carries the numeric tag of a data object, which Load_Object uses to
            ' find the matching control.
            For x As Integer = 0 To Report_Sub_Reports_Objects.Data_Objects.Items.Count - 1
                Dim ItemActive As Integer = CommonClass.ListItemD(Report_Sub_Reports_Objects.Data_Objects, x)
                If Report_Sub_Reports_Objects.Data_Objects.GetItemChecked(x) = True Then
                    ' A checked object is shown at its start position, taken from Object_start at
                    ' index tag minus 1.
                    Load_Object(ItemActive, True, Object_start(ItemActive - 1).Left, Object_start(ItemActive - 1).Top)
                Else
                    ' An unchecked object is hidden. The 33 and 24 coordinates are passed only to
                    ' fill the parameters, because the hide path never reads them.
                    Load_Object(ItemActive, False, 33, 24)
                End If
            Next
            ' Repositioning runs once for the whole batch rather than once per object.
            Work_out_Special_Objects_positions(Special_Functionality)
            ' The dialog is disposed only after its list has been read, since its items are needed
            ' in the loop above.
            Report_Sub_Reports_Objects.Dispose()
        Catch ex As Exception
            Dim ErrString As String = ""
            Error_Control.err("Report Sub Objects", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub Work_out_Special_Objects_positions(fnct As Integer)
        'the rule here is
        'we need to detect if the first object is not active. if it isnt then go no further
        'if it is then push of the next object if its on top
        Dim bottom As Integer = 0
        ' first_found is an Integer, so the True stored in it is -1. The whole layout step is
        ' skipped when slot 0 is inactive for the current sub report.
        Dim first_found As Integer = 0
        ' Slot 0 is always stretched to the full work area width at the top-left corner, and its
        ' bottom edge becomes the line the other controls must stay below.
        If Sub_Objects(Current_Sub_Active, 0).status = True Then
            ObjectArray(0).Left = 0
            ObjectArray(0).Top = 0
            ObjectArray(0).Width = Work_Area.Width
            first_found = True
            bottom = ObjectArray(0).Top + ObjectArray(0).Height
        End If
        ' Top_most starts at 99999 so that the first active control's top always replaces it.
        If first_found = True Then
            Dim Top_most As Integer = 99999
            Dim Temp_Top As Integer
            Dim Temp_Bottom As Integer
            Dim Max_x As Integer
            For y As Integer = 0 To UBound(ObjectArray)
                ' Slot 0 itself is never moved by either mode.
                If Sub_Objects(Current_Sub_Active, y).status = True Then
                    If y > 0 Then
                        Temp_Top = ObjectArray(y).Top
                        ' Mode 1 only collects the smallest top among the other active controls
                        ' here, and the actual shifting happens after the loop.
                        If fnct = 1 Then
                            If Temp_Top < Top_most Then
                                Top_most = Temp_Top
                            End If
                        Else
                            ' Mode 2 moves each overlapping control on its own to 3 pixels below
                            ' slot 0. Example: with slot 0 30 high, a control at Top 10 goes to
                            ' 33, while one at Top 50 stays where it is.
                            If bottom > Temp_Top Then
                                ObjectArray(y).Top = bottom + 3
                            End If
                        End If
                    End If
                End If
            Next
            'this moves everything up - not so good if on bottom margin
            If fnct = 1 Then
                ' Mode 1 shifts every other active control down by the same amount, which keeps
                ' their spacing. Example: bottom 30 and highest top 10 give a shift of 30 - 10 + 3
                ' = 23, so the top-most control lands at 33.
                If bottom > Top_most Then
                    Temp_Bottom = bottom - Top_most + 3
                    ' A control is left where it is when the shifted top would reach within 20
                    ' pixels of the work area's bottom edge, so a control already near the bottom
                    ' does not move with the rest.
                    Max_x = Work_Area.Height - 20
                    For y As Integer = 0 To UBound(ObjectArray)
                        If Sub_Objects(Current_Sub_Active, y).status = True Then
                            If y > 0 Then
                                Temp_Top = ObjectArray(y).Top + Temp_Bottom
                                If Temp_Top < Max_x Then
                                    ObjectArray(y).Top = Temp_Top
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The display argument is an Integer, so callers passing True send -1 and the tests below
    ''' compare against that.
    ''' </summary>
    Private Sub Load_Object(pos As Integer, display As Integer, x_pos As Integer, Y_pos As Integer)
        'Explain this is a key function because there are a link of objects to the sub - he ActiveReports ones - this command moves them 
        'if data does not exists then the can be no point printing them out so the need to disapperar and only reappear if it a sub report with a 
        ' report link
        Dim ErrString As String
        ' Only the first control whose numeric Tag equals pos is handled, because the loop exits
        ' right after the match is processed.
        Try
            'look to see how many detail lines are on screen 
            For i As Integer = 0 To UBound(ObjectArray)
                'find the line
                If Val(ObjectArray(i).Tag.ToString) = pos Then
                    ' Showing a control that is already active, or hiding one that is already
                    ' inactive, changes nothing and leaves Custom_Change untouched.
                    If display = True Then
                        'detail line is not active put it back to the correct possion
                        If Sub_Objects(Current_Sub_Active, i).status = False Then
                            ' Re-activating a slot resets all stored style values to the defaults:
                            ' black Arial 10, transparent fill, no bold, italic or underline,
                            ' alignment 0, and the can-grow and can-shrink flags set to -1.
                            Sub_Objects(Current_Sub_Active, i).ForColor = "Black"
                            Sub_Objects(Current_Sub_Active, i).FillColor = "Transparent"
                            Second_Level_Background_Colour_Memory(i) = "Transparent"
                            Sub_Objects(Current_Sub_Active, i).status = True
                            Sub_Objects(Current_Sub_Active, i).Zorder = -1
                            Sub_Objects(Current_Sub_Active, i).Font = "Arial"
                            Sub_Objects(Current_Sub_Active, i).Font_Size = 10
                            Sub_Objects(Current_Sub_Active, i).Font_Bold = 0
                            Sub_Objects(Current_Sub_Active, i).Font_Italic = 0
                            Sub_Objects(Current_Sub_Active, i).Font_Underline = 0
                            Sub_Objects(Current_Sub_Active, i).Font_Alignment = 0
                            Sub_Objects(Current_Sub_Active, i).Can_Grow = -1
                            Sub_Objects(Current_Sub_Active, i).Can_Shrink = -1
                            ' Height and width come back from Object_start, so any size the user
                            ' gave the control earlier is lost when it is re-shown.
                            ObjectArray(i).Height = Object_start(i).Height
                            ObjectArray(i).Font = New Font("Arial", 10, FontStyle.Regular)
                            ObjectArray(i).Left = x_pos
                            ObjectArray(i).Top = Y_pos
                            ObjectArray(i).Width = Object_start(i).width

                            ObjectArray(i).BackColor = Drawing.Color.White
                            ObjectArray(i).Visible = True 'showing the control again
                            ObjectArray(i).BringToFront()
                            ' The stored Zorder was just set to -1. Organise_SetZorder runs after
                            ' BringToFront so the on-screen stacking is rebuilt with this control
                            ' included.
                            Organise_SetZorder()
                            Return_Focus_To_object()
                            Custom_Change = True
                        End If
                    Else
                        'detail line is active put it back to the correct possion
                        If Sub_Objects(Current_Sub_Active, i).status = True Then
                            ' Hiding only clears the active flag and visibility. Stored style and
                            ' geometry stay in Sub_Objects, but they are overwritten with defaults
                            ' if the slot is shown again.
                            Custom_Change = True
                            Sub_Objects(Current_Sub_Active, i).status = False
                            ObjectArray(i).Visible = False 'making the control disapper
                        End If
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
            ErrString = ""
            Error_Control.err("Custom Report Sub load object", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub Report_Header_Footer_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The initial selection happens only the first time the form is shown, since loaded is set
        ' below.
        If loaded = 0 Then
            ' When Custom_Section_Sub_Memory compares equal to True, the first checked sub report
            ' is selected. Otherwise the stored value is used directly as the list index.
            If Custom_Section_Sub_Memory = True Then
                For i As Integer = 0 To Available_Subs.Items.Count - 1
                    If Available_Subs.GetItemChecked(i) = True Then
                        Available_Subs.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                Available_Subs.SelectedIndex = Custom_Section_Sub_Memory
            End If
        End If
        ' Setting loaded after every Shown event is what stops later showings of the form from
        ' changing the user's selection.
        loaded = True
    End Sub

    Private Sub btn_label_Click(sender As Object, e As EventArgs) Handles btn_label.Click
        Dim ErrString As String

        Try
            'checking to see how many lables are on screen in the detail section
            'sorry gets complicated
            'each label is placed starting at 7mm's from the left hand side of the line
            'they are limited to 5 detail lables because of the way the print directive is built
            'to save trouble do not exceed 4 detail lables across
            'in theory they could be placed down the page but you would  have to be very carefull that they do
            'not go out of bounds of the page size
            'also possible to place them on the H/D lines section
            'hence why we look to see how many lables are on the H/D sections 
            'if more found move to next line below otherwise starting pos is always 7mm 
            If label_start_pos = 0 Then
                ' Each new label is placed on a diagonal, with Left and Top both set to this
                ' value, so labels do not land on top of each other. The sequence is 2, 4, and so
                ' on up to 22, then 3, 5, and so on up to 21, then back to 3.
                label_start_pos = 2
            Else
                label_start_pos = label_start_pos + 2
                If label_start_pos > 22 Then
                    label_start_pos = 3
                End If
            End If

            'displaying the label in screen
            For i As Integer = 0 To UBound(ObjectArray)
                ' Labels come from a fixed pool of slots tagged LABEL, and the first inactive one
                ' for the current sub report is used.
                If ObjectArray(i).Tag.ToString = "LABEL" Then 'we need a blank label
                    If Sub_Objects(Current_Sub_Active, i).status = False Then
                        'first lets get the info from a popup
                        Custom_Label_Start.ShowDialog()
                        ' pass1 set to True by the popup means the user cancelled. The slot stays
                        ' free, but the start position has already advanced.
                        If pass1 = True Then
                            Exit Sub
                        End If
                        'record the label info
                        Sub_Objects(Current_Sub_Active, i).ForColor = "Black"

                        ' The label text is stored both in Sub_Objects and on the control, and it
                        ' comes from PassA, which the popup fills.
                        Sub_Objects(Current_Sub_Active, i).FillColor = "Transparent"
                        Second_Level_Background_Colour_Memory(i) = "Transparent"
                        Sub_Objects(Current_Sub_Active, i).status = True
                        Sub_Objects(Current_Sub_Active, i).Zorder = -1
                        Sub_Objects(Current_Sub_Active, i).Font_Size = 10
                        Sub_Objects(Current_Sub_Active, i).Font_Bold = 0
                        Sub_Objects(Current_Sub_Active, i).Font_Italic = 0
                        Sub_Objects(Current_Sub_Active, i).Font_Underline = 0
                        Sub_Objects(Current_Sub_Active, i).Font_Alignment = 0
                        Sub_Objects(Current_Sub_Active, i).Label_text = PassA

                        ' displaying the label in screen
                        ObjectArray(i).Text = PassA
                        ' Height is set twice in this block, and the final value is the fixed 20,
                        ' matching the fixed 145 width.
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Top = ObjectArray(i).Top
                        ObjectArray(i).Font = New Font("Arial", 10, FontStyle.Regular)
                        ObjectArray(i).Left = label_start_pos
                        ObjectArray(i).Top = label_start_pos
                        ObjectArray(i).Width = 145
                        ObjectArray(i).Height = 20
                        ObjectArray(i).BackColor = Drawing.Color.White
                        ObjectArray(i).Visible = True 'showing the control again
                        ObjectArray(i).BringToFront()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True
                        ' Mode 2 moves the new label below slot 0 if its diagonal position
                        ' overlaps that top object.
                        Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            ' This message is reached only when every LABEL slot is already active for this sub
            ' report.
            MsgBox("No more labels can be added to this custom sub report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception
            ErrString = ""
            Error_Control.err("Custom Report sub Label", ex, ErrString, 0)
        End Try

    End Sub
    Private Sub btn_Vline_Click(sender As Object, e As EventArgs) Handles btn_Vline.Click
        'see btn_label for notes

        Dim ErrString As String
        Try
            ' Vertical lines step right by 20 pixels: 2, 22, and so on up to 182, then 15, 35, and
            ' so on up to 195, then back to 15. Their top is always 2.
            If vline_start_pos = 0 Then
                vline_start_pos = 2
            Else
                vline_start_pos = vline_start_pos + 20
                If vline_start_pos > 200 Then
                    vline_start_pos = 15
                End If
            End If
            For i As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "VLINE" Then
                    If Sub_Objects(Current_Sub_Active, i).status = False Then
                        Sub_Objects(Current_Sub_Active, i).status = True
                        Sub_Objects(Current_Sub_Active, i).Line_weight = 0
                        Sub_Objects(Current_Sub_Active, i).ForColor = "Black"
                        Second_Level_Background_Colour_Memory(i) = "Black"
                        Sub_Objects(Current_Sub_Active, i).Zorder = 999999
                        ' Height comes from Object_start, while the width is left as the control
                        ' already has it.
                        ObjectArray(i).Top = 2
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = vline_start_pos
                        ObjectArray(i).BackColor = Drawing.Color.Black
                        ObjectArray(i).Visible = True 'showing the control again
                        ' Lines get Zorder 999999 and are sent to the back, so labels and data
                        ' objects stay drawn over them.
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Work_out_Special_Objects_positions(2)
                        Return_Focus_To_object()
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            ' This message is reached only when every VLINE slot is already active for this sub
            ' report.
            MsgBox("No more vertical lines can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception
            ErrString = ""
            Error_Control.err("Custom Report sub V Line", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub btn_Hline_Click(sender As Object, e As EventArgs) Handles btn_Hline.Click
        'see btn_label for notes

        Dim ErrString As String
        Try
            ' Horizontal lines alternate in height position: 5 the first time, then 15, then 25
            ' wraps to 7, and after that 17 and 7 in turn. Left is always 20.
            If Hline_start_pos = 0 Then
                Hline_start_pos = 5
            Else
                Hline_start_pos = Hline_start_pos + 10
                If Hline_start_pos > 20 Then
                    Hline_start_pos = 7
                End If
            End If
            For i As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "HLINE" Then
                    If Sub_Objects(Current_Sub_Active, i).status = False Then
                        Sub_Objects(Current_Sub_Active, i).status = True
                        Sub_Objects(Current_Sub_Active, i).Line_weight = 0
                        Sub_Objects(Current_Sub_Active, i).ForColor = "Black"
                        Second_Level_Background_Colour_Memory(i) = "Black"
                        Sub_Objects(Current_Sub_Active, i).Zorder = 999999
                        ' The horizontal line keeps its current width and takes its height from
                        ' Object_start, so its length is whatever width the control already has.
                        ObjectArray(i).Top = Hline_start_pos
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = 20
                        ObjectArray(i).BackColor = Drawing.Color.Black
                        ObjectArray(i).Visible = True 'showing the control again
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Work_out_Special_Objects_positions(2)
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            ' This message is reached only when every HLINE slot is already active for this sub
            ' report.
            MsgBox("No more horizontal lines can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception
            ErrString = ""
            Error_Control.err("Custom Report sub H Line", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub Btn_Border_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Border.Click

        Dim ErrString As String

        Try
            ' Frames cascade diagonally in steps of 5: 2, 7, 12, 17, 22, then 4, 9, 14, 19, 24,
            ' then back to 4. The same value is used for Top and Left.
            If frame_start_pos = 0 Then
                frame_start_pos = 2
            Else
                frame_start_pos = frame_start_pos + 5
                If frame_start_pos > 25 Then
                    frame_start_pos = 4
                End If
            End If
            For i As Integer = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "FRAME" Then
                    If Sub_Objects(Current_Sub_Active, i).status = False Then
                        Sub_Objects(Current_Sub_Active, i).status = True
                        Sub_Objects(Current_Sub_Active, i).Line_weight = 0
                        Sub_Objects(Current_Sub_Active, i).ForColor = "Black"
                        Sub_Objects(Current_Sub_Active, i).FillColor = "Transparent"
                        Second_Level_Background_Colour_Memory(i) = "Transparent"
                        Sub_Objects(Current_Sub_Active, i).Zorder = 999999
                        ' A frame is reset to its full Object_start size and given a white back
                        ' colour, while its stored fill is transparent.
                        ObjectArray(i).Top = frame_start_pos
                        ObjectArray(i).Width = Object_start(i).width
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = frame_start_pos
                        ObjectArray(i).BackColor = Drawing.Color.White
                        ObjectArray(i).Visible = True
                        ' Like lines, frames are sent to the back so that the labels placed inside
                        ' them stay visible.
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Work_out_Special_Objects_positions(2)
                        Custom_Change = True
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more frames can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()
        Catch ex As Exception
            ErrString = ""
            Error_Control.err("Custom Report sub Frame", ex, ErrString, 0)
        End Try

    End Sub
    Public Sub Update_Records()
        ' Nothing is saved when no sub report is selected (index -1).
        If Current_Sub_Active > -1 Then
            For i As Integer = 0 To UBound(ObjectArray)
                ' Only active slots have their stored geometry overwritten, so hidden slots keep
                ' whatever values were last saved for them.
                If Sub_Objects(Current_Sub_Active, i).status = True Then
                    Sub_Objects(Current_Sub_Active, i).Top = ObjectArray(i).Top
                    Sub_Objects(Current_Sub_Active, i).Left = ObjectArray(i).Left
                    Sub_Objects(Current_Sub_Active, i).Height = ObjectArray(i).Height
                    Sub_Objects(Current_Sub_Active, i).width = ObjectArray(i).Width
                End If
            Next
            ' The two per-sub-report options are read from their checkboxes on each save, so the
            ' checkboxes must already show the state of the active sub report.
            Custom.Subs_Activate_only_if_data(Current_Sub_Active) = If_Data_Exists.Checked
            Custom.Subs_Ignore_Family_record(Current_Sub_Active) = Ignore_Family.Checked
        End If
    End Sub

End Class
