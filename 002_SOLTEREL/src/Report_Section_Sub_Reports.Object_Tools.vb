' Supplies the sub-report section designer's object tools: adding labels, lines and frames,
' showing or hiding the numbered data objects, and removing, nudging, relocating, aligning,
' restacking or editing the selected object. Each object is a control in ObjectArray paired by
' index with a Sub_Section_Objects record whose status is -1 while in use and 0 while free; adding
' claims the first free slot whose Tag names the kind. The selection is known only by an Aqua
' BackColor. After changes, handlers renumber stacking with Organise_SetZorder, keep objects below
' the header at index 0 with Work_out_Special_Objects_positions, and set Custom_Change to -1.
Partial Public Class Report_Section_Sub_Reports
    Inherits System.Windows.Forms.Form

    Private Sub btn_object_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_object.Click 'Create the form used to tell the user which objects are showing and which are not
        '
        Dim fnct As Integer
        Dim f_status As Integer
        Dim u As Integer
        Dim data As String
        '
        Try
            '
            fnct = 0 'start with hiding all objects, ie making the list. If any items are showing, set display to true
            ' Only the Objects array, up to Current_Objects_Upperbound, is scanned here. The first
            ' entry with status -1 sets f_status to 2, otherwise f_status stays 1, and that value
            ' is handed to Work_out_Special_Objects_positions once the dialog has closed.
            For i = 0 To Current_Objects_Upperbound
                If Objects(i).status = -1 Then
                    f_status = 2
                    fnct = -1
                    Exit For
                End If
            Next
            '
            If fnct = 0 Then
                f_status = 1
            End If
            'load list with details
            Report_Section_Sub_Reports_Objects.Data_Objects.Items.Clear()
            ' Only controls with non-blank Text and a numeric Tag above zero are offered. Val of a
            ' tag such as LABEL, VLINE, HLINE or FRAME is 0, so the freely added labels, lines and
            ' frames never appear in this list. ListBuild stores the tag number with the text, and
            ' ListItemD reads it back per row below.
            For i = 0 To UBound(ObjectArray)
                If Len(Trim(ObjectArray(i).Text)) > 0 Then
                    If Val(ObjectArray(i).Tag) > 0 Then
                        Call ListBuild(Report_Section_Sub_Reports_Objects.Data_Objects, ObjectArray(i).Text, Val(ObjectArray(i).Tag))
                    End If
                End If
            Next
            '
            '
            Report_Section_Sub_Reports_Objects.ShowDialog()

            ' After the modal dialog returns, every row is applied in turn: ListItemD gives the
            ' tag number u of row j, a ticked row shows that object at its Object_start position
            ' and an unticked row hides it. The 33, 24 coordinates are not used by Load_Object
            ' when hiding, and rows whose objects are already in the requested state leave them
            ' untouched.
            For j = 0 To Report_Section_Sub_Reports_Objects.Data_Objects.Items.Count - 1
                u = ListItemD(Report_Section_Sub_Reports_Objects.Data_Objects, j)

                If Report_Section_Sub_Reports_Objects.Data_Objects.GetItemChecked(j) = True Then
                    Call Load_Object(u, -1, Object_start(u - 1).Left, Object_start(u - 1).Top)
                Else
                    Call Load_Object(u, 0, 33, 24)
                End If
            Next
            ' Positions are worked out once, after all rows are applied, so every object just
            ' shown is checked against the header in the same pass.
            Call Work_out_Special_Objects_positions(f_status)
            '
            Report_Section_Sub_Reports_Objects.Dispose()
        Catch ex As Exception
            data = ""
            ' Any exception while building or applying the list is passed to err with a title
            ' naming this tool and an empty data string.
            Call err("Report Sub Objects", ex, data, 0)
        End Try

    End Sub

    '   function 1 is tick box being selected.  2 is anything being un-ticked
    '
    Private Sub Work_out_Special_Objects_positions(ByVal fnct As Integer)
        ' lowest ends as the bottom edge of the header object, or 0 when the header is not in use.
        Dim lowest As Integer
        Dim sub_header As Integer
        '
        'work out what is the lowest point on the sub section header sheet 
        '
        lowest = 0
        sub_header = 0
        '
        If Sub_Section_Objects(0).status = -1 Then
            ' Index 0 is the sub-section header: when in use it is pinned to the top-left corner
            ' and stretched to the work area's width, and its bottom edge becomes the line other
            ' objects must stay below. Example: Height 30 gives lowest 30.
            ObjectArray(0).Left = 0
            ObjectArray(0).Top = 0
            ObjectArray(0).Width = Work_Area.Width
            sub_header = -1
            lowest = ObjectArray(0).Top + ObjectArray(0).Height
        End If
        '
        If sub_header = -1 Then
            ' highest starts at 99999 so the first active non-header object's Top replaces it; if
            ' no other object is active it stays 99999, lowest > highest is false and nothing
            ' moves.
            Dim highest As Integer = 99999
            Dim high As Integer
            Dim shift As Integer
            Dim proposed As Integer
            Dim wk_area As Integer

            For i = 0 To UBound(ObjectArray)
                If Sub_Section_Objects(i).status = -1 AndAlso i <> 0 Then
                    high = ObjectArray(i).Top
                    ' With fnct 1 this loop only finds the topmost active object. With any other
                    ' value each active object whose Top is above the header's bottom is moved on
                    ' its own to lowest + 3. Example: lowest 30, an object at Top 10 becomes 33,
                    ' while one at Top 40 is left alone.
                    If fnct = 1 Then
                        If high < highest Then highest = high
                    Else
                        If lowest > high Then ObjectArray(i).Top = lowest + 3
                    End If
                End If
            Next i
            If fnct = 1 Then
                If lowest > highest Then
                    ' With fnct 1 every active object moves down by the same amount, so their
                    ' layout relative to one another is kept. Example: lowest 30 and highest 20
                    ' give shift 13; an object at Top 20 moves to 33 and one at 50 to 63. A move
                    ' that would reach Work_Area.Height - 20 or beyond is skipped for that object
                    ' only.
                    shift = lowest - highest + 3
                    wk_area = Work_Area.Height - 20
                    For i = 0 To UBound(ObjectArray)
                        If Sub_Section_Objects(i).status = -1 AndAlso i <> 0 Then
                            proposed = ObjectArray(i).Top + shift
                            If proposed < wk_area Then ObjectArray(i).Top = proposed
                        End If
                    Next i
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the first control whose numeric Tag equals pos and shows (display -1) or hides
    ''' (display 0) it. Showing acts only when the slot is free: the stored record is reset to black
    ''' text on transparent fill, Arial 10 regular, can grow and can shrink, and the control is
    ''' sized from Object_start at x_pos, Y_pos. Hiding acts only when the slot is in use.
    ''' Custom_Change is set only when something actually changes.
    ''' </summary>
    Private Sub Load_Object(ByVal pos As Integer, ByVal display As Integer, ByVal x_pos As Integer, ByVal Y_pos As Integer)
        Dim data As String
        '
        Try
            For i = 0 To UBound(ObjectArray)
                If Val(ObjectArray(i).Tag.ToString) = pos Then
                    ' display is an Integer, so it is compared with True converted to -1; only -1
                    ' shows the object and any other value takes the hide branch.
                    If display = True Then
                        If Sub_Section_Objects(i).status = 0 Then
                            Sub_Section_Objects(i).ForColor = "Black"
                            Sub_Section_Objects(i).FillColor = "Transparent"
                            Second_Level_Background_Colour_Memory(i) = "Transparent"
                            Sub_Section_Objects(i).status = -1
                            ' Zorder -1 is the front marker used by Organise_SetZorder, matching
                            ' the BringToFront call below.
                            Sub_Section_Objects(i).Zorder = -1
                            'new
                            Sub_Section_Objects(i).Font = "Arial"
                            Sub_Section_Objects(i).Font_Size = 10
                            Sub_Section_Objects(i).Font_Bold = 0
                            Sub_Section_Objects(i).Font_Italic = 0
                            Sub_Section_Objects(i).Font_Underline = 0
                            Sub_Section_Objects(i).Font_Alignment = 0
                            Sub_Section_Objects(i).Can_Grow = -1
                            Sub_Section_Objects(i).Can_Shrink = -1
                            'end new
                            ObjectArray(i).Height = (Object_start(i).Height)
                            ObjectArray(i).Font = New Font("Arial", 10, FontStyle.Regular)
                            ObjectArray(i).Left = x_pos
                            ObjectArray(i).Top = Y_pos
                            ObjectArray(i).Width = (Object_start(i).width)
                            ObjectArray(i).BackColor = System.Drawing.Color.White
                            ObjectArray(i).Visible = True
                            ObjectArray(i).BringToFront()
                            Call Organise_SetZorder()
                            Call Return_Focus_To_object()
                            Custom_Change = -1
                        End If
                    Else
                        If Sub_Section_Objects(i).status = -1 Then
                            Custom_Change = -1
                            Sub_Section_Objects(i).status = 0
                            ObjectArray(i).Visible = False
                        End If
                    End If
                    ' The loop stops at the first control with a matching tag number, whether or
                    ' not its state changed.
                    Exit For
                End If
            Next i
        Catch ex As Exception
            data = ""
            Call err("Custom Report Sub load object", ex, data, 0)
            '
        End Try
    End Sub


    Private Sub Report_Header_Footer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' loaded becomes True once the form is shown, so the CheckedChanged handlers below ignore
        ' changes made while the form is being filled in.
        loaded = True
    End Sub

    Private Sub btn_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_label.Click
        Dim data As String
        '
        Try
            ' Find which objects can be added
            '
            If label_start_pos = 0 Then
                ' label_start_pos persists between clicks so each new label is offset from the
                ' last. Trace: 0 gives 2, then 4, 6 and so on to 22; the next step 24 exceeds 22
                ' and wraps to 3, after which it runs 3, 5 up to 21 and wraps from 23 back to 3.
                label_start_pos = 2
            Else
                label_start_pos = (label_start_pos) + 2
                If label_start_pos > 22 Then label_start_pos = 3
            End If 'this is to stop them all becoming the same basicly all invisible labels will go into the same position
            ' The first LABEL control with status 0 is claimed. LABEL slots are a fixed pool; once
            ' all are in use the loop ends without claiming one and the message below is shown.
            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "LABEL" Then
                    If Sub_Section_Objects(i).status = 0 Then
                        '
                        Custom_Label_Start.ShowDialog()
                        If pass1 = True Then 'cancelled setup
                            Exit Sub
                        End If
                        Sub_Section_Objects(i).ForColor = "Black"
                        Sub_Section_Objects(i).FillColor = "Transparent"
                        Second_Level_Background_Colour_Memory(i) = "Transparent"

                        Sub_Section_Objects(i).status = -1
                        Sub_Section_Objects(i).Zorder = -1
                        'new
                        Sub_Section_Objects(i).Font_Size = 10
                        Sub_Section_Objects(i).Font_Bold = 0
                        Sub_Section_Objects(i).Font_Italic = 0
                        Sub_Section_Objects(i).Font_Underline = 0
                        Sub_Section_Objects(i).Font_Alignment = 0
                        Sub_Section_Objects(i).Label_text = PassA

                        ObjectArray(i).Text = PassA
                        ObjectArray(i).Height = (Object_start(i).Height)
                        ObjectArray(i).Top = ObjectArray(i).Top


                        '
                        ObjectArray(i).Font = New Font("Arial", 10, FontStyle.Regular)
                        ' The label is placed on the diagonal, using label_start_pos for both Left
                        ' and Top, and given a fixed 145 by 20 size that overrides the
                        ' Object_start height set above.
                        ObjectArray(i).Left = label_start_pos
                        ObjectArray(i).Top = label_start_pos
                        ObjectArray(i).Width = 145
                        ObjectArray(i).Height = 20
                        '
                        ObjectArray(i).BackColor = System.Drawing.Color.White
                        ObjectArray(i).Visible = True
                        ObjectArray(i).BringToFront()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        ' Passing 2 moves the new label below the header on its own if it lands
                        ' above the header's bottom edge.
                        Call Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more labels can be added to this custom sub report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
            '
        Catch ex As Exception
            data = ""
            Call err("Custom Report sub Label", ex, data, 0)
            '
        End Try
    End Sub

    Private Sub btn_Vline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Vline.Click 'add a vertical line to the sheet

        Dim data As String
        '
        Try
            If vline_start_pos = 0 Then
                ' Trace of vline_start_pos: 0 gives 2, then 22, 42 and so on to 182; 202 exceeds
                ' 200 and wraps to 15, after which it runs 15, 35 up to 195 and wraps from 215 to
                ' 15. Only Left uses it; every new vertical line starts at Top 2.
                vline_start_pos = 2
            Else
                vline_start_pos = vline_start_pos + 20
                If vline_start_pos > 200 Then vline_start_pos = 15
            End If 'this is to stop them all becoming the same basicly line will no longer be on top of each other
            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "VLINE" Then
                    If Sub_Section_Objects(i).status = 0 Then
                        '

                        Sub_Section_Objects(i).status = -1
                        Sub_Section_Objects(i).Line_weight = 0
                        Sub_Section_Objects(i).ForColor = "Black"
                        Second_Level_Background_Colour_Memory(i) = "Black"
                        ' Lines and frames take Zorder 999999 together with SendToBack, so in
                        ' Organise_SetZorder they carry the largest key until renumbered.
                        Sub_Section_Objects(i).Zorder = 999999
                        ObjectArray(i).Top = 2
                        ObjectArray(i).Height = (Object_start(i).Height)
                        ObjectArray(i).Left = vline_start_pos
                        ' The control's back colour is the line colour, black here, and
                        ' Second_Level_Background_Colour_Memory records the same colour name for
                        ' the slot.
                        ObjectArray(i).BackColor = System.Drawing.Color.Black
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        Call Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more vertical lines can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
            '
        Catch ex As Exception
            data = ""
            Call err("Custom Report sub V Line", ex, data, 0)
            '
        End Try
    End Sub

    Private Sub btn_Hline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Hline.Click 'add a horizontal line to the sheet
        Dim data As String
        '
        Try
            ' Find which objects can be added as a horizontal line
            '
            If Hline_start_pos = 0 Then
                ' Trace of Hline_start_pos: 0 gives 5, then 15; 25 exceeds 20 and wraps to 7,
                ' after which it alternates between 17 and 7. It sets Top only; Left is 20 for
                ' every new horizontal line.
                Hline_start_pos = 5
            Else
                Hline_start_pos = Hline_start_pos + 10
                If Hline_start_pos > 20 Then Hline_start_pos = 7
            End If 'to stop duplication 
            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "HLINE" Then
                    If Sub_Section_Objects(i).status = 0 Then
                        Sub_Section_Objects(i).status = -1
                        Sub_Section_Objects(i).Line_weight = 0
                        Sub_Section_Objects(i).ForColor = "Black"
                        Second_Level_Background_Colour_Memory(i) = "Black"
                        Sub_Section_Objects(i).Zorder = 999999
                        ObjectArray(i).Top = Hline_start_pos
                        ObjectArray(i).Height = (Object_start(i).Height)
                        ObjectArray(i).Left = 20
                        ObjectArray(i).BackColor = System.Drawing.Color.Black
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        Call Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more horizontal lines can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            data = ""
            Call err("Custom Report sub H Line", ex, data, 0)
        End Try
    End Sub

    Private Sub Btn_Border_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Border.Click 'Add  a frame
        Dim data As String
        '
        Try
            If frame_start_pos = 0 Then
                ' Trace of frame_start_pos: 0 gives 2, then 7, 12, 17, 22; 27 exceeds 25 and wraps
                ' to 4, after which it runs 4, 9 up to 24 and wraps from 29 to 4. The same value
                ' is used for Left and Top, so frames step diagonally.
                frame_start_pos = 2
            Else
                frame_start_pos = frame_start_pos + 5
                If frame_start_pos > 25 Then frame_start_pos = 4
            End If 'once high enough start again
            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "FRAME" Then
                    If Sub_Section_Objects(i).status = 0 Then
                        '
                        Sub_Section_Objects(i).status = -1
                        Sub_Section_Objects(i).Line_weight = 0
                        Sub_Section_Objects(i).ForColor = "Black"
                        Sub_Section_Objects(i).FillColor = "Transparent"
                        Second_Level_Background_Colour_Memory(i) = "Transparent"
                        Sub_Section_Objects(i).Zorder = 999999

                        ObjectArray(i).Top = frame_start_pos
                        ObjectArray(i).Width = (Object_start(i).width)
                        ObjectArray(i).Height = (Object_start(i).Height)
                        ObjectArray(i).Left = frame_start_pos
                        ' Unlike the lines, a frame's control is filled white while its stored
                        ' FillColor and colour memory are Transparent.
                        ObjectArray(i).BackColor = System.Drawing.Color.White
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Call Organise_SetZorder()
                        Call Return_Focus_To_object()
                        Custom_Change = -1
                        Call Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more frames can be added to this sub custom report", MsgBoxStyle.Information, Pc)
            Call Return_Focus_To_object()
        Catch ex As Exception
            data = ""
            Call err("Custom Report sub Frame", ex, data, 0)
        End Try
    End Sub
    Sub Reset_Sub_Text_Properties(ByVal pos As Integer)
        ' On Error Resume Next makes any failing statement be skipped, so a bad colour name or
        ' font leaves that earlier setting on the control and no error reaches the caller.
        On Error Resume Next

        'Code below is for changing text properties

        Dim cl_frm As String = Sub_Section_Objects(pos).ForColor ' get the couluer name to convert and load as a color
        ' An empty colour name falls back to Black before Color.FromName turns the name into a
        ' Color; the remaining font fields of the record are passed to Set_Font as stored.
        If Len(cl_frm) = 0 Then cl_frm = "Black"
        Dim new_col As System.Drawing.Color = Color.FromName(cl_frm) 'convert 
        Me.ObjectArray(pos).ForeColor = new_col 'apply

        Call Set_Font(ObjectArray(pos), Sub_Section_Objects(pos).Font, Sub_Section_Objects(pos).Font_Size, Sub_Section_Objects(pos).Font_Bold, Sub_Section_Objects(pos).Font_Italic, Sub_Section_Objects(pos).Font_Underline, True, Sub_Section_Objects(pos).Font_Alignment)

    End Sub
    Sub Get_coordiates(ByVal pos As Integer) 'get the x and y coordinates so that it can be displayed in the form
        Dim y_pos As Single
        Dim x_pos As Single

        ' Pixels are scaled by 0.264583333 / 10, the section margin is added, and the result is
        ' rounded to two places. Example: Top 100 with Top_margin 1 gives 100 × 0.0264583333 + 1 =
        ' 3.6458, shown as Y:3.65. tool_location_Click uses the same formula and its inverse, so
        ' they must change together.
        y_pos = (ObjectArray(pos).Top * 0.264583333 / 10 + Custom.Top_margin)
        x_pos = (ObjectArray(pos).Left * 0.264583333 / 10 + Custom.left_margin)
        y_pos = Math.Round(y_pos, 2)
        x_pos = Math.Round(x_pos, 2)
        Co_ordinate_label.Text = "X:" & x_pos & " Y:" & y_pos
    End Sub
    Sub Object_not_active()
        ' Disables every tool that needs a selected object and clears the coordinate read-out; it
        ' is called after the selected object has been removed.
        btn_properties.Enabled = False
        btn_remove.Enabled = False
        tool_send_to_front.Enabled = False
        tool_send_to_back.Enabled = False
        tool_location.Enabled = False
        Tool_Alignment.Enabled = False 'At moment no object has focus
        btn_up.Enabled = False
        Btn_left.Enabled = False
        Btn_down.Enabled = False
        Btn_right.Enabled = False
        Co_ordinate_label.Text = ""
    End Sub
    Function Current_object() As Integer
        Dim fnct As Integer
        ' Returns the index of the first control whose BackColor is Aqua, or -1 if there is none.
        ' Any code that changes a control's BackColor away from Aqua therefore also ends its
        ' selection as far as these tools are concerned.
        For i = 0 To UBound(ObjectArray)
            If ObjectArray(i).BackColor = Color.Aqua Then 'aqua is a back colour that is only applied to the object that is selected
                fnct = i
                Current_object = fnct
                Exit Function
            End If
        Next
        fnct = -1
        Current_object = fnct
    End Function
    Sub Organise_SetZorder()
        Dim pass As Integer
        Dim counter As Integer
        Dim zorder As Integer
        ' Rebuilds the stacking numbers of all in-use objects in two passes. First each one is
        ' listed in the hidden Z_Order list box under its adjusted Zorder, with its index stored
        ' alongside. Then Zorder is rewritten as 0, 1, 2 in the order the items sit in the list.
        ' The method ends by enabling or disabling the work area.
        Z_Order.Items.Clear() 'List box used to control the zorder (basicly a hidden object in the report) it orders the list of objects in 
        ' zorder so that it can be used to control which objects appear on top of others
        'begin first pass
        pass = 0
        For i = 0 To UBound(ObjectArray)
            If Sub_Section_Objects(i).status = -1 Then
                ' pass becomes -1 as soon as any object is in use and is handed to
                ' Turn_Object_Control_on_off at the end.
                pass = -1
                If (Sub_Section_Objects(i).Zorder) > -1 Then
                    ' Example: Zorder values -1, 0 and 1000 become keys -1, 100000 and 101000; the
                    ' key -1 is kept only for objects just marked as brought to the front.
                    zorder = Sub_Section_Objects(i).Zorder + 100000 'add 100000 until sorted. without this sendtoback objects and snothing objects can interfere with one and other
                Else
                    zorder = -1
                End If
                Call ListBuild(Z_Order, zorder, i) 'use i as displayname to reference in the database, i is the same as the array postion for the lable
            End If
        Next i
        'end first pass
        'begin second pass
        counter = 0
        For i = 0 To Z_Order.Items.Count - 1
            ' ListItemD reads back the index stored with row i, so each new number is written to
            ' that object's record rather than to record i.
            Sub_Section_Objects(ListItemD(Z_Order, i)).Zorder = counter 'listitemd is the custom function that compares the value in a listbox to the database deplocation 
            counter = counter + 1
        Next i
        'end second pass
        Call Turn_Object_Control_on_off(pass)
    End Sub
    Sub Return_Focus_To_object()
        ' Focus goes back to the selected (Aqua) control after dialogs and buttons have taken it;
        ' nothing happens when no object is selected.
        For i = 0 To UBound(ObjectArray)
            If ObjectArray(i).BackColor = Color.Aqua Then 'aqua is the back colour of the current object.
                ObjectArray(i).Focus()
                Exit For
            End If
        Next
    End Sub
    Sub Turn_Object_Control_on_off(ByVal fnt As Integer)
        ' fnt is an Integer assigned to Enabled: -1 converts to True and 0 to False. When
        ' disabled, the work area turns WhiteSmoke and the coordinate read-out is cleared.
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
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Dim reply As Integer
        Dim current As Integer
        Dim pass As Integer
        Dim data As String
        '
        Try
            '
            current = Current_object()
            'check if anything is selected
            If current = -1 Then
                MsgBox("Please select which object that you would like to remove first", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub 'nothing is selected
            End If
            'something selected
            reply = MsgBox("Please confirm that you wish to remove this object", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If reply = MsgBoxResult.No Then
                Exit Sub
            Else
                ' continue with removal
            End If
            Custom_Change = -1
            '
            ObjectArray(current).BackColor = Color.White
            ObjectArray(current).Visible = False
            Sub_Section_Objects(current).status = 0

            ' Removing index 0, the header object, also sets every entry of
            ' Sub_Section_Header_Objects to status 0.
            If current = 0 Then
                For k = 0 To UBound(Sub_Section_Header_Objects)
                    Sub_Section_Header_Objects(k).status = 0
                Next
            End If
            Co_ordinate_label.Text = ""
            Call Object_not_active()
            ' Once the header is removed, its status 0 at index 0 means no object is moved;
            ' otherwise any object above the header's bottom is moved below it.
            Call Work_out_Special_Objects_positions(2)
            pass = 0
            ' If no object is left in use, the scroll bars and work area are disabled.
            For i = 0 To UBound(ObjectArray)
                If Sub_Section_Objects(i).status = -1 Then
                    pass = -1
                    Exit For
                End If
            Next
            If pass = 0 Then Call Turn_Object_Control_on_off(0)
            '

        Catch ex As Exception
            '
            data = ""
            Call err("Custom Report Sub Remove", ex, data, 0)
        End Try
    End Sub
    Private Sub can_grow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Both grow and shrink handlers mark a custom change only after the form has been shown.
        If loaded Then
            Custom_Change = -1
        End If
    End Sub
    Private Sub can_shrink_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If loaded Then
            Custom_Change = -1
        End If
    End Sub
    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        'help button click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub
    Private Sub tool_send_to_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_front.Click
        'tool to_front click
        Dim data As String
        Dim current As Integer
        '
        Try

            current = Current_object()
            'check if anything is selected
            If current = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub 'nothing is selected
            End If
            'something selected
            Custom_Change = -1
            '
            ObjectArray(current).BringToFront()
            ' Zorder -1 is the front marker: Organise_SetZorder keeps it at -1 while lifting all
            ' other values by 100000, so this object holds the lowest key before renumbering.
            Sub_Section_Objects(current).Zorder = -1
            Call Organise_SetZorder()
            Call Return_Focus_To_object()
            '

        Catch ex As Exception
            '
            data = ""
            Call err("Custom Report Sub Send to Front", ex, data, 0)
        End Try
    End Sub

    Private Sub tool_send_to_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_back.Click
        Dim data As String
        Dim current As Integer
        '
        Try

            current = Current_object()
            'check if anything is selected
            If current = -1 Then
                MsgBox("Please select which object that you would like to send to the back", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub 'nothing is selected
            End If
            'something selected
            Custom_Change = -1
            '
            ObjectArray(current).SendToBack()
            ' 1000 exceeds every renumbered Zorder while fewer than 1000 objects are in use, so
            ' after the 100000 lift this object carries the highest key before renumbering.
            Sub_Section_Objects(current).Zorder = 1000
            Call Organise_SetZorder()
            Call Return_Focus_To_object()
            '

        Catch ex As Exception
            '
            data = ""
            Call err("Custom Report Sub Send to Back", ex, data, 0)
        End Try
    End Sub

    Private Sub tool_location_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_location.Click
        Dim data As String
        Dim current As Integer
        Dim fnct As Integer

        Try

            current = Current_object()
            'check if anything is selected
            If current = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub 'nothing is selected
            End If
            'something selected
            pass1 = 0
            fnct = 0 'used to prevent height being changed if a vline or width changed if an hline
            If ObjectArray(current).Tag.ToString = "VLINE" Then
                pass1 = 1
                fnct = 1
            End If
            If ObjectArray(current).Tag.ToString = "HLINE" Then
                pass1 = 2
                fnct = 2
            End If
            '
            pass_1 = Math.Round(ObjectArray(current).Left * 0.264583333 / 10 + Custom.left_margin, 2)

            pass_2 = Math.Round(ObjectArray(current).Top * 0.264583333 / 10 + Custom.Top_margin, 2)
            pass_3 = Math.Round(ObjectArray(current).Width * 0.264583333 / 10, 2)
            pass_4 = Math.Round(ObjectArray(current).Height * 0.264583333 / 10, 2)
            'display the current details
            Custom_Location.ShowDialog()
            If pass1 = True Then Exit Sub 'user has cancelled the change.
            '
            ObjectArray(current).Left = (pass_1 - Custom.left_margin) / 0.264583333 * 10
            ObjectArray(current).Top = (pass_2 - Custom.Top_margin) / 0.264583333 * 10
            If fnct <> 1 Then ObjectArray(current).Width = pass_3 / 0.264583333 * 10
            If fnct <> 2 Then ObjectArray(current).Height = pass_4 / 0.264583333 * 10
            '
            If ObjectArray(current).Top < 0 Then ObjectArray(current).Top = 0
            If ObjectArray(current).Left < 0 Then ObjectArray(current).Left = 0
            If ObjectArray(current).Left + ObjectArray(current).Width > Work_Area.Width Then ObjectArray(current).Left = Work_Area.Width - ObjectArray(current).Width
            If ObjectArray(current).Top + ObjectArray(current).Height > Work_Area.Height Then ObjectArray(current).Top = Work_Area.Height - ObjectArray(current).Height
            Call Get_coordiates(current)
            '
        Catch ex As Exception
            '
            data = ""
            Call err("Custom Report Sub Location", ex, data, 0)
        End Try
    End Sub
    '
    Private Sub Tool_Alignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Alignment.Click
        Dim data As String
        Dim current As Integer


        Try
            current = Current_object()


            'check if anything is selected
            If current = -1 Then
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, Pc)
                Call Return_Focus_To_object()
                Exit Sub 'nothing is selected
            End If
            'something selected
            memory_object = ObjectArray(current)
            'load the form
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then Exit Sub 'nothing changed
            memory_active = pass1 'current is the current selected object  pass1 = unit number of 
            '
            Exit Sub
        Catch ex As Exception
            '
            data = ""
            Call err("Custom Report Sub Alignment", ex, data, 0)
        End Try
    End Sub



    ' The handlers below work as in Report_Sub_Reports, on this form's one sub-section
    ' (Sub_Section_Objects).
    Private Sub Available_subs_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Available_subs.SelectedIndexChanged
        ' SelectedIndex is -1 when the list has no selection, so the header setup is loaded only
        ' for an actual choice.
        If Available_subs.SelectedIndex > -1 Then
            load_in_Header_object_setup()
        End If
    End Sub

    Private Sub Refresh_button_Click(sender As System.Object, e As System.EventArgs) Handles Refresh_button.Click
        ' Positions are recomputed only when the header object of the section is in use.
        If Sub_Section_Objects(0).status = True Then
            Work_out_Special_Objects_positions(2)
        End If
    End Sub

    Private Sub If_Data_Exists_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles If_Data_Exists.CheckedChanged
        ' Changes made before the form is shown are not flagged as custom changes.
        If loaded <> 0 Then
            Custom_Change = -1
        End If
    End Sub

    Private Sub Ignore_Family_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Ignore_Family.CheckedChanged
        If loaded <> 0 Then
            Custom_Change = -1
        End If
    End Sub

    Private Sub btn_properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_properties.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please select an object first", vbInformation + vbOKOnly, PC)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' Two cases have no property dialog: index 17 when Current_Sub_Active is 0, and every
            ' object except the header at index 0 when Current_Sub_Active is 16.
            If Current_Sub_Active = 0 And numb1 = 17 Then
                MsgBox("No properties exist for the Bar Code object", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            If Current_Sub_Active = 16 And numb1 > 0 Then
                MsgBox("No properties exist for this object as the object displays RTF text which is formatted when the data is entered.", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            CommonSub.CursorBusy()
            pass1 = 160 ' 160 HOLDS THE TEMPORARY VALUES FOR THE OBJECTS, SO THAT CHANGES ARE NOT AUTOMATICALLY SAVED
            ' The record is copied into the scratch entry Objects(160) before a dialog opens and
            ' copied back after it closes, whatever the dialog's outcome. Only the colour memory
            ' and text refresh depend on pass2 being 0.
            Copy_object_values_to_160(numb1)
            If ObjectArray(numb1).Tag.ToString = "VLINE" Then
                ' pass2 is set to 1 for a vertical line and 2 for a horizontal line before
                ' Custom_Properties_Line opens. A value of 0 after it closes records the line
                ' colour in Second_Level_Background_Colour_Memory.
                pass2 = 1
                Dim lineForm As New Custom_Properties_Line
                lineForm.ShowDialog()
                Copy_object_values_back(numb1)
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Section_Objects(numb1).ForColor
            ElseIf ObjectArray(numb1).Tag.ToString = "HLINE" Then
                pass2 = 2
                Dim lineForm As New Custom_Properties_Line
                lineForm.ShowDialog()
                Copy_object_values_back(numb1)
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Section_Objects(numb1).ForColor
            ElseIf ObjectArray(numb1).Tag.ToString = "FRAME" Then
                Dim frameForm As New Custom_Properties_Frame
                frameForm.ShowDialog()
                Copy_object_values_back(numb1)
                If pass2 = 0 Then Second_Level_Background_Colour_Memory(numb1) = Sub_Section_Objects(numb1).FillColor
            ElseIf ObjectArray(numb1).Tag.ToString = "LABEL" Then
                ' For labels pass3 is -1, or 0 with Activate_sub_label_cancel set to 1 when
                ' Current_Sub_Active is 0. Label_text is written to the control after copying
                ' back, whether or not pass2 is 0.
                pass3 = -1
                If Current_Sub_Active = 0 Then
                    pass3 = 0
                    Activate_sub_label_cancel = 1
                End If
                Dim labelForm As New Custom_Properties_Label
                labelForm.ShowDialog()
                Copy_object_values_back(numb1)
                ObjectArray(numb1).Text = Sub_Section_Objects(numb1).Label_text
                If pass2 = 0 Then
                    Reset_Sub_Text_Properties(numb1)
                    Second_Level_Background_Colour_Memory(numb1) = Sub_Section_Objects(numb1).FillColor
                End If
            Else
                ' Other objects are chosen by numeric Tag. A value above 1 opens
                ' Custom_Properties_Object, with Custom_individual_Name 2 when the text reads
                ' INDIVIDUAL NAME in any letter case and 0 otherwise. Exactly 1 opens
                ' Report_Section_Sub_Header owned by this form. A value of 0 or less opens
                ' nothing.
                Dim xx As Integer = Val(ObjectArray(numb1).Tag.ToString)
                If xx > 1 Then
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
                        Second_Level_Background_Colour_Memory(numb1) = Sub_Section_Objects(numb1).FillColor
                        Reset_Sub_Text_Properties(numb1)
                    End If
                End If
                If xx = 1 Then
                    Dim headerForm As New Report_Section_Sub_Header
                    headerForm.ShowDialog(Me)
                End If
            End If
            Return_Focus_To_object()
            ' The scratch entry is marked unused again; Copy_object_values_back never copies
            ' status, so the section record keeps its own.
            Objects(160).status = 0
        Catch ex As Exception
            Error_Control.err("Custom Report Section Sub Properties", ex, "", 0)
        End Try
    End Sub
    Sub Copy_object_values_to_160(ByVal pos As Integer)
        ' Copies every property of record pos, status included, into the scratch entry
        ' Objects(160) for a property dialog to edit.
        Objects(160).status = Sub_Section_Objects(pos).status
        Objects(160).Height = Sub_Section_Objects(pos).Height
        Objects(160).width = Sub_Section_Objects(pos).width
        Objects(160).Top = Sub_Section_Objects(pos).Top
        Objects(160).Left = Sub_Section_Objects(pos).Left
        Objects(160).Zorder = Sub_Section_Objects(pos).Zorder
        Objects(160).ForColor = Sub_Section_Objects(pos).ForColor
        Objects(160).FillColor = Sub_Section_Objects(pos).FillColor
        Objects(160).Font = Sub_Section_Objects(pos).Font
        Objects(160).Font_Size = Sub_Section_Objects(pos).Font_Size
        Objects(160).Font_Bold = Sub_Section_Objects(pos).Font_Bold
        Objects(160).Font_Italic = Sub_Section_Objects(pos).Font_Italic
        Objects(160).Font_Underline = Sub_Section_Objects(pos).Font_Underline
        Objects(160).Font_Alignment = Sub_Section_Objects(pos).Font_Alignment
        Objects(160).Line_weight = Sub_Section_Objects(pos).Line_weight
        Objects(160).Label_text = Sub_Section_Objects(pos).Label_text
        Objects(160).Label_Cancel = Sub_Section_Objects(pos).Label_Cancel
        Objects(160).Label_Cancel_position = Sub_Section_Objects(pos).Label_Cancel_position
        Objects(160).Can_Grow = Sub_Section_Objects(pos).Can_Grow
        Objects(160).Can_Shrink = Sub_Section_Objects(pos).Can_Shrink
    End Sub
    Sub Copy_object_values_back(ByVal pos As Integer)
        ' Copies the scratch entry back into record pos, every field except status, so the slot's
        ' in-use state is left as it was.
        Sub_Section_Objects(pos).Height = Objects(160).Height
        Sub_Section_Objects(pos).width = Objects(160).width
        Sub_Section_Objects(pos).Top = Objects(160).Top
        Sub_Section_Objects(pos).Left = Objects(160).Left
        Sub_Section_Objects(pos).Zorder = Objects(160).Zorder
        Sub_Section_Objects(pos).ForColor = Objects(160).ForColor
        Sub_Section_Objects(pos).FillColor = Objects(160).FillColor
        Sub_Section_Objects(pos).Font = Objects(160).Font
        Sub_Section_Objects(pos).Font_Size = Objects(160).Font_Size
        Sub_Section_Objects(pos).Font_Bold = Objects(160).Font_Bold
        Sub_Section_Objects(pos).Font_Italic = Objects(160).Font_Italic
        Sub_Section_Objects(pos).Font_Underline = Objects(160).Font_Underline
        Sub_Section_Objects(pos).Font_Alignment = Objects(160).Font_Alignment
        Sub_Section_Objects(pos).Line_weight = Objects(160).Line_weight
        Sub_Section_Objects(pos).Label_text = Objects(160).Label_text
        Sub_Section_Objects(pos).Label_Cancel = Objects(160).Label_Cancel
        Sub_Section_Objects(pos).Label_Cancel_position = Objects(160).Label_Cancel_position
        Sub_Section_Objects(pos).Can_Grow = Objects(160).Can_Grow
        Sub_Section_Objects(pos).Can_Shrink = Objects(160).Can_Shrink
    End Sub
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        Try
            Dim numb1 As Integer = Current_object()
            If numb1 = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation + vbOKOnly, PC)
                Exit Sub
            End If
            Custom_Change = True
            ' Moves the object one pixel up and stops at 0. Recomputing positions afterwards moves
            ' it to 3 pixels below the header if it rises above the header's bottom edge.
            ObjectArray(numb1).Top = ObjectArray(numb1).Top - 1
            If ObjectArray(numb1).Top < 0 Then ObjectArray(numb1).Top = 0
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Section Sub Up", ex, "", 0)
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
            ' Example: work area width 600 and Width 145: Left 455 becomes 456, and since 456 +
            ' 145 exceeds 600 it is set back to 455.
            ObjectArray(numb1).Left = ObjectArray(numb1).Left + 1
            If ObjectArray(numb1).Left + ObjectArray(numb1).Width > Work_Area.Width Then
                ObjectArray(numb1).Left = Work_Area.Width - ObjectArray(numb1).Width
            End If
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Section Sub Right", ex, "", 0)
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
            ' The bottom edge is held within the work area height in the same way as the right
            ' edge is held within its width.
            ObjectArray(numb1).Top = ObjectArray(numb1).Top + 1
            If ObjectArray(numb1).Top + ObjectArray(numb1).Height > Work_Area.Height Then
                ObjectArray(numb1).Top = Work_Area.Height - ObjectArray(numb1).Height
            End If
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Section Sub Down", ex, "", 0)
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
            ' Left below 0 is set back to 0, so at the left edge the button leaves the object
            ' where it was but still marks a change.
            ObjectArray(numb1).Left = ObjectArray(numb1).Left - 1
            If ObjectArray(numb1).Left < 0 Then ObjectArray(numb1).Left = 0
            Work_out_Special_Objects_positions(2)
            Get_coordiates(numb1)
            Return_Focus_To_object()
        Catch ex As Exception
            Error_Control.err("Custom Report Section Sub Left", ex, "", 0)
        End Try
    End Sub

End Class
