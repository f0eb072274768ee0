''' <summary>
''' Works on a copy of the owning Roll form's attendance screen. On load it copies the owner's two
''' people lists (with_none and with_att), its attendance choices, totals, append tick, family
''' buttons and change flag, and on close it copies them all back. A person is marked by ticking
''' items, by double-clicking (using the owner's button_attendance setup), by the family buttons, or
''' by F2–F12 and 0–9 keys mapped through the owner's f_setup table. Ticks are packed into one
''' number by convert_roll_to_decimal and stored in Personal_Info(person, 2), and the person moves
''' between the lists, which stay in ascending item-data order. Integer flags set to -1 around the
''' code's own ticking and list moves keep the ItemCheck and SelectedIndexChanged handlers from
''' reacting to them.
''' </summary>
Public Class Roll_Kiosk2
    ''' <summary>
    ''' Chooses what a double-click does in mouse_attendance: 0 marks only the selected person
    ''' through attendance_ItemCheck, and any other value marks the whole family through Add_family.
    ''' It is Public, so it can be set from outside this form.
    ''' </summary>
    Public button_type As Integer
    ''' <summary>
    ''' While -1, Append_records_CheckedChanged returns without writing the append mode to the
    ''' database.
    ''' </summary>
    Dim loading_append As Integer
    Dim c_date As String
    Dim Current_Date_id As Integer
    ''' <summary>
    ''' Becomes -1 as soon as any attendance is edited; it starts from Startup_Shutdown.pass1 on
    ''' load and is handed back there on close, so an edit made here is still known to the owner.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Set to -1 while a person is being moved between the lists, so with_att_SelectedIndexChanged
    ''' ignores the selection changes the move causes instead of reloading the ticks mid-move.
    ''' </summary>
    Dim setting_up_person As Integer
    ''' <summary>
    ''' Set to -1 around each loop where the code itself ticks or unticks attendance items;
    ''' attendance_ItemCheck and Add_family return early while it is -1, so those ticks are not
    ''' treated as a user's choice.
    ''' </summary>
    Dim resetting_attendance As Integer
    ''' <summary>
    ''' Set to -1 while Add_family sets the family button's tick, which makes attendance_ItemCheck
    ''' return so that the tick is not also applied to the single selected person.
    ''' </summary>
    Dim family_attendance As Integer
    ''' <summary>
    ''' When 0, marking attendance moves focus back to the people list holding the selected person;
    ''' any other value leaves focus where it is.
    ''' </summary>
    Dim roll_barcode_entry As Integer
    ''' <summary>
    ''' Armed (-1) by pressing Ctrl in the attendance list and consumed by the next
    ''' attendance_ItemCheck, which then applies the ticked item to everyone in with_none; key-up in
    ''' either list and focusing with_att set it back to 0.
    ''' </summary>
    Dim all_church_transfer As Integer
    ''' <summary>
    ''' Set to -1 when the caller has already set the ticks before calling Add_family, telling
    ''' Add_family not to replace them with a tick on its index argument.
    ''' </summary>
    Dim mouse_adding As Integer
    ''' <summary>
    ''' -1 for a real click; set to an item index only while attendance_ItemCheck is called
    ''' directly, so the handler uses that index instead of e.Index and reads every tick from the
    ''' list's current state.
    ''' </summary>
    Dim New_mauanal_postion As Integer = -1
    ''' <summary>
    ''' Passed as the sender when handlers are called directly; attendance_ItemCheck and
    ''' with_att_SelectedIndexChanged do not read their sender.
    ''' </summary>
    Dim temp_sender As Object
    ''' <summary>
    ''' Any nonzero value makes manualy_enter_Key_attendance ignore every key.
    ''' </summary>
    Dim visitation_active As Integer
    Dim visitors_change As Integer
    ''' <summary>
    ''' When -1, attendance_ItemCheck does nothing at all, not even consuming all_church_transfer.
    ''' </summary>
    Dim resetting_attendance_items As Integer
    ''' <summary>
    ''' Makes the one-off setup in Roll_Kiosk_Shown run only on the first Shown event.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' -1 while a mapped key is being applied, so attendance_ItemCheck builds the attendance from
    ''' GetItemChecked for every row, since no click is in progress.
    ''' </summary>
    Dim manual_key_mode As Integer

    ''' <summary>
    ''' Pushes this form's state back to the owner: the owner's lists are cleared first so the
    ''' rebuild replaces rather than adds, then refilled item by item in this form's order with the
    ''' same descriptions and item data. Every CType(Owner, Roll) here needs the owner to be a Roll
    ''' form, or the cast throws. Dispose is called directly once all state has been copied out.
    ''' </summary>
    Private Sub Roll_Kiosk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        CType(Owner, Roll).with_none.Items.Clear()
        CType(Owner, Roll).with_att.Items.Clear()

        For x = 0 To with_none.Items.Count - 1
            CommonClass.ListBuild(CType(Owner, Roll).with_none, CommonClass.ListDesc(with_none, x), CommonClass.ListItemD(with_none, x))
        Next
        For x = 0 To with_att.Items.Count - 1
            CommonClass.ListBuild(CType(Owner, Roll).with_att, CommonClass.ListDesc(with_att, x), CommonClass.ListItemD(with_att, x))
        Next


        CType(Owner, Roll).without_total.Text = without_total.Text
        CType(Owner, Roll).with_total.Text = with_total.Text
        CType(Owner, Roll).Append_records.Checked = Append_records.Checked
        Startup_Shutdown.pass1 = change 'pass the change variable back to the Roll so it knows that data has been changed and saved
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Every key press on the form goes to the F-key and number-key attendance entry, which ignores
    ''' any other key.
    ''' </summary>
    Private Sub Roll_Kiosk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        manualy_enter_Key_attendance(sender, e)

    End Sub

    ''' <summary>
    ''' Mirrors the owner: both people lists and the attendance choices are copied with their item
    ''' data in the owner's order, so positions and item data here match the owner's and can index
    ''' Personal_Info and be handed back by position in Roll_Kiosk_Shown.
    ''' </summary>
    Private Sub Roll_Kiosk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim x As Integer
        Dim item As String
        Dim txt As String

        For x = 0 To CType(Owner, Roll).with_none.Items.Count - 1
            CommonClass.ListBuild(with_none, CommonClass.ListDesc(CType(Owner, Roll).with_none, x), CommonClass.ListItemD(CType(Owner, Roll).with_none, x))
        Next
        For x = 0 To CType(Owner, Roll).with_att.Items.Count - 1
            CommonClass.ListBuild(with_att, CommonClass.ListDesc(CType(Owner, Roll).with_att, x), CommonClass.ListItemD(CType(Owner, Roll).with_att, x))
        Next
        For x = 0 To CType(Owner, Roll).attendance.Items.Count - 1
            CommonClass.ListBuild(attendance, CommonClass.ListDesc(CType(Owner, Roll).attendance, x), CommonClass.ListItemD(CType(Owner, Roll).attendance, x))
        Next


        without_total.Text = CType(Owner, Roll).without_total.Text
        with_total.Text = CType(Owner, Roll).with_total.Text
        ' Changing Checked here raises Append_records_CheckedChanged, which writes this same
        ' append mode back to the roll setup row unless loading_append is -1.
        Append_records.Checked = CType(Owner, Roll).Append_records.Checked

        change = Startup_Shutdown.pass1 'load the change field from the Roll onto this form, so it can be updated from here onwards
        ' Only a visible owner button makes the matching button here visible; the rest keep their
        ' initial visibility.
        If CType(Owner, Roll).family1.Visible Then
            family1.Visible = True
        End If
        If CType(Owner, Roll).family2.Visible Then
            family2.Visible = True
        End If
        If CType(Owner, Roll).family3.Visible Then
            family3.Visible = True
        End If
        If CType(Owner, Roll).family4.Visible Then
            family4.Visible = True
        End If
        If CType(Owner, Roll).family5.Visible Then
            family5.Visible = True
        End If
        If CType(Owner, Roll).family6.Visible Then
            family6.Visible = True
        End If
        If CType(Owner, Roll).family7.Visible Then
            family7.Visible = True
        End If
        If CType(Owner, Roll).family8.Visible Then
            family8.Visible = True
        End If
        If CType(Owner, Roll).family9.Visible Then
            family9.Visible = True
        End If
        If CType(Owner, Roll).family10.Visible Then
            family10.Visible = True
        End If
        If CType(Owner, Roll).Family11.Visible Then
            family11.Visible = True
        End If

        ' With portraits turned off (-1) the portrait box is hidden and setup ends here; otherwise
        ' it is reset to the blank picture and enabled.
        If Startup_Shutdown.Disable_portrait_display = -1 Then
            family_portrait.Visible = False
            Exit Sub
        End If

        Common_Setups.Address_book_Blank_Photos(family_portrait, Portrait_background)

        family_portrait.Enabled = True

    End Sub
    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub with_none_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.DoubleClick
        mouse_attendance()
    End Sub

    ''' <summary>
    ''' Switching to the without-attendance list drops the with_att selection and clears every tick
    ''' under resetting_attendance, so attendance_ItemCheck ignores the unticking; Data_panel is
    ''' enabled only when the list holds names.
    ''' </summary>
    Private Sub with_none_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles with_none.GotFocus
        Dim i As Integer
        with_att.SelectedIndex = -1
        If with_none.Items.Count > 0 Then
            Data_panel.Enabled = True
            Data_panel.Enabled = True
        Else
            Data_panel.Enabled = False
            Data_panel.Enabled = False
        End If
        resetting_attendance = -1
        For i = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(i, False)
        Next i
        resetting_attendance = 0
    End Sub
    Private Sub with_none_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles with_none.KeyUp
        all_church_transfer = 0
    End Sub

    ''' <summary>
    ''' A newly selected person in with_none starts with no ticks; the unticking runs under
    ''' resetting_attendance so nothing is stored.
    ''' </summary>
    Private Sub with_none_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.SelectedIndexChanged
        Try
            resetting_attendance = -1
            For i = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(i, False)
            Next i
            resetting_attendance = 0


            ' The portrait is looked up from Personal_Info columns 0 and 1 of the person's item
            ' data, only when portraits are on; any error here is swallowed.
            If with_none.SelectedIndex > -1 And Startup_Shutdown.Disable_portrait_display = 0 Then
                'show the first portrait of the new family?


                Dim x As Integer = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                Dim y As Integer = CType(Owner, Roll).Personal_Info(x, 0)
                Dim z As Integer = CType(Owner, Roll).Personal_Info(x, 1)

                Common_portrait.load_portrait_Image(family_portrait, Portrait_background, z, y)

            End If

        Catch ex As Exception
        End Try

    End Sub




    ''' <summary>
    ''' Applies the mouse setup held in the owner's button_attendance array, indexed by row in the
    ''' attendance list, where -1 means the row belongs to the double-click. Nothing happens unless
    ''' the roll has events and at least one of the first 11 entries is -1. Finally the with_att
    ''' selection is re-read so the ticks show what was stored.
    ''' </summary>
    Sub mouse_attendance()
        Dim Mouse_attendance_active As Integer
        Dim i As Integer
        Dim item_change As Integer
        Dim txt As String
        Try
            'Exit the Routine if error or has collapsed.
            If Test_Events() = -1 Then
                Exit Sub
            End If

            For j = 0 To 10
                If CType(Owner, Roll).button_attendance(j) = -1 Then
                    Mouse_attendance_active = -1
                    Exit For
                End If
            Next
            If Mouse_attendance_active = 0 Then
                i = MsgBox("The mouse button is yet to be set up with an attendance when you double click on a name", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                Exit Sub
            End If

            ' Single person: the set-up rows are ticked and, unless Append is ticked, the rest
            ' cleared; New_mauanal_postion points the direct attendance_ItemCheck call at the last
            ' ticked row, and the handler then reads all ticks from the list. It goes back to -1
            ' so later real clicks use e.Index.
            If button_type = 0 Then
                item_change = -1
                resetting_attendance = -1
                For i = 0 To attendance.Items.Count - 1
                    If CType(Owner, Roll).button_attendance(i) = -1 Then
                        attendance.SetItemChecked(i, True)
                        item_change = i
                    Else
                        If Append_records.Checked = False Then
                            attendance.SetItemChecked(i, False)
                        End If
                    End If
                Next i
                resetting_attendance = 0
                If item_change > -1 Then
                    New_mauanal_postion = item_change
                    attendance_ItemCheck(temp_sender, Startup_Shutdown.Dummy)

                    New_mauanal_postion = -1
                End If
                attendance.SelectedIndex = -1
            Else
                item_change = -1
                resetting_attendance = -1
                For i = 0 To attendance.Items.Count - 1
                    If CType(Owner, Roll).button_attendance(i) = -1 Then
                        attendance.SetItemChecked(i, True)
                        item_change = i
                    Else
                        attendance.SetItemChecked(i, False)
                    End If
                Next i
                resetting_attendance = 0
                If item_change > -1 Then
                    mouse_adding = -1
                    Add_family(0)
                    mouse_adding = 0
                End If
                attendance.SelectedIndex = -1
            End If

            ' Re-reads the stored value for the selected with_att person so the ticks show what
            ' was saved rather than what was set up.
            If with_att.SelectedIndex > -1 Then
                with_att_SelectedIndexChanged(temp_sender, Startup_Shutdown.Dummy)
            End If


        Catch ex As Exception
            txt = ""
            err("Roll Mouse Button Attendance", ex, txt, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1, after telling the user, when the attendance list is empty, and 0 otherwise; VB
    ''' names are not case-sensitive, so assigning TEST_EVENTS sets the return value.
    ''' </summary>
    Function Test_Events() As Integer
        Dim j As Integer
        Dim Temp As Integer

        TEST_EVENTS = 0 'Assume that everything is fine with the set up.....
        If attendance.Items.Count = 0 Then
            j = MsgBox("Unable to enter this area as no Roll Events have been attached to this Roll project. Please return to the Main Menu and choose Setup then enter the Roll Setup area to attach an Event", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            TEST_EVENTS = -1

        End If

    End Function
    ''' <summary>
    ''' Turns a tick change into a stored attendance for the selected person, or for everyone in
    ''' with_none when Ctrl was held. It enforces the tick rules, packs the ticks with
    ''' convert_roll_to_decimal, moves the person between the lists and writes Personal_Info(person,
    ''' 2). ItemCheck is raised before the row's check state changes, so a clicked row's new state
    ''' must come from e.NewValue. It is also called directly with Startup_Shutdown.Dummy while
    ''' New_mauanal_postion is set.
    ''' </summary>
    Private Sub attendance_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles attendance.ItemCheck
        Dim Item_No As Integer
        Dim i As Integer
        Dim all_transfer As Integer
        Dim transfer As Integer
        Dim st As Integer
        Dim lt As Integer
        Dim found_position As Integer
        Dim none_index As Integer
        Dim txt As String
        Dim roll_temp(11) As Integer
        Dim position As Integer

        If resetting_attendance_items <> -1 Then 'If the attendance items are being reloaded into the screen, then ignore the routine
            Try


                If New_mauanal_postion > -1 Then
                    Item_No = New_mauanal_postion
                Else
                    Item_No = e.Index 'The index of the item that has been changed.
                End If

                ' The Ctrl flag is consumed here, before the reset checks below, so even a
                ' suppressed event uses it up; attendance_KeyDown arms it after its own unticking
                ' loop, so those events cannot consume it.
                If all_church_transfer = -1 Then
                    all_church_transfer = 0
                    all_transfer = -1
                End If

                If resetting_attendance = -1 Then
                    Exit Sub
                End If
                If family_attendance = -1 Then
                    Exit Sub
                End If
                change = -1 'record that a change has taken place


                '-------------------------------------------------------------------------
                If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                    i = MsgBox("Please select a person that you wish to add the attendance to " &
                               "before selecting the type of attendance", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                    Try
                        e.NewValue = CheckState.Unchecked
                    Catch ex As Exception
                    End Try
                    attendance.SelectedIndex = -1


                    If roll_barcode_entry = 0 Then
                        with_none.Focus()
                    End If

                    Item_No = 0
                    resetting_attendance = -1
                    For i = 0 To attendance.Items.Count - 1
                        attendance.SetItemChecked(i, False)
                    Next i
                    resetting_attendance = 0


                    Exit Sub
                End If

                'delete single selection text if multiselections were chosen earlier.
                If CommonClass.ListItemD(attendance, Item_No) > 7 Then
                    For i = 0 To attendance.Items.Count - 1
                        If CommonClass.ListItemD(attendance, i) < 8 Then
                            resetting_attendance = -1
                            attendance.SetItemChecked(i, False)
                            resetting_attendance = 0
                        End If
                        If CommonClass.ListItemD(attendance, i) > 7 Then
                            If i <> Item_No Then
                                resetting_attendance = -1
                                attendance.SetItemChecked(i, False)
                                resetting_attendance = 0
                            End If
                        End If
                    Next i
                Else
                    For i = 0 To attendance.Items.Count - 1
                        If CommonClass.ListItemD(attendance, i) > 7 Then
                            resetting_attendance = -1
                            attendance.SetItemChecked(i, False)
                            resetting_attendance = 0
                        End If
                    Next i
                End If
                '-------------------------------------------------------------------------

                ReDim roll_temp(11)
                roll_temp(0) = -1
                ' For a real click the selected row's new state comes from e.NewValue because its
                ' own tick has not changed yet; every other row, and every row during key entry or
                ' a direct call, is read with GetItemChecked.
                If manual_key_mode = 0 Then
                    For i = 0 To attendance.Items.Count - 1
                        If i = attendance.SelectedIndex And New_mauanal_postion = -1 Then
                            If New_mauanal_postion = -1 Then  'so, If what people have selected by keying in the selection manually.....
                                If e.NewValue = CheckState.Checked Then
                                    roll_temp(CommonClass.ListItemD(attendance, i)) = -1
                                End If
                            End If
                        Else
                            If attendance.GetItemChecked(i) = True Then
                                roll_temp(CommonClass.ListItemD(attendance, i)) = -1
                            End If
                        End If
                    Next
                Else
                    For i = 0 To attendance.Items.Count - 1
                        If attendance.GetItemChecked(i) = True Then
                            roll_temp(CommonClass.ListItemD(attendance, i)) = -1
                        End If
                    Next
                End If

                ' The code below treats a packed position of 0 as nothing chosen, and 128 as a
                ' value that is stored as 0 and sends a with_att person back to with_none.
                Call convert_roll_to_decimal(attendance, roll_temp, position)



                ' Position 128 on a person in with_att moves them back into with_none at their
                ' ordered place, stores 0, updates both totals and returns. Selecting them in
                ' with_none runs with_none_SelectedIndexChanged, which clears every tick;
                ' setting_up_person keeps with_att's handler quiet during the move.
                If with_att.SelectedIndex > -1 Then
                    If position = 128 Then
                        find_position_in_non_attendance(CommonClass.ListItemD(with_att, with_att.SelectedIndex), found_position) 'item number from the data set relates to the family member position in the 'family(x) values
                        setting_up_person = -1
                        ' The code takes the last item after ListBuild as the one just added,
                        ' removes it and reinserts it at found_position; found_position was
                        ' computed before the append, so it is valid again once that last item is
                        ' removed.
                        CommonClass.ListBuild(with_none, with_att.SelectedItem.ToString, CommonClass.ListItemD(with_att, with_att.SelectedIndex))
                        with_att.Items.RemoveAt(with_att.SelectedIndex)
                        Dim a = with_none.Items(with_none.Items.Count - 1)
                        with_none.Items.RemoveAt(with_none.Items.Count - 1) 'need to remove from last postion and add to its alphabetical postion
                        with_none.Items.Insert(found_position, a)
                        with_none.SelectedIndex = found_position
                        transfer = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                        CType(Owner, Roll).Personal_Info(transfer, 2) = 0
                        setting_up_person = 0
                        without_total.Text = with_none.Items.Count
                        with_total.Text = with_att.Items.Count

                        Exit Sub
                    End If
                End If
                ' Ctrl path: every name in with_none is copied in order into with_att at its
                ' ordered place through temp_box, and each person's stored value is set to
                ' position, with 128 stored as 0. Example: with_none holding item data 2 and 6 and
                ' with_att holding 1 and 4 end as 1, 2, 4, 6. with_none is only emptied at the
                ' end, so none_index walks an unchanged list.
                If all_transfer = -1 Then
                    temp_box.Items.Clear()
                    If position = 128 Then
                        position = 0
                    End If
                    none_index = 0
                    Do While with_none.Items.Count <> none_index
                        find_position_in_attendance(CommonClass.ListItemD(with_none, none_index), found_position)
                        setting_up_person = -1
                        CommonClass.ListBuild(temp_box, with_none.Items(none_index).ToString, CommonClass.ListItemD(with_none, none_index))
                        Dim a = temp_box.Items(temp_box.Items.Count - 1)
                        temp_box.Items.RemoveAt(temp_box.Items.Count - 1) 'need to remove from last postion and add to its alphabetical postion
                        with_att.Items.Insert(found_position, a)
                        with_att.SelectedIndex = found_position
                        transfer = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                        CType(Owner, Roll).Personal_Info(transfer, 2) = position
                        none_index = none_index + 1
                    Loop
                    setting_up_person = 0
                    with_att.SelectedIndex = -1
                Else
                    ' Single person in with_none: they move to with_att only for a nonzero
                    ' position other than 128; a cleared tick leaves them where they are.
                    If with_none.SelectedIndex > -1 Then
                        If position <> 0 Then
                            If Not position = 128 Then
                                find_position_in_attendance(CommonClass.ListItemD(with_none, with_none.SelectedIndex), found_position) 'item number from the data set relates to the family member position in the 'family(x) values
                                setting_up_person = -1
                                CommonClass.ListBuild(with_att, with_none.Items(with_none.SelectedIndex).ToString, CommonClass.ListItemD(with_none, with_none.SelectedIndex))
                                with_none.Items.RemoveAt(with_none.SelectedIndex)
                                Dim a = with_att.Items(with_att.Items.Count - 1)
                                with_att.Items.RemoveAt(with_att.Items.Count - 1) 'need to remove from last postion and add to its alphabetical postion
                                with_att.Items.Insert(found_position, a)
                                with_att.SelectedIndex = found_position
                                setting_up_person = 0
                            End If
                        End If
                    End If
                End If

                ' The person's item data is taken from whichever list holds the selection after
                ' any move; with_att is checked first because a moved person is selected there.
                If with_att.SelectedIndex > -1 Then
                    transfer = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                    If roll_barcode_entry = 0 Then
                        with_att.Focus()
                    End If
                Else
                    transfer = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                    If roll_barcode_entry = 0 Then
                        with_none.Focus()
                    End If
                End If
                ' 128 is stored as 0, so the saved value after a reset matches the value for no
                ' ticks.
                If position = 128 Then
                    position = 0
                End If
                CType(Owner, Roll).Personal_Info(transfer, 2) = position
                without_total.Text = with_none.Items.Count
                with_total.Text = with_att.Items.Count

                ' After the Ctrl path every name in with_none also exists in with_att, so
                ' with_none is cleared.
                If all_transfer = -1 Then
                    with_none.Items.Clear()
                    setting_up_person = 0
                End If
            Catch ex As Exception
                txt = ""
                err("Roll Kiosk Attendance Item Check", ex, txt, 0)
            End Try
        End If 'Resetting Attendance Item Test
    End Sub
    ''' <summary>
    ''' Pressing Ctrl in the attendance list starts the apply-to-everyone mode: the with_att
    ''' selection is dropped and all ticks cleared under resetting_attendance, then
    ''' all_church_transfer is armed. A name in with_none must still be selected, or
    ''' attendance_ItemCheck refuses the next tick.
    ''' </summary>
    Private Sub attendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyDown
        Dim i As Integer

        If e.KeyCode = Keys.ControlKey Then
            resetting_attendance = -1
            with_att.SelectedIndex = -1
            For i = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(i, False)
            Next i
            resetting_attendance = 0
            all_church_transfer = -1
            family_attendance = 0
        End If
    End Sub
    Private Sub attendance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyUp
        all_church_transfer = 0
    End Sub
    ''' <summary>
    ''' Each layout pass clears the attendance list's highlighted row without touching ticks, so
    ''' attendance_ItemCheck does not find a stale SelectedIndex when it compares rows.
    ''' </summary>
    Private Sub attendance_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles attendance.Layout

        attendance.SelectedIndex = -1
    End Sub
    Private Sub attendance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles attendance.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Applies the ticked attendance to every member of the selected person's family, a family
    ''' being the run of Personal_Info rows sharing the selected row's column-1 value. Members are
    ''' found by list item data, which must therefore be the Personal_Info row number. Each member
    ''' found is moved as needed and has the packed position stored, and the starting person is
    ''' selected again at the end.
    ''' </summary>
    Sub Add_family(ByVal index As Integer)
        Dim transfer As Integer
        Dim item_id As Integer
        Dim search_id As Integer
        Dim reference_code As Integer
        Dim i As Integer
        Dim first_s As Integer
        Dim found_position As Integer
        Dim found_location As Integer
        Dim txt As String
        Dim position As Integer
        Dim st As Integer
        Dim lt As Integer
        Dim found_postal As Integer

        If resetting_attendance = -1 Then
            Exit Sub
        End If 'End of the Resetting attendance testing.

        If reference_code = -1 Then
            Exit Sub
        End If

        '___________________________________________________________________________________________________________________
        Try
            change = -1
            If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                i = MsgBox("Please select a person that you wish to add the attendance to before selecting the type of attendance", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                with_none.Focus()
                For i = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(i, False)
                Next i
                Exit Sub
            End If
            ' Family button path: ticks are reset to just the button's row while family_attendance
            ' is -1, so attendance_ItemCheck does not first apply that tick to the single selected
            ' person.
            If mouse_adding = 0 Then
                family_attendance = -1
                'first lets clear out all the attendance ticks
                For i = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(i, False)
                Next i
                attendance.SetItemChecked(index, True)
                attendance.SelectedIndex = -1
                family_attendance = 0
            End If

            Dim ROll_temp(11) As Integer
            ROll_temp(0) = -1
            For i = 0 To attendance.Items.Count - 1
                If attendance.GetItemChecked(i) = True Then
                    ROll_temp(CommonClass.ListItemD(attendance, i)) = -1
                End If
            Next

            Call convert_roll_to_decimal(attendance, ROll_temp, position)


            If with_att.SelectedIndex > -1 Then
                item_id = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                search_id = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
            Else
                item_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                search_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex) 'family number that is being searched
            End If

            ' Walks back up to 20 rows from the selected row to find the family's first row.
            ' Example: selected row 10, rows 7 to 12 share the value and row 6 does not, so the
            ' walk stops at i = 4 with first_s = 7; stepping past row 0 gives 0. If all 20 earlier
            ' rows match, the loop ends with first_s still at its initial 0.
            found_postal = CType(Owner, Roll).Personal_Info(item_id, 1) 'full address for the family we are dealing with
            i = 1
            Do
                If item_id - i > -1 Then
                    If CType(Owner, Roll).Personal_Info(item_id - i, 1) <> found_postal Then
                        first_s = item_id - i + 1
                        Exit Do
                    End If
                Else
                    first_s = 0
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 20
            ' Checks 21 rows from first_s and treats each whose column-1 value matches as a
            ' member; every row runs in its own Try, so an index past the end of Personal_Info
            ' only ends that row's work.
            For st = first_s To first_s + 20 'So st is the entry number of the first family member of the one that the leader has been entered.
                Try
                    If CType(Owner, Roll).Personal_Info(st, 1) = found_postal Then
                        'first lets Check in the not in attendance
                        found_location = 0
                        For lt = 0 To with_none.Items.Count - 1
                            If CommonClass.ListItemD(with_none, lt) = st Then
                                with_none.SelectedIndex = lt
                                with_att.SelectedIndex = -1
                                found_location = -1

                                Exit For
                            End If
                        Next lt
                        If found_location = 0 Then 'so this name was not found in the without attendance section
                            For lt = 0 To with_att.Items.Count - 1
                                If CommonClass.ListItemD(with_att, lt) = st Then
                                    with_att.SelectedIndex = lt
                                    with_none.SelectedIndex = -1
                                    found_location = -1
                                    Exit For
                                End If
                            Next lt
                        End If

                        ' A member in with_att with position 128 goes back to with_none with a
                        ' stored 0, and the routine returns at once, so the remaining members and
                        ' the final reselection are not reached.
                        If with_att.SelectedIndex > -1 Then
                            If position = 128 Then
                                find_position_in_non_attendance(CommonClass.ListItemD(with_att, with_att.SelectedIndex), found_position) 'item number from the data set relates to the family member position in the 'family(x) values
                                setting_up_person = -1
                                CommonClass.ListBuild(with_none, with_att.SelectedItem.ToString, CommonClass.ListItemD(with_att, with_att.SelectedIndex))
                                with_att.Items.RemoveAt(with_att.SelectedIndex)
                                Dim a = with_none.Items(with_none.Items.Count - 1)
                                with_none.Items.RemoveAt(with_none.Items.Count - 1) 'need to remove from last postion and add to its alphabetical postion
                                with_none.Items.Insert(found_position, a)
                                with_none.SelectedIndex = found_position
                                item_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                                CType(Owner, Roll).Personal_Info(item_id, 2) = 0
                                setting_up_person = 0
                                without_total.Text = with_none.Items.Count
                                with_total.Text = with_att.Items.Count

                                Exit Sub
                            End If
                        End If

                        ' A member in with_none is moved into with_att at its ordered place
                        ' whatever the position value is.
                        If with_none.SelectedIndex > -1 Then
                            find_position_in_attendance(CommonClass.ListItemD(with_none, with_none.SelectedIndex), found_position) 'item number from the data set relates to the family member position in the 'family(x) values
                            setting_up_person = -1
                            CommonClass.ListBuild(with_att, with_none.Items(with_none.SelectedIndex).ToString, CommonClass.ListItemD(with_none, with_none.SelectedIndex))
                            with_none.Items.RemoveAt(with_none.SelectedIndex)
                            Dim a = with_att.Items(with_att.Items.Count - 1)
                            with_att.Items.RemoveAt(with_att.Items.Count - 1) 'need to remove from last postion and add to its alphabetical postion
                            with_att.Items.Insert(found_position, a)
                            with_att.SelectedIndex = found_position
                            setting_up_person = 0

                        End If

                        If with_att.SelectedIndex > -1 Then
                            item_id = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                            If roll_barcode_entry = 0 Then
                                with_att.Focus()
                            End If
                        Else
                            item_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                            If roll_barcode_entry = 0 Then
                                with_none.Focus()
                            End If
                        End If

                        ' A negative position clears the ticks of rows with item data 7 or below,
                        ' under resetting_attendance so attendance_ItemCheck ignores it; the
                        ' negative position itself is still stored below.
                        resetting_attendance = -1


                        If position < 0 Then
                            For i = 0 To attendance.Items.Count - 1
                                If CommonClass.ListItemD(attendance, i) < 8 Then
                                    attendance.SetItemChecked(i, False)
                                End If
                            Next i
                        End If

                        resetting_attendance = 0

                        CType(Owner, Roll).Personal_Info(item_id, 2) = position
                        without_total.Text = with_none.Items.Count
                        with_total.Text = with_att.Items.Count
                    End If
                Catch ex As Exception
                End Try
            Next st
            'so that we only do one change in that family and there was a change
            found_location = 0
            For lt = 0 To with_att.Items.Count - 1
                If CommonClass.ListItemD(with_att, lt) = search_id Then
                    with_att.SelectedIndex = lt
                    with_none.SelectedIndex = -1
                    found_location = -1
                    Exit For
                End If
            Next lt
            If found_location = 0 Then 'so this name was not found in the with attendance section
                For lt = 0 To with_none.Items.Count - 1
                    If CommonClass.ListItemD(with_none, lt) = search_id Then
                        with_none.SelectedIndex = lt
                        with_att.SelectedIndex = -1
                        found_location = -1
                        Exit For 'if it is in the without attendance section, then we have found it so exit loop
                    End If
                Next lt
            End If
            ' The family button's row is ticked again under family_attendance, because reselecting
            ' the person can reset the ticks.
            If mouse_adding = 0 Then
                family_attendance = -1
                attendance.SetItemChecked(index, True)
                attendance.SelectedIndex = -1
                family_attendance = 0

            End If
            without_total.Text = with_none.Items.Count
            with_total.Text = with_att.Items.Count
        Catch ex As Exception
            txt = ""
            err("Roll Kiosk Add Family", ex, txt, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns in rt the first index in with_none whose item data is greater than st, or
    ''' Items.Count if none is, which keeps the list in ascending item-data order once st is
    ''' inserted there. Example: data 3, 7, 12 with st 9 gives rt = 2; st 20 gives 3; an empty list
    ''' gives 0. An equal value goes after the existing one.
    ''' </summary>
    Sub find_position_in_non_attendance(ByRef st As Integer, ByRef rt As Integer)
        Dim x As Integer

        For x = 0 To with_none.Items.Count - 1

            If st < CommonClass.ListItemD(with_none, x) Then

                rt = x
                Exit Sub
            End If
        Next x

        rt = with_none.Items.Count
    End Sub
    ''' <summary>
    ''' The same ordered-place search over with_att, used whenever a person is moved into the
    ''' with-attendance list.
    ''' </summary>
    Sub find_position_in_attendance(ByRef st As Integer, ByRef rt As Integer)

        For x = 0 To with_att.Items.Count - 1

            If st < CommonClass.ListItemD(with_att, x) Then

                rt = x
                Exit Sub
            End If
        Next x

        rt = with_att.Items.Count
    End Sub


    Private Sub with_att_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.DoubleClick
        mouse_attendance()
    End Sub
    ''' <summary>
    ''' Focusing the with-attendance list drops the with_none selection, keeps Btn_Attach_all
    ''' disabled and cancels any armed Ctrl mode. Items.Count is never below zero, so the test
    ''' always enables Data_panel.
    ''' </summary>
    Private Sub with_att_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.GotFocus
        with_none.SelectedIndex = -1


        Data_panel.Enabled = False
        Btn_Attach_all.Enabled = False


        all_church_transfer = 0

        If with_att.Items.Count > -1 Then
            Data_panel.Enabled = True

        Else
            Data_panel.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Shows a with_att person's stored attendance: Personal_Info(person, 2) is unpacked by
    ''' convert_roll_from_decimal into flags for item data 1 to 11, and each flagged value ticks the
    ''' first row with that item data. It is skipped while setting_up_person is -1, the ticking runs
    ''' under resetting_attendance so it is not stored again, and any error is swallowed.
    ''' </summary>
    Private Sub with_att_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles with_att.SelectedIndexChanged
        Dim found_position As Integer
        Dim found_location As Integer
        Dim found_postal As String
        Dim roll_temp(11) As Integer
        Dim tick_item As Integer
        Dim item As Integer
        Dim i As Integer
        Dim position As Integer
        If setting_up_person <> -1 Then
            Try

                If with_att.SelectedIndex > -1 Then

                    item = CommonClass.ListItemD(with_att, with_att.SelectedIndex)

                    position = CType(Owner, Roll).Personal_Info(item, 2)

                    convert_roll_from_decimal(roll_temp, position)
                    resetting_attendance = -1

                    For i = 0 To attendance.Items.Count - 1
                        attendance.SetItemChecked(i, False)
                    Next
                    For tick_item = 1 To 11
                        If roll_temp(tick_item) = -1 Then
                            For i = 0 To attendance.Items.Count - 1
                                If CommonClass.ListItemD(attendance, i) = tick_item Then
                                    attendance.SetItemChecked(i, True)
                                    Exit For
                                End If
                            Next
                        End If
                    Next

                    attendance.SelectedIndex = -1

                    resetting_attendance = 0

                    If Startup_Shutdown.Disable_portrait_display = 0 Then
                        Dim x As Integer = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                        Dim y As Integer = CType(Owner, Roll).Personal_Info(x, 0)
                        Dim z As Integer = CType(Owner, Roll).Personal_Info(x, 1)

                        Common_portrait.load_portrait_Image(family_portrait, Portrait_background, z, y)

                    End If
                End If

            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each family button passes its zero-based attendance row to Add_family, from family1 at row 0
    ''' up to family11 at row 10.
    ''' </summary>
    Private Sub family1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family1.Click
        Add_family(0)
    End Sub
    Private Sub family2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family2.Click
        Add_family(1)
    End Sub
    Private Sub family3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family3.Click
        Add_family(2)
    End Sub
    Private Sub family4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family4.Click
        Add_family(3)
    End Sub
    Private Sub family5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family5.Click
        Add_family(4)
    End Sub
    Private Sub family6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family6.Click
        Add_family(5)
    End Sub
    Private Sub family7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family7.Click
        Add_family(6)
    End Sub
    Private Sub family8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family8.Click
        Add_family(7)
    End Sub
    Private Sub family9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family9.Click
        Add_family(8)
    End Sub
    Private Sub family10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family10.Click
        Add_family(9)
    End Sub
    Private Sub family11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family11.Click
        Add_family(10)
    End Sub

    ''' <summary>
    ''' Saves the append choice to the roll setup row of the project selected on the owner, as
    ''' Append_Mode 1 when ticked and 0 when not; On Error Resume Next skips a failed open, edit or
    ''' save without a message. The same tick decides whether mouse and key entry clear the other
    ''' ticks.
    ''' </summary>
    Private Sub Append_records_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Append_records.CheckedChanged
        On Error Resume Next
        If loading_append = -1 Then
            Exit Sub
        End If

        Dim Mode As Integer

        Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & CInt(Common_Combobox.ComboItemD(CType(Owner, Roll).Project, CType(Owner, Roll).Project.SelectedIndex)) & ";")
        If Append_records.Checked = True Then
            Mode = 1
        Else
            Mode = 0
        End If

        Call DB_Family_Edit_Single.EditSE("Append_Mode", 0, Mode)
        Call DB_Family_Edit_Single.SaveSE()

    End Sub
    ''' <summary>
    ''' On first showing, the owner's selection is copied by index, which lines up because Load
    ''' copied the lists in the owner's order; with_none wins if both are set. Setting it runs that
    ''' list's SelectedIndexChanged, so ticks and portrait follow. Data_panel is enabled only when
    ''' something was selected.
    ''' </summary>
    Private Sub Roll_Kiosk_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If loaded = 0 Then
            loaded = -1
            Dim Click As Integer

            Try
                If CType(Owner, Roll).with_none.SelectedIndex > -1 Then
                    with_none.SelectedIndex = CType(Owner, Roll).with_none.SelectedIndex
                    Click = -1

                Else
                    If CType(Owner, Roll).with_att.SelectedIndex > -1 Then
                        with_att.SelectedIndex = CType(Owner, Roll).with_att.SelectedIndex
                        Click = -1
                    End If
                End If

            Catch ex As Exception

            End Try

            If Click = -1 Then
                Data_panel.Enabled = True

            Else
                Data_panel.Enabled = False
            End If
            btn_continue.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Handles attendance keys: F2 to F12 map to codes 0 to 10 and 0 to 9 to codes 11 to 20, and
    ''' the owner's f_setup(code, item data) = 1 marks each item a code applies. Without Ctrl the
    ''' ticks go to the selected person through attendance_ItemCheck, like a double-click with
    ''' button_type 0; with Ctrl the whole family is marked through Add_family.
    ''' </summary>
    Sub manualy_enter_Key_attendance(ByVal sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        Dim Control As Integer
        Dim Item_code As Integer
        Dim Tick As Integer
        Dim i As Integer
        Dim key_name As String
        Dim line As Integer
        Dim current_place As Integer
        Dim current_position As Integer
        Dim checked_item_no As Integer
        Dim found As Integer
        Dim txt As String

        Try
            key_name = ""
            ' Key codes 113 to 123 are F2 to F12 and 48 to 57 are the top-row digits, so F1 and
            ' the numeric keypad are ignored; a person must also be selected, with_none enabled
            ' and visitation_active 0.
            If ((e.KeyCode > 112 And e.KeyCode < 124) Or (e.KeyCode > 47 And e.KeyCode < 58)) AndAlso visitation_active = 0 And with_none.Enabled = True And (with_none.SelectedIndex > -1 Or with_att.SelectedIndex > -1) Then
                'First, lets make sure that the keyboard was sucessfully set up with these function keys before we go any further...

                without_total.Text = with_none.Items.Count

                If e.Control Then
                    Control = -1

                End If
                If e.KeyCode = Keys.F2 Then
                    Item_code = 0

                End If
                If e.KeyCode = Keys.F3 Then
                    Item_code = 1

                End If
                If e.KeyCode = Keys.F4 Then
                    Item_code = 2
                End If
                If e.KeyCode = Keys.F5 Then
                    Item_code = 3
                End If
                If e.KeyCode = Keys.F6 Then
                    Item_code = 4
                End If

                If e.KeyCode = Keys.F7 Then
                    Item_code = 5
                End If
                If e.KeyCode = Keys.F8 Then
                    Item_code = 6
                End If
                If e.KeyCode = Keys.F9 Then
                    Item_code = 7
                End If

                If e.KeyCode = Keys.F10 Then
                    Item_code = 8
                End If

                If e.KeyCode = Keys.F11 Then
                    Item_code = 9
                End If


                If e.KeyCode = Keys.F12 Then
                    Item_code = 10
                End If
                If e.KeyCode = Keys.D0 Then
                    Item_code = 11
                End If
                If e.KeyCode = Keys.D1 Then
                    Item_code = 12
                End If
                If e.KeyCode = Keys.D2 Then
                    Item_code = 13
                End If
                If e.KeyCode = Keys.D3 Then
                    Item_code = 14
                End If

                If e.KeyCode = Keys.D4 Then
                    Item_code = 15
                End If
                If e.KeyCode = Keys.D5 Then
                    Item_code = 16
                End If
                If e.KeyCode = Keys.D6 Then
                    Item_code = 17
                End If

                If e.KeyCode = Keys.D7 Then
                    Item_code = 18
                End If
                If e.KeyCode = Keys.D8 Then
                    Item_code = 19
                End If
                If e.KeyCode = Keys.D9 Then
                    Item_code = 20
                End If


                ' Stops with a message naming the pressed key when no row in the attendance list
                ' is set up for this code.
                Tick = 0


                For i = 0 To attendance.Items.Count - 1


                    If CType(Owner, Roll).f_setup(Item_code, CommonClass.ListItemD(attendance, i)) = 1 Then
                        Tick = -1

                        Exit For
                    End If

                Next i

                If Tick = 0 Then
                    If e.KeyCode = Keys.F2 Then
                        key_name = "F Key 2"
                    End If
                    If e.KeyCode = Keys.F3 Then
                        key_name = "F Key 3"
                    End If
                    If e.KeyCode = Keys.F4 Then
                        key_name = "F Key 4"
                    End If

                    If e.KeyCode = Keys.F5 Then
                        key_name = "F Key 5"
                    End If

                    If e.KeyCode = Keys.F6 Then
                        key_name = "F Key 6"
                    End If

                    If e.KeyCode = Keys.F7 Then
                        key_name = "F Key 7"
                    End If

                    If e.KeyCode = Keys.F8 Then
                        key_name = "F Key 8"
                    End If

                    If e.KeyCode = Keys.F9 Then
                        key_name = "F Key 9"
                    End If

                    If e.KeyCode = Keys.F10 Then
                        key_name = "F Key 10"
                    End If
                    If e.KeyCode = Keys.F11 Then
                        key_name = "F Key 11"
                    End If
                    If e.KeyCode = Keys.F12 Then
                        key_name = "F Key 12"
                    End If

                    If e.KeyCode = Keys.D0 Then
                        key_name = "Number Key 0"
                    End If

                    If e.KeyCode = Keys.D1 Then
                        key_name = "Number Key 1"
                    End If

                    If e.KeyCode = Keys.D2 Then
                        key_name = "Number Key 2"
                    End If

                    If e.KeyCode = Keys.D3 Then
                        key_name = "Number Key 3"
                    End If

                    If e.KeyCode = Keys.D4 Then
                        key_name = "Number Key 4"
                    End If

                    If e.KeyCode = Keys.D5 Then
                        key_name = "Number Key 5"
                    End If

                    If e.KeyCode = Keys.D6 Then
                        key_name = "Number Key 6"
                    End If

                    If e.KeyCode = Keys.D7 Then
                        key_name = "Number Key 7"
                    End If
                    If e.KeyCode = Keys.D8 Then
                        key_name = "Number Key 8"
                    End If
                    If e.KeyCode = Keys.D9 Then
                        key_name = "Number Key 9"
                    End If

                    i = MsgBox(key_name & " is yet to be setup with attendance's", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                    Exit Sub


                End If
                ' manual_key_mode makes attendance_ItemCheck read every tick from the list; it
                ' goes back to 0 once the key has been handled.
                manual_key_mode = -1
                If Control = 0 Then

                    ' If both lists have a selection, with_att wins since it is checked last;
                    ' current_place remembers the row so the selection can be restored after the
                    ' person moves.
                    If with_none.SelectedIndex > -1 Then
                        line = 1
                        current_place = with_none.SelectedIndex
                    End If

                    If with_att.SelectedIndex > -1 Then
                        line = 2
                        current_place = with_att.SelectedIndex
                    End If
                    If current_place = -1 Then
                        Exit Sub
                    End If

                    found = -1 'record that we've found an attendance
                    resetting_attendance = -1
                    ' Ticks each row the code is set up for, clearing the rest unless Append is
                    ' ticked; found ends as the last ticked row and reaches attendance_ItemCheck
                    ' through New_mauanal_postion.
                    For i = 0 To attendance.Items.Count - 1
                        If CType(Owner, Roll).f_setup(Item_code, CommonClass.ListItemD(attendance, i)) = 1 Then
                            attendance.SetItemChecked(i, True)

                            found = i
                        Else
                            If Append_records.Checked = False Then
                                attendance.SetItemChecked(i, False)
                            End If
                        End If
                    Next i
                    resetting_attendance = 0

                    If found > -1 Then
                        New_mauanal_postion = found
                        attendance_ItemCheck(sender, Startup_Shutdown.Dummy)

                        New_mauanal_postion = -1
                    End If


                    attendance.SelectedIndex = -1
                    ' Restores the selection at the same row, or one row up if the list got
                    ' shorter. Example: with_none has 5 names and row 4 is keyed; that person
                    ' moves to with_att, leaving 4 names, so row 3 is selected. Had row 1 been
                    ' keyed, row 1 now holds the next name, so the user can key down the list.
                    ' DoEvents lets the deselection's events run first.
                    If line = 2 Then
                        with_none.SelectedIndex = -1
                        Application.DoEvents()

                        If with_att.Items.Count - 1 >= current_place Then
                            with_att.SelectedIndex = current_place
                        Else
                            If with_att.Items.Count > 0 Then
                                If with_att.Items.Count - 1 >= current_place - 1 Then
                                    with_att.SelectedIndex = current_place - 1
                                End If
                            End If
                        End If

                        with_att.Focus()
                    End If
                    If line = 1 Then
                        with_att.SelectedIndex = -1
                        Application.DoEvents()

                        If with_none.Items.Count - 1 >= current_place Then
                            with_none.SelectedIndex = current_place
                        Else
                            If with_none.Items.Count > 0 Then
                                If with_none.Items.Count - 1 >= current_place - 1 Then
                                    with_none.SelectedIndex = current_place - 1
                                End If
                            End If
                        End If

                        with_none.Focus()

                    End If
                End If
                ' Ctrl held: ticks exactly the rows the code is set up for, ignoring Append, and
                ' marks the whole family through Add_family with mouse_adding so these ticks are
                ' kept; the selection is then restored as in the plain case.
                If Control = -1 Then
                    If with_none.SelectedIndex > -1 Then
                        line = 1
                        current_place = with_none.SelectedIndex
                    End If

                    If with_att.SelectedIndex > -1 Then
                        line = 2
                        current_place = with_att.SelectedIndex
                    End If

                    If current_place = -1 Then
                        Exit Sub

                    End If
                    found = -1 'record that we've found an attendance
                    resetting_attendance = -1
                    For i = 0 To attendance.Items.Count - 1
                        If CType(Owner, Roll).f_setup(Item_code, CommonClass.ListItemD(attendance, i)) = 1 Then
                            attendance.SetItemChecked(i, True)

                            found = i
                        Else
                            attendance.SetItemChecked(i, False)
                        End If
                    Next i
                    resetting_attendance = 0

                    If found > -1 Then
                        mouse_adding = -1
                        Add_family(0)
                        mouse_adding = 0
                    End If


                    attendance.SelectedIndex = -1
                    If line = 2 Then
                        with_none.SelectedIndex = -1
                        Application.DoEvents()

                        If with_att.Items.Count - 1 >= current_place Then
                            with_att.SelectedIndex = current_place
                        Else
                            If with_att.Items.Count > 0 Then
                                If with_att.Items.Count - 1 >= current_place - 1 Then
                                    with_att.SelectedIndex = current_place - 1
                                End If
                            End If
                        End If

                        with_att.Focus()
                    End If
                    If line = 1 Then
                        with_att.SelectedIndex = -1
                        Application.DoEvents()

                        If with_none.Items.Count - 1 >= current_place Then
                            with_none.SelectedIndex = current_place
                        Else
                            If with_none.Items.Count > 0 Then
                                If with_none.Items.Count - 1 >= current_place - 1 Then
                                    with_none.SelectedIndex = current_place - 1
                                End If
                            End If
                        End If
                        with_none.Focus()

                    End If
                End If
            End If


            manual_key_mode = 0

        Catch ex As Exception
            txt = ""
            err("Roll Kiosk Manually enter keys attendance", ex, txt, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the last loaded portrait file full size in Main_Menu_portrait, passing the selected
    ''' person's description in PassA (with_att wins over with_none) and the file path in PassB.
    ''' Nothing opens without a selection, and an unset or missing file gives a message instead.
    ''' </summary>
    Private Sub family_portrait_Click(sender As Object, e As EventArgs) Handles family_portrait.Click
        Try

            If Startup_Shutdown.Disable_portrait_display = -1 Then
                Exit Sub
            End If

            If Len(Startup_Shutdown.portrait_last_file_loaded) = 0 Or System.IO.File.Exists(Startup_Shutdown.portrait_last_file_loaded) = False Then

                Dim i As Integer = MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." & Startup_Shutdown.Carriage_R_D & "If portraits are not used within your church then this portrait displayed within the Roll program can be disabled by entering the Global Settings setup area, choosing General Options and then un ticking the Disable portraits at Main Menu option, Roll & Finance.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                Exit Sub
            End If

            Startup_Shutdown.PassA = ""

            If with_none.SelectedIndex > -1 Then
                Startup_Shutdown.PassA = CommonClass.ListDesc(with_none, with_none.SelectedIndex)
            End If

            If with_att.SelectedIndex > -1 Then
                Startup_Shutdown.PassA = CommonClass.ListDesc(with_att, with_att.SelectedIndex)
            End If

            If Len(Startup_Shutdown.PassA) > 0 Then

                Startup_Shutdown.PassB = Startup_Shutdown.portrait_last_file_loaded
                Main_Menu_portrait.ShowDialog()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only explains the Ctrl method; the marking itself happens in attendance_KeyDown and
    ''' attendance_ItemCheck.
    ''' </summary>
    Private Sub Btn_Attach_all_Click(sender As Object, e As EventArgs) Handles Btn_Attach_all.Click
        Dim Mauanal As Integer

        Mauanal = MsgBox("To attach an attendance or absence to all the people without an attendance..." & Startup_Shutdown.Carriage_R_D & "Firstly click on any persons name in the 'People Without Attendance' list and then..." & Startup_Shutdown.Carriage_R_D & "Hold down the Ctrl Key while clicking on the attendance or absence you wish to attach to everyone.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
    End Sub
End Class
