''' <summary>
''' A dialog that narrows the venue booking view by room, event and administrator, then hands the
''' result back through shared flags. The first Load fills all three lists for
''' Venue_Booking_Project_Id and checks every room. Later Loads of the same instance refresh the
''' lists only when New_Booking_Filter_Added is set, and keep the user's earlier choices. Btn_Load
''' sets Venue_Booking_Filters_Active and pass2 before closing, while Btn_Cancel sets pass5 instead.
''' </summary>
Public Class A_Venue_Filters
    ''' <summary>
    ''' loaded becomes nonzero in Shown, so later Loads skip the full fill. Any user edit sets
    ''' change to -1, and it is cleared on load and close. Reset_Again is -1 after a fill and 0
    ''' after Btn_Load, and it decides pass2.
    ''' </summary>
    Dim loaded, change, Reset_Again As Integer
    Private Sub A_Venue_Filters_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    End Sub
    Private Sub A_Venue_Filters_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub
    Private Sub A_Venue_Filters_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Cleared on every load, so pass5 stays -1 only when Btn_Cancel closed the dialog.
            pass5 = 0
            If loaded = 0 Then
                New_Booking_Filter_Added = 0
                Change_To_Arial_10_Font(Room_list)
                Load_Venue_Event(Event_List)
                Load_Venue_Administrator(Administrator_List, -1)
                Load_Venue_Room(Room_list)
                ' Every room starts checked, and Btn_Load treats that as no room filter.
                For i = 0 To Room_list.Items.Count - 1
                    Room_list.SetItemChecked(i, True)
                Next i
                change = 0
                Reset_Again = -1
            Else
                ' New_Booking_Filter_Added is compared with True, which is -1 as an Integer.
                If New_Booking_Filter_Added = True Then          ' if reloading filters after adding new venue project then reload filter with new items only 
                    New_Booking_Filter_Added = 0
                    Change_To_Arial_10_Font(Room_list)
                    Update_Setups_If_Changed_Happened()
                    change = 0
                    Reset_Again = -1
                End If
            End If

        Catch ex As Exception
            Dim ErrorString As String = ""
            err("Venue filters Load", ex, ErrorString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Checked room ids are parked in Global_listbox before the room list is rebuilt, and rooms
    ''' whose id matches are checked again. Example: rooms 4 and 7 were checked and the query
    ''' returns 4, 7 and 9, so 4 and 7 are checked and 9 is left unchecked. Rooms missing from the
    ''' query simply vanish.
    ''' </summary>
    Sub Update_Setups_If_Changed_Happened()
        Dim current_ad As String
        Dim current_ad_id As Integer
        ' remove row if room setup deleted 
        Global_listbox.Items.Clear()
        For i = 0 To Room_list.Items.Count - 1                                       ' move checked rooms to global list box control on form main 
            If Room_list.GetItemChecked(i) = True Then
                Global_listbox.Items.Add(ListItemD(Room_list, i))               ' save record id value if item has not been removed from rec number 
            End If
        Next i
        Room_list.Items.Clear()
        OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ListBuild(Room_list, ViewSV("Room_Name", i), ViewSV("Room_Id", i))
        Next
        For i = 0 To Room_list.Items.Count - 1             ' check exisitin setups in list if not already checked 
            For i1 = 0 To Global_listbox.Items.Count - 1
                ' Val turns the parked item back into a number for the id comparison.
                If ListItemD(Room_list, i) = Val(Global_listbox.Items(i1)) Then
                    Room_list.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Next

        'remove if updated 
        current_ad = Event_List.Text
        ' The typed or chosen event text is saved before clearing and written back afterwards, so
        ' it survives even when no rebuilt item matches it.
        Event_List.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Event_List, ViewSV("Event_Name", i), ViewSV("Event_Id", i))
        Next
        Event_List.Text = current_ad

        'remove if updated 
        current_ad_id = -1
        If Administrator_List.SelectedIndex > -1 Then
            current_ad_id = ComboItemD(Administrator_List, -1)
        End If
        Administrator_List.Items.Clear()
        ' Index 0 is the placeholder with id 0. Choosing it resets the selection to -1 in
        ' Administrator_List_SelectedIndexChanged.
        ComboBuild(Administrator_List, "No Selection", 0)
        OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Administrator_List, ViewSV("Administrator_Name", i), ViewSV("Administrator_Id", i))
        Next
        ' If the earlier administrator id is no longer returned, nothing is selected. Any error
        ' while reselecting is swallowed.
        Try
            If current_ad_id > -1 Then
                For i = 0 To Administrator_List.Items.Count - 1
                    If ComboItemD(Administrator_List, i) = current_ad_id Then
                        Administrator_List.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Dim found_room As Integer
        ' At least one checked room is required, because loading with none would show nothing.
        If Room_list.CheckedItems.Count = 0 Then
            MsgBox("Please select a room before loading in records", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' found_room starts at 0. Any unchecked room, any event text or any chosen administrator
        ' makes it -1, which turns the filter bar on.
        For i = 0 To Room_list.Items.Count - 1
            If Room_list.GetItemChecked(i) = False Then
                found_room = -1
                Exit For
                ' turn filer bar on        
            End If
        Next
        If Len(Trim(Event_List.Text)) > 0 Then
            found_room = -1
        End If
        If Administrator_List.SelectedIndex > -1 Then
            found_room = -1
        End If

        If found_room = -1 Then
            Venue_Booking_Filters_Active = -1
        Else
            Venue_Booking_Filters_Active = 0
        End If
        ' pass2 is -1 only when the lists were filled or rebuilt since the last Btn_Load, because
        ' Reset_Again is then cleared.
        If Reset_Again = -1 Then
            pass2 = -1
        Else
            pass2 = 0
        End If
        Reset_Again = 0
        change = 0
        Me.Close()
    End Sub
    Private Sub Administrator_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Administrator_List.SelectedIndexChanged
        ' Choosing the "No Selection" placeholder clears the selection, so Btn_Load sees no
        ' administrator filter. The reset raises this event again with index -1, which only sets
        ' change.
        If Administrator_List.SelectedIndex = 0 Then
            Administrator_List.SelectedIndex = -1
        End If
        change = -1
    End Sub
    Private Sub A_Venue_Filters_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = True
        change = 0
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the check state changes, so change is flagged without reading the new
    ''' state.
    ''' </summary>
    Private Sub Room_list_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Room_list.ItemCheck
        change = -1
    End Sub
    Private Sub Room_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Room_list.SelectedIndexChanged
    End Sub
    Private Sub event_P_Match_CheckedChanged(sender As Object, e As EventArgs) Handles event_P_Match.CheckedChanged
        change = -1
    End Sub
    Private Sub event_F_match_CheckedChanged(sender As Object, e As EventArgs) Handles event_F_match.CheckedChanged
        change = -1
    End Sub
    Private Sub Event_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Event_List.SelectedIndexChanged
        change = -1
    End Sub
    Private Sub Btn_Clear_Click(sender As Object, e As EventArgs) Handles Btn_Clear.Click
        ' Checking every room, choosing event_P_Match, and clearing the event and administrator
        ' puts the form back in the state that Btn_Load counts as no filter.
        For i = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(i, True)
        Next i
        event_P_Match.Checked = True
        Event_List.Text = ""
        Administrator_List.SelectedIndex = -1
        MsgBox("Filters Now Cleared", MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        For i = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(i, True)
        Next i
    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        ' Leaving every room unchecked makes Btn_Load refuse until at least one room is checked.
        For i = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(i, False)
        Next i
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' pass5 = -1 tells the caller the dialog was cancelled, and the filter flags are left
        ' untouched.
        pass5 = -1
        Me.Close()
    End Sub

End Class
