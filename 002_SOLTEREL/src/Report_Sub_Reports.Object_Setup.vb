' Builds and reloads the sub-report design surface of the form. setup_objects must run first: it
' fills ObjectArray with the designer controls, wraps each in a ResizeableControl_Sub_Reports and
' records each control's designer geometry in Object_original and Object_start. Setup_sub_list
' fills the Available_Subs checked list in the order set by Custom.Subs_Position.
' load_in_Header_object_setup then redraws the surface for the sub-report picked in that list: it
' resets default sizes, captions the boxes, applies the saved layout and colours from Sub_Objects,
' restacks the boxes and pulls stray ones back inside the work area. Fill_Background_Colour
' resolves a box's colour from Second_Level_Background_Colour_Memory, which the loader fills just
' before each call.
Imports SOLTEREL.Common_ListItem
Imports SOLTEREL.Wory_Area_Class2
Imports SOLTEREL.PC_Reports
Imports TXTextControl
Imports System.IO
Imports System.ComponentModel


Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

#Region "Public Sub load_in_Header_object_setup()"

    ''' <summary>
    ''' Rebuilds the surface for the selected sub-report. Default sizes are reset first and every
    ''' box is hidden, so only the boxes Sub_Objects marks as in use for this sub-report are shown
    ''' again. Any exception stops the rest of the load and goes to err.
    ''' </summary>
    Public Sub load_in_Header_object_setup()
        Dim Limit As Integer
        Dim n As Integer
        Dim Total As Integer
        Dim Value As String
        Try
            ' Restores each slot's default geometry from the designer values saved by
            ' setup_objects, so size overrides made for a previously loaded sub-report don't carry
            ' over to this one.
            For R = 0 To UBound(ObjectArray)
                Object_start(R).Height = Object_original(R).Height
                Object_start(R).Left = Object_original(R).Left
                Object_start(R).Top = Object_original(R).Top
                Object_start(R).width = Object_original(R).width
            Next
            Object_not_active()
            Update_Records()
            ' All boxes start hidden; the status loop below shows only those in use for this
            ' sub-report.
            For j% = 0 To UBound(ObjectArray)
                ObjectArray(j%).Visible = False
            Next
            ' Reads the sub-report number from the selected list item; the numbers 0 to 16 given
            ' to the items in Setup_sub_list match the cases below.
            Current_Sub_Active = ListItemD(Available_Subs, Available_Subs.SelectedIndex)
            ' Each case captions slots 0 to Limit-1 with the field names for that sub-report. Some
            ' cases also widen or heighten a slot's default geometry in Object_start; the box
            ' actually shown still takes its size from Sub_Objects further down.
            Select Case Current_Sub_Active
                Case 0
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
                    ObjectArray(13).Text = "Business Phone"
                    ObjectArray(14).Text = "Business Email"
                    ObjectArray(15).Text = "Business Fax"
                    ObjectArray(16).Text = "Bar Code"
                    ' Three slots get a default height of 40 here: the header, "Prefer/Actual
                    ' Name" and "Bar Code".
                    Object_start(3).Height = 40
                    Object_start(16).Height = 40
                    Object_start(0).Height = 40
                    ' Limit is the count of captioned slots; slots from Limit upward are blanked
                    ' by the loop after the Select Case.
                    Limit = 17
                Case 1
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Status List"
                    ' The list box gets a 350-wide default so a multi-line list has room; cases 2
                    ' to 9 repeat this on the same slot.
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 2
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Group List"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 3
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Active Ministry"
                    ObjectArray(3).Text = "Potential Ministry"
                    Object_start(2).width = 350
                    Object_start(3).width = 350
                    Object_start(0).Height = 40
                    Limit = 4
                Case 4
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Medical List"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 5
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Relationship List"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 6
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Individual Date Details"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 7
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Flexi Field Details"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 8
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "SMS List"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 9
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Individual Name"
                    ObjectArray(2).Text = "Email List"
                    Object_start(2).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 10
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Contact Method"
                    ObjectArray(2).Text = "Phone"
                    ' Unlike the list cases, this case widens slot 1 (Contact Method) rather than
                    ' slot 2.
                    Object_start(1).width = 350
                    Object_start(0).Height = 40
                    Limit = 3
                Case 11
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Family Group"
                    Object_start(1).width = 350
                    Object_start(0).Height = 40
                    Limit = 2
                Case 12
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Event"
                    Object_start(0).Height = 40
                    Limit = 3
                Case 13
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Description"
                    ObjectArray(3).Text = "Tag"
                    Object_start(0).Height = 40
                    Limit = 4
                Case 14
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Date"
                    ObjectArray(2).Text = "Requested By..."
                    ObjectArray(3).Text = "Assigned To..."
                    ObjectArray(4).Text = "Pre Note"
                    ObjectArray(5).Text = "Post Note"
                    ObjectArray(6).Text = "Target"
                    Object_start(4).width = 250
                    Object_start(5).width = 250
                    Object_start(0).Height = 40
                    Limit = 7
                Case 15
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "Memo"
                    Object_start(0).Height = 40
                    Object_start(1).width = 450
                    Limit = 2
                Case 16
                    ObjectArray(0).Text = "Sub Report Header"
                    ObjectArray(1).Text = "General Family Notes"
                    ObjectArray(2).Text = "Visitation Notes"
                    ObjectArray(3).Text = "Personal Notes"
                    Object_start(0).Height = 40
                    Object_start(1).width = 450
                    Object_start(2).width = 450
                    Object_start(3).width = 450
                    Limit = 4
            End Select
            ' Clears the captions of unused slots. For example, Case 11 sets Limit to 2, so slots
            ' 2 upward are blanked. A number outside 0 to 16 matches no case and leaves Limit at
            ' 0, which blanks every slot.
            For r% = Limit To UBound(ObjectArray)
                ObjectArray(r%).Text = ""
            Next
            ' Loads the two per-sub-report check boxes from the Custom settings, indexed by the
            ' same sub-report number.
            If_Data_Exists.Checked = Custom.Subs_Activate_only_if_data(Current_Sub_Active)
            Ignore_Family.Checked = Custom.Subs_Ignore_Family_record(Current_Sub_Active)
            ' Applies the saved layout to each slot in use. The Tag decides which colour and text
            ' rules apply. Every control's Tag must be set, because Tag.ToString on an empty Tag
            ' throws and the Catch then ends the whole load.
            For n% = 0 To UBound(ObjectArray)
                If Sub_Objects(Current_Sub_Active, n%).status = True Then
                    ' Line boxes store their ForColor, not FillColor, in the colour memory.
                    ' Fill_Background_Colour still checks FillColor for "Transparent", so a line
                    ' whose FillColor is Transparent is drawn white.
                    If ObjectArray(n%).Tag.ToString = "VLINE" Or ObjectArray(n%).Tag.ToString = "HLINE" Then
                        Second_Level_Background_Colour_Memory(n%) = Sub_Objects(Current_Sub_Active, n%).ForColor
                        Fill_Background_Colour(n%)
                    End If
                    ' Position and size come from the saved record, overriding the designer
                    ' geometry.
                    ObjectArray(n%).Top = Sub_Objects(Current_Sub_Active, n%).Top
                    ObjectArray(n%).Left = Sub_Objects(Current_Sub_Active, n%).Left
                    ObjectArray(n%).Height = Sub_Objects(Current_Sub_Active, n%).Height
                    ObjectArray(n%).Width = Sub_Objects(Current_Sub_Active, n%).width
                    ' A LABEL box takes its text from Label_text. The colour memory is set before
                    ' Fill_Background_Colour runs, because that method reads it.
                    If ObjectArray(n%).Tag.ToString = "LABEL" Then
                        ObjectArray(n%).Text = Sub_Objects(Current_Sub_Active, n%).Label_text
                        Second_Level_Background_Colour_Memory(n%) = Sub_Objects(Current_Sub_Active, n%).FillColor
                        Reset_Sub_Text_Properties(n%)
                        Fill_Background_Colour(n%)
                    End If
                    If ObjectArray(n%).Tag.ToString = "FRAME" Then
                        Second_Level_Background_Colour_Memory(n%) = Sub_Objects(Current_Sub_Active, n%).FillColor
                        Fill_Background_Colour(n%)
                    End If
                    ' Data boxes carry a numeric Tag. Val turns text tags such as "LABEL" or
                    ' "FRAME" into 0, so only a Tag like "3" passes the > 0 test.
                    If CInt(Val(ObjectArray(n%).Tag.ToString)) > 0 Then
                        Second_Level_Background_Colour_Memory(n%) = Sub_Objects(Current_Sub_Active, n%).FillColor
                        Reset_Sub_Text_Properties(n%)
                        Fill_Background_Colour(n%)
                    End If
                    ObjectArray(n%).Visible = True
                End If
            Next n%
            ' Rebuilds the Z_Order list with one entry per shown box, pairing a key with the box's
            ' slot index.
            Z_Order.Items.Clear()
            For n% = 0 To UBound(ObjectArray)
                If Sub_Objects(Current_Sub_Active, n%).status = True Then
                    If Sub_Objects(Current_Sub_Active, n%).Zorder > -1 Then
                        ' A stored order of 5 becomes key 100005. An order of -1 or below keeps
                        ' key -1.
                        Total% = Sub_Objects(Current_Sub_Active, n%).Zorder + 100000
                    Else
                        ' Key -1 marks a box brought to the front, as in Organise_SetZorder.
                        Total% = -1
                    End If
                    ListBuild(Z_Order, Total%, n%)
                End If
            Next n%
            ' Walks the list from last to first and calls BringToFront on each box. Every call
            ' puts its box on top, so the box at list index 0 is raised last and ends topmost.
            For n% = Z_Order.Items.Count - 1 To 0 Step -1
                ObjectArray(ListItemD(Z_Order, n%)).BringToFront()
            Next n%
            ' Pulls boxes whose saved position lies past the work area's right or bottom edge back
            ' inside. For example, with a work area 800 wide, a Left of 900 becomes 700. A Left
            ' equal to the width, or a negative value, is left unchanged.
            For n% = 0 To UBound(ObjectArray)
                If Sub_Objects(Current_Sub_Active, n%).status = True Then
                    If ObjectArray(n%).Left > Work_Area.Width Then ObjectArray(n%).Left = Work_Area.Width - 100
                    If ObjectArray(n%).Top > Work_Area.Height Then ObjectArray(n%).Top = Work_Area.Height - 20
                End If
            Next


        Catch ex As Exception
            ' Value is handed to err empty along with the context text and the exception.
            Value = ""
            err("Custom Report Sub load in data", ex, Value, 0)
        End Try

    End Sub

#End Region

#Region "Public Sub Fill_Background_Colour(pos)"

    ''' <summary>
    ''' Sets the back colour of the box in slot pos for the current sub-report. The caller must
    ''' first put the colour name in Second_Level_Background_Colour_Memory(pos).
    ''' </summary>
    Public Sub Fill_Background_Colour(ByVal pos As Integer)
        ' Any error in the colour lookup is skipped, so a bad slot or name leaves the box's colour
        ' as it was rather than stopping the caller.
        On Error Resume Next

        Dim BG As String
        Dim c As Color
        ' A FillColor of "Transparent", in any letter case, is shown as White on the design
        ' surface instead of using the stored colour.
        If UCase(Sub_Objects(Current_Sub_Active, pos).FillColor) = "TRANSPARENT" Then
            BG = "White"
        Else
            BG = Second_Level_Background_Colour_Memory(pos)
        End If
        ' An empty stored colour name also falls back to White.
        If Len(BG) = 0 Then BG = "White"
        ' The colour is looked up by its known name, such as "White" or "LightBlue". A name that
        ' matches no known colour gives a Color whose ARGB value is zero.
        c = Color.FromName(BG)
        ObjectArray(pos).BackColor = c

    End Sub

#End Region

#Region "Public Sub Setup_sub_list()"

    ''' <summary>
    ''' Fills the Available_Subs checked list with the 17 sub-reports, ordered by
    ''' Custom.Subs_Position. Each item is ticked when its Subs_Active value is -1.
    ''' </summary>
    Public Sub Setup_sub_list()
        Dim count As Integer
        Dim results As Object
        count% = 0
        ' count is the next list position to add. Each pass over the 17 entries adds every entry
        ' whose position equals the current count, advancing as it goes. Positions {1, 0, 2, ...}
        ' add entry 1 and then entry 0 within the first pass. The loop ends only after positions 0
        ' to 16 have each been matched once, so the settings must hold every one of those
        ' positions.
        Do While count% <> 17
            For a% = 0 To 16
                Select Case Custom.Subs_Position(a%)
                    Case count%
                        ' -1 is the integer form of True, so only that value ticks the item; any
                        ' other value leaves it unticked.
                        If Custom.Subs_Active(a%) = -1 Then
                            results = True
                        Else
                            results = False
                        End If
                        ' The caption and number come from Subs_Number rather than from the loop
                        ' index. Entry a can therefore stand for any sub-report, and the number is
                        ' what load_in_Header_object_setup branches on.
                        Select Case Custom.Subs_Number(a%)
                            Case 0 : Available_Subs.Items.Add(New ItemData("Personal Details", 0), results)
                            Case 1 : Available_Subs.Items.Add(New ItemData("Status", 1), results)
                            Case 2 : Available_Subs.Items.Add(New ItemData("Individual Groups", 2), results)
                            Case 3 : Available_Subs.Items.Add(New ItemData("Ministry", 3), results)
                            Case 4 : Available_Subs.Items.Add(New ItemData("Medical", 4), results)
                            Case 5 : Available_Subs.Items.Add(New ItemData("Relationship", 5), results)
                            Case 6 : Available_Subs.Items.Add(New ItemData("Individual Dates", 6), results)
                            Case 7 : Available_Subs.Items.Add(New ItemData("Flexi Fields", 7), results)
                            Case 8 : Available_Subs.Items.Add(New ItemData("SMS List", 8), results)
                            Case 9 : Available_Subs.Items.Add(New ItemData("Email List", 9), results)
                            Case 10 : Available_Subs.Items.Add(New ItemData("Other Contact", 10), results)
                            Case 11 : Available_Subs.Items.Add(New ItemData("Family Group", 11), results)
                            Case 12 : Available_Subs.Items.Add(New ItemData("Family Events", 12), results)
                            Case 13 : Available_Subs.Items.Add(New ItemData("Family Date", 13), results)
                            Case 14 : Available_Subs.Items.Add(New ItemData("Visitation", 14), results)
                            Case 15 : Available_Subs.Items.Add(New ItemData("Family File Memo", 15), results)
                            Case 16 : Available_Subs.Items.Add(New ItemData("Family Notes", 16), results)
                        End Select
                        ' Advancing count inside the For lets later entries in the same pass match
                        ' the next position.
                        count% = count% + 1
                End Select
            Next a%
        Loop

    End Sub

#End Region


    ''' <summary>
    ''' Fills ObjectArray and records each slot's designer geometry. This must run before
    ''' load_in_Header_object_setup, which copies Object_original back into Object_start.
    ''' </summary>
    Public Sub setup_objects()
        ' Slot n holds the control named Sub(n+1), so slots 0 to 80 map to Sub1 through sub81. The
        ' slot index is the same n used in Sub_Objects.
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

        ' Each slot gets one ResizeableControl_Sub_Reports built with the control, the work area,
        ' the page, the form, the whole array and the toolbar, nudge and snap controls.
        For pos = 0 To UBound(ObjectArray)
            Dim r = New ResizeableControl_Sub_Reports(ObjectArray(pos), Work_Area, Work_page, Me, ObjectArray,
                                           Co_ordinate_label, btn_properties, btn_remove,
                                           tool_send_to_front, tool_send_to_back,
                                           tool_location, Tool_Alignment, btn_up, Btn_left,
                                           Btn_down, Btn_right, snap_live_V, snap_live_H, Refresh_button)
            ' Object_start takes the designer geometry as the initial default.
            ' load_in_Header_object_setup later resets it from Object_original and overrides some
            ' values per sub-report.
            Object_start(pos).Height = ObjectArray(pos).Height
            Object_start(pos).Left = ObjectArray(pos).Left
            Object_start(pos).Top = ObjectArray(pos).Top
            Object_start(pos).width = ObjectArray(pos).Width

            ' Object_original keeps the untouched designer geometry; load_in_Header_object_setup
            ' copies it back into Object_start on every load.
            Object_original(pos).Height = ObjectArray(pos).Height
            Object_original(pos).Left = ObjectArray(pos).Left
            Object_original(pos).Top = ObjectArray(pos).Top
            Object_original(pos).width = ObjectArray(pos).Width

        Next
    End Sub

End Class
