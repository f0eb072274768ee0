' Lets attendance be entered in a second form that works on copies of the owning Roll form's data.
' On load it copies the owner's two name lists (with_none and with_att), the event checklist, the
' totals and the append setting. On closing it copies the lists, totals and setting back, and
' reports through Startup_Shutdown.pass1 whether anything changed. A person gets attendance by
' ticking events, double-clicking a name, pressing a family button, or pressing F2–F12 or 0–9;
' every path ends in attendance_ItemCheck (one person) or Add_family (the whole family). Those two
' encode the ticked event codes into one number, store it in column 2 of the owner's Personal_Info
' row, and move names between the lists so each stays ordered by item data. Integer flags (-1 on,
' 0 off) tell the event handlers to ignore changes the code makes itself.
Imports System.IO

Public Class Roll_Kiosk1
    'Public Variables 
    Public button_type As Integer

    'Local Variables 
    Private loading_append As Integer
    Private c_date As String
    Private Current_Date_id As Integer
    ''' <summary>
    ''' Set to -1 by attendance_ItemCheck and Add_family once an entry is made; it starts from
    ''' Startup_Shutdown.pass1 in Load and is written back there on closing.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' -1 while names are being moved between the lists, so with_att_SelectedIndexChanged returns
    ''' at once instead of reloading ticks from a Personal_Info value that has not been updated yet.
    ''' </summary>
    Private setting_up_person As Integer
    ''' <summary>
    ''' -1 while code sets or clears ticks itself; attendance_ItemCheck returns early and Add_family
    ''' does nothing while it is set, so those ticks are not taken as user entries.
    ''' </summary>
    Private resetting_attendance As Integer
    ''' <summary>
    ''' -1 while Add_family changes the ticks for a family button; attendance_ItemCheck then returns
    ''' early, so that tick is not also applied as a single-person entry.
    ''' </summary>
    Private family_attendance As Integer
    ''' <summary>
    ''' When not 0, attendance entry leaves keyboard focus where it is instead of moving it to the
    ''' list that holds the selected name.
    ''' </summary>
    Private roll_barcode_entry As Integer
    ''' <summary>
    ''' -1 while Ctrl is held in the event list (set in attendance_KeyDown); the next
    ''' attendance_ItemCheck then gives the ticked events to every name in with_none. Key-up in
    ''' either list and with_att gaining focus reset it to 0.
    ''' </summary>
    Private all_church_transfer As Integer
    ''' <summary>
    ''' -1 when the caller has already set the ticks before calling Add_family, telling it not to
    ''' replace them with the single event at its index, and not to re-tick that event at the end.
    ''' </summary>
    Private mouse_adding As Integer
    ''' <summary>
    ''' Event list position that attendance_ItemCheck uses when it is called directly instead of
    ''' being raised by a click; -1 means use e.Index from the event.
    ''' </summary>
    Private New_mauanal_postion As Integer = -1
    ''' <summary>
    ''' Passed as the sender when this form calls its own event handlers directly.
    ''' </summary>
    Private temp_sender As Object
    ''' <summary>
    ''' Keyed attendance entry in manualy_enter_Key_attendance runs only while this is 0.
    ''' </summary>
    Private visitation_active As Integer
    Private visitors_change As Integer
    Private resetting_attendance_items As Integer
    ''' <summary>
    ''' Makes the setup in Roll_Kiosk_Shown run only the first time the form is shown.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' -1 during key entry, so attendance_ItemCheck reads every event row's current tick instead of
    ''' taking e.NewValue for the selected row.
    ''' </summary>
    Private manual_key_mode As Integer
    '--------------------------------------------------------------------------------------------
    'Form Deactivate, Unload
    '--------------------------------------------------------------------------------------------
    Private Sub Roll_Kiosk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim pos As Integer
        Dim findex As Integer

        ' The owner's lists are emptied first so that they end up an exact copy of this form's
        ' lists, with each item's text and item data kept.
        DirectCast(Me.Owner, Roll).with_none.Items.Clear()
        DirectCast(Me.Owner, Roll).with_att.Items.Clear()

        For findex = 0 To with_none.Items.Count - 1
            CommonClass.ListBuild(DirectCast(Me.Owner, Roll).with_none, CommonClass.ListDesc(with_none, findex), CommonClass.ListItemD(with_none, findex))
        Next findex
        For findex = 0 To with_att.Items.Count - 1
            CommonClass.ListBuild(DirectCast(Me.Owner, Roll).with_att, CommonClass.ListDesc(with_att, findex), CommonClass.ListItemD(with_att, findex))
        Next findex
        DirectCast(Me.Owner, Roll).without_total.Text = without_total.Text
        DirectCast(Me.Owner, Roll).with_total.Text = with_total.Text
        DirectCast(Me.Owner, Roll).Append_records.Checked = Append_records.Checked
        ' Hands the change flag back, so it is -1 if any attendance was entered here or before
        ' this form opened.
        Startup_Shutdown.pass1 = change

        ' The copy-back must run before Dispose because it reads this form's own controls.
        MyBase.Dispose()

    End Sub

    '--------------------------------------------------------------------------------------------
    'F2-F12
    '--------------------------------------------------------------------------------------------
    Private Sub Roll_Kiosk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Only F2–F12 and 0–9 do anything; manualy_enter_Key_attendance ignores all other keys.
        manualy_enter_Key_attendance(sender, e)

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub Roll_Kiosk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim findex As Integer

        ' Copy item by item so the item data comes across with the text: for names it is the row
        ' in the owner's Personal_Info, and for the event list it is the event code that
        ' attendance_ItemCheck encodes.
        For findex = 0 To DirectCast(Me.Owner, Roll).with_none.Items.Count - 1
            CommonClass.ListBuild(with_none, CommonClass.ListDesc(DirectCast(Me.Owner, Roll).with_none, findex), CommonClass.ListItemD(DirectCast(Me.Owner, Roll).with_none, findex))
        Next findex

        For findex = 0 To DirectCast(Me.Owner, Roll).with_att.Items.Count - 1
            CommonClass.ListBuild(with_att, CommonClass.ListDesc(DirectCast(Me.Owner, Roll).with_att, findex), CommonClass.ListItemD(DirectCast(Me.Owner, Roll).with_att, findex))
        Next findex

        For findex = 0 To DirectCast(Me.Owner, Roll).attendance.Items.Count - 1
            CommonClass.ListBuild(attendance, CommonClass.ListDesc(DirectCast(Me.Owner, Roll).attendance, findex), CommonClass.ListItemD(DirectCast(Me.Owner, Roll).attendance, findex))
        Next findex

        without_total.Text = DirectCast(Me.Owner, Roll).without_total.Text
        with_total.Text = DirectCast(Me.Owner, Roll).with_total.Text
        ' Setting Checked here raises Append_records_CheckedChanged when the value differs, so the
        ' same setting is written back to the database during load.
        Append_records.Checked = DirectCast(Me.Owner, Roll).Append_records.Checked
        ' Starting from the owner's flag means an earlier change is not lost when this form writes
        ' the flag back on closing.
        change = Startup_Shutdown.pass1

        ' Only the family buttons the owner shows are shown here; button n applies the event at
        ' list position n-1 to the whole family through Add_family.
        If DirectCast(Me.Owner, Roll).family1.Visible = True Then family1.Visible = True
        If DirectCast(Me.Owner, Roll).family2.Visible = True Then family2.Visible = True
        If DirectCast(Me.Owner, Roll).family3.Visible = True Then family3.Visible = True
        If DirectCast(Me.Owner, Roll).family4.Visible = True Then family4.Visible = True
        If DirectCast(Me.Owner, Roll).family5.Visible = True Then family5.Visible = True
        If DirectCast(Me.Owner, Roll).family6.Visible = True Then family6.Visible = True
        If DirectCast(Me.Owner, Roll).family7.Visible = True Then family7.Visible = True
        If DirectCast(Me.Owner, Roll).family8.Visible = True Then family8.Visible = True
        If DirectCast(Me.Owner, Roll).family9.Visible = True Then family9.Visible = True
        If DirectCast(Me.Owner, Roll).family10.Visible = True Then family10.Visible = True
        If DirectCast(Me.Owner, Roll).Family11.Visible = True Then Family11.Visible = True

        'Roll Family Portrait display 
        If Disable_portrait_display = -1 Then
            family_portrait.Visible = False
        Else
            Call Address_book_Blank_Photos(family_portrait, Portrait_background)
            family_portrait.Enabled = True
        End If

    End Sub
    '---------------------------------------------------------------------------------
    Private Sub btn_continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_continue.Click

        ' Closing raises Roll_Kiosk_FormClosing, which copies the results back to the owner.
        Me.Close()

    End Sub
    '--------------------------------------------------------------------------------------------
    'Font Change Button
    '--------------------------------------------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.WindowState = FormWindowState.Maximized

    End Sub
    '--------------------------------------------------------------------------------------------
    '   With none box 
    '--------------------------------------------------------------------------------------------
    Private Sub with_none_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.DoubleClick

        ' Applies the events set up for the mouse to the selected name.
        Call mouse_attendance()

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub with_none_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.GotFocus

        Dim findex As Integer

        ' Only one list keeps a selection at a time, because the entry code decides which person
        ' to update from whichever list has one.
        with_att.SelectedIndex = -1

        ' The entry panel and the attach-all button are usable only while there are names without
        ' attendance.
        If with_none.Items.Count > 0 Then
            Data_panel.Enabled = True
            Btn_Attach_all.Enabled = True
        Else
            Btn_Attach_all.Enabled = False
            Data_panel.Enabled = False
        End If

        ' A name in with_none has no attendance, so every tick is cleared; the -1 flag keeps
        ' attendance_ItemCheck from acting on each untick.
        resetting_attendance = -1
        For findex = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(findex, False)
        Next
        resetting_attendance = 0

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub with_none_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles with_none.KeyUp

        ' Ends any Ctrl batch mode armed in the event list.
        all_church_transfer = 0

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub with_none_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_none.SelectedIndexChanged

        Dim findex As Integer
        Dim person_id As Integer
        Dim family_id As Integer

        Try
            ' Clears the ticks under the resetting flag, for the same reason as in
            ' with_none_GotFocus.
            resetting_attendance = -1
            For findex = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(findex, False)
            Next
            resetting_attendance = 0

            ' Item data is the Personal_Info row; its columns 0 and 1 are passed to
            ' load_portrait_Image. Any exception in this handler is ignored, so the selection
            ' change stands.
            If with_none.SelectedIndex > -1 And Disable_portrait_display = 0 Then
                findex = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                person_id = DirectCast(Me.Owner, Roll).Personal_Info(findex, 0)
                family_id = DirectCast(Me.Owner, Roll).Personal_Info(findex, 1)
                Call load_portrait_Image(family_portrait, Portrait_background, family_id, person_id)
            End If

        Catch ex As Exception
        End Try

    End Sub
    '--------------------------------------------------------------------------------------------
    'Select from mouse attendance 
    '--------------------------------------------------------------------------------------------
    Sub mouse_attendance()

        ' Applies the owner's mouse-button events to the selected name. Events flagged -1 in the
        ' owner's button_attendance array are ticked; with button_type 0 the result goes through
        ' attendance_ItemCheck for one person, and otherwise through Add_family for the whole
        ' family.
        Dim test_button_attendance As Integer
        Dim findex As Integer
        Dim new_manual_pos As Integer
        Dim Err_string As String

        Try

            ' With no events in the list nothing can be entered, and Test_Events has already shown
            ' the message.
            If Test_Events() = -1 Then
                Exit Sub
            End If

            ' The owner keeps mouse flags 0 to 10; if none of them is -1 the mouse has no events
            ' to apply, and a message is shown instead.
            For findex = 0 To 10
                If DirectCast(Me.Owner, Roll).button_attendance(findex) = -1 Then
                    test_button_attendance = -1
                    Exit For
                End If
            Next

            If test_button_attendance = 0 Then
                findex = MsgBox("The mouse button is yet to be set up with an attendance when you double click on a name", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            'Add in attendance to name selected 
            If button_type = 0 Then

                new_manual_pos = -1

                ' button_attendance is read by event list position here, so flag n ticks the nth
                ' event row.
                resetting_attendance = -1
                For findex = 0 To attendance.Items.Count - 1
                    If DirectCast(Me.Owner, Roll).button_attendance(findex) = -1 Then
                        attendance.SetItemChecked(findex, True)
                        new_manual_pos = findex
                    Else
                        ' -(Checked) is 1 when Append_records is ticked and 0 when it is not, so
                        ' other events are unticked only without append; with append, the mouse
                        ' events are added to the ticks already shown.
                        If -(Append_records.Checked) = 0 Then
                            attendance.SetItemChecked(findex, False)
                        End If
                    End If
                Next findex
                resetting_attendance = 0

                ' The last ticked position stands in for a clicked row. Because
                ' New_mauanal_postion is not -1, attendance_ItemCheck reads every tick with
                ' GetItemChecked instead of e.NewValue.
                If new_manual_pos > -1 Then

                    New_mauanal_postion = new_manual_pos
                    Call attendance_ItemCheck(temp_sender, Dummy)
                    ' Reset to -1 so later real clicks use e.Index again.
                    New_mauanal_postion = -1

                End If

                attendance.SelectedIndex = -1

            Else
                ' Family mode: the mouse events are ticked exclusively, with no append, and
                ' mouse_adding tells Add_family to keep these ticks instead of ticking the event
                ' at position 0.
                new_manual_pos = -1

                resetting_attendance = -1
                For findex = 0 To attendance.Items.Count - 1
                    If DirectCast(Me.Owner, Roll).button_attendance(findex) = -1 Then
                        attendance.SetItemChecked(findex, True)
                        new_manual_pos = findex
                    Else
                        attendance.SetItemChecked(findex, False)
                    End If
                Next
                resetting_attendance = 0

                If new_manual_pos > -1 Then
                    mouse_adding = -1
                    Call Add_family(0)
                    mouse_adding = 0
                End If

                attendance.SelectedIndex = -1
            End If

            ' Refresh the ticks from the stored value of whichever name is now selected in
            ' with_att.
            If with_att.SelectedIndex > -1 Then
                Call with_att_SelectedIndexChanged(temp_sender, Dummy)
            End If

        Catch ex As Exception
            ' Any exception is passed to Error_Control with this area's name.
            Err_string = ""
            Call Error_Control.err("Roll Mouse Button Attendance", ex, Err_string, 0)
        End Try

    End Sub
    '--------------------------------------------------------------------------------------------
    'Function for checking that attendance's/absent events are now
    '--------------------------------------------------------------------------------------------
    Function Test_Events() As Integer

        ' Returns -1 when the event list is empty, after showing why, and 0 when entry can go on.
        If attendance.Items.Count = 0 Then
            MsgBox("Unable to enter this area as no Roll Events have been attached to this Roll project. Please return to the Main Menu and choose Setup then enter the Roll Setup area to attach an Event", MsgBoxStyle.Information, Pc)
            Test_Events = -1
            Exit Function
        End If

        Test_Events = 0

    End Function
    '------------------------------------------------------------------------------
    Private Sub attendance_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles attendance.ItemCheck

        ' Runs when an event row is ticked or unticked, or when it is called directly with
        ' New_mauanal_postion set. It applies the series rule, encodes all ticked events into one
        ' value, moves the selected person to the list that matches, and stores the value in
        ' column 2 of their Personal_Info row; in Ctrl batch mode it gives the value to every name
        ' in with_none.
        Dim findex As Integer
        Dim item_pos As Integer
        Dim none_pos As Integer
        Dim new_pos As Integer
        Dim mtt As Integer
        Dim mm As Integer
        Dim new_val As Integer
        Dim moved_item As Object
        Dim Err_string As String

        Dim err_loop As Integer
        Dim error_found As Integer

        Dim test_attendance As Integer
        Dim test_absence As Integer

        ' Flags by event code 1 to 11, where -1 means ticked; slot 0 is set to -1 before encoding.
        Dim temp_roll_array(11) As Integer
        Dim temp_roll_variable As Integer
        Dim X As Integer

        ' -1 switches this handler off completely.
        If resetting_attendance_items = -1 Then
            Exit Sub
        End If

        Try
            If New_mauanal_postion > -1 Then
                findex = New_mauanal_postion
            Else
                findex = e.Index
            End If

            'Find singular
            If all_church_transfer = -1 Then
                all_church_transfer = 0
                err_loop = -1
            End If

            ' Ticks made by code under these two flags are not entries.
            If resetting_attendance = -1 Then
                Exit Sub
            End If

            If family_attendance = -1 Then
                Exit Sub
            End If

            ' Any entry that gets past this point counts as a change for the owner.
            change = -1

            'Check for selected name 
            If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                findex = MsgBox("Please select a person that you wish to add the attendance to before selecting the type of attendance", MsgBoxStyle.Information, Pc)
                Try
                    ' Setting NewValue cancels the pending tick; if that throws (for example on a
                    ' direct call) the error is ignored and the clearing below still runs.
                    e.NewValue = CheckState.Unchecked
                Catch ex As Exception
                End Try
                attendance.SelectedIndex = -1
                If roll_barcode_entry = 0 Then
                    with_none.Focus()
                End If
                findex = 0
                '------------------------------------------------------------------------------------------------------------------------
                resetting_attendance = -1
                For findex = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(findex, False)
                Next
                resetting_attendance = 0
                Exit Sub
            End If

            'Only once series type event per person 
            If CommonClass.ListItemD(attendance, findex) > 7 Then
                For item_pos = 0 To attendance.Items.Count - 1
                    If CommonClass.ListItemD(attendance, item_pos) < 8 Then
                        resetting_attendance = -1
                        attendance.SetItemChecked(item_pos, False)
                        resetting_attendance = 0
                    End If
                    '--------------------------------------------------------------
                    'As a new Series has been saved now clear Petition & Holiday
                    '--------------------------------------------------------------
                    If CommonClass.ListItemD(attendance, item_pos) > 7 Then
                        If item_pos <> findex Then
                            resetting_attendance = -1
                            attendance.SetItemChecked(item_pos, False)
                            resetting_attendance = 0
                        End If
                    End If
                Next item_pos
            Else
                For findex = 0 To attendance.Items.Count - 1
                    If CommonClass.ListItemD(attendance, findex) > 7 Then
                        resetting_attendance = -1
                        attendance.SetItemChecked(findex, False)
                        resetting_attendance = 0
                    End If
                Next
            End If

            'Add all to convert roll to decimal 
            temp_roll_array(0) = -1
            ' During a click, ItemCheck fires before the row's state changes, so the row being
            ' clicked (the selected row) takes its state from e.NewValue and all others from
            ' GetItemChecked. In key mode and on direct calls every tick is already set, so all
            ' are read directly.
            If manual_key_mode = 0 Then
                For findex = 0 To attendance.Items.Count - 1
                    If findex = attendance.SelectedIndex AndAlso New_mauanal_postion = -1 Then
                        If New_mauanal_postion = -1 Then
                            If e.NewValue = CheckState.Checked Then
                                temp_roll_array(CommonClass.ListItemD(attendance, findex)) = -1
                            End If
                        End If
                    Else
                        If attendance.GetItemChecked(findex) = True Then
                            temp_roll_array(CommonClass.ListItemD(attendance, findex)) = -1
                        End If
                    End If
                Next
            Else
                For findex = 0 To attendance.Items.Count - 1
                    If attendance.GetItemChecked(findex) = True Then
                        temp_roll_array(CommonClass.ListItemD(attendance, findex)) = -1
                    End If
                Next
            End If

            ' convert_roll_to_decimal turns the flags into the single value stored for each
            ' person; below, 128 is handled as no attendance and stored as 0.
            Call convert_roll_to_decimal(attendance, temp_roll_array, temp_roll_variable)

            'If attendance/absent selected and no attendance then add attendance 
            If with_att.SelectedIndex > -1 Then
                If temp_roll_variable = 128 Then
                    mm = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                    ' The position is found before the move; it is in with_none, so removing the
                    ' name from with_att does not shift it.
                    Call find_position_in_non_attendance(mm, mtt)
                    setting_up_person = -1 'Setting up family
                    ' ListBuild adds at the end, so the new last item is taken off and inserted at
                    ' the sorted position, keeping with_none in ascending item-data order.
                    CommonClass.ListBuild(with_none, with_att.SelectedItem.ToString, CommonClass.ListItemD(with_att, with_att.SelectedIndex))
                    with_att.Items.RemoveAt(with_att.SelectedIndex)
                    '------------------------------------------------------------------------------------
                    moved_item = with_none.Items(with_none.Items.Count - 1)
                    with_none.Items.RemoveAt(with_none.Items.Count - 1)
                    with_none.Items.Insert(mtt, moved_item)
                    '------------------------------------------------------------------------------------
                    with_none.SelectedIndex = mtt
                    new_val = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                    DirectCast(Me.Owner, Roll).Personal_Info(new_val, 2) = 0
                    setting_up_person = 0 'Setting up family 
                    without_total.Text = with_none.Items.Count
                    with_total.Text = with_att.Items.Count
                    Exit Sub
                End If
            End If
            '--------------------------------------------------------------

            If err_loop = -1 Then
                temp_box.Items.Clear()
                ' 128 is stored as 0, the same as for a single entry.
                If temp_roll_variable = 128 Then
                    temp_roll_variable = 0
                End If
                none_pos = 0
                While none_pos <> with_none.Items.Count
                    mm = CommonClass.ListItemD(with_none, none_pos)
                    Call find_position_in_attendance(mm, mtt)
                    setting_up_person = -1 'Setting up family
                    ' temp_box only holds the built item so that it can be inserted into with_att
                    ' at a sorted position.
                    CommonClass.ListBuild(temp_box, with_none.Items(none_pos).ToString, CommonClass.ListItemD(with_none, none_pos))
                    '------------------------------------------------------------------------------------
                    moved_item = temp_box.Items(temp_box.Items.Count - 1)
                    temp_box.Items.RemoveAt(temp_box.Items.Count - 1)
                    with_att.Items.Insert(mtt, moved_item)
                    '------------------------------------------------------------------------------------
                    with_att.SelectedIndex = mtt
                    new_val = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                    DirectCast(Me.Owner, Roll).Personal_Info(new_val, 2) = temp_roll_variable
                    none_pos = none_pos + 1
                End While
                setting_up_person = 0 'Setting up family
                with_att.SelectedIndex = -1
            Else

                'If absent was selected and -1 not deselected then change the listbox names to be 
                If with_none.SelectedIndex > -1 AndAlso temp_roll_variable <> 0 And temp_roll_variable <> 128 Then
                    mm = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                    Call find_position_in_attendance(mm, mtt)
                    setting_up_person = -1 'Setting up family
                    CommonClass.ListBuild(with_att, with_none.Items(with_none.SelectedIndex).ToString, CommonClass.ListItemD(with_none, with_none.SelectedIndex))
                    with_none.Items.RemoveAt(with_none.SelectedIndex)
                    '------------------------------------------------------------------------------------
                    moved_item = with_att.Items(with_att.Items.Count - 1)
                    with_att.Items.RemoveAt(with_att.Items.Count - 1)
                    with_att.Items.Insert(mtt, moved_item)
                    '------------------------------------------------------------------------------------
                    with_att.SelectedIndex = mtt
                    setting_up_person = 0 'Setting up family
                End If

            End If

            'Add to Personal Info
            If with_att.SelectedIndex > -1 Then
                new_val = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                If roll_barcode_entry = 0 Then
                    with_att.Focus()
                End If
            Else
                new_val = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                If roll_barcode_entry = 0 Then
                    with_none.Focus()
                End If
            End If

            ' Stored as 0 so that a person with no events ticked has value 0 wherever they sit.
            If temp_roll_variable = 128 Then
                temp_roll_variable = 0
            End If

            DirectCast(Me.Owner, Roll).Personal_Info(new_val, 2) = temp_roll_variable

            without_total.Text = with_none.Items.Count
            with_total.Text = with_att.Items.Count

            ' After a batch every with_none name sits in with_att, so the source list is emptied.
            If err_loop = -1 Then
                with_none.Items.Clear()
                setting_up_person = 0
            End If

        Catch ex As Exception
            Err_string = ""
            Call Error_Control.err("Roll Kiosk Attendance Item Check", ex, Err_string, 0)
        End Try

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub attendance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyDown

        Dim findex As Integer

        ' Pressing Ctrl clears the ticks and the with_att selection and arms batch mode for the
        ' next tick. A name in with_none must still be selected, or attendance_ItemCheck rejects
        ' the tick.
        If e.KeyCode = Keys.ControlKey Then

            resetting_attendance = -1
            with_att.SelectedIndex = -1
            For findex = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(findex, False)
            Next
            resetting_attendance = 0
            all_church_transfer = -1
            family_attendance = 0

        End If

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub attendance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles attendance.KeyUp

        ' Releasing any key here disarms batch mode, so a batch applies only while Ctrl is held.
        all_church_transfer = 0

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub attendance_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles attendance.Layout

        ' attendance_ItemCheck treats the selected event row as the row being clicked, so any
        ' highlight is cleared after layout.
        attendance.SelectedIndex = -1

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub attendance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles attendance.SelectedIndexChanged

    End Sub
    '---------------------------------------------------------------------------------------------
    'ADDING THE FAMILY
    '---------------------------------------------------------------------------------------------
    Sub Add_family(ByVal index As Integer) 'opening the group 

        ' Applies ticked events to the selected person's whole family. Family buttons pass the
        ' position of the event to tick; key and mouse callers set the ticks first and set
        ' mouse_adding to -1. Each family member found in either list is moved to the list that
        ' matches the value and given the value in Personal_Info column 2; then the starting
        ' person is selected again.
        Dim findex As Integer

        Dim pos As Integer
        Dim prev_pos As Integer
        Dim person_name As Integer
        Dim person_1 As Integer

        Dim family_id As Integer
        Dim person_id As Integer
        Dim member_id As Integer

        Dim new_val As Integer
        Dim new_pos As Integer

        Dim found_id As Integer
        Dim tt As Integer
        Dim moved_item As Object

        Dim Err_string As String

        Dim temp_roll_array(11) As Integer
        Dim temp_roll_variable As Integer


        ' While code is resetting ticks, a call does nothing.
        If resetting_attendance <> -1 Then

            Try

                change = -1

                ' With no name selected, the user is told to pick one and every tick is cleared.
                If with_none.SelectedIndex = -1 And with_att.SelectedIndex = -1 Then
                    findex = MsgBox("Please select a person that you wish to add the attendance to before selecting the type of attendance", MsgBoxStyle.Information, Pc)
                    with_none.Focus()
                    '------------------------------------------------------------------------------------------------------------------------
                    For findex = 0 To attendance.Items.Count - 1
                        attendance.SetItemChecked(findex, False)
                    Next
                    Exit Sub
                End If

                ' Family button path: only the button's event is left ticked, and
                ' family_attendance keeps attendance_ItemCheck from treating these tick changes as
                ' a single-person entry.
                If mouse_adding = 0 Then
                    'Delect all 'ticks'
                    family_attendance = -1
                    For findex = 0 To attendance.Items.Count - 1
                        attendance.SetItemChecked(findex, False)
                    Next
                    attendance.SetItemChecked(index, True)
                    attendance.SelectedIndex = -1
                    family_attendance = 0
                End If

                'Add all to convert roll to decimal 
                temp_roll_array(0) = -1
                'If comma ticked get everything in roll into array 
                For findex = 0 To attendance.Items.Count - 1
                    If attendance.GetItemChecked(findex) = True Then
                        temp_roll_array(CommonClass.ListItemD(attendance, findex)) = -1
                    End If
                Next

                Call convert_roll_to_decimal(attendance, temp_roll_array, temp_roll_variable)

                ' person_name keeps the starting person's row so they can be selected again at the
                ' end, after person_id has been reused for each member.
                If with_att.SelectedIndex > -1 Then
                    person_id = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                    person_name = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                Else
                    person_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                    person_name = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                End If

                family_id = DirectCast(Me.Owner, Roll).Personal_Info(person_id, 1)

                'Go down 20 in the array to find first name 
                For findex = 1 To 20
                    If person_id - findex > -1 Then
                        person_1 = DirectCast(Me.Owner, Roll).Personal_Info(person_id - findex, 1)
                        If DirectCast(Me.Owner, Roll).Personal_Info(person_id - findex, 1) = family_id Then
                            'Find the second name processed 
                        Else
                            pos = person_id - findex + 1
                            Exit For
                        End If
                    Else
                        pos = 0
                        Exit For
                    End If
                Next

                'Add Head of household first 
                For member_id = pos To pos + 20
                    ' An exception on one row, such as a row past the end of Personal_Info, is
                    ' swallowed so the scan moves to the next row.
                    Try
                        found_id = DirectCast(Me.Owner, Roll).Personal_Info(member_id, 1)
                        If found_id = family_id Then
                            findex = 0

                            For new_pos = 0 To with_none.Items.Count - 1
                                If CommonClass.ListItemD(with_none, new_pos) = member_id Then
                                    with_none.SelectedIndex = new_pos
                                    with_att.SelectedIndex = -1
                                    findex = -1
                                    Exit For
                                End If
                            Next

                            If findex = 0 Then
                                For new_pos = 0 To with_att.Items.Count - 1
                                    If CommonClass.ListItemD(with_att, new_pos) = member_id Then
                                        with_att.SelectedIndex = new_pos
                                        with_none.SelectedIndex = -1
                                        findex = -1
                                        Exit For
                                    End If
                                Next
                            End If

                            'gotta be some sort of attendance 
                            If with_att.SelectedIndex > -1 Then
                                If temp_roll_variable = 128 Then
                                    tt = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                                    Call find_position_in_non_attendance(tt, new_val)
                                    setting_up_person = -1 'Setting up family
                                    CommonClass.ListBuild(with_none, with_att.SelectedItem.ToString, CommonClass.ListItemD(with_att, with_att.SelectedIndex))
                                    with_att.Items.RemoveAt(with_att.SelectedIndex)
                                    '------------------------------------------------------------------------------------
                                    moved_item = with_none.Items(with_none.Items.Count - 1)
                                    with_none.Items.RemoveAt(with_none.Items.Count - 1)
                                    with_none.Items.Insert(new_val, moved_item)
                                    '------------------------------------------------------------------------------------
                                    with_none.SelectedIndex = new_val
                                    person_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                                    DirectCast(Me.Owner, Roll).Personal_Info(person_id, 2) = 0
                                    setting_up_person = 0 'Setting up family 
                                    without_total.Text = with_none.Items.Count
                                    with_total.Text = with_att.Items.Count
                                    Exit Sub
                                End If
                            End If
                            '------------- -------------- --------------- -----------------

                            'Set the Highlighted attendance 
                            If with_none.SelectedIndex > -1 Then
                                tt = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                                Call find_position_in_attendance(tt, new_val)
                                setting_up_person = -1
                                CommonClass.ListBuild(with_att, with_none.Items(with_none.SelectedIndex).ToString, CommonClass.ListItemD(with_none, with_none.SelectedIndex))
                                with_none.Items.RemoveAt(with_none.SelectedIndex)
                                '------------------------------------------------------------------------------------
                                moved_item = with_att.Items(with_att.Items.Count - 1)
                                with_att.Items.RemoveAt(with_att.Items.Count - 1)
                                with_att.Items.Insert(new_val, moved_item)
                                with_att.SelectedIndex = new_val
                                setting_up_person = 0
                            End If

                            If with_att.SelectedIndex > -1 Then
                                person_id = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                                If roll_barcode_entry = 0 Then
                                    with_att.Focus()
                                End If
                            Else
                                person_id = CommonClass.ListItemD(with_none, with_none.SelectedIndex)
                                If roll_barcode_entry = 0 Then
                                    with_none.Focus()
                                End If
                            End If

                            ' A negative value unticks every code below 8; this is done under
                            ' resetting_attendance so attendance_ItemCheck ignores it, and the
                            ' value stored below is the one computed before.
                            resetting_attendance = -1
                            If temp_roll_variable < 0 Then
                                For findex = 0 To attendance.Items.Count - 1
                                    If CommonClass.ListItemD(attendance, findex) < 8 Then
                                        attendance.SetItemChecked(findex, False)
                                    End If
                                Next
                            End If
                            resetting_attendance = 0
                            DirectCast(Me.Owner, Roll).Personal_Info(person_id, 2) = temp_roll_variable
                            without_total.Text = with_none.Items.Count
                            with_total.Text = with_att.Items.Count
                        End If

                    Catch ex As Exception
                    End Try

                Next member_id

                'Reselect the person 
                pos = 0
                For new_pos = 0 To with_att.Items.Count - 1
                    If CommonClass.ListItemD(with_att, new_pos) = person_name Then
                        with_att.SelectedIndex = new_pos
                        with_none.SelectedIndex = -1
                        pos = -1
                        Exit For
                    End If
                Next

                If pos = 0 Then
                    For new_pos = 0 To with_none.Items.Count - 1
                        If CommonClass.ListItemD(with_none, new_pos) = person_name Then
                            with_none.SelectedIndex = new_pos
                            with_att.SelectedIndex = -1
                            pos = -1
                            Exit For
                        End If
                    Next
                End If

                ' Reselecting can reload ticks through with_att_SelectedIndexChanged, so the
                ' button's event is ticked again under family_attendance and stays shown.
                If mouse_adding = 0 Then
                    family_attendance = -1
                    Call attendance.SetItemChecked(index, True)
                    attendance.SelectedIndex = -1
                    family_attendance = 0
                End If

                'Count Family 
                without_total.Text = with_none.Items.Count
                with_total.Text = with_att.Items.Count

            Catch ex As Exception

                Err_string = ""
                Call Error_Control.err("Roll Kiosk Add Family", ex, Err_string, 0)

            End Try
        End If

    End Sub
    '-------------------------------------------------------------------
    Sub find_position_in_non_attendance(ByRef st As Integer, ByRef rt As Integer)

        ' Returns in rt the first with_none position whose item data is greater than st, or Count
        ' if none is, so inserting there keeps the list ascending. Example: item data 3, 7, 12 and
        ' st 9 give rt 2; st 15 gives rt 3.
        Dim I As Integer

        For I = 0 To with_none.Items.Count - 1
            If st < CommonClass.ListItemD(with_none, I) Then
                rt = I
                Exit Sub
            End If
        Next I

        rt = with_none.Items.Count

    End Sub
    '-------------------------------------------------------------------
    Sub find_position_in_attendance(ByRef st As Integer, ByRef rt As Integer)

        ' Same search as find_position_in_non_attendance, run on with_att to keep it ascending by
        ' item data.
        Dim I As Integer

        For I = 0 To with_att.Items.Count - 1
            If st < CommonClass.ListItemD(with_att, I) Then
                rt = I
                Exit Sub
            End If
        Next I

        rt = with_att.Items.Count

    End Sub
    '--------------------------------------------------------------------------------------------
    '   With Att box 
    '--------------------------------------------------------------------------------------------
    Private Sub with_att_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.DoubleClick

        ' Double-click works the same on names that already have attendance.
        Call mouse_attendance()

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub with_att_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.GotFocus

        ' A with_att selection turns off the attach-all button, which works from a with_none name,
        ' and cancels any armed Ctrl batch.
        with_none.SelectedIndex = -1
        Btn_Attach_all.Enabled = False

        all_church_transfer = 0

        If with_att.Items.Count > -1 Then
            Data_panel.Enabled = True
        Else
            Data_panel.Enabled = False
        End If

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub with_att_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles with_att.SelectedIndexChanged

        Dim findex As Integer
        Dim dummy_amen(11) As Integer
        Dim temp As Integer
        Dim new_val As Integer
        Dim person_id As Integer
        Dim family_id As Integer

        ' Shows the selected person's stored events as ticks: convert_roll_from_decimal decodes
        ' the column 2 value into flags by code 1 to 11, and each flagged code ticks the first
        ' event row with that code. This is skipped while names are being moved.
        If setting_up_person = -1 Then
            Exit Sub
        End If

        Try

            If with_att.SelectedIndex > -1 Then
                'Set the Highlighted attendance 
                new_val = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                temp = DirectCast(Me.Owner, Roll).Personal_Info(new_val, 2)
                Call convert_roll_from_decimal(dummy_amen, temp)

                ' Ticks are rebuilt under the resetting flag, so attendance_ItemCheck does not
                ' take them as entries.
                resetting_attendance = -1
                For findex = 0 To attendance.Items.Count - 1
                    attendance.SetItemChecked(findex, False)
                Next
                For temp = 1 To 11
                    If dummy_amen(temp) = -1 Then
                        For findex = 0 To attendance.Items.Count - 1
                            If CommonClass.ListItemD(attendance, findex) = temp Then
                                attendance.SetItemChecked(findex, True)
                                Exit For
                            End If
                        Next
                    End If
                Next
                attendance.SelectedIndex = -1
                resetting_attendance = 0

                '------------------------------------------------------------------------------------------------------------ 
                If Disable_portrait_display = 0 Then
                    findex = CommonClass.ListItemD(with_att, with_att.SelectedIndex)
                    person_id = DirectCast(Me.Owner, Roll).Personal_Info(findex, 0)
                    family_id = DirectCast(Me.Owner, Roll).Personal_Info(findex, 1)
                    Call load_portrait_Image(family_portrait, Portrait_background, family_id, person_id)
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub
    '--------------------------------------------------------------------------------------------
    'Attendance Families 
    '--------------------------------------------------------------------------------------------
    Private Sub family1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family1.Click

        ' Family buttons 1 to 11 pass event positions 0 to 10 to Add_family.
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
    Private Sub Family11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family11.Click

        Add_family(10)

    End Sub
    Private Sub Append_records_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Append_records.CheckedChanged

        ' Saves the append setting for the owner's selected roll project as 1 or 0 in Append_Mode
        ' of Tbl_roll_setup; with On Error Resume Next, a failing database step is passed over.
        On Error Resume Next

        Dim search_str As String
        Dim value As Integer

        If loading_append = -1 Then
            Exit Sub
        End If

        ' The project id is the item data of the owner's selected project and is joined into the
        ' SQL text.
        search_str = "SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Common_Combobox.ComboItemD(DirectCast(Me.Owner, Roll).Project, DirectCast(Me.Owner, Roll).Project.SelectedIndex) & ";"
        Call DB_Family_Edit_Single.OpenSE(search_str)

        If Append_records.Checked = True Then
            value = 1
        Else
            value = 0
        End If

        DB_Family_Edit_Single.EditSE("Append_Mode", 0, value)
        DB_Family_Edit_Single.SaveSE()

    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub Roll_Kiosk_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim found_name As Integer

        ' Runs once. It selects here the same list position the owner had selected, which points
        ' to the same name because Load copied the lists in order; with_none is tried before
        ' with_att.
        If loaded = 0 Then
            loaded = -1
            Try
                If DirectCast(Me.Owner, Roll).with_none.SelectedIndex > -1 Then
                    with_none.SelectedIndex = DirectCast(Me.Owner, Roll).with_none.SelectedIndex
                    found_name = -1
                Else
                    If DirectCast(Me.Owner, Roll).with_att.SelectedIndex > -1 Then
                        with_att.SelectedIndex = DirectCast(Me.Owner, Roll).with_att.SelectedIndex
                        found_name = -1
                    End If
                End If
            Catch ex As Exception
            End Try
            ' The entry panel is enabled only when a name came across selected.
            If found_name = -1 Then
                Data_panel.Enabled = True
            Else
                Data_panel.Enabled = False
            End If


            btn_continue.Focus()

        End If

    End Sub
    '--------------------------------------------------------------------------------------------
    'Enter in Attendance type for selected persons
    '--------------------------------------------------------------------------------------------
    Sub manualy_enter_Key_attendance(ByVal sender As Object, ByRef e As System.Windows.Forms.KeyEventArgs)
        ' Turns F2–F12 and 0–9 into attendance for the selected name. Each key maps to a row atd
        ' of the owner's f_setup table, and event code c applies when f_setup(atd, c) is 1.
        ' Without Ctrl it works like single-person mouse entry through attendance_ItemCheck; with
        ' Ctrl it ticks the events exclusively and applies them to the family through Add_family.
        ' Afterwards the same list position is selected again so the next name can be keyed at
        ' once.
        Dim findex As Integer
        Dim atd As Integer
        Dim atd_check As Integer
        Dim Err_string As String
        Dim msgtext As String
        Dim new_manual_pos As Integer
        Dim M1 As Integer
        Dim LB_Type As Integer
        Dim LB_pos As Integer

        Dim control_bt As Integer

        Try
            msgtext = ""
            ' Keys values 113 to 123 are F2 to F12 and 48 to 57 are D0 to D9; F1 (112) and every
            ' other key do nothing.
            If (e.KeyCode > 112 And e.KeyCode < 124) Or (e.KeyCode > 47 And e.KeyCode < 58) Then
                ' Entry also needs with_none enabled and a name selected in one of the lists.
                If visitation_active = 0 And with_none.Enabled = True Then
                    If with_none.SelectedIndex > -1 Or with_att.SelectedIndex > -1 Then

                        without_total.Text = with_none.Items.Count
                        control_bt = 0
                        If e.Control = True Then
                            control_bt = -1
                        End If

                        ' F2 to F12 give atd 0 to 10 and D0 to D9 give 11 to 20; for example, F5
                        ' gives 3 and D2 gives 13.
                        If e.KeyCode = Keys.F2 Then
                            atd = 0
                        End If
                        If e.KeyCode = Keys.F3 Then
                            atd = 1
                        End If
                        If e.KeyCode = Keys.F4 Then
                            atd = 2
                        End If
                        If e.KeyCode = Keys.F5 Then
                            atd = 3
                        End If
                        If e.KeyCode = Keys.F6 Then
                            atd = 4
                        End If
                        If e.KeyCode = Keys.F7 Then
                            atd = 5
                        End If
                        If e.KeyCode = Keys.F8 Then
                            atd = 6
                        End If
                        If e.KeyCode = Keys.F9 Then
                            atd = 7
                        End If
                        If e.KeyCode = Keys.F10 Then
                            atd = 8
                        End If
                        If e.KeyCode = Keys.F11 Then
                            atd = 9
                        End If
                        If e.KeyCode = Keys.F12 Then
                            atd = 10
                        End If

                        If e.KeyCode = Keys.D0 Then
                            atd = 11
                        End If
                        If e.KeyCode = Keys.D1 Then
                            atd = 12
                        End If
                        If e.KeyCode = Keys.D2 Then
                            atd = 13
                        End If
                        If e.KeyCode = Keys.D3 Then
                            atd = 14
                        End If
                        If e.KeyCode = Keys.D4 Then
                            atd = 15
                        End If
                        If e.KeyCode = Keys.D5 Then
                            atd = 16
                        End If
                        If e.KeyCode = Keys.D6 Then
                            atd = 17
                        End If
                        If e.KeyCode = Keys.D7 Then
                            atd = 18
                        End If
                        If e.KeyCode = Keys.D8 Then
                            atd = 19
                        End If
                        If e.KeyCode = Keys.D9 Then
                            atd = 20
                        End If

                        ' At least one event in the list must be assigned to this key; otherwise a
                        ' message names the key and nothing changes.
                        atd_check = 0
                        For findex = 0 To attendance.Items.Count - 1
                            If DirectCast(Me.Owner, Roll).f_setup(atd, CommonClass.ListItemD(attendance, findex)) = 1 Then
                                atd_check = -1
                                Exit For
                            End If
                        Next findex
                        If atd_check = 0 Then
                            If e.KeyCode = Keys.F2 Then
                                msgtext = "F Key 2"
                            End If
                            If e.KeyCode = Keys.F3 Then
                                msgtext = "F Key 3"
                            End If
                            If e.KeyCode = Keys.F4 Then
                                msgtext = "F Key 4"
                            End If
                            If e.KeyCode = Keys.F5 Then
                                msgtext = "F Key 5"
                            End If
                            If e.KeyCode = Keys.F6 Then
                                msgtext = "F Key 6"
                            End If
                            If e.KeyCode = Keys.F7 Then
                                msgtext = "F Key 7"
                            End If
                            If e.KeyCode = Keys.F8 Then
                                msgtext = "F Key 8"
                            End If
                            If e.KeyCode = Keys.F9 Then
                                msgtext = "F Key 9"
                            End If
                            If e.KeyCode = Keys.F10 Then
                                msgtext = "F Key 10"
                            End If
                            If e.KeyCode = Keys.F11 Then
                                msgtext = "F Key 11"
                            End If
                            If e.KeyCode = Keys.F12 Then
                                msgtext = "F Key 12"
                            End If
                            If e.KeyCode = Keys.D0 Then
                                msgtext = "Number Key 0"
                            End If
                            If e.KeyCode = Keys.D1 Then
                                msgtext = "Number Key 1"
                            End If
                            If e.KeyCode = Keys.D2 Then
                                msgtext = "Number Key 2"
                            End If
                            If e.KeyCode = Keys.D3 Then
                                msgtext = "Number Key 3"
                            End If
                            If e.KeyCode = Keys.D4 Then
                                msgtext = "Number Key 4"
                            End If
                            If e.KeyCode = Keys.D5 Then
                                msgtext = "Number Key 5"
                            End If
                            If e.KeyCode = Keys.D6 Then
                                msgtext = "Number Key 6"
                            End If
                            If e.KeyCode = Keys.D7 Then
                                msgtext = "Number Key 7"
                            End If
                            If e.KeyCode = Keys.D8 Then
                                msgtext = "Number Key 8"
                            End If
                            If e.KeyCode = Keys.D9 Then
                                msgtext = "Number Key 9"
                            End If
                            findex = MsgBox(msgtext + " is yet to be setup with attendance's", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If

                        ' From here on attendance_ItemCheck reads every tick directly instead of
                        ' using e.NewValue.
                        manual_key_mode = -1

                        'Add in attendance to name selected 
                        If control_bt = 0 Then
                            ' LB_Type 1 means with_none and 2 means with_att; if both show a
                            ' selection, with_att wins because it is tested last.
                            LB_Type = 0
                            LB_pos = 0
                            If with_none.SelectedIndex > -1 Then
                                LB_Type = 1
                                LB_pos = with_none.SelectedIndex
                            End If
                            If with_att.SelectedIndex > -1 Then
                                LB_Type = 2
                                LB_pos = with_att.SelectedIndex
                            End If

                            If LB_pos = -1 Then
                                Exit Sub
                            End If

                            new_manual_pos = -1
                            resetting_attendance = -1
                            For findex = 0 To attendance.Items.Count - 1
                                If DirectCast(Me.Owner, Roll).f_setup(atd, CommonClass.ListItemD(attendance, findex)) = 1 Then
                                    attendance.SetItemChecked(findex, True)
                                    new_manual_pos = findex
                                Else
                                    ' As in mouse_attendance, other events are unticked only when
                                    ' Append_records is not ticked.
                                    If -(Append_records.Checked) = 0 Then
                                        attendance.SetItemChecked(findex, False)
                                    End If
                                End If
                            Next findex
                            resetting_attendance = 0
                            ' The last ticked position stands in for a clicked row, so
                            ' attendance_ItemCheck reads all ticks itself.
                            If new_manual_pos > -1 Then
                                New_mauanal_postion = new_manual_pos
                                Call attendance_ItemCheck(sender, Dummy)
                                New_mauanal_postion = -1
                            End If
                            attendance.SelectedIndex = -1
                            ' The entered name may have left its list, so the same position now
                            ' holds the next name, or the new last name if it was last. Example:
                            ' with_none holds 5 names and index 4 is keyed; 4 remain, so index 3
                            ' is selected. DoEvents lets pending messages from the list changes
                            ' run first.
                            If LB_Type = 2 Then
                                with_none.SelectedIndex = -1
                                Application.DoEvents()
                                If (with_att.Items.Count - 1 >= LB_pos) Then
                                    with_att.SelectedIndex = LB_pos
                                ElseIf with_att.Items.Count > 0 Then
                                    If with_att.Items.Count - 1 >= (LB_pos - 1) Then
                                        with_att.SelectedIndex = LB_pos - 1
                                    End If
                                End If
                                with_att.Focus()
                            End If
                            If LB_Type = 1 Then
                                with_att.SelectedIndex = -1
                                Application.DoEvents()
                                If (with_none.Items.Count - 1 >= LB_pos) Then
                                    with_none.SelectedIndex = LB_pos
                                ElseIf with_none.Items.Count > 0 Then
                                    If with_none.Items.Count - 1 >= (LB_pos - 1) Then
                                        with_none.SelectedIndex = LB_pos - 1
                                    End If
                                End If
                                with_none.Focus()
                            End If
                        End If

                        ' Ctrl held: the key's events are ticked exclusively and applied to the
                        ' whole family, and the same position is selected again afterwards.
                        If control_bt = -1 Then
                            'Ading people 
                            LB_Type = 0
                            LB_pos = 0
                            If with_none.SelectedIndex > -1 Then
                                LB_Type = 1
                                LB_pos = with_none.SelectedIndex
                            End If
                            If with_att.SelectedIndex > -1 Then
                                LB_Type = 2
                                LB_pos = with_att.SelectedIndex
                            End If
                            If LB_pos = -1 Then
                                Exit Sub
                            End If

                            new_manual_pos = -1

                            resetting_attendance = -1
                            For findex = 0 To attendance.Items.Count - 1
                                If DirectCast(Me.Owner, Roll).f_setup(atd, CommonClass.ListItemD(attendance, findex)) = 1 Then
                                    attendance.SetItemChecked(findex, True)
                                    new_manual_pos = findex
                                Else
                                    attendance.SetItemChecked(findex, False)
                                End If
                            Next
                            resetting_attendance = 0

                            If new_manual_pos > -1 Then
                                ' mouse_adding tells Add_family to keep these ticks instead of
                                ' ticking the event at position 0.
                                mouse_adding = -1
                                Call Add_family(0)
                                mouse_adding = 0
                            End If

                            attendance.SelectedIndex = -1
                            If LB_Type = 2 Then
                                with_none.SelectedIndex = -1
                                Application.DoEvents()
                                If (with_att.Items.Count - 1 >= LB_pos) Then
                                    with_att.SelectedIndex = LB_pos
                                ElseIf with_att.Items.Count > 0 Then

                                    M1 = with_att.Items.Count - 1
                                    If M1 >= (LB_pos - 1) Then
                                        with_att.SelectedIndex = LB_pos - 1
                                    End If
                                End If
                                with_att.Focus()
                            End If
                            If LB_Type = 1 Then
                                with_att.SelectedIndex = -1
                                Application.DoEvents()
                                If (with_none.Items.Count - 1 >= LB_pos) Then
                                    with_none.SelectedIndex = LB_pos
                                ElseIf with_none.Items.Count > 0 Then

                                    M1 = with_none.Items.Count - 1

                                    If M1 >= (LB_pos - 1) Then
                                        with_none.SelectedIndex = LB_pos - 1
                                    End If
                                End If
                                with_none.Focus()
                            End If
                        End If
                    End If
                End If
            End If
            ' Back to click behaviour, where attendance_ItemCheck takes the clicked row's state
            ' from e.NewValue.
            manual_key_mode = 0

        Catch ex As Exception
            ' Any exception is passed to Error_Control with this area's name.
            Err_string = ""
            Call Error_Control.err("Roll Kiosk Manually enter keys attendance", ex, Err_string, 0)
        End Try

    End Sub
    Private Sub family_portrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles family_portrait.Click

        ' Shows the last loaded portrait full size for the selected name. With no loaded file, or
        ' a file that no longer exists, a message is shown instead.
        Dim int_array As Integer

        Try
            If Disable_portrait_display = -1 Then
                Exit Sub
            End If

            int_array = Len(portrait_last_file_loaded)
            If Len(portrait_last_file_loaded) = 0 Or File.Exists(portrait_last_file_loaded) = False Then
                MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." +
                            Carriage_R_D + "If portraits are not used within your church then this portrait displayed within the Roll program can be disabled by entering the Global Settings setup area, choosing General Options and then un ticking the Disable portraits at Main Menu option, Roll & Finance.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' PassA gets the selected name's text, taken from with_att when both lists show one;
            ' the dialog opens, with PassB set to the portrait path, only when a name is selected.
            PassA = ""
            If with_none.SelectedIndex > -1 Then
                PassA = CommonClass.ListDesc(with_none, with_none.SelectedIndex)
            End If
            If with_att.SelectedIndex > -1 Then
                PassA = CommonClass.ListDesc(with_att, with_att.SelectedIndex)
            End If
            int_array = Len(PassA)

            If int_array > 0 Then
                PassB = portrait_last_file_loaded
                Main_Menu_portrait.ShowDialog()
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub Btn_Attach_all_Click(sender As Object, e As EventArgs) Handles Btn_Attach_all.Click
        ' Only explains the Ctrl-click batch entry handled by attendance_KeyDown and
        ' attendance_ItemCheck; it changes no data.
        Dim msgtext As String
        msgtext = "To attach an attendance or absence to all the people without an attendance..." & Carriage_R_D
        msgtext = msgtext & "Firstly click on any persons name in the 'People Without Attendance' list and then..." & Carriage_R_D
        msgtext = msgtext & "Hold down the Ctrl Key while clicking on the attendance or absence you wish to attach to everyone."
        MsgBox(msgtext, MsgBoxStyle.Information, Pc)
    End Sub

End Class
