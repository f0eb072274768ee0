' Handles the report designer's toolbar commands that align, stack, move, resize, add and remove
' report objects on the work area. Each object has two entries at the same index: ObjectArray
' holds the on-screen control, and Objects holds its stored settings, where status -1 means shown,
' 0 means hidden, and Zorder is the stacking value. Commands that need a selection call
' Current_object, which returns -1 when nothing is chosen. Most commands exchange values with
' their dialogs through the shared fields pass1, pass_1 to pass_4 and pass3 rather than through
' return values. After objects are added or hidden, or the page is changed,
' Work_out_Special_Objects_positions re-pins the full-width objects at indexes 100, 101, 102 and
' 104 and moves the other shown objects out of their way.
Partial Public Class Custom_Report
    Inherits System.Windows.Forms.Form

#Region "Dim Variables"

#End Region
#Region "Tool Strip Controls"

    Private Sub ToolStripButtonAlignment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Alignment.Click

        'To align position of selected objects 
        Try
            Dim object1 As Integer

            ' Current_object returns -1 when no object is selected, so each handler in this file
            ' shows a message, returns focus and stops before touching ObjectArray with that
            ' index.
            object1 = Current_object()
            If object1 = -1 Then
                MsgBox("Please select which object you would like to align", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If
            ' The selected control is handed to the Custom_Alignment2 dialog through the shared
            ' memory_object field. On return, pass1 is 0 when there is nothing to apply; otherwise
            ' its value is kept in memory_active.
            memory_object = ObjectArray(object1)
            Custom_Alignment2.ShowDialog()
            If pass1 = 0 Then Exit Sub
            memory_active = pass1

        Catch ex As Exception
            err("Custom Report Alignment", ex, "", 0)
        End Try

    End Sub

    Private Sub tool_send_to_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_front.Click

        Try
            Dim object1 As Integer
            object1 = Current_object()

            If object1 = -1 Then
                MsgBox("Please select which object that you would like to bring to the front", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            ' Custom_Change = -1 marks the layout as modified. The stored Zorder is set to -1
            ' here, and to 1000 in the send-to-back handler, before Organise_SetZorder is called,
            ' so the saved value changes along with the control's on-screen order.
            Custom_Change = -1
            ObjectArray(object1).BringToFront()
            Objects(object1).Zorder = -1
            Organise_SetZorder()
            Return_Focus_To_object()

        Catch ex As Exception
            err("Custom Report Send to Front", ex, "", 0)
        End Try

    End Sub

    Private Sub tool_send_to_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_send_to_back.Click

        Try
            Dim object1 As Integer
            object1 = Current_object()

            If object1 = -1 Then
                MsgBox("Please select which object that you would like to send to the back", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            Custom_Change = -1
            ObjectArray(object1).SendToBack()
            Objects(object1).Zorder = 1000
            Organise_SetZorder()
            Return_Focus_To_object()

        Catch ex As Exception
            err("Custom Report Send to Back", ex, "", 0)
        End Try
    End Sub
    Private Sub tool_location_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tool_location.Click


        Try
            Dim object1 As Integer
            Dim lock_height As Integer
            object1 = Current_object()

            If object1 = -1 Then
                MsgBox("Please select an object first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            ' pass1 tells Custom_Location what kind of object it is editing: 1 for a vertical
            ' line, 2 for a horizontal line, 0 otherwise. The dialog overwrites pass1 (-1 means
            ' cancel), so lock_height keeps a local copy for use after the dialog closes.
            pass1 = 0
            lock_height = 0
            If ObjectArray(object1).Tag.ToString = "VLINE" Then pass1 = 1 : lock_height = 1
            If ObjectArray(object1).Tag.ToString = "HLINE" Then pass1 = 2 : lock_height = 2

            ' The pixel values are turned into centimetres for the dialog. 0.264583333 is 25.4/96,
            ' the millimetres in one pixel at 96 dpi, and dividing by 10 gives centimetres; the
            ' page margin is added so the figure is measured from the paper edge. Example: Left
            ' 100 px with left_margin 1.5 gives 2.6458 + 1.5, rounded to 4.15.
            pass_1 = Math.Round(((ObjectArray(object1).Left) * 0.264583333 / 10) + Custom.left_margin, 2)
            pass_2 = Math.Round(((ObjectArray(object1).Top) * 0.264583333 / 10) + Custom.Top_margin, 2)
            pass_3 = Math.Round(((ObjectArray(object1).Width) * 0.264583333 / 10), 2)
            pass_4 = Math.Round(((ObjectArray(object1).Height) * 0.264583333 / 10), 2)
            Custom_Location.ShowDialog()
            ' A cancelled dialog leaves the control exactly as it was.
            If pass1 = -1 Then Exit Sub
            ' This reverses the conversion above. Example: 4.15 with left_margin 1.5 gives 2.65 /
            ' 0.264583333 * 10 = 100.16, which becomes 100 when stored in the Integer Left.
            ' Because of the two-decimal rounding, a round trip can move an object by a pixel.
            ObjectArray(object1).Left = ((pass_1 - Custom.left_margin) / 0.264583333) * 10
            ObjectArray(object1).Top = ((pass_2 - Custom.Top_margin) / 0.264583333) * 10

            ' The length across a line is not taken from the dialog: a vertical line keeps its
            ' width and a horizontal line keeps its height.
            If lock_height <> 1 Then ObjectArray(object1).Width = (pass_3 / 0.264583333) * 10
            If lock_height <> 2 Then ObjectArray(object1).Height = (pass_4 / 0.264583333) * 10

            ' The object is kept on the work area. Negative positions go to 0, and an object that
            ' overruns the right or bottom edge is pulled back so that edge sits on the boundary.
            ' Example: Width 600, Left 550, object width 100 gives Left 500.
            If ObjectArray(object1).Top < 0 Then ObjectArray(object1).Top = 0
            If ObjectArray(object1).Left < 0 Then ObjectArray(object1).Left = 0
            If ObjectArray(object1).Left + ObjectArray(object1).Width > Work_Area.Width Then ObjectArray(object1).Left = Work_Area.Width - ObjectArray(object1).Width
            If ObjectArray(object1).Top + ObjectArray(object1).Height > Work_Area.Height Then ObjectArray(object1).Top = Work_Area.Height - ObjectArray(object1).Height

            Get_coordiates(object1)


        Catch ex As Exception
            err("Custom Report Location", ex, "", 0)
        End Try

    End Sub

#End Region
#Region "Tool Strip Button"


#Region "Tool Strip Button"
    Private Sub btn_Page_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Page.Click

        Try
            CursorBusy()

            ' Report_Page_Setup writes its settings into the Custom structure. pass1 is -1 when
            ' the user accepted them.
            Report_Page_Setup.ShowDialog(Me)

            If pass1 = -1 Then

                Custom_Change = -1

                ' The page and work-area controls are rebuilt from the new Custom settings before
                ' the scroll bars are recalculated, since the scroll range depends on the new page
                ' size.
                Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width, Custom.Page_height, Custom.columns, Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin, Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)

                Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

                ' Only the top-left corner is checked. A shown object that now starts beyond the
                ' smaller work area is placed 100 px inside it. Example: width shrinks to 600 and
                ' Left was 700, giving Left 500.
                For no As Integer = 0 To UBound(ObjectArray)
                    If Objects(no).status = -1 Then
                        If ObjectArray(no).Left > Work_Area.Width Then ObjectArray(no).Left = Work_Area.Width - 100
                        If ObjectArray(no).Top > Work_Area.Height Then ObjectArray(no).Top = Work_Area.Height - 100
                    End If
                Next

            End If

            ' This runs whether or not the dialog was accepted. fnct 1 shifts the whole group of
            ' body objects down together if the header now overlaps them.
            Work_out_Special_Objects_positions(1)
            ' The scroll handlers are called directly with the Dummy event argument so the visible
            ' part of the page is re-synced to the new scroll bars.
            V_Scroll_Scroll(sender, Dummy)
            H_Scroll_Scroll(sender, Dummy)

            If pass3 = -1 Then
                Work_Area.Refresh()
                Work_Area.Invalidate()
            End If

            Return_Focus_To_object()


        Catch ex As Exception
            err("Custom Report Page", ex, "", 0)
        End Try
    End Sub
#End Region
#Region "tool Strip Button"
    Private Sub btn_object_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_object.Click

        Try
            Dim change_set As Integer
            Dim pos As Integer
            Dim alter_style As Integer
            Dim change As Integer
            Dim keep_footer As Integer

            change = 0
            ' alter_style chooses how body objects are cleared from the header later on. It is 1
            ' when no object is shown yet, so a fresh set keeps its start layout and moves down as
            ' one block. It is 2 when objects are already placed, so only the ones overlapping the
            ' header move.
            For x As Integer = 0 To Current_Objects_Upperbound
                If Objects(x).status = -1 Then
                    alter_style = 2
                    change = -1
                    Exit For
                End If
            Next x
            If change = 0 Then alter_style = 1

            Report_Objects.ShowDialog()

            ' keep_footer records whether the footer object (index 102) was hidden before the
            ' dialog, so the scroll-down hint appears only when the footer has just been added.
            keep_footer = 0
            If Objects(102).status = 0 Then keep_footer = -1


            ' Each of the four checked lists is handled the same way. ListItemD supplies the
            ' object number for a row: checked rows are shown at their start position and
            ' unchecked rows are hidden.
            For change_set = 0 To Report_Objects.Data_Objects.Items.Count - 1

                pos = ListItemD(Report_Objects.Data_Objects, change_set)
                If Report_Objects.Data_Objects.GetItemChecked(change_set) = True Then
                    ' The start position is read from Object_start one index below the object
                    ' number pos.
                    Load_Object(pos, -1, Object_start(pos - 1).Left, Object_start(pos - 1).Top)
                Else
                    ' When display is 0, Load_Object only hides the object, so the coordinates 33
                    ' and 24 are not used.
                    Load_Object(pos, 0, 33, 24)
                End If
            Next

            For change_set = 0 To Report_Objects.Grouped_objects.Items.Count - 1

                pos = ListItemD(Report_Objects.Grouped_objects, change_set)
                If Report_Objects.Grouped_objects.GetItemChecked(change_set) = True Then
                    Load_Object(pos, -1, Object_start(pos - 1).Left, Object_start(pos - 1).Top)
                Else
                    Load_Object(pos, 0, 33, 24)
                End If
            Next

            For change_set = 0 To Report_Objects.Page_objects.Items.Count - 1

                pos = ListItemD(Report_Objects.Page_objects, change_set)
                If Report_Objects.Page_objects.GetItemChecked(change_set) = True Then
                    Load_Object(pos, -1, Object_start(pos - 1).Left, Object_start(pos - 1).Top)
                Else
                    Load_Object(pos, 0, 33, 24)
                End If
            Next

            For change_set = 0 To Report_Objects.Finance_objects.Items.Count - 1

                pos = ListItemD(Report_Objects.Finance_objects, change_set)
                If Report_Objects.Finance_objects.GetItemChecked(change_set) = True Then
                    Load_Object(pos, -1, Object_start(pos - 1).Left, Object_start(pos - 1).Top)
                Else
                    Load_Object(pos, 0, 33, 24)
                End If
            Next

            ' Band placement runs before Organise_SetZorder, so newly shown objects are positioned
            ' first and then stacked.
            Work_out_Special_Objects_positions(alter_style)
            Organise_SetZorder()
            Return_Focus_To_object()

            If Objects(102).status = -1 Then
                If keep_footer = -1 Then
                    MsgBox("Please note to access the 'Page Footer' object to setup its properties you need to scroll down to the bottom of the page", MsgBoxStyle.Information, Pc)
                End If
            End If


        Catch ex As Exception
            err("Custom Report Object", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Shows (display = -1) or hides (display = 0) the first ObjectArray control whose Tag value
    ''' equals pos. Showing an object that is already shown, or hiding one that is already hidden,
    ''' changes nothing. If no Tag matches, nothing happens.
    ''' </summary>
    Private Sub Load_Object(ByVal pos As Integer, ByVal display As Integer, ByVal x_pos As Integer, ByVal Y_pos As Integer)

        Try


            For no As Integer = 0 To UBound(ObjectArray)

                ' Val reads only the leading number of the Tag, so a Tag that starts with letters,
                ' such as VLINE or HLINE, gives 0.
                If Val(ObjectArray(no).Tag.ToString) = pos Then

                    If display = -1 Then

                        ' Only an object that was hidden is reset to default styling: black Arial
                        ' 10 on a transparent fill, with Can_Grow and Can_Shrink on. An object
                        ' that is already shown keeps the settings the user gave it.
                        If Objects(no).status = 0 Then

                            Objects(no).ForColor = "Black"
                            Objects(no).FillColor = "Transparent"
                            Object_background_colour_memory(no) = "Transparent"

                            Objects(no).status = -1
                            Objects(no).Zorder = -1
                            Objects(no).Font = "Arial"
                            Objects(no).Font_Size = 10
                            Objects(no).Font_Bold = 0
                            Objects(no).Font_Italic = 0
                            Objects(no).Font_Underline = 0
                            Objects(no).Font_Alignment = 0
                            Objects(no).Can_Grow = -1
                            Objects(no).Can_Shrink = -1
                            Objects(no).Child_Names_Direction = 0

                            ObjectArray(no).Height = Object_start(no).Height
                            ObjectArray(no).Font = New Font("Arial", 10, FontStyle.Regular)
                            ObjectArray(no).Left = x_pos
                            ObjectArray(no).Top = Y_pos
                            ObjectArray(no).Width = Object_start(no).width
                            ObjectArray(no).BackColor = Color.White
                            ObjectArray(no).Visible = True
                            ObjectArray(no).BringToFront()
                            Organise_SetZorder()
                            Return_Focus_To_object()

                            Custom_Change = -1
                            ' Type-specific defaults are applied last, so Setup_Variable_objects
                            ' can override the height set just above.
                            Setup_Variable_objects(no)

                        End If

                    Else
                        If Objects(no).status = -1 Then
                            Custom_Change = -1
                            Objects(no).status = 0
                            ObjectArray(no).Visible = False

                        End If
                    End If
                    ' The search stops at the first match, so duplicate Tag values beyond the
                    ' first are never shown or hidden here.
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            err("Custom Report load in object", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Re-pins the full-width objects and moves the other shown objects clear of them. 100 is
    ''' placed at the top, 101 directly below it, 102 at the bottom and 104 below all other objects.
    ''' fnct 1 shifts all body objects by one amount so their layout is kept; any other value moves
    ''' only the objects that overlap the header.
    ''' </summary>
    Private Sub Work_out_Special_Objects_positions(ByVal fnct As Integer)

        Dim lowest_object As Integer
        Dim zero_pos As Integer
        Dim detail_bottom As Integer
        Dim pos As Integer

        If Objects(100).status = -1 Then
            ObjectArray(100).Left = 0
            ObjectArray(100).Top = 0
            ObjectArray(100).Width = Work_Area.Width
        End If

        If Objects(101).status = -1 Then
            ObjectArray(101).Left = 0
            ' 101 sits under 100 when 100 is shown; otherwise 101 takes the top of the area
            ' itself.
            If Objects(100).status = -1 Then
                ObjectArray(101).Top = ObjectArray(100).Top + ObjectArray(100).Height
            Else : ObjectArray(101).Top = 0
            End If
            ObjectArray(101).Width = Work_Area.Width
        End If

        If Objects(102).status = -1 Then
            ObjectArray(102).Left = 0
            ' 102 is anchored to the bottom edge, so its Top follows any change to
            ' Work_Area.Height.
            ObjectArray(102).Top = Work_Area.Height - ObjectArray(102).Height
            ObjectArray(102).Width = Work_Area.Width
        End If

        'get the bottom position of heading
        zero_pos = 0
        detail_bottom = 0
        ' zero_pos becomes the bottom of the lowest header object. 101 is tested second because it
        ' is placed below 100. When neither is shown, detail_bottom stays 0 and no object is moved
        ' off the header.
        If Objects(100).status = -1 Then zero_pos = ObjectArray(100).Top + ObjectArray(100).Height : detail_bottom = -1
        If Objects(101).status = -1 Then zero_pos = ObjectArray(101).Top + ObjectArray(101).Height : detail_bottom = -1

        If detail_bottom = -1 Then
            lowest_object = 99999
            For no As Integer = 0 To UBound(ObjectArray)

                If Objects(no).status = -1 Then
                    If no <> 100 Then
                        If no <> 101 Then
                            If no <> 102 Then

                                pos = ObjectArray(no).Top

                                ' With fnct 1, this pass only finds the smallest Top among the
                                ' body objects. With any other value, each body object that starts
                                ' above the header's bottom is placed 3 px below it.
                                If fnct = 1 Then
                                    If pos < lowest_object Then lowest_object = pos
                                Else
                                    If zero_pos > pos Then ObjectArray(no).Top = zero_pos + 3
                                End If
                            End If
                        End If
                    End If
                End If

            Next no

            ' The shift applies only when the topmost body object overlaps the header. Example:
            ' header bottom 80 and topmost Top 24 give adjust 59, so an object at 24 moves to 83.
            ' Objects whose new Top would reach the footer limit are left where they are.
            If fnct = 1 AndAlso zero_pos > lowest_object Then

                Dim adjust As Integer
                Dim padjust As Integer
                adjust = zero_pos - lowest_object + 3


                ' padjust is the limit for shifted objects: 20 px above the footer when it is
                ' shown, otherwise 20 px above the bottom of the work area.
                If Objects(102).status = -1 Then
                    padjust = ObjectArray(102).Top - 20
                Else : padjust = Work_Area.Height - 20
                End If

                For no As Integer = 0 To UBound(ObjectArray)

                    If Objects(no).status = -1 Then
                        If no <> 100 Then
                            If no <> 101 Then
                                If no <> 102 Then

                                    pos = ObjectArray(no).Top + adjust
                                    If pos < padjust Then ObjectArray(no).Top = pos
                                End If
                            End If
                        End If
                    End If
                Next no
            End If
        End If


        If Objects(102).status = -1 Then

            ' When 104 is shown, the limit is raised by its height plus 3 so 104 still fits above
            ' the footer. Example: footer Top 900 and 104 height 40 give pos 857, and a 30 px
            ' object whose bottom passes 857 gets Top 824.
            If Objects(104).status = -1 Then pos = ObjectArray(102).Top - (ObjectArray(104).Height) - 3 Else : pos = ObjectArray(102).Top
            For no As Integer = 0 To UBound(ObjectArray)
                If Objects(no).status = -1 Then

                    If no <> 100 Then
                        If no <> 101 Then
                            If no <> 102 Then
                                If no <> 104 Then
                                    If ObjectArray(no).Top + ObjectArray(no).Height > pos Then
                                        ObjectArray(no).Top = pos - (ObjectArray(no).Height) - 3
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next no

        End If

        ' 104 is placed last, 3 px below the lowest bottom edge of every other shown object except
        ' the footer, and it is stretched to full width at Left 0.
        If Objects(104).status = -1 Then
            lowest_object = 0
            For no As Integer = 0 To UBound(ObjectArray)
                If Objects(no).status = -1 Then
                    If no <> 104 Then
                        If no <> 102 Then
                            pos = ObjectArray(no).Top + ObjectArray(no).Height + 3
                            If pos > lowest_object Then lowest_object = pos
                        End If
                    End If
                End If
            Next no
            ObjectArray(104).Top = lowest_object
            ObjectArray(104).Width = Work_Area.Width
        End If


        If Objects(104).status = -1 Then
            ObjectArray(104).Left = 0
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Applies type-specific defaults to a newly shown object, chosen by the numeric value of its
    ''' Tag. Band types get a fixed height and have their slots in Header_Objects or
    ''' Sub_Section_Objects cleared. Types 6, 7, 8 and 9 get their sub-item lists numbered in order
    ''' with only the leading entries active.
    ''' </summary>
    Sub Setup_Variable_objects(ByVal x As Integer)

        If Val(ObjectArray(x).Tag) = 101 Then
            ObjectArray(x).Height = 80
            For count As Integer = 0 To 49
                Header_Objects(count).status = 0
            Next
        End If

        If Val(ObjectArray(x).Tag) = 102 Then
            ObjectArray(x).Height = 80
            For count As Integer = 50 To 99
                Header_Objects(count).status = 0
            Next
        End If

        If Val(ObjectArray(x).Tag) = 103 Then
            ObjectArray(x).Height = 40
            ' This range includes both ends, so 51 Header_Objects entries (100 to 150) are
            ' cleared, while the two ranges above clear 50 each.
            For count As Integer = 100 To 150
                Header_Objects(count).status = 0
            Next
        End If

        If Val(ObjectArray(x).Tag) = 104 Then
        End If

        If Val(ObjectArray(x).Tag) = 105 Then
            ObjectArray(x).Height = 40
            ObjectArray(x).Left = 0
        End If

        ' The three Portrait entries are numbered 0 to 2 in display order, and all three are
        ' active.
        If Val(ObjectArray(x).Tag) = 9 Then
            Objects(x).Portrait_Force_settings = 0
            Objects(x).Portrait_No_Portrait_No_print = 0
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

        If Val(ObjectArray(x).Tag) = 6 Then
            Objects(x).Flexi_Object_Number(0) = 0
            Objects(x).Flexi_Object_Active(0) = -1
            Objects(x).Flexi_Object_Position(0) = 0
            Objects(x).Flexi_Object_Number(1) = 1
            Objects(x).Flexi_Object_Active(1) = 0
            Objects(x).Flexi_Object_Position(1) = 1
            Objects(x).Dont_Print_Residential = 0
            Objects(x).Include_State = 0
            Objects(x).Include_country = 0
            Objects(x).Include_Map = 0
            ' State is included by default only when the shared address_format is -1.
            If address_format = -1 Then Objects(x).Include_State = -1
        End If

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

        ' Both personal-detail flags start on. Of the 14 Flexi entries, numbered 0 to 13 in order,
        ' only the first two are active.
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

        ' This is a second check for Tag 104; the first one above does nothing. Here sub-sections
        ' are switched off and all 71 Sub_Section_Objects slots (0 to 70) are cleared.
        If Val(ObjectArray(x).Tag) = 104 Then

            Custom.Subs_Section_Active = 0

            For count As Integer = 0 To 70
                Sub_Section_Objects(count).status = 0
            Next
        End If

        If Val(ObjectArray(x).Tag) = 105 Then

            ' The parameter x is reused as the loop counter, so after this loop it holds 17 rather
            ' than the object index. Any check placed after this block would no longer refer to
            ' the object.
            For x = 0 To 16
                Custom.Subs_Number(x) = x
                Custom.Subs_Active(x) = 0
                Custom.Subs_Position(x) = x
            Next
        End If


    End Sub

#End Region

End Class
