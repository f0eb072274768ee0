' Keeps two person lists on the roll form in step with a checked list of attendance types:
' with_none holds people with no attendance and with_att those with one, and each entry's item
' value indexes a row of Personal_Info whose column 2 stores the attendance as one encoded number.
' Selecting a person decodes that number into ticks through Roll_Module.convert_roll_from_decimal.
' Ticking a type encodes the ticks back through convert_roll_to_decimal, stores the result and
' moves the person between the lists at the position that keeps item values ascending. Family
' buttons and double clicks apply the same change to a group of rows or from preset
' button_attendance flags. The shared flags resetting_attendance, setting_up_person and
' family_attendance are set to -1 around programmatic changes, so the change handlers return early
' instead of reacting to their own updates.
Option Explicit On

Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    'if the input button is a 1 then no, if it is a 2 then a transfer will be done
    Private Sub Roll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Help key handling runs first, and the same key event is then passed on for keyed
        ' attendance entry.
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
        Call manualy_enter_Key_attendance(sender, e)
    End Sub
    Private Sub Roll_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets pending messages run so the form is drawn before the portrait area and report tree
        ' are set up.
        Application.DoEvents()
        If Disable_portrait_display = 0 Then
            Call Address_book_Blank_Photos(family_portrait, Portrait_background)
        End If
        Application.DoEvents()
        Call Build_Roll_Report_tree(Report_tree, ImageList1)
        ' loaded is set to -1, this form's true value for flags, once the portrait and report tree
        ' are in place.
        loaded = -1
        ' With no roll projects the setup panel is disabled, so nothing can be entered until a
        ' project exists.
        If Project.Items.Count = 0 Then
            MsgBox("Currently the Roll area is yet to be setup with any roll projects" & Carriage_R & "To create a roll project return to the main menu then choose the 'Setup' option then choose 'Roll - Finance - Weekly Statistics'", MsgBoxStyle.Information, Pc)
            setup_panel.Enabled = False
        End If
    End Sub
    Private Sub with_att_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles with_att.SelectedIndexChanged
        Dim person_pos As Integer
        Dim roll_conversion(11) As Integer
        Dim Dec_value As Integer
        Dim cnt As Integer
        Dim found As Integer
        Dim pos_i_Info As Integer
        Dim portrait_pth As Integer


        ' Exits while a person is being moved between lists, so the inserts and selections made
        ' during a move do not reload ticks from a row that is still being updated.
        If setting_up_person = -1 Then Exit Sub
        Try

            If with_att.SelectedIndex > -1 Then

                'need to convert the attendance value to the various attendance types
                person_pos = ListItemD(with_att, with_att.SelectedIndex)
                ' Column 2 of the person's Personal_Info row holds the encoded attendance. It is
                ' split into flags in roll_conversion(1) to roll_conversion(11), where -1 means
                ' that type is set.
                Dec_value = Personal_Info(person_pos, 2)
                Call Roll_Module.convert_roll_from_decimal(roll_conversion, Dec_value)
                ' resetting_attendance = -1 makes attendance_ItemCheck exit, so clearing and
                ' re-ticking the boxes here only shows the stored value and does not store it
                ' again.
                resetting_attendance = -1
                For cnt = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(cnt, False)
                Next
                ' Boxes are matched by item value, not by position: a flag for type 5 ticks
                ' whichever box carries value 5, and a flag with no matching box is ignored.
                For cnt = 1 To 11
                    If roll_conversion(cnt) = -1 Then
                        'need to find key value from the particulr element it is
                        For found = 0 To attendance.Items.Count - 1
                            If ListItemD(attendance, found) = cnt Then
                                attendance.SetItemChecked(found, True)
                                Exit For
                            End If
                        Next
                    End If
                Next
                attendance.SelectedIndex = -1
                resetting_attendance = 0
                If Disable_portrait_display = 0 Then
                    pos_i_Info = ListItemD(with_att, with_att.SelectedIndex)
                    ' Columns 0 and 1 of the person's row are passed to load_portrait_Image to
                    ' show their picture.
                    portrait_pth = Personal_Info(pos_i_Info, 0)
                    found = Personal_Info(pos_i_Info, 1)
                    Call load_portrait_Image(family_portrait, Portrait_background, found, portrait_pth)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reacts to a ticked or unticked attendance type for the selected person. It enforces which
    ''' types may be combined, encodes the ticks into one number, stores it in Personal_Info column
    ''' 2 and moves the person between with_none and with_att. mouse_attendance also calls it
    ''' directly and passes the box to act on in New_mauanal_postion.
    ''' </summary>
    Private Sub attendance_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles attendance.ItemCheck
        Dim Cnt As Integer
        Dim pos_i_Info As Integer
        Dim found As Integer
        Dim with_t As Integer
        Dim p_pos As Integer
        Dim Positional_value As Integer
        Dim dummy As Object
        Dim tst_e As Windows.Forms.ItemCheckEventArgs
        Dim e_index As Integer
        Dim roll_conver(11) As Integer
        Dim convert_value As Integer
        Dim msg As String
        Dim dummy_item As Object
        Dim church_transfer As Integer
        Dim roll_conversion As Integer
        ' resetting_attendance_items is a separate guard from resetting_attendance and is tested
        ' before anything else.
        If resetting_attendance_items = -1 Then Exit Sub
        Try
            ' A direct call sets New_mauanal_postion to the box to act on, while a real click uses
            ' the index in the event.
            If New_mauanal_postion > -1 Then
                e_index = New_mauanal_postion
            Else
                e_index = e.Index
            End If
            ' The Ctrl arm from with_none_KeyDown is used once. It is cleared here and remembered
            ' in church_transfer, so only this check applies the value to everyone in with_none.
            If all_church_transfer = -1 Then
                all_church_transfer = 0
                church_transfer = -1
            End If
            If resetting_attendance = -1 Then Exit Sub
            ' Add_family sets family_attendance to -1 while it ticks boxes itself, so those ticks
            ' do not run this handler.
            If family_attendance = -1 Then Exit Sub
            change = -1
            ' With no person selected in either list, the tick is undone, all boxes are cleared
            ' under the guard and nothing is stored.
            If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                dummy = MsgBox("Please select a person that you wish to add the attendance to before selecting the type of attendance", MsgBoxStyle.Information, Pc)
                Try
                    e.NewValue = CheckState.Unchecked
                Catch ex As Exception

                End Try
                attendance.SelectedIndex = -1
                If roll_barcode_entry = 0 Then
                    with_none.Focus()
                End If
                e_index = 0
                resetting_attendance = -1
                For Cnt = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(Cnt, False)
                Next
                resetting_attendance = 0
                Exit Sub
            End If
            'need to pick the details off the attendance checklist
            'need to convert the attendance value to the various attendance types
            'for each one assign to the attendance option
            If ListItemD(attendance, e_index) > 7 Then
                'need to deselect the other options
                For Cnt = 0 To attendance.Items.Count - 1
                    ' Item values above 7 are exclusive. Ticking one clears every box with a value
                    ' of 7 or less and every other box above 7, so ticking value 9 leaves only 9
                    ' ticked.
                    If ListItemD(attendance, Cnt) < 8 Then
                        resetting_attendance = -1
                        attendance.SetItemChecked(Cnt, False)
                        resetting_attendance = 0
                    End If
                    If ListItemD(attendance, Cnt) > 7 Then
                        If Cnt <> e_index Then
                            resetting_attendance = -1
                            attendance.SetItemChecked(Cnt, False)
                            resetting_attendance = 0
                        End If
                    End If
                Next
            Else
                'need to deselect the other options
                For Cnt = 0 To attendance.Items.Count - 1
                    ' Ticking a value of 7 or less clears any box above 7, while other values of 7
                    ' or less stay ticked and combine.
                    If ListItemD(attendance, Cnt) > 7 Then
                        resetting_attendance = -1
                        attendance.SetItemChecked(Cnt, False)
                        resetting_attendance = 0
                    End If
                Next

            End If
            'need to convert these to the relevant Decimal number
            Dim roll_conv(11) As Integer
            ' Slot 0 is always set before encoding, and slots 1 to 11 are set from the ticked
            ' boxes by their item values.
            roll_conv(0) = -1
            If manual_key_mode = 0 Then
                For Cnt = 0 To attendance.Items.Count - 1
                    ' ItemCheck fires before the box changes, so GetItemChecked still returns the
                    ' old state for the clicked box at SelectedIndex, and its new state is read
                    ' from e.NewValue instead. On a direct call, New_mauanal_postion is not -1 and
                    ' every box, already ticked by the caller, is read with GetItemChecked.
                    If Cnt = attendance.SelectedIndex And New_mauanal_postion = -1 Then
                        If New_mauanal_postion = -1 Then
                            If e.NewValue = CheckState.Checked Then
                                roll_conv(ListItemD(attendance, Cnt)) = -1
                            End If
                        End If
                    Else
                        If attendance.GetItemChecked(Cnt) = True Then
                            roll_conv(ListItemD(attendance, Cnt)) = -1
                        End If
                    End If
                Next
            Else
                ' In manual key mode all states are read from the boxes as they stand.
                For Cnt = 0 To attendance.Items.Count - 1
                    If attendance.GetItemChecked(Cnt) = True Then
                        roll_conv(ListItemD(attendance, Cnt)) = -1
                    End If
                Next
            End If

            Call Roll_Module.convert_roll_to_decimal(attendance, roll_conv, convert_value)
            If with_att.SelectedIndex > -1 Then
                ' An encoded value of 128 counts as no attendance. A person in with_att is moved
                ' back into with_none at the sorted position, their stored value is set to 0 and
                ' the handler ends.
                If convert_value = 128 Then
                    with_t = ListItemD(with_att, with_att.SelectedIndex)
                    ' p_pos is found before the entry is added, so it counts only existing items
                    ' and stays correct after the appended entry is removed and re-inserted.
                    Call find_position_in_non_attendance(with_t, p_pos)
                    setting_up_person = -1
                    Call ListBuild(with_none, with_att.SelectedItem.ToString(), ListItemD(with_att, with_att.SelectedIndex))
                    with_att.Items.RemoveAt(with_att.SelectedIndex)
                    ' The entry ListBuild has just added is taken from the end of with_none and
                    ' moved to p_pos, which keeps with_none ordered by item value.
                    dummy_item = with_none.Items(with_none.Items.Count - 1)
                    with_none.Items.RemoveAt(with_none.Items.Count - 1)
                    with_none.Items.Insert(p_pos, dummy_item)
                    with_none.SelectedIndex = p_pos
                    p_pos = ListItemD(with_none, with_none.SelectedIndex)
                    Personal_Info(p_pos, 2) = 0
                    setting_up_person = 0
                    without_total.Text = with_none.Items.Count
                    with_total.Text = with_att.Items.Count
                    Exit Sub

                End If
            End If


            ' Transfer-all path: every person in with_none gets the same encoded value and is
            ' inserted into with_att, and 128 is stored as 0.
            If church_transfer = -1 Then
                temp_box.Items.Clear()
                If convert_value = 128 Then
                    convert_value = 0
                End If
                roll_conversion = 0
                ' Items are not removed from with_none inside the loop, so roll_conversion walks
                ' every index once; the list is emptied in one step afterwards.
                Do While with_none.Items.Count <> roll_conversion
                    with_t = ListItemD(with_none, roll_conversion)
                    Call find_position_in_attendance(with_t, p_pos)
                    setting_up_person = -1

                    ' The entry is built in temp_box and then moved into with_att, which leaves
                    ' with_none untouched while the loop is still indexing it.
                    Call ListBuild(temp_box, with_none.Items.Item(roll_conversion).ToString(), ListItemD(with_none, roll_conversion))
                    dummy_item = temp_box.Items(temp_box.Items.Count - 1)
                    temp_box.Items.RemoveAt(temp_box.Items.Count - 1)
                    with_att.Items.Insert(p_pos, dummy_item)
                    with_att.SelectedIndex = p_pos
                    p_pos = ListItemD(with_att, with_att.SelectedIndex)
                    Personal_Info(p_pos, 2) = convert_value
                    roll_conversion = roll_conversion + 1
                Loop
                with_att.SelectedIndex = -1
            Else

                ' A single person moves from with_none to with_att only when the encoded value is
                ' a real attendance, neither 0 nor 128. A person already in with_att keeps their
                ' place.
                If with_none.SelectedIndex > -1 And convert_value <> 0 And convert_value <> 128 Then
                    with_t = ListItemD(with_none, with_none.SelectedIndex)
                    Call find_position_in_attendance(with_t, p_pos)
                    setting_up_person = -1

                    Call ListBuild(with_att, with_none.Items.Item(with_none.SelectedIndex).ToString(), (ListItemD(with_none, with_none.SelectedIndex)))
                    with_none.Items.RemoveAt(with_none.SelectedIndex)

                    dummy_item = with_att.Items(with_att.Items.Count - 1)
                    with_att.Items.RemoveAt(with_att.Items.Count - 1)
                    with_att.Items.Insert(p_pos, dummy_item)
                    with_att.SelectedIndex = p_pos
                    setting_up_person = 0
                End If
            End If

            ' p_pos is taken from whichever list now holds the selection, and that list gets focus
            ' unless entry is by barcode.
            If with_att.SelectedIndex > -1 Then
                p_pos = ListItemD(with_att, with_att.SelectedIndex)
                If roll_barcode_entry = 0 Then
                    with_att.Focus()
                End If
            Else
                p_pos = ListItemD(with_none, with_none.SelectedIndex)
                If roll_barcode_entry = 0 Then
                    with_none.Focus()
                End If
            End If

            ' 128 is always stored as 0, so after this handler Personal_Info column 2 does not
            ' hold 128 for this person.
            If convert_value = 128 Then convert_value = 0
            Personal_Info(p_pos, 2) = convert_value
            without_total.Text = with_none.Items.Count
            with_total.Text = with_att.Items.Count

            ' After a transfer everyone has been copied into with_att, so with_none is emptied and
            ' setting_up_person, held at -1 through the loop, is released.
            If church_transfer = -1 Then
                with_none.Items.Clear()
                without_total.Text = with_none.Items.Count
                setting_up_person = 0
            End If

        Catch ex As Exception
            msg = ""
            ' Any error in the steps above is reported through err under this heading.
            Call err("Roll Attendance Item Check", ex, msg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns in rt the index where item value st belongs to keep with_att ascending: the first
    ''' item whose value is larger than st, or the item count if none is. For values 3, 7 and 12, st
    ''' = 9 gives rt = 2 and st = 20 gives rt = 3. An equal value goes after the existing one.
    ''' </summary>
    Sub find_position_in_attendance(ByRef st As Integer, ByRef rt As Integer)
        Dim cnt As Integer
        For cnt = 0 To with_att.Items.Count - 1
            If st < ListItemD(with_att, cnt) Then
                rt = cnt
                Exit Sub
            End If
        Next
        rt = with_att.Items.Count
    End Sub
    ''' <summary>
    ''' Same search over with_none, used when a person is moved back out of attendance.
    ''' </summary>
    Sub find_position_in_non_attendance(ByRef st As Integer, ByRef rt As Integer)
        Dim cnt As Integer
        For cnt = 0 To with_none.Items.Count - 1
            If st < ListItemD(with_none, cnt) Then
                rt = cnt
                Exit Sub
            End If
        Next
        rt = with_none.Items.Count
    End Sub
    ''' <summary>
    ''' A double click applies the preset button attendance to the clicked person, after clearing
    ''' the type list's selection.
    ''' </summary>
    Private Sub with_none_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.DoubleClick
        attendance.SelectedIndex = -1
        Call mouse_attendance()
    End Sub
    Private Sub with_none_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.GotFocus
        Dim Cnt As Integer
        ' Only one list may hold a selection, because the handlers decide which list the person is
        ' in by which SelectedIndex is above -1.
        with_att.SelectedIndex = -1
        Label5.Enabled = True
        Speed_find.Enabled = True
        Btn_Attach_all.Enabled = True
        If with_none.Items.Count > 0 Then
            Data_panel.Enabled = True
            Data_Panel2.Enabled = True
        Else
            Data_panel.Enabled = False
            Data_Panel2.Enabled = True
        End If
        ' People in with_none carry no attendance, so all ticks are cleared under the guard
        ' without storing anything.
        resetting_attendance = -1
        For Cnt = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(Cnt, False)
        Next
        resetting_attendance = 0
    End Sub
    Private Sub with_none_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.HandleCreated

    End Sub
    Private Sub with_none_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles with_none.KeyDown
        Dim cnt As Integer
        ' Holding Ctrl in with_none arms a transfer of everyone in with_none on the next ticked
        ' type. family_attendance is reset so that tick is not skipped.
        If e.KeyCode = Keys.ControlKey Then
            resetting_attendance = -1
            For cnt = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(cnt, False)
            Next
            resetting_attendance = 0
            all_church_transfer = -1
            family_attendance = 0
        End If
    End Sub
    Private Sub with_none_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles with_none.KeyUp

        ' Releasing any key disarms the transfer, so a type must be ticked while the key is still
        ' down.
        all_church_transfer = 0
    End Sub
    Private Sub with_none_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles with_none.SelectedIndexChanged
        Dim pos_i_Info As Integer
        Dim found As Integer
        Dim cnt As Integer
        Dim photo_pos As Integer
        Try
            ' Clears the ticks under the guard, since a person in with_none has no stored
            ' attendance to show.
            resetting_attendance = -1
            For cnt = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(cnt, False)
            Next
            resetting_attendance = 0
            If with_none.SelectedIndex > -1 And Disable_portrait_display = 0 Then
                pos_i_Info = ListItemD(with_none, with_none.SelectedIndex)
                photo_pos = Personal_Info(pos_i_Info, 0)
                found = Personal_Info(pos_i_Info, 1)
                Call load_portrait_Image(family_portrait, Portrait_background, found, photo_pos)
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub with_att_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.GotFocus
        ' Focusing with_att clears the with_none selection and disarms any pending Ctrl transfer.
        ' The find and attach-all controls are disabled while this list has focus.
        with_none.SelectedIndex = -1
        Label5.Enabled = False
        all_church_transfer = 0
        Speed_find.Enabled = False
        Btn_Attach_all.Enabled = False
        If with_att.Items.Count > -1 Then
            Data_panel.Enabled = True
            Data_Panel2.Enabled = True
        Else
            Data_panel.Enabled = False
            Data_Panel2.Enabled = False
        End If
    End Sub
    Private Sub with_att_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.DoubleClick
        attendance.SelectedIndex = -1
        Call mouse_attendance()
    End Sub
    ''' <summary>
    ''' Applies the type box at index to the selected person and to every nearby Personal_Info row
    ''' whose column 1 equals that person's. Each is moved into with_att, or back to with_none when
    ''' the encoded value is 128. family1 to Family11 call it with indexes 0 to 10. mouse_attendance
    ''' calls it with mouse_adding = -1, so the boxes it has ticked are used unchanged.
    ''' </summary>
    Sub Add_family(ByVal index As Integer)
        Dim found As Integer
        Dim with_t As Integer
        Dim current_family_address As Integer
        Dim test_family As Integer
        Dim temp_count As Integer
        Dim flag As Integer
        Dim p_pos As Integer
        Dim convert_value As Integer
        Dim current_family As Integer
        Dim msg As String
        Dim dummy_item As Object
        If resetting_attendance = -1 Then Exit Sub
        If convert_value = -1 Then Exit Sub
        Try
            change = -1
            ' Without a selected person nothing is applied and all boxes are cleared.
            If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                found = MsgBox("Please select a person that you wish to add the attendance to before selecting the type of attendance", MsgBoxStyle.Information, Pc)
                with_none.Focus()
                For found = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(found, False)
                Next
                Exit Sub
            End If
            'if adding a person with the mouse position then onlty change the selected position on the 
            'box otherwise change the whole lot
            If mouse_adding = 0 Then
                'flag on which one has been selected. 
                family_attendance = -1
                ' family_attendance = -1 makes attendance_ItemCheck return at once, so clearing
                ' the boxes and ticking only box index does not apply anything to the single
                ' person.
                For found = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(found, False)
                Next
                attendance.SetItemChecked(index, True)
                attendance.SelectedIndex = -1
                family_attendance = 0
            End If
            ' The ticks are encoded as in attendance_ItemCheck: slot 0 is set, and slots 1 to 11
            ' come from the ticked item values.
            Dim roll_conv(11) As Integer
            roll_conv(0) = -1
            For found = 0 To attendance.Items.Count - 1
                If attendance.GetItemChecked(found) = True Then
                    roll_conv(ListItemD(attendance, found)) = -1
                End If
            Next
            Call Roll_Module.convert_roll_to_decimal(attendance, roll_conv, convert_value)
            If with_att.SelectedIndex > -1 Then
                with_t = ListItemD(with_att, with_att.SelectedIndex)
                current_family = ListItemD(with_att, with_att.SelectedIndex)
            Else
                with_t = ListItemD(with_none, with_none.SelectedIndex)
                current_family = ListItemD(with_none, with_none.SelectedIndex)
            End If
            ' need to search for members of the family
            'find the person in the attendance list with the selected person
            current_family_address = Personal_Info(with_t, 1)
            'Find highest person value that is the same as this value
            For found = 1 To 20
                ' Walks back at most 20 rows from the selected row to find where its run of equal
                ' column 1 values starts. If row 14 is selected, rows 12 to 14 share a value and
                ' row 11 does not, temp_count becomes 12. Reaching row 0 sets temp_count to 0.
                If with_t - found > -1 Then
                    test_family = Personal_Info(with_t - found, 1)
                    If Personal_Info(with_t - found, 1) <> current_family_address Then
                        temp_count = with_t - found + 1
                        Exit For
                    End If
                Else
                    temp_count = 0
                    Exit For
                End If
            Next
            ' Then checks 21 rows from that start, treating each row with the same column 1 value
            ' as a family member whether or not the matching rows are adjacent. A row past the end
            ' of Personal_Info raises an error that the inner Try ignores, and the loop moves on.
            For found = temp_count To temp_count + 20
                Try
                    If Personal_Info(found, 1) = current_family_address Then
                        'flag on the familily array should be the same as the value from the index reference given
                        flag = 0
                        ' The member is looked up by item value in with_none first, then in
                        ' with_att, and selected there so the move below acts on it.
                        For p_pos = 0 To with_none.Items.Count - 1
                            If ListItemD(with_none, p_pos) = found Then
                                with_none.SelectedIndex = p_pos
                                with_att.SelectedIndex = -1
                                flag = -1
                                Exit For
                            End If
                        Next
                        If flag = 0 Then
                            For p_pos = 0 To with_att.Items.Count - 1
                                If ListItemD(with_att, p_pos) = found Then
                                    with_att.SelectedIndex = p_pos
                                    with_none.SelectedIndex = -1
                                    flag = -1
                                    Exit For
                                End If
                            Next
                        End If
                        If with_att.SelectedIndex > -1 Then
                            ' With an encoded value of 128, the first member found in with_att is
                            ' moved back to with_none and its value set to 0. The method then ends
                            ' without visiting the other members or reselecting the original
                            ' person.
                            If convert_value = 128 Then
                                with_t = ListItemD(with_att, with_att.SelectedIndex)
                                Call find_position_in_non_attendance(with_t, p_pos)
                                setting_up_person = -1
                                Call ListBuild(with_none, with_att.SelectedItem.ToString(), ListItemD(with_att, with_att.SelectedIndex))
                                with_att.Items.RemoveAt(with_att.SelectedIndex)
                                dummy_item = with_none.Items(with_none.Items.Count - 1)
                                with_none.Items.RemoveAt(with_none.Items.Count - 1)
                                with_none.Items.Insert(p_pos, dummy_item)
                                with_none.SelectedIndex = p_pos
                                with_t = ListItemD(with_none, with_none.SelectedIndex)
                                Personal_Info(with_t, 2) = 0
                                setting_up_person = 0
                                without_total.Text = with_none.Items.Count
                                with_total.Text = with_att.Items.Count
                                Exit Sub
                            End If
                        End If
                        ' A member in with_none is inserted into with_att at its sorted position.
                        ' One already in with_att stays put and only its stored value changes.
                        If with_none.SelectedIndex > -1 Then
                            with_t = ListItemD(with_none, with_none.SelectedIndex)
                            Call find_position_in_attendance(with_t, p_pos)
                            setting_up_person = -1
                            Call ListBuild(with_att, with_none.Items.Item(with_none.SelectedIndex).ToString(), ListItemD(with_none, with_none.SelectedIndex))
                            with_none.Items.RemoveAt(with_none.SelectedIndex)

                            dummy_item = with_att.Items(with_att.Items.Count - 1)
                            with_att.Items.RemoveAt(with_att.Items.Count - 1)
                            with_att.Items.Insert(p_pos, dummy_item)
                            with_att.SelectedIndex = p_pos
                            setting_up_person = 0
                        End If

                        If with_att.SelectedIndex > -1 Then
                            with_t = ListItemD(with_att, with_att.SelectedIndex)
                            If roll_barcode_entry = 0 Then
                                with_att.Focus()
                            End If
                        Else
                            with_t = ListItemD(with_none, with_none.SelectedIndex)
                            If roll_barcode_entry = 0 Then
                                with_none.Focus()
                            End If
                        End If

                        resetting_attendance = -1

                        If convert_value < 0 Then
                            For p_pos = 0 To attendance.Items.Count - 1
                                If ListItemD(attendance, p_pos) < 8 Then
                                    attendance.SetItemChecked(p_pos, False)
                                End If
                            Next
                        End If
                        resetting_attendance = 0
                        ' Each member row gets the same encoded value in column 2.
                        Personal_Info(with_t, 2) = convert_value
                        without_total.Text = with_none.Items.Count
                        with_total.Text = with_att.Items.Count


                    End If
                Catch ex As Exception

                End Try
            Next
            ' After the loop the originally selected person, remembered in current_family, is
            ' selected again. with_att is searched first because that is where a moved person now
            ' sits.
            flag = 0
            For p_pos = 0 To with_att.Items.Count - 1
                If ListItemD(with_att, p_pos) = current_family Then
                    with_att.SelectedIndex = p_pos
                    with_none.SelectedIndex = -1
                    flag = -1
                    Exit For
                End If
            Next
            If flag = 0 Then
                For p_pos = 0 To with_none.Items.Count - 1
                    If ListItemD(with_none, p_pos) = current_family Then
                        with_none.SelectedIndex = p_pos
                        with_att.SelectedIndex = -1
                        flag = -1
                        Exit For
                    End If
                Next
            End If
            If mouse_adding = 0 Then
                'flag on which one has been selected.
                family_attendance = -1
                ' The chosen box is ticked again under family_attendance = -1, so it shows the
                ' applied type without running attendance_ItemCheck.
                attendance.SetItemChecked(index, True)
                attendance.SelectedIndex = -1
                family_attendance = 0
            End If

            without_total.Text = with_none.Items.Count
            with_total.Text = with_att.Items.Count
        Catch ex As Exception
            msg = ""
            Call err("Roll Add Family", ex, msg, 0)
        End Try
    End Sub
    Private Sub family1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family1.Click
        Call Add_family(0)
    End Sub
    Private Sub family2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family2.Click
        Call Add_family(1)
    End Sub
    Private Sub family3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family3.Click
        Call Add_family(2)
    End Sub
    Private Sub family4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family4.Click
        Call Add_family(3)
    End Sub
    Private Sub family5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family5.Click
        Call Add_family(4)
    End Sub
    Private Sub family6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family6.Click
        Call Add_family(5)
    End Sub
    Private Sub family7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family7.Click
        Call Add_family(6)
    End Sub
    Private Sub family8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family8.Click
        Call Add_family(7)
    End Sub
    Private Sub family9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family9.Click
        Call Add_family(8)
    End Sub
    Private Sub family10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family10.Click
        Call Add_family(9)
    End Sub
    Private Sub Family11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family11.Click
        Call Add_family(10)
    End Sub
    ''' <summary>
    ''' Applies the preset types in button_attendance to the selected person after a double click or
    ''' barcode scan. With button_type 0 the person is handled alone through attendance_ItemCheck;
    ''' any other value applies the types to the whole family through Add_family.
    ''' </summary>
    Sub mouse_attendance()
        Dim mouse_value As Integer
        Dim temp_select As Integer
        Dim found As Integer
        Dim msg As String
        Try
            ' Stops at once when the project has no attendance types to tick.
            If Test_Events() = -1 Then Exit Sub
            'If there are no attendances then do not show area. 
            'Need to draw all those attendances to the screen to be selected by the mouse
            For found = 0 To 10
                ' button_attendance is indexed by item value minus 1, so entries 0 to 10 stand for
                ' types 1 to 11. If none is -1 there is nothing to apply, and the message shown
                ' depends on whether barcode entry is on.
                If button_attendance(found) = -1 Then
                    mouse_value = -1
                    Exit For
                End If
            Next
            If mouse_value = 0 Then
                If roll_barcode_entry = -1 Then
                    found = MsgBox("The BarCode entry is yet to be set up with an attendance when you scan a barcode", MsgBoxStyle.Information, Pc)
                Else
                    found = MsgBox("The mouse button is yet to be set up with an attendance when you double click on a name", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If
            If button_type = 0 Then
                '1 = testing for more than one person and no transfer
                'transfers not to be done
                'need to set attendance without all the other events existing
                'need to load up that section all again 
                temp_select = -1
                ' Boxes are ticked under the guard so attendance_ItemCheck does not run for each
                ' box. It is run once afterwards for the last ticked box.
                resetting_attendance = -1
                For found = 0 To attendance.Items.Count - 1
                    If button_attendance(ListItemD(attendance, found) - 1) = -1 Then
                        attendance.SetItemChecked(found, True)
                        temp_select = found
                    Else
                        ' With Append_records unticked, types not in the preset are cleared. With
                        ' it ticked, existing ticks are kept and the preset is added to them.
                        If Append_records.Checked = 0 Then
                            attendance.SetItemChecked(found, False)
                        End If
                    End If
                Next
                resetting_attendance = 0
                If temp_select > -1 Then
                    ' New_mauanal_postion tells the handler which box to act on and makes it read
                    ' every state with GetItemChecked. It is set back to -1 so later real clicks
                    ' use the event index.
                    New_mauanal_postion = temp_select
                    attendance_ItemCheck(temp_sender, Dummy)
                    New_mauanal_postion = -1
                End If
                attendance.SelectedIndex = -1
            Else
                '2= testing for more than one person and transfer required
                temp_select = -1
                resetting_attendance = -1
                For found = 0 To attendance.Items.Count - 1
                    If button_attendance(ListItemD(attendance, found) - 1) = -1 Then
                        attendance.SetItemChecked(found, True)
                        temp_select = found
                    Else
                        attendance.SetItemChecked(found, False)
                    End If
                Next
                resetting_attendance = 0
                If temp_select > -1 Then
                    ' mouse_adding = -1 stops Add_family from replacing these ticks with the
                    ' single box at index 0, which is passed only to fill the parameter.
                    mouse_adding = -1
                    Call Add_family(0)
                    mouse_adding = 0
                End If
                attendance.SelectedIndex = -1
            End If
            ' Reloading the ticks from the stored value shows the result as it was encoded.
            If with_att.SelectedIndex > -1 Then
                with_att_SelectedIndexChanged(temp_sender, Dummy)
            End If

        Catch ex As Exception
            msg = ""
            Call err("Roll Mouse Button Attendance", ex, msg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 after telling the user when the project has no attendance types, otherwise 0.
    ''' </summary>
    Function Test_Events() As Integer
        'need to check if there are any events 
        If attendance.Items.Count = 0 Then
            MsgBox("Unable to enter this area as no Roll Events have been attached to this Roll project. Please return to the Main Menu and choose Setup then enter the Roll Setup area to attach an Event", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function
End Class
