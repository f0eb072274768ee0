''' <summary>
''' Collects room, event, administrator and alert filters for a monthly booking view and reports the
''' outcome through shared flags when the form closes. On the first Load it fills the three lists
''' and checks every room. On later Loads it rebuilds the lists from the current project's queries,
''' keeping the earlier choices, but only when New_Booking_Filter_Monthly_Added is -1. Any filter
''' edit sets change to -1, and Reset_Again marks that the lists were just built. Btn_Load_Click
''' copies these into pass1 and pass2 before closing, while Cancel sets only pass5.
''' </summary>
Public Class Venue_Month_Filters
    ''' <summary>
    ''' Set to -1 only by the Shown handler, so the full setup runs only on the first Load of this
    ''' instance and later Loads take the refresh branch.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' -1 once a filter is edited; Load and Shown clear it so that checking rooms during setup does
    ''' not count as a user edit.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' -1 after the lists are built or rebuilt in Load, and 0 after a Load click; Btn_Load_Click
    ''' passes it on as pass2.
    ''' </summary>
    Dim Reset_Again As Integer
    Private Sub A_Venue_Filters_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub A_Venue_Filters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Cleared on every Load and set to -1 only by Cancel, so it shows whether the last
            ' close was a cancel.
            pass5 = 0
            If loaded = 0 Then
                New_Booking_Filter_Monthly_Added = 0
                Change_To_Arial_10_Font(Room_list)
                Load_Venue_Event(Event_List)
                Load_Venue_Administrator(Administrator_List, -1)
                Load_Venue_Room(Room_list)
                For r = 0 To Room_list.Items.Count - 1
                    Room_list.SetItemChecked(r, True)
                Next
                ' Checking the rooms above raised ItemCheck and set change, so it is reset here.
                change = 0
                Reset_Again = -1
            Else
                If New_Booking_Filter_Monthly_Added = -1 Then
                    New_Booking_Filter_Monthly_Added = 0
                    Change_To_Arial_10_Font(Room_list)
                    Update_Setups_If_Changed_Happened()
                    change = 0
                    Reset_Again = -1
                End If
            End If

        Catch ex As Exception
            Err("Monthly filters Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the room, event and administrator lists for Venue_Booking_Project_Id while carrying
    ''' over the checked rooms, the event text and the chosen administrator.
    ''' </summary>
    Sub Update_Setups_If_Changed_Happened()
        '------------------------
        'update room list excluding deleted setups
        'We have to merge any new setups into the existing and honor the selected/unselected of the previous make room remain unchanged on the new list
        '------------------------
        Global_listbox.Items.Clear()
        ' Stores the ListItemD value of each checked room before the list is emptied. Unchecked
        ' rooms are not stored, so a room that is new in the query result starts unchecked.
        For I = 0 To Room_list.Items.Count - 1
            If Room_list.GetItemChecked(I) = True Then
                Global_listbox.Items.Add(ListItemD(Room_list, I))
            End If
        Next
        Room_list.Items.Clear()
        OpenSV("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ListBuild(Room_list, ViewSV("Room_Name", i), ViewSV("Room_Id", i))
        Next
        ' Rechecks each rebuilt room whose value matches a stored one. The first match ends the
        ' inner loop.
        For n = 0 To Room_list.Items.Count - 1
            For o = 0 To Global_listbox.Items.Count - 1
                If ListItemD(Room_list, n) = Val(Global_listbox.Items(o)) Then
                    Room_list.SetItemChecked(n, True)
                    Exit For
                End If
            Next
        Next
        '------------------------
        'update Event list excluding deleted setups
        '------------------------
        Dim Event_Name As String = Event_List.Text
        Event_List.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Event_List, ViewSV("Event_Name", i), ViewSV("Event_Id", i))
        Next
        ' Puts back the event text captured before the list was cleared.
        Event_List.Text = Event_Name

        '------------------------
        'update Administrator list excluding deleted setups
        '------------------------
        Dim Previous_Administrator As Integer = -1
        ' Previous_Administrator stays -1 when nothing is selected, and that skips the reselect
        ' loop below.
        If Administrator_List.SelectedIndex > -1 Then
            Previous_Administrator = CInt(ComboItemD(Administrator_List, -1))
        End If
        Administrator_List.Items.Clear()

        ' 'No Selection' sits at index 0 with value 0. The SelectedIndexChanged handler turns
        ' choosing it back into no selection.
        ComboBuild(Administrator_List, "No Selection", 0)
        OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & Venue_Booking_Project_Id & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Administrator_List, ViewSV("Administrator_Name", i), ViewSV("Administrator_Id", i))
        Next
        Try
            If Previous_Administrator > -1 Then
                For L = 0 To Administrator_List.Items.Count - 1
                    If ComboItemD(Administrator_List, L) = Previous_Administrator Then
                        Administrator_List.SelectedIndex = L
                        ' Stops at the first item whose value matches the previous administrator.
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        '-----------------------------
        'Check if filters are being used
        '-----------------------------
        If Room_list.CheckedItems.Count = 0 Then
            MsgBox("Please select a room before loading in records", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Event_String becomes -1 when any filter narrows the view: a room is left unchecked, the
        ' event text is not blank, an administrator is chosen, or the alert box is ticked. With
        ' all rooms checked and nothing else set, the filters count as inactive.
        Dim Event_String As Integer = 0
        For r = 0 To Room_list.Items.Count - 1
            If Room_list.GetItemChecked(r) = False Then
                Event_String = -1
                Exit For
            End If
        Next
        If Len(Trim(Event_List.Text)) > 0 Then
            Event_String = -1
        End If
        If Administrator_List.SelectedIndex > -1 Then
            Event_String = -1
        End If
        If Alert_Reminder.Checked = True Then
            Event_String = -1
        End If
        If Event_String = -1 Then
            Venue_Booking_Monthly_Filters_Active = -1
        Else
            Venue_Booking_Monthly_Filters_Active = 0
        End If
        ' Hands the form's flags to pass2 and pass1, then clears them before closing.
        If Reset_Again = -1 Then
            pass2 = -1
        Else
            pass2 = 0
        End If
        If change = -1 Then
            pass1 = -1
        Else
            pass1 = 0
        End If
        Reset_Again = 0
        change = 0
        Me.Close()
    End Sub

    Private Sub Administrator_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Administrator_List.SelectedIndexChanged
        ' Setting the index to -1 raises this handler again, and both passes set change.
        If Administrator_List.SelectedIndex = 0 Then
            Administrator_List.SelectedIndex = -1
        End If
        change = -1
    End Sub
    Private Sub A_Venue_Filters_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown comes after Load, so any change raised while the lists were filled is discarded
        ' here.
        loaded = -1
        change = 0
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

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
    ''' <summary>
    ''' Restores the state that Btn_Load_Click counts as inactive: all rooms checked, blank event
    ''' text, no administrator and no alert. The handlers fired by these settings mark change.
    ''' </summary>
    Private Sub Btn_Clear_Click(sender As Object, e As EventArgs) Handles Btn_Clear.Click
        For I = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(I, True)
        Next
        event_P_Match.Checked = True
        Event_List.Text = ""
        Administrator_List.SelectedIndex = -1
        Alert_Reminder.Checked = False
        MsgBox("Filters Now Cleared", MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        For I = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(I, True)
        Next
    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        For I = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(I, False)
        Next
    End Sub

    ''' <summary>
    ''' Only pass5 is set; pass1, pass2 and Venue_Booking_Monthly_Filters_Active keep their earlier
    ''' values.
    ''' </summary>
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass5 = -1
        Me.Close()
    End Sub
End Class
