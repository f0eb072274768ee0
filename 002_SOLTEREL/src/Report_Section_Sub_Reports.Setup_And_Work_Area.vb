' Drives the design surface on which a sub-report layout is edited. Eighty-one form controls are
' gathered into ObjectArray. They get captions and default sizes for the sub-report type chosen in
' Available_subs. They are then moved, recoloured and stacked from the saved values in
' Sub_Section_Objects. setup_objects fills ObjectArray, Object_start and Object_original, so it
' must run before the loading routines that read those arrays. The remaining handlers nudge the
' selected object with the arrow keys, scroll or drag-pan Work_page, and paint the alignment grid
' behind it.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Report_Section_Sub_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares captions and default geometry for the sub-report type selected in Available_subs.
    ''' Object_start is first reset from Object_original for every object, and only then are the
    ''' per-type width and height overrides written. That order stops overrides from an earlier
    ''' selection from carrying into the next one.
    ''' </summary>
    Public Sub load_in_Header_object_setup()

        Dim Cap As Integer
        Dim msg As String

        Try

            ' Object_start and Object_original are indexed up to ObjectArray's upper bound, so
            ' both must be at least as long as ObjectArray.
            For list = 0 To UBound(ObjectArray)
                With Object_start(list)
                    .Height = Object_original(list).Height
                    .Left = Object_original(list).Left
                    .Top = Object_original(list).Top
                    .width = Object_original(list).width
                End With
            Next

            Object_not_active()

            ' Status 0 leaves an object out of the placement, z-order and edge passes in
            ' Load_In_Setup, which act only on status -1. After this branch, Load_In_Setup
            ' restores and shows none of the objects until their status is set to -1 again.
            If loading_first_time = 0 Then
                For Counter = 0 To UBound(ObjectArray)
                    Sub_Section_Objects(Counter).status = 0 'so it saves data
                    ObjectArray(Counter).Visible = False
                Next
            End If

            ' The value read here is compared with the numbers 0 to 16 that Setup_sub_list stores
            ' with each entry.
            Current_Sub_Active = ListItemD(Available_subs, Available_subs.SelectedIndex)

            ' A value outside 0 to 16 matches no case, so Cap keeps its default of 0 and the loop
            ' after the Select blanks every caption.
            Select Case Current_Sub_Active

                Case 0 'Personal Details

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Individual Condition"
                    ObjectArray(3).Text = "Prefer/Actual Name"
                    ObjectArray(4).Text = "Gender"
                    ObjectArray(5).Text = "Mobile"
                    ObjectArray(6).Text = "Email"
                    ObjectArray(7).Text = "Other Surname"
                    ObjectArray(8).Text = "Middle Name"
                    ObjectArray(9).Text = "Occupation"
                    ObjectArray(10).Text = "Birth Date"
                    ObjectArray(11).Text = "School Year"
                    ObjectArray(12).Text = "Title"
                    ObjectArray(13).Text = "Individual Condition"
                    ObjectArray(14).Text = "Business Phone"
                    ObjectArray(15).Text = "Business Email"
                    ObjectArray(16).Text = "Business Fax"
                    ObjectArray(17).Text = "Bar Code"

                    'general
                    Object_start(3).Height = 40
                    Object_start(17).Height = 40
                    Object_start(0).Height = 40

                    ' Cap is the number of captions set in the case, here 18 for indexes 0 to 17.
                    ' It is also the first index whose caption is cleared afterwards.
                    Cap = 18

                Case 1 'Status List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Status List"

                    'general
                    Object_start(2).width = 350
                    ' Overrides such as width 350 and header height 40 are written only to
                    ' Object_start, the default geometry. This method does not resize the controls
                    ' themselves, and the following cases repeat the same pattern.
                    Object_start(0).Height = 40

                    Cap = 3

                Case 2 'Group List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Group List"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 3 'Ministry List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Active Ministry"
                    ObjectArray(3).Text = "Potential Ministry"

                    'general
                    Object_start(2).width = 350
                    Object_start(3).width = 350
                    Object_start(0).Height = 40

                    Cap = 4

                Case 4 'medical List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Medical List"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 5 'Relationship List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Relationship List"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 6 'Individual Date List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Individual Date Details"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 7 'Flexi Field Details Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Flexi Field Details"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 8 'SMS List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "SMS List"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 9 'Email List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Email List"

                    'general
                    Object_start(2).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 10 'other Contact List Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ' In the Other Contact, family and visitation cases, index 1 is not Individual
                    ' Name, so the widened field sits at a different index than in the individual
                    ' cases.
                    ObjectArray(1).Text = "Contact Method"
                    ObjectArray(2).Text = "Phone"

                    'general
                    Object_start(1).width = 350
                    Object_start(0).Height = 40

                    Cap = 3

                Case 11 'Individual Family Link Sub


                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Family Group"

                    'general
                    Object_start(1).width = 350
                    Object_start(0).Height = 40

                    Cap = 2

                Case 12 'Family Events Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Event"

                    'general
                    Object_start(0).Height = 40

                    Cap = 3

                Case 13 'Family Key Dates Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Description"
                    ObjectArray(3).Text = "Tag"

                    'general
                    Object_start(0).Height = 40

                    Cap = 4


                Case 14 'Visitation Details Sub

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Requested By..."
                    ObjectArray(3).Text = "Assigned To..."
                    ObjectArray(4).Text = "Pre Note"
                    ObjectArray(5).Text = "Post Note"
                    ObjectArray(6).Text = "Target"

                    'general
                    Object_start(4).width = 250
                    Object_start(5).width = 250

                    Object_start(0).Height = 40

                    Cap = 7

                Case 15 'memo
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Memo"

                    'general
                    Object_start(1).width = 380
                    Object_start(0).Height = 40

                    Cap = 2

                Case 16 'family other detail

                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "General Family Notes"
                    ObjectArray(2).Text = "Visitation Notes"
                    ObjectArray(3).Text = "Personal Notes"

                    'general
                    Object_start(1).width = 380
                    Object_start(2).width = 380
                    Object_start(3).width = 380

                    Object_start(0).Height = 40

                    Cap = 4

            End Select

            ' With Cap 3 and ObjectArray running to 80, indexes 3 to 80 get an empty caption.
            ' Visibility is not changed by this loop.
            For Counter = Cap To UBound(ObjectArray)
                ObjectArray(Counter).Text = ""  'Must hide ones not used
            Next

        Catch ex As Exception
            ' Failures are reported through err with an empty extra message. Whatever was written
            ' before the failure, such as a partly reset Object_start, stays as it is.
            msg = ""
            Call err("Custom Report Sub load in data", ex, msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Restores the saved layout for every object whose status is -1. It applies geometry, caption
    ''' and colours from Sub_Section_Objects, then rebuilds the stacking order. A last pass pulls
    ''' objects whose corner lies beyond the right or bottom edge of Work_Area back inside.
    ''' </summary>
    Public Sub Load_In_Setup()

        If_Data_Exists.Checked = (Custom.Subs_Section_Activate_only_if_data)
        Ignore_Family.Checked = (Custom.Subs_Section_Ignore_Family_record)

        Dim insert_pos As Integer
        Dim Counter As Integer

        For Counter = 0 To UBound(ObjectArray)
            If Sub_Section_Objects(Counter).status = -1 Then
                ' Tag selects the kind of object. Lines keep their colour in ForColor, while
                ' labels, frames and numbered field objects use FillColor. Each colour is staged
                ' in Second_Level_Background_Colour_Memory because Fill_Background_Colour reads it
                ' from there.
                If ObjectArray(Counter).Tag.ToString = "VLINE" Or ObjectArray(Counter).Tag.ToString = "HLINE" Then
                    Second_Level_Background_Colour_Memory(Counter) = Sub_Section_Objects(Counter).ForColor
                    Call Fill_Background_Colour(Counter)
                End If


                ObjectArray(Counter).Top = Sub_Section_Objects(Counter).Top
                ObjectArray(Counter).Left = Sub_Section_Objects(Counter).Left
                ObjectArray(Counter).Height = Sub_Section_Objects(Counter).Height
                ObjectArray(Counter).Width = Sub_Section_Objects(Counter).width

                ' This method sets caption text only for LABEL objects, taking it from the saved
                ' Label_text.
                If ObjectArray(Counter).Tag.ToString = "LABEL" Then
                    ObjectArray(Counter).Text = Sub_Section_Objects(Counter).Label_text
                    Second_Level_Background_Colour_Memory(Counter) = Sub_Section_Objects(Counter).FillColor
                    Call Reset_Sub_Text_Properties(Counter)
                    Call Fill_Background_Colour(Counter)
                End If

                If ObjectArray(Counter).Tag.ToString = "FRAME" Then
                    Second_Level_Background_Colour_Memory(Counter) = Sub_Section_Objects(Counter).FillColor
                    Call Fill_Background_Colour(Counter)
                End If


                ' Val returns 0 for a tag that does not start with a number, so VLINE, HLINE,
                ' LABEL and FRAME tags skip this branch. Only tags such as "3" enter it.
                If CInt(Val(ObjectArray(Counter).Tag.ToString)) > 0 Then
                    Second_Level_Background_Colour_Memory(Counter) = Sub_Section_Objects(Counter).FillColor
                    Call Reset_Sub_Text_Properties(Counter)
                    Call Fill_Background_Colour(Counter)
                End If

                ObjectArray(Counter).Visible = True

            End If
        Next

        ' The stacking list is rebuilt from scratch with one entry per active object, carrying the
        ' object index. insert_pos, the saved Zorder plus 100000, is the position value handed to
        ' ListBuild.
        Z_Order.Items.Clear()
        For Counter = 0 To UBound(ObjectArray)

            If Sub_Section_Objects(Counter).status = -1 Then

                ' When Zorder is -1 or lower, insert_pos is not reassigned. It keeps the value
                ' from the previous active object, or 0 if none came before.
                If Sub_Section_Objects(Counter).Zorder > -1 Then insert_pos = Sub_Section_Objects(Counter).Zorder + 100000

                ListBuild(Z_Order, insert_pos, Counter)

            End If

        Next

        ' Walking from the last entry to the first and calling BringToFront on each leaves the
        ' object at list position 0 on top. Each call places its control above all those brought
        ' forward earlier.
        For Counter = Z_Order.Items.Count - 1 To 0 Step -1
            ObjectArray(ListItemD(Z_Order, Counter)).BringToFront()
        Next

        ' Only the top-left corner is tested. With Work_Area 800 wide, an object at Left 900 moves
        ' to Left 700, but one at Left 790 stays even if its width carries it past the edge.
        For Counter = 0 To UBound(ObjectArray) 'puts them on the page in case they are off it

            If Sub_Section_Objects(Counter).status = -1 Then
                If ObjectArray(Counter).Left > Work_Area.Width Then ObjectArray(Counter).Left = Work_Area.Width - 100
                If ObjectArray(Counter).Top > Work_Area.Height Then ObjectArray(Counter).Top = Work_Area.Height - 20
            End If

        Next

    End Sub

    ''' <summary>
    ''' Sets ObjectArray(pos).BackColor from the colour name staged in
    ''' Second_Level_Background_Colour_Memory. White is used instead when the saved FillColor is
    ''' Transparent in any letter case, or when the staged name is empty. The transparency test
    ''' reads FillColor even for lines, whose staged colour came from ForColor. On Error Resume Next
    ''' leaves the previous BackColor in place if anything fails.
    ''' </summary>
    Public Sub Fill_Background_Colour(pos As Integer)

        On Error Resume Next

        Dim Back_colour As String

        If UCase(Sub_Section_Objects(pos).FillColor) = "TRANSPARENT" Then
            Back_colour = "White"
        Else
            Back_colour = Second_Level_Background_Colour_Memory(pos)
        End If

        If Len(Back_colour) = 0 Then Back_colour = "White"

        ' Color.FromName does not raise an error for a name it does not recognise; it returns a
        ' colour whose components are all zero.
        Dim c As Color = Color.FromName(Back_colour)

        ObjectArray(pos).BackColor = c

    End Sub

    ''' <summary>
    ''' Fills Available_subs with the sub-report types. The number stored with each entry is the
    ''' value load_in_Header_object_setup switches on, so a new type needs a matching Case there.
    ''' </summary>
    Public Sub Setup_sub_list()

        Available_subs.Items.Add(New Common_ListItem.ItemData("Personal Details", 0))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Status", 1))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Individual Groups", 2))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Ministry", 3))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Medical", 4))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Relationship", 5))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Individual Dates", 6))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Flexi Fields", 7))
        Available_subs.Items.Add(New Common_ListItem.ItemData("SMS List", 8))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Email List", 9))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Other Contact", 10))

        Available_subs.Items.Add(New Common_ListItem.ItemData("Family Group", 11))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Family Events", 12))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Family Date", 13))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Visitation", 14))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Family File Memo", 15))
        Available_subs.Items.Add(New Common_ListItem.ItemData("Family Notes", 16))

    End Sub

    ''' <summary>
    ''' Maps the designer controls Sub1 to sub81 onto ObjectArray indexes 0 to 80, so index n holds
    ''' control n+1. For each one it builds a ResizeableControl_Sub_Reports, passing the control,
    ''' the work area, the page, this form, the whole array and the toolbar and nudge buttons. It
    ''' then records the control's current size and position.
    ''' </summary>
    Public Sub setup_objects()


        ObjectArray(0) = Sub1
        ObjectArray(1) = Sub2
        ObjectArray(2) = Sub3
        ObjectArray(3) = Sub4
        ObjectArray(4) = Sub5
        ObjectArray(5) = Sub6
        ObjectArray(6) = Sub7
        ObjectArray(7) = Sub8
        ObjectArray(8) = Sub9
        ObjectArray(9) = Sub10
        ObjectArray(10) = Sub11
        ObjectArray(11) = Sub12
        ObjectArray(12) = Sub13
        ObjectArray(13) = Sub14
        ObjectArray(14) = Sub15
        ObjectArray(15) = Sub16
        ObjectArray(16) = Sub17
        ObjectArray(17) = Sub18
        ObjectArray(18) = Sub19
        ObjectArray(19) = Sub20
        ObjectArray(20) = Sub21
        ObjectArray(21) = Sub22
        ObjectArray(22) = Sub23
        ObjectArray(23) = Sub24
        ObjectArray(24) = Sub25
        ObjectArray(25) = Sub26
        ObjectArray(26) = Sub27
        ObjectArray(27) = Sub28
        ObjectArray(28) = Sub29
        ObjectArray(29) = Sub30
        ObjectArray(30) = Sub31
        ObjectArray(31) = Sub32
        ObjectArray(32) = Sub33
        ObjectArray(33) = Sub34
        ObjectArray(34) = Sub35
        ObjectArray(35) = Sub36
        ObjectArray(36) = Sub37
        ObjectArray(37) = Sub38
        ObjectArray(38) = Sub39
        ObjectArray(39) = Sub40
        ObjectArray(40) = Sub41
        ObjectArray(41) = Sub42
        ObjectArray(42) = Sub43
        ObjectArray(43) = Sub44
        ObjectArray(44) = Sub45
        ObjectArray(45) = Sub46
        ObjectArray(46) = Sub47
        ObjectArray(47) = Sub48
        ObjectArray(48) = Sub49
        ObjectArray(49) = Sub50
        ObjectArray(50) = Sub51
        ObjectArray(51) = Sub52
        ObjectArray(52) = Sub53
        ObjectArray(53) = Sub54
        ObjectArray(54) = Sub55
        ObjectArray(55) = sub56
        ObjectArray(56) = sub57
        ObjectArray(57) = sub58
        ObjectArray(58) = sub59
        ObjectArray(59) = sub60
        ObjectArray(60) = sub61
        ObjectArray(61) = sub62
        ObjectArray(62) = sub63
        ObjectArray(63) = sub64
        ObjectArray(64) = sub65
        ObjectArray(65) = sub66
        ObjectArray(66) = sub67
        ObjectArray(67) = sub68
        ObjectArray(68) = sub69
        ObjectArray(69) = sub70
        ObjectArray(70) = sub71
        ObjectArray(71) = sub72
        ObjectArray(72) = sub73
        ObjectArray(73) = sub74
        ObjectArray(74) = sub75
        ObjectArray(75) = sub76
        ObjectArray(76) = sub77
        ObjectArray(77) = sub78
        ObjectArray(78) = sub79
        ObjectArray(79) = sub80
        ObjectArray(80) = sub81


        For counter = 0 To UBound(ObjectArray)
            Dim local_size As New Wory_Area_Class2.ResizeableControl_Sub_Reports(ObjectArray(counter), Work_Area, Work_page, Me, ObjectArray, Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H, Refresh_button)
            Object_start(counter).Height = ObjectArray(counter).Height
            Object_start(counter).Left = ObjectArray(counter).Left
            Object_start(counter).Top = ObjectArray(counter).Top
            Object_start(counter).width = ObjectArray(counter).Width

            ' Object_original is the baseline that load_in_Header_object_setup copies back into
            ' Object_start on every type change. Object_start is the working copy that receives
            ' the per-type overrides.
            Object_original(counter).Height = ObjectArray(counter).Height
            Object_original(counter).Left = ObjectArray(counter).Left
            Object_original(counter).Top = ObjectArray(counter).Top
            Object_original(counter).width = ObjectArray(counter).Width

        Next
    End Sub

    ''' <summary>
    ''' Handles keys for the whole form. Help lookup comes first. Then, when Current_object reports
    ''' a selected index rather than -1, Delete clicks btn_remove and the arrow keys move the object
    ''' one pixel. The arrow keys never move index values 100, 101 and 102, and never move 104
    ''' sideways.
    ''' </summary>
    Private Sub Report_Header_Footer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        Call LoadHelpKey(e, Me.Tag)

        Dim Picvar As Integer = Current_object()

        If Picvar > -1 Then

            If e.KeyCode = Keys.Delete Then btn_remove.PerformClick()

            If e.KeyCode = Keys.Down Then
                If Picvar = 100 Then Exit Sub
                If Picvar = 101 Then Exit Sub
                If Picvar = 102 Then Exit Sub
                ' Custom_Change is set to -1 to flag the layout as changed, and only on the path
                ' where a move is made.
                Custom_Change = -1
                ObjectArray(Picvar).Top = ObjectArray(Picvar).Top + 1
            End If

            If e.KeyCode = Keys.Up Then
                If Picvar = 100 Then Exit Sub
                If Picvar = 101 Then Exit Sub
                If Picvar = 102 Then Exit Sub
                Custom_Change = -1
                ObjectArray(Picvar).Top = ObjectArray(Picvar).Top - 1
            End If

            If e.KeyCode = Keys.Left Then
                If Picvar = 100 Then Exit Sub
                If Picvar = 101 Then Exit Sub
                If Picvar = 102 Then Exit Sub
                If Picvar = 104 Then Exit Sub
                Custom_Change = -1
                ObjectArray(Picvar).Left = ObjectArray(Picvar).Left - 1
            End If

            If e.KeyCode = Keys.Right Then
                If Picvar = 100 Then Exit Sub
                If Picvar = 101 Then Exit Sub
                If Picvar = 102 Then Exit Sub
                If Picvar = 104 Then Exit Sub
                Custom_Change = -1
                ObjectArray(Picvar).Left = ObjectArray(Picvar).Left + 1
            End If

            ' Top and left are clamped before right and bottom. An object 900 wide in an 800-wide
            ' Work_Area therefore ends with Left -100, because the right-edge clamp runs last.
            If ObjectArray(Picvar).Top < 0 Then ObjectArray(Picvar).Top = 0
            If ObjectArray(Picvar).Left < 0 Then ObjectArray(Picvar).Left = 0

            ' Example: Work_Area 800 wide, object at Left 760 with Width 50. Right arrow gives
            ' 761, and 761 + 50 = 811 exceeds 800, so Left becomes 750.
            If ObjectArray(Picvar).Left + ObjectArray(Picvar).Width > Work_Area.Width Then
                ObjectArray(Picvar).Left = Work_Area.Width - ObjectArray(Picvar).Width
            End If

            If ObjectArray(Picvar).Top + ObjectArray(Picvar).Height > Work_Area.Height Then
                ObjectArray(Picvar).Top = Work_Area.Height - ObjectArray(Picvar).Height
            End If

            ' Both calls run after every key press while an object is selected, not only after
            ' moves. Coordinates are refreshed only when btn_remove is enabled.
            Call Work_out_Special_Objects_positions(2)

            If btn_remove.Enabled = True Then Call Get_coordiates(Picvar)

        End If

    End Sub

    ''' <summary>
    ''' Places the page just below the ruler, shifted up by the scroll value. With Ruler.Top 0,
    ''' Ruler.Height 25 and V_Scroll.Value 100, Work_page.Top becomes -75.
    ''' </summary>
    Private Sub V_Scroll_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles V_Scroll.Scroll

        Try
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height

        Catch ex As Exception
            Dim msg As String = ""
            Call err("Custom Report Sub Vertical move", ex, msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Shifts the page left by the scroll value from the right edge of Panel2 and keeps Ruler 2
    ''' pixels left of the page. With Panel2 at Left 0, Width 30 and H_Scroll.Value 50, the page
    ''' goes to -20 and the ruler to -22.
    ''' </summary>
    Private Sub H_Scroll_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles H_Scroll.Scroll

        Try
            Dim local As Integer

            local = (H_Scroll.Value * -1) + Panel2.Left + Panel2.Width
            Work_page.Left = local
            Ruler.Left = local - 2

        Catch ex As Exception
            Dim msg As String = ""
            Call err("Custom Report Sub Horizontal Move", ex, msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' A double click on the work area acts as a click on btn_object.
    ''' </summary>
    Private Sub Work_Area_DoubleClick(sender As Object, e As System.EventArgs) Handles Work_Area.DoubleClick

        btn_object.PerformClick()

    End Sub

    ''' <summary>
    ''' A button press on the work area starts a pan. page_move_active becomes -1 and the pointer
    ''' position becomes the reference MouseMove measures from.
    ''' </summary>
    Private Sub Work_Area_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseDown

        page_move_active = -1
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y

        Work_Area.Cursor = System.Windows.Forms.Cursors.NoMove2D

    End Sub

    ''' <summary>
    ''' Pans while a button is held. A move of more than 1 pixel down raises V_Scroll by 10; a move
    ''' up lowers it by 10, clamping to 0. A move left raises H_Scroll by 5; a move right lowers it
    ''' by 5, clamping to 0. Raises are skipped when they would reach Maximum. page_moving is -1
    ''' during each step, so events handled inside Application.DoEvents re-enter and leave at once.
    ''' </summary>
    Private Sub Work_Area_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseMove

        On Error Resume Next

        If page_moving = -1 Then Exit Sub
        If page_move_active = -1 Then

            ' Stored Y 100 and e.Y 103 gives 100 < 102, so the page scrolls by 10. At e.Y 101 the
            ' test is 100 < 100 and nothing happens, a dead zone of 1 pixel each way.
            If Ymouse_memory_position < e.Y - 1 Then
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value + 10
                    ' Setting Value in code does not raise the Scroll event, so the handler is
                    ' called directly with Dummy to move Work_page.
                    Call V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If

            If Ymouse_memory_position > e.Y + 1 Then
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value - 10
                    Call V_Scroll_Scroll(sender, Dummy)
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
                    Call H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If

            If Xmouse_memory_position < e.X - 1 Then
                If H_Scroll.Value - 5 > 0 Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value - 5
                    Call H_Scroll_Scroll(sender, Dummy)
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

            ' The reference point is updated on every move while panning, even when no scroll
            ' happened, so each step is measured from the previous event rather than from the
            ' button press.
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y

        End If

    End Sub

    ''' <summary>
    ''' Ends panning, clears both flags and restores the default cursor.
    ''' </summary>
    Private Sub Work_Area_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Work_Area.MouseUp

        page_move_active = 0
        page_moving = 0
        Work_Area.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Paints the alignment grid on a 38-pixel base scaled by the spacing setting, giving spacing
    ''' from 9.5 to 152 pixels. Grid_type 0 draws full lines, 1 draws dots with
    ''' ControlPaint.DrawGrid, and 2 draws nothing.
    ''' </summary>
    Private Sub Work_Area_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Work_Area.Paint

        On Error Resume Next


        Dim Size_inc As Single


        ' A Grid_Spacing_amount outside 0 to 5 leaves Size_inc at 0, which puts every line of grid
        ' type 0 at coordinate 0.
        Select Case Grid_Spacing_amount

            Case 0
                Size_inc = 0.25

            Case 1
                Size_inc = 0.5

            Case 2
                Size_inc = 1

            Case 3
                Size_inc = 2

            Case 4
                Size_inc = 3

            Case 5
                Size_inc = 4

        End Select

        ' Work areas wider than 1850 get 200 lines each way instead of 100. With multiplier 0.5,
        ' the spacing is 19 pixels, and 100 lines reach 1900 pixels.
        Dim Overall_page As Integer

        If Work_Area.Width > 1850 Then
            Overall_page = 200
        Else
            Overall_page = 100
        End If


        Select Case Grid_type

            Case 0

                Dim Pen1 As New Pen(Color.LightBlue)
                Dim Counter As Integer

                ' Lines run from 0 to the spacing times Overall_page in both directions, whatever
                ' the control's actual size. Drawing outside the visible area is simply clipped.
                For Counter = 0 To Overall_page

                    e.Graphics.DrawLine(Pen1, (Counter) * ((38 * Size_inc)), 0, (Counter) * ((38 * Size_inc)), ((38 * Size_inc) * Overall_page))

                Next

                For Counter = 0 To Overall_page
                    e.Graphics.DrawLine(Pen1, 0, ((Counter) * ((38 * Size_inc))), ((38 * Size_inc) * Overall_page), (Counter) * ((38 * Size_inc)))
                Next
                Pen1.Dispose()


            Case 1

                ' Size holds integers, so 38 × 0.25 = 9.5 is rounded to 10 here, while the line
                ' grid of type 0 keeps 9.5. DrawGrid fills only the clip rectangle being
                ' repainted.
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(38 * Size_inc, 38 * Size_inc), Color.Blue)

            Case 2
                'nothing

        End Select

    End Sub

    ''' <summary>
    ''' Wheel scrolling moves V_Scroll by 20 per wheel event and does nothing while Work_Area is
    ''' disabled. Scrolling down is skipped when Value + 20 would reach Maximum. Scrolling up clamps
    ''' to 0, and only that clamping path also refreshes Work_page.
    ''' </summary>
    Private Sub Report_Sub_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        On Error Resume Next
        If Work_Area.Enabled = False Then Exit Sub

        If e.Delta < 0 Then  '  down
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value = V_Scroll.Value + 20
                Call V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            End If

        End If

        If e.Delta > 0 Then  '  up
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value = V_Scroll.Value - 20
                Call V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            Else
                V_Scroll.Value = 0
                Call V_Scroll_Scroll(sender, Dummy)
                Work_page.Refresh()
                Application.DoEvents()
            End If
        End If

    End Sub

End Class
