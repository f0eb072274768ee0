''' <summary>
''' Lets the user keep a list of roster events and a checked list of duties, choose which duties
''' belong to each event, and set per-pair options. These options live in the hidden Roster_Store
''' grid, one row per event/duty pair. Cells 0 and 1 hold the event and duty ids, 2–12 the option
''' values and 13 the frequency start. load_Roster fills the lists and grid from the database. The
''' event handlers edit only the lists and the grid, raising the Change flag. Save_Roster, called
''' from FormClosing, writes everything back to three tables and, when Cloud_Active is set, queues
''' cloud update messages. Several Integer flags (-1 on, 0 off) stop handlers from reacting while
''' the code itself changes controls.
''' </summary>
Public Class Roster_Setup

    ''' <summary>
    ''' Set to -1 by Button2 so FormClosing closes without calling Save_Roster; Roster_Setup_Load
    ''' resets it to 0.
    ''' </summary>
    Dim cancel As Integer
    ''' <summary>
    ''' While -1, Duties_ItemCheck and the detail refresh in Duties_SelectedIndexChanged do nothing.
    ''' This lets code tick or untick duties in bulk without adding, blanking or showing grid rows.
    ''' </summary>
    Dim loading_new_project As Integer

    ''' <summary>
    ''' Saving happens here, on close. A failed save cancels the close so the user can correct the
    ''' data. Network unlocking and disposal run only once the close goes ahead.
    ''' </summary>
    Private Sub Roster_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' When evaluation is -1, pending edits are announced as unsaveable and then discarded
            ' by clearing Change, so the save block below is skipped.
            If evaluation = -1 Then
                If Change = -1 Then
                    MsgBox("Unable to Save new information while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                End If
                Change = 0
            End If

            ' Saves only when something was edited and the close did not come from Button2. A -1
            ' from Save_Roster (an event with no ticked duty) sets e.Cancel and returns before
            ' Dispose.
            If Change = -1 And cancel = 0 Then
                If Save_Roster() = -1 Then
                    e.Cancel = True
                    Return
                End If
            End If

            ' Runs for every close that is not cancelled, including a cancel close or an
            ' evaluation close, so unlock_area(7) is paired with the form's lifetime rather than
            ' with a successful save.
            If Network = -1 Then
                unlock_area(7)
            End If
            Me.Dispose()
        Catch ex As Exception
            err("Roster Save Setup", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 when nothing was written (validation failure or evaluation mode) and 0 after a
    ''' full save. The steps run in order: events in tbl_roster_project, then duties in
    ''' tbl_roster_master_duty, then the event/duty rows in tbl_roster_duty. The first two steps
    ''' swap the temporary negative ids of new list items for real ids. They also rewrite those ids
    ''' in grid cells 0 and 1, so the tbl_roster_duty step can match grid rows against list ids.
    ''' </summary>
    Function Save_Roster() As Integer
        Dim Roster_Project_id As Integer
        Dim Cloud_Roster_Project As String
        Dim Cloud_Roster_Project_id As String
        Dim Cloud_Roster_Project_pos As String
        Dim Cloud_Roster_Project_id_deleted As String
        Dim Max_Records As Integer
        Dim New_Record As Integer
        Dim Description As String
        Dim Record_Found As Integer
        Dim Move_Listbox_Item As Integer
        Dim Move_Listbox_Item_Store_stop As Integer
        Dim Move_Listbox_Item_Store_Stop_Row As Integer
        Dim ID_Move As Integer
        Dim ID_Move_Desc As String
        Dim Master_Duty_ID As Integer
        Dim ID_Old As Integer
        Dim Move_Listbox_Item_Store As Integer
        Dim Combo_Select As Integer
        Dim Roster_Project_Check As Integer
        Dim Roster_Project_Check_id As Integer
        Dim Find_View As Integer
        Dim Description_List_Box_D2 As String
        Dim Cloud_Master_Duty As String
        Dim Cloud_Master_Duty_id As String
        Dim Cloud_Master_Duty_pos As String
        Dim Cloud_Master_Duty_id_deleted As String
        Dim Find_View_D2 As Integer
        Dim Description_List_Box_D3 As String
        Dim Description_Cham_D2 As String

        ' Every event must have at least one grid row whose cell 0 holds its id. A row blanked by
        ' unticking or deleting reads as 0 through Val, so it no longer counts for its event. The
        ' first event that fails is selected in the list and the save stops before any table is
        ' touched.
        For Roster_Project_Check = 0 To Roster_Project.Items.Count - 1
            Roster_Project_Check_id = CInt(ListItemD(Roster_Project, Roster_Project_Check))
            Record_Found = 0
            For Move_Listbox_Item_Store_stop = 0 To Roster_Store.Rows.Count - 1
                Move_Listbox_Item_Store_Stop_Row = CInt(Val(Roster_Store.Rows(Move_Listbox_Item_Store_stop).Cells(0).Value))
                If Val(Roster_Store.Rows(Move_Listbox_Item_Store_stop).Cells(0).Value) = Roster_Project_Check_id Then
                    Record_Found = -1
                    Exit For
                End If
            Next Move_Listbox_Item_Store_stop
            ' Record_Found stays 0 only when the inner loop scanned every grid row without a
            ' match.
            If Record_Found = 0 Then
                MsgBox("You have a Roster Event which does not have any duties attached to it, either add at least one duty or remove the roster event, roster duties need to be ticked to be attached to a roster event.", MsgBoxStyle.Information, Pc)
                Roster_Project.SelectedIndex = Roster_Project_Check
                Return -1
            End If
        Next Roster_Project_Check

        ' Returns -1 without writing when evaluation is 1, whether or not there are pending
        ' changes; only the message depends on Change.
        If evaluation = 1 Then
            If Change = -1 Then
                Combo_Select = MsgBox("Unable to Save new information while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Save_Roster = -1
            Else
                Save_Roster = -1
            End If
            Exit Function
        End If

        ' Existing event rows are handled first. Each database row is kept and renamed/renumbered
        ' if its id is still in Roster_Project, and deleted otherwise. New events with negative
        ' ids have no database row yet and are added by the next loop.
        OpenSE("tbl_roster_project")

        Cloud_Roster_Project = ""
        Cloud_Roster_Project_id = ""
        Cloud_Roster_Project_pos = ""
        Cloud_Roster_Project_id_deleted = ""
        ' MaxRowSE is used as the last row index, so the loop below runs from 0 to Max_Records
        ' inclusive.
        Max_Records = MaxRowSE

        For Roster_Project_Check = 0 To Max_Records
            Record_Found = 0
            Roster_Project_id = ViewSE("roster_project_id", Roster_Project_Check)
            For Find_View = 0 To Roster_Project.Items.Count - 1
                If Roster_Project_id = ListItemD(Roster_Project, Find_View) Then
                    Description_List_Box_D2 = ListDesc(Roster_Project, Find_View)
                    ' Name and position are copied from the list on every save, so a rename or an
                    ' up/down move in the list reaches the database. position1 is 1-based: list
                    ' index 0 is stored as 1.
                    EditSE("roster_project", Roster_Project_Check, Description_List_Box_D2)
                    EditSE("position1", Roster_Project_Check, Find_View + 1)

                    ' The three cloud strings are built in step so item n of each refers to the
                    ' same event. For events "A" (id 5, index 0) and "B" (id 9, index 1), they
                    ' become "A"&Chr(179)&"B", "5#9" and "1#2".
                    If Cloud_Active = -1 Then
                        If Len(Cloud_Roster_Project) = 0 Then
                            Cloud_Roster_Project = Description_List_Box_D2
                            Cloud_Roster_Project_id = Roster_Project_id
                            Cloud_Roster_Project_pos = Find_View + 1
                        Else
                            Cloud_Roster_Project = Cloud_Roster_Project & Chr(179) & Description_List_Box_D2
                            Cloud_Roster_Project_id = Cloud_Roster_Project_id & "#" & Roster_Project_id
                            Cloud_Roster_Project_pos = Cloud_Roster_Project_pos & "#" & Find_View + 1
                        End If
                    End If

                    Record_Found = -1

                    Exit For
                End If
            Next Find_View
            ' No list item carries this row's id, so the event was deleted in the form. Its id is
            ' queued for the cloud delete message before the row is removed.
            If Record_Found = 0 Then
                If Cloud_Active = -1 Then
                    If Len(Cloud_Roster_Project_id_deleted) = 0 Then
                        Cloud_Roster_Project_id_deleted = Roster_Project_id
                    Else
                        Cloud_Roster_Project_id_deleted = Cloud_Roster_Project_id_deleted & "#" & Roster_Project_id
                    End If
                End If
                DeleteRowSE(Roster_Project_Check)
            End If
        Next Roster_Project_Check

        ' Updates and deletions go out as separate messages, each only when its list is non-empty.
        ' Fields within a message are separated by "☺".
        If Cloud_Active = -1 Then
            If Len(Cloud_Roster_Project) > 0 Then
                Create_Cloud_Roster_Record_Update("45☺" & Cloud_Roster_Project_id & "☺" & Cloud_Roster_Project & "☺" & Cloud_Roster_Project_pos)
            End If
            If Len(Cloud_Roster_Project_id_deleted) > 0 Then
                Create_Cloud_Roster_Record_Update("46☺" & Cloud_Roster_Project_id_deleted)
            End If
        End If

        Cloud_Roster_Project = ""
        Cloud_Roster_Project_id = ""
        Cloud_Roster_Project_pos = ""

        ' A negative id marks an event added in this session (Roster_In_KeyDown gives out -1, -2,
        ' …). Existing events were already handled above, so only these need a new row.
        For Roster_Project_Check = 0 To Roster_Project.Items.Count - 1
            If ListItemD(Roster_Project, Roster_Project_Check) < 0 Then
                ' get_unique_id fills New_Record and returns -1 on success. When it does not, the
                ' event is skipped and keeps its negative id in both the list and the grid.
                If get_unique_id(New_Record, 23) = -1 Then

                    AddRowSE()

                    Description = Roster_Project.Items(Roster_Project_Check).ToString()
                    RowDataSE("Roster_Project", Description)
                    RowDataSE("position1", Roster_Project_Check + 1)
                    RowDataSE("roster_project_id", New_Record)
                    UpdateRowSE()

                    If Cloud_Active = -1 Then
                        If Len(Cloud_Roster_Project) = 0 Then
                            Cloud_Roster_Project = Description
                            Cloud_Roster_Project_id = New_Record
                            Cloud_Roster_Project_pos = Roster_Project_Check + 1
                        Else
                            Cloud_Roster_Project = Cloud_Roster_Project & Chr(179) & Description
                            Cloud_Roster_Project_id = Cloud_Roster_Project_id & "#" & New_Record
                            Cloud_Roster_Project_pos = Cloud_Roster_Project_pos & "#" & Roster_Project_Check + 1
                        End If
                    End If

                    ' The temporary id is captured before the list item is replaced, because the
                    ' grid rows still carry it and are rewritten by the loop after the
                    ' replacement.
                    Move_Listbox_Item = CInt(ListItemD(Roster_Project, Roster_Project_Check))
                    ID_Move_Desc = Roster_Project.Items(Roster_Project_Check).ToString()

                    Roster_Project.SelectedIndex = Roster_Project_Check

                    Move_Listbox_Item_Store = Roster_Project.SelectedIndex
                    Master_Duty_ID = New_Record
                    ' Replaces the item in place with one that carries the real id. For [A,B,C] at
                    ' index 1 the steps give [A,C], then [A,C,B'], then [A,B',C,B'] after the
                    ' insert, and finally [A,B',C] once the trailing copy, the last item, is
                    ' removed (Mono's ListBox keeps the selected index where it was on an insert).
                    Roster_Project.Items.RemoveAt(Roster_Project.SelectedIndex)
                    Roster_Project.Items.Add(New Common_ListItem.ItemData(ID_Move_Desc, Master_Duty_ID))
                    Roster_Project.SelectedIndex = Roster_Project.Items.Count - 1
                    Roster_Project.Items.Insert(Move_Listbox_Item_Store, Roster_Project.SelectedItem)
                    Roster_Project.Items.RemoveAt(Roster_Project.Items.Count - 1)

                    ' Every grid row of the new event is moved from the temporary id to the real
                    ' one. Without this, the tbl_roster_duty step would find no grid rows for the
                    ' event, and the final delete pass would keep nothing for it.
                    For Move_Listbox_Item_Store_Stop_Row = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(0).Value) = Move_Listbox_Item Then
                            Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(0).Value = New_Record
                        End If
                    Next Move_Listbox_Item_Store_Stop_Row
                End If
            End If
        Next Roster_Project_Check

        ' Commits the event table before it is closed by opening tbl_roster_master_duty.
        SaveSE()

        ' The message for newly added events is sent only after SaveSE, and carries the real ids
        ' from get_unique_id.
        If Cloud_Active = -1 Then
            If Len(Cloud_Roster_Project) > 0 Then
                Create_Cloud_Roster_Record_Update("47☺" & Cloud_Roster_Project_id & "☺" & Cloud_Roster_Project & "☺" & Cloud_Roster_Project_pos)
            End If
        End If

        Cloud_Master_Duty = ""
        Cloud_Master_Duty_id = ""
        Cloud_Master_Duty_pos = ""
        Cloud_Master_Duty_id_deleted = ""

        ' Same update/delete then add sequence as for events, applied to the Duties list and
        ' tbl_roster_master_duty, with grid cell 1 as the id column.
        OpenSE("tbl_roster_master_duty")

        Max_Records = MaxRowSE

        ' Each database duty still present in Duties gets its current name and 1-based list
        ' position; one no longer present is queued for the cloud delete message and removed.
        For Roster_Project_Check = 0 To Max_Records
            Record_Found = 0
            Master_Duty_ID = ViewSE("master_duty_id", Roster_Project_Check)
            For Find_View_D2 = 0 To Duties.Items.Count - 1
                If Master_Duty_ID = ListItemD(Duties, Find_View_D2) Then
                    Description_List_Box_D3 = ListDesc(Duties, Find_View_D2)
                    EditSE("master_duty", Roster_Project_Check, Description_List_Box_D3)
                    EditSE("position1", Roster_Project_Check, Find_View_D2 + 1)

                    If Cloud_Active = -1 Then
                        If Len(Cloud_Master_Duty) = 0 Then
                            Cloud_Master_Duty = Description_List_Box_D3
                            Cloud_Master_Duty_id = Master_Duty_ID
                            Cloud_Master_Duty_pos = Find_View_D2 + 1
                        Else
                            Cloud_Master_Duty = Cloud_Master_Duty & Chr(179) & Description_List_Box_D3
                            Cloud_Master_Duty_id = Cloud_Master_Duty_id & "#" & Master_Duty_ID
                            Cloud_Master_Duty_pos = Cloud_Master_Duty_pos & "#" & Find_View_D2 + 1
                        End If
                    End If

                    Record_Found = -1

                    Exit For
                End If
            Next Find_View_D2
            If Record_Found = 0 Then
                If Cloud_Active = -1 Then
                    If Len(Cloud_Master_Duty_id_deleted) = 0 Then
                        Cloud_Master_Duty_id_deleted = Master_Duty_ID
                    Else
                        Cloud_Master_Duty_id_deleted = Cloud_Master_Duty_id_deleted & "#" & Master_Duty_ID
                    End If
                End If
                DeleteRowSE(Roster_Project_Check)
            End If
        Next Roster_Project_Check

        If Cloud_Active = -1 Then
            If Len(Cloud_Master_Duty) > 0 Then
                Create_Cloud_Roster_Record_Update("48☺" & Cloud_Master_Duty_id & "☺" & Cloud_Master_Duty & "☺" & Cloud_Master_Duty_pos)
            End If
            If Len(Cloud_Master_Duty_id_deleted) > 0 Then
                Create_Cloud_Roster_Record_Update("49☺" & Cloud_Master_Duty_id_deleted)
            End If
        End If

        Cloud_Master_Duty = ""
        Cloud_Master_Duty_id = ""
        Cloud_Master_Duty_pos = ""

        ' New duties carry negative ids from Duties_in_KeyDown; each gets a real id (get_unique_id
        ' with 28), a database row, a replaced list item and rewritten grid cells.
        For Roster_Project_Check = 0 To Duties.Items.Count - 1
            If ListItemD(Duties, Roster_Project_Check) < 0 Then
                If get_unique_id(New_Record, 28) = -1 Then

                    AddRowSE()

                    Description = Duties.Items(Roster_Project_Check).ToString()
                    RowDataSE("master_duty", Description)
                    RowDataSE("position1", Roster_Project_Check + 1)
                    RowDataSE("master_duty_id", New_Record)
                    UpdateRowSE()

                    If Cloud_Active = -1 Then
                        If Len(Cloud_Master_Duty) = 0 Then
                            Cloud_Master_Duty = Description
                            Cloud_Master_Duty_id = New_Record
                            Cloud_Master_Duty_pos = Roster_Project_Check + 1
                        Else
                            Cloud_Master_Duty = Cloud_Master_Duty & Chr(179) & Description
                            Cloud_Master_Duty_id = Cloud_Master_Duty_id & "#" & New_Record
                            Cloud_Master_Duty_pos = Cloud_Master_Duty_pos & "#" & Roster_Project_Check + 1
                        End If
                    End If

                    Move_Listbox_Item = CInt(ListItemD(Duties, Roster_Project_Check))
                    ID_Move_Desc = Duties.Items(Roster_Project_Check).ToString()

                    Duties.SelectedIndex = Roster_Project_Check

                    Move_Listbox_Item_Store = Duties.SelectedIndex
                    Master_Duty_ID = New_Record
                    Duties.Items.RemoveAt(Duties.SelectedIndex)
                    Duties.Items.Add(New Common_ListItem.ItemData(ID_Move_Desc, Master_Duty_ID))
                    Duties.SelectedIndex = Duties.Items.Count - 1
                    Duties.Items.Insert(Move_Listbox_Item_Store, Duties.SelectedItem)
                    Duties.Items.RemoveAt(Duties.Items.Count - 1)

                    ' Only cell 1 is rewritten here, so a grid row's event id in cell 0 is
                    ' untouched when its duty gets a real id.
                    For Move_Listbox_Item_Store_Stop_Row = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(1).Value) = Move_Listbox_Item Then
                            Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(1).Value = New_Record
                        End If
                    Next Move_Listbox_Item_Store_Stop_Row
                End If
            End If
        Next Roster_Project_Check

        SaveSE()

        If Cloud_Active = -1 Then
            If Len(Cloud_Master_Duty) > 0 Then
                Create_Cloud_Roster_Record_Update("50☺" & Cloud_Master_Duty_id & "☺" & Cloud_Master_Duty & "☺" & Cloud_Master_Duty_pos)
            End If
        End If

        ' tbl_roster_duty holds one row per event/duty pair with the options from the grid.
        OpenSE("tbl_roster_duty")

        OpenSE("tbl_roster_duty")

        ' Walks events in list order, and within each event the duties in Duties order, so the
        ' position1 counter follows the duty list order. Only pairs that have a grid row are
        ' written.
        For ID_Old = 0 To Roster_Project.Items.Count - 1
            Roster_Project_id = CInt(ListItemD(Roster_Project, ID_Old))
            ' position1 restarts at 1 for each event and rises by one per attached duty that gets
            ' written. An event with ticked duties at Duties indexes 0 and 3 stores positions 1
            ' and 2.
            Move_Listbox_Item_Store_stop = 1
            For ID_Move = 0 To Duties.Items.Count - 1
                Master_Duty_ID = CInt(ListItemD(Duties, ID_Move))
                ' A blanked grid row (cells set to "") reads as 0 through Val and matches no pair
                ' here, so unticked or deleted pairs are not written.
                For Move_Listbox_Item_Store_Stop_Row = 0 To Roster_Store.Rows.Count - 1
                    Move_Listbox_Item_Store = CInt(Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(1).Value))
                    If Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(1).Value) = Master_Duty_ID Then
                        Record_Found = 0
                        For Find_View = 0 To MaxRowSE
                            ' An existing database row is recognised by its event and duty ids
                            ' together. When found, it is updated in place rather than re-added.
                            If ViewSE("roster_project_id", Find_View) = Roster_Project_id AndAlso ViewSE("master_duty_id", Find_View) = Master_Duty_ID Then
                                EditSE("duty", Find_View, Duties.Items(ID_Move).ToString())
                                ' The grid keeps combo indexes and the table keeps 1-based values:
                                ' duty_m index 2 (showing 3) is stored as max_people 3. max_team,
                                ' Frequency and p_day use the same +1; pattern_pos and the five
                                ' flags are stored as they are.
                                EditSE("max_people", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(2).Value) + 1)
                                EditSE("max_team", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(3).Value) + 1)
                                EditSE("Frequency", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(5).Value) + 1)
                                If Len(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(13).Value) > 0 Then
                                    EditSE("frequency_start", Find_View, Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(13).Value)
                                Else
                                    EditSE("frequency_start", Find_View, "")
                                End If
                                ' The counter is written even when the pair is not new, so
                                ' reordering duties renumbers existing rows.
                                EditSE("position1", Find_View, Move_Listbox_Item_Store_stop)
                                EditSE("pattern_pos", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(6).Value))
                                EditSE("one", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(7).Value))
                                EditSE("two", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(8).Value))
                                EditSE("three", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(9).Value))
                                EditSE("four", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(10).Value))
                                EditSE("five", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(11).Value))
                                EditSE("p_day", Find_View, Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(12).Value) + 1)
                                Record_Found = -1

                                ' The cloud message carries the pair, the duty name, its position,
                                ' and all 14 grid cells of the row joined with Chr(179).
                                If Cloud_Active = -1 Then
                                    Description_Cham_D2 = ""

                                    For Find_View_D2 = 0 To 13
                                        If Len(Description_Cham_D2) = 0 Then
                                            Description_Cham_D2 = Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(Find_View_D2).Value
                                        Else
                                            Description_Cham_D2 = Description_Cham_D2 & Chr(179) & Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(Find_View_D2).Value
                                        End If
                                    Next Find_View_D2

                                    ' The counter is advanced only after its value has been sent,
                                    ' so the message and the database row carry the same position.
                                    Create_Cloud_Roster_Record_Update("51☺" & Roster_Project_id & "☺" & Master_Duty_ID & "☺" & Duties.Items(ID_Move).ToString() & "☺" & Move_Listbox_Item_Store_stop & "☺" & Description_Cham_D2)
                                End If
                                Move_Listbox_Item_Store_stop = Move_Listbox_Item_Store_stop + 1
                                Exit For
                            End If
                        Next Find_View
                        ' No database row matched the pair, so the duty was ticked for this event
                        ' in this session. A new row needs its own id from get_unique_id with 24.
                        If Record_Found = 0 Then
                            ' When no id is obtained, nothing is added and the counter is not
                            ' advanced for this pair.
                            If get_unique_id(New_Record, 24) = -1 Then
                                AddRowSE()
                                RowDataSE("duty", Duties.Items(ID_Move).ToString())
                                RowDataSE("position1", Move_Listbox_Item_Store_stop)
                                RowDataSE("duty_id", New_Record)
                                RowDataSE("master_duty_id", Master_Duty_ID)
                                RowDataSE("roster_project_id", Roster_Project_id)

                                RowDataSE("max_people", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(2).Value) + 1)
                                RowDataSE("max_team", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(3).Value) + 1)
                                RowDataSE("Frequency", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(5).Value) + 1)
                                If Len(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(13).Value) > 0 Then
                                    RowDataSE("frequency_start", Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(13).Value)
                                Else
                                    RowDataSE("frequency_start", "")
                                End If
                                RowDataSE("pattern_pos", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(6).Value))
                                RowDataSE("one", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(7).Value))
                                RowDataSE("two", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(8).Value))
                                RowDataSE("three", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(9).Value))
                                RowDataSE("four", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(10).Value))
                                RowDataSE("five", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(11).Value))
                                RowDataSE("p_day", Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(12).Value) + 1)
                                UpdateRowSE()

                                If Cloud_Active = -1 Then
                                    Description_Cham_D2 = ""
                                    For Find_View_D2 = 0 To 13
                                        If Len(Description_Cham_D2) = 0 Then
                                            Description_Cham_D2 = Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(Find_View_D2).Value
                                        Else
                                            Description_Cham_D2 = Description_Cham_D2 & Chr(179) & Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(Find_View_D2).Value
                                        End If
                                    Next Find_View_D2

                                    ' Unlike the update message above, this one also carries the
                                    ' newly issued row id.
                                    Create_Cloud_Roster_Record_Update("52☺" & Roster_Project_id & "☺" & Master_Duty_ID & "☺" & New_Record & "☺" & Duties.Items(ID_Move).ToString() & "☺" & Move_Listbox_Item_Store_stop & "☺" & Description_Cham_D2)
                                End If
                                Move_Listbox_Item_Store_stop = Move_Listbox_Item_Store_stop + 1
                            End If
                        End If
                        ' SaveSE runs after each matching grid row, whether it was updated, added
                        ' or skipped.
                        SaveSE()
                    End If
                Next Move_Listbox_Item_Store_Stop_Row
            Next ID_Move
        Next ID_Old

        ' A database row whose event/duty pair no longer has a grid row was unticked or removed,
        ' so it is deleted.
        For Find_View = 0 To MaxRowSE
            Roster_Project_id = ViewSE("roster_project_id", Find_View)
            Master_Duty_ID = ViewSE("master_duty_id", Find_View)
            Record_Found = 0
            For Move_Listbox_Item_Store_Stop_Row = 0 To Roster_Store.Rows.Count - 1
                If Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Move_Listbox_Item_Store_Stop_Row).Cells(1).Value) = Master_Duty_ID Then
                    Record_Found = -1
                    Exit For
                End If
            Next Move_Listbox_Item_Store_Stop_Row
            If Record_Found = 0 Then
                DeleteRowSE(Find_View)
            End If
        Next Find_View
        SaveSE()

        ' Reached only after all three tables were saved.
        Save_Roster = 0
    End Function

    Private Sub Roster_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, CStr(Me.Tag))
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls. Scale_Mode_Rescale_Set
    ''' runs after, once the controls it works on exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub
    ''' <summary>
    ''' Fonts are set before load_Roster fills the two lists.
    ''' </summary>
    Private Sub Roster_Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Change_To_Arial_10_Font(Duties)
            Change_To_Arial_10_Font(Roster_Project)

            LoadHelp(Me)
            ' Change is not touched here, so loading alone does not cause a save on close.
            load_Roster()
            cancel = 0
        Catch ex As Exception
            err("Roster Load Setup", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Roster_Project and Duties with their names and ids, rebuilds one grid row per
    ''' tbl_roster_duty row, then fills the option combos. The combos must be filled before
    ''' list_box_on can set their SelectedIndex.
    ''' </summary>
    Sub load_Roster()
        Dim Old_Roster_Display_List_Box_D As Integer
        Dim Old_Roster_Display_List_Box_D2 As Integer
        Dim Old_Roster_Display_List_Box_D3 As Integer
        Dim Old_Roster_Display_List_Box_D4 As Integer
        Dim Old_Roster_Display_List_Box_D5 As Integer
        Dim Old_Roster_Display_List_Box_D6 As Integer
        Dim Old_Roster_Display_List_Box_D7 As Integer
        Dim Old_Roster_Display_List_Box_D8 As Integer
        Dim Old_Roster_Display_List_Box_D9 As Integer
        Dim Old_Roster_Display_List_Box_D10 As Integer
        Dim Old_Roster_Display_List_Box_D11 As Integer
        Dim Old_Roster_Display_List_Box_D12 As Integer
        Dim Old_Roster_Display_List_Box_D13 As String
        Dim Old_Roster_Display_List_Box_D14 As String
        Dim Old_Roster_Display_List_Box_D15 As String
        Dim Find_View_D As Integer
        Dim Find_View_D2 As Integer

        OpenSV("Qry_roster_load_project")

        ' MaxRowSV is used as the last row index, so the loop includes it.
        For Find_View_D = 0 To MaxRowSV
            ListBuild(Roster_Project, ViewSV("roster_project", Find_View_D), ViewSV("roster_project_id", Find_View_D))
        Next Find_View_D

        OpenSV("qry_load_master_duty")

        For Find_View_D = 0 To MaxRowSV
            ListBuild(Duties, ViewSV("master_duty", Find_View_D), ViewSV("master_duty_id", Find_View_D))
        Next Find_View_D

        ' Each table row becomes a grid row in the column order that Save_Roster and the option
        ' handlers use.
        OpenSV("tbl_roster_duty")

        For Find_View_D = 0 To MaxRowSV
            Old_Roster_Display_List_Box_D = CInt(ViewSV("roster_project_id", Find_View_D))
            Old_Roster_Display_List_Box_D2 = CInt(ViewSV("master_duty_id", Find_View_D))
            ' Stored 1-based values become 0-based combo indexes. max_people 3 becomes duty_m
            ' index 2, which shows "3", because duty_m lists 1 to 50. Frequency and p_day are
            ' shifted the same way.
            Old_Roster_Display_List_Box_D3 = CInt(ViewSV("max_people", Find_View_D) - 1)
            Old_Roster_Display_List_Box_D4 = CInt(ViewSV("max_team", Find_View_D) - 1)
            Old_Roster_Display_List_Box_D5 = CInt(ViewSV("Frequency", Find_View_D) - 1)
            Old_Roster_Display_List_Box_D6 = CInt(ViewSV("pattern_pos", Find_View_D))
            Old_Roster_Display_List_Box_D7 = CInt(ViewSV("one", Find_View_D))
            Old_Roster_Display_List_Box_D8 = CInt(ViewSV("two", Find_View_D))
            Old_Roster_Display_List_Box_D9 = CInt(ViewSV("three", Find_View_D))
            Old_Roster_Display_List_Box_D10 = CInt(ViewSV("four", Find_View_D))
            Old_Roster_Display_List_Box_D11 = CInt(ViewSV("five", Find_View_D))
            Old_Roster_Display_List_Box_D12 = CInt(ViewSV("p_day", Find_View_D) - 1)
            Old_Roster_Display_List_Box_D13 = CStr(ViewSV("frequency_start", Find_View_D))
            If Len(Old_Roster_Display_List_Box_D13) > 0 Then
                Old_Roster_Display_List_Box_D14 = Old_Roster_Display_List_Box_D13
            Else
                Old_Roster_Display_List_Box_D14 = ""
            End If
            ' Grid cell 4 is always loaded blank.
            Old_Roster_Display_List_Box_D15 = ""
            ' Column order is event id, duty id, people, team, blank, frequency, pattern, the five
            ' flags, day, frequency start.
            Roster_Store.Rows.Add(Old_Roster_Display_List_Box_D, Old_Roster_Display_List_Box_D2, Old_Roster_Display_List_Box_D3, Old_Roster_Display_List_Box_D4, Old_Roster_Display_List_Box_D15, Old_Roster_Display_List_Box_D5, Old_Roster_Display_List_Box_D6, Old_Roster_Display_List_Box_D7, Old_Roster_Display_List_Box_D8, Old_Roster_Display_List_Box_D9, Old_Roster_Display_List_Box_D10, Old_Roster_Display_List_Box_D11, Old_Roster_Display_List_Box_D12, Old_Roster_Display_List_Box_D14)
        Next Find_View_D

        ' duty_m shows 1–50 and teams_m 1–5, so index n means the value n+1, which is what
        ' Save_Roster stores.
        For Find_View_D2 = 1 To 50
            duty_m.Items.Add(Find_View_D2)
        Next Find_View_D2

        For Find_View_D2 = 1 To 5
            teams_m.Items.Add(Find_View_D2)
        Next Find_View_D2

        ' frequency index 0 shows "2 weeks", so an index i means i+2 weeks. Save_Roster stores
        ' i+1, so a stored Frequency of 1 is "2 weeks".
        For Find_View_D2 = 2 To 25
            frequency.Items.Add(CStr(Find_View_D2) & " weeks")
        Next Find_View_D2

        avail_day.Items.Add("Sunday")
        avail_day.Items.Add("Monday")
        avail_day.Items.Add("Tuesday")
        avail_day.Items.Add("Wednesday")
        avail_day.Items.Add("Thursday")
        avail_day.Items.Add("Friday")
        avail_day.Items.Add("Saturday")
        ' Clearing the selections leaves no event or duty selected. The SelectedIndexChanged
        ' handlers return at once for -1, so no details are shown and no edit starts.
        avail_day.SelectedIndex = -1
        Duties.SelectedIndex = -1
        Roster_Project.SelectedIndex = -1

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Focuses Roster_In and sends Enter, so the add or rename is done by Roster_In_KeyDown.
    ''' </summary>
    Private Sub Library_p_add_Click(sender As Object, e As EventArgs) Handles Roster_E_add.Click
        Roster_In.Focus()
        SendKeys.Send(Chr(13))
    End Sub

    ''' <summary>
    ''' Counters for temporary ids. Each new event or duty takes the next negative number (-1, -2,
    ''' …), which marks it as unsaved for Save_Roster and keeps it distinct from other new items
    ''' until real ids are issued.
    ''' </summary>
    Dim new_roster, new_duty As Integer
    ''' <summary>
    ''' Enter in Roster_In adds a new event when no event is selected. Otherwise it renames the
    ''' selected event, keeping its id. Both paths set Change.
    ''' </summary>
    Private Sub Roster_In_KeyDown(sender As Object, e As KeyEventArgs) Handles Roster_In.KeyDown
        Dim Description As String
        Dim Record_Check As Integer
        Dim Combo_Select As Integer
        Dim Roster_Project_Pos As Integer
        Dim Roster_Project_id As Integer

        Try
            If e.KeyCode <> Keys.Enter Then Return

            e.SuppressKeyPress = True

            ' The duplicate check is case-insensitive and applies only to adding. A rename is not
            ' checked against other names.
            If Roster_Project.SelectedIndex = -1 Then
                If Len(Trim(Roster_In.Text)) > 0 Then

                    Description = UCase(Trim(Roster_In.Text))

                    ' Record_Check is set to -1 inside the loop as a found marker. When no name
                    ' matches, the loop ends with it equal to the item count, never -1.
                    For Record_Check = 0 To Roster_Project.Items.Count - 1
                        If Description = UCase(Roster_Project.Items(Record_Check).ToString()) Then
                            Record_Check = -1
                            Exit For
                        End If
                    Next Record_Check
                    If Record_Check = -1 Then
                        Combo_Select = MsgBox("This Event has already been entered", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    ' The counter is decremented only after the name passed, so a rejected name
                    ' uses no temporary id.
                    new_roster = new_roster - 1
                Else
                    MsgBox("Please enter a Roster Event Description first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The stored name keeps the user's casing; only the comparison was uppercased.
                Roster_Project.Items.Add(New Common_ListItem.ItemData(Trim(Roster_In.Text), new_roster))
                Roster_In.Text = ""
            Else
                ' Roster_In holds the selected event's name (set by
                ' Roster_Project_SelectedIndexChanged). The item is rebuilt with the edited text
                ' and the same id, using the same remove/add/insert/remove sequence as
                ' Save_Roster.
                Roster_Project_Pos = Roster_Project.SelectedIndex
                Roster_Project_id = DirectCast(Roster_Project.Items(Roster_Project.SelectedIndex), Common_ListItem.ItemData).Value1
                Roster_Project.Items.RemoveAt(Roster_Project.SelectedIndex)
                Roster_Project.Items.Add(New Common_ListItem.ItemData(Trim(Roster_In.Text), Roster_Project_id))
                Roster_Project.SelectedIndex = Roster_Project.Items.Count - 1
                Roster_Project.Items.Insert(Roster_Project_Pos, Roster_Project.SelectedItem)
                Roster_Project.Items.RemoveAt(Roster_Project.Items.Count - 1)
                Roster_Project.SelectedIndex = Roster_Project_Pos
                ' Selecting and then clearing leaves no event selected. Any grid edits made later
                ' will not be attributed to the renamed event.
                Roster_Project.SelectedIndex = -1
                Roster_In.Text = ""
                Duties.SelectedIndex = -1
                Duties_in.Text = ""
                ' With the flag on, unticking every duty leaves the grid rows of the renamed event
                ' untouched.
                loading_new_project = -1
                For Record_Check = 0 To Duties.Items.Count - 1
                    Duties.SetItemChecked(Record_Check, False)
                Next Record_Check
                loading_new_project = 0
                ' After a rename, the option panels are disabled and reset to defaults under
                ' reset_details' guard, so the grid keeps its values.
                Properties_panel.Enabled = False
                reset_details()
            End If
            Duties_Panel.Enabled = False

            Change = -1
        Catch Ex As Exception
            err("Roster Add Event", Ex)
        End Try
    End Sub

    Private Sub Roster_In_TextChanged(sender As Object, e As EventArgs) Handles Roster_In.TextChanged
        Cap_Toggle(Roster_In)
        Add_Button_active(Roster_In, Roster_E_add)
    End Sub

    ''' <summary>
    ''' Tells the up, down and delete buttons which list to act on: 1 for Roster_Project, 2 for
    ''' Duties, 0 before either list was focused or selected.
    ''' </summary>
    Dim current_listbox_active As Integer
    Private Sub Roster_Project_GotFocus(sender As Object, e As EventArgs) Handles Roster_Project.GotFocus
        current_listbox_active = 1
    End Sub
    ''' <summary>
    ''' Index of the duty whose details were last loaded. Clicking the same duty again does not
    ''' reload them. It is reset to -1 whenever the event selection changes, so the next duty click
    ''' always reloads.
    ''' </summary>
    Dim Duties_memory As Integer = -1
    ''' <summary>
    ''' Shows the selected event's name for editing and ticks exactly the duties that have a grid
    ''' row for this event. Ticking happens with loading_new_project on, so Duties_ItemCheck does
    ''' not add rows or ask questions.
    ''' </summary>
    Private Sub Roster_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Roster_Project.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Roster_Project_Check As Integer
        Dim Record_Find As Integer
        Dim Master_Duty_ID As Integer
        Dim Total_Years As Integer

        ' Reset before the -1 check, so clearing the event selection also forces the next duty
        ' click to reload its details.
        Duties_memory = -1

        If Roster_Project.SelectedIndex = -1 Then Return

        current_listbox_active = 1
        Roster_In.Text = Roster_Project.Items(Roster_Project.SelectedIndex).ToString()
        Properties_panel.Enabled = False
        reset_details()
        ' First untick everything under the guard, so ticks from the previously selected event do
        ' not carry over.
        loading_new_project = -1
        For Total_Years = 0 To Duties.Items.Count - 1
            Duties.SetItemChecked(Total_Years, False)
        Next Total_Years
        ' Grid rows are matched on cell 0 against this id; cell 1 of each match picks the Duties
        ' item to tick.
        Roster_Project_id = ListItemD(Roster_Project, -1)
        For Roster_Project_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Roster_Project_Check).Cells(0).Value) = Roster_Project_id Then
                Master_Duty_ID = Val(Roster_Store.Rows(Roster_Project_Check).Cells(1).Value)
                For Record_Find = 0 To Duties.Items.Count - 1
                    If ListItemD(Duties, Record_Find) = Master_Duty_ID Then
                        Duties.SetItemChecked(Record_Find, True)
                    End If
                Next Record_Find
            End If
        Next Roster_Project_Check

        Duties_in.Text = ""
        Duties.SelectedIndex = -1
        ' The duty list is enabled only once an event is selected. Roster_In_KeyDown and
        ' Btn_Delete_Click disable it again.
        Duties_Panel.Enabled = True
        loading_new_project = 0

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' edit_mode is -1 when Duties_in holds the name of the selected duty, so Enter renames it; 0
    ''' means Enter adds a new duty. loading is -1 while Btn_Delete_Click clears the duty selection,
    ''' so Duties_SelectedIndexChanged ignores that change.
    ''' </summary>
    Dim edit_mode As Integer
    Dim loading As Integer

    ''' <summary>
    ''' Enter in Duties_in adds a duty or renames the selected one, depending on edit_mode. Empty or
    ''' whitespace text changes nothing in the list.
    ''' </summary>
    Private Sub Duties_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Duties_in.KeyDown
        Dim Record_Check As Integer
        Dim Duties_pos As Integer
        Dim Duties_ID As Integer
        Try
            If e.KeyCode <> Keys.Enter Then Return

            e.SuppressKeyPress = True

            ' Rename mode without a selected duty falls back to add mode, so text typed after the
            ' selection was cleared creates a new duty.
            If edit_mode = -1 And Duties.Items.Count > 0 Then
                If Duties.SelectedIndex = -1 Then
                    edit_mode = 0
                End If
            End If

            ' The duplicate check is case-insensitive, and runs only when adding.
            If edit_mode = 0 Then
                If Len(Trim(Duties_in.Text)) > 0 Then
                    For Record_Check = 0 To Duties.Items.Count - 1
                        If UCase(Duties.Items(Record_Check).ToString()) = UCase(Trim(Duties_in.Text)) Then
                            Record_Check = MsgBox("Unable to enter this duty as it has already been entered as a duty", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                    Next Record_Check
                End If
                ' A temporary id is reserved for the duty about to be added by the Else branch
                ' below.
                new_duty = new_duty - 1
            End If

            If Len(Trim(Duties_in.Text)) > 0 Then
                If edit_mode = -1 And Duties.Items.Count > 0 Then
                    If Duties.SelectedIndex = -1 Then
                        MsgBox("Please select a duty before continuing", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    ' The item is replaced in place with the new text and the same id. A new
                    ' CheckedListBox item starts unticked, so the tick is recorded first and
                    ' restored after the swap.
                    Duties_pos = Duties.SelectedIndex
                    Duties_ID = DirectCast(Duties.Items(Duties.SelectedIndex), Common_ListItem.ItemData).Value1
                    ' Re-ticking happens with loading_new_project at 0. Duties_ItemCheck then
                    ' finds the pair's existing grid row and shows it, instead of adding one.
                    If Duties.GetItemChecked(Duties_pos) = True Then
                        Record_Check = -1
                    Else
                        Record_Check = 0
                    End If
                    Duties.Items.RemoveAt(Duties.SelectedIndex)
                    Duties.Items.Add(New Common_ListItem.ItemData(Trim(Duties_in.Text), Duties_ID))
                    Duties.SelectedIndex = Duties.Items.Count - 1
                    Duties.Items.Insert(Duties_pos, Duties.SelectedItem)
                    Duties.Items.RemoveAt(Duties.Items.Count - 1)
                    Duties.SelectedIndex = Duties_pos
                    Duties.SelectedIndex = -1
                    ' Duties_pos still points to the renamed item because the sequence above puts
                    ' it back at its old index.
                    If Record_Check = -1 Then
                        Duties.SetItemChecked(Duties_pos, True)
                    End If
                    Duties_in.Text = ""
                    Duties.SelectedIndex = -1
                    Duties_in.Text = ""
                    Properties_panel.Enabled = False
                    reset_details()
                    edit_mode = 0
                    loading = 0
                    Change = -1
                Else
                    ' New duties are appended unticked with their temporary id. They are attached
                    ' to an event only by ticking them.
                    Duties.Items.Add(New Common_ListItem.ItemData(Trim(Duties_in.Text), new_duty))
                    Duties_in.Text = ""
                    Duties.SelectedIndex = -1
                    edit_mode = 0
                    Change = -1
                End If
            End If
            loading = 0
        Catch Ex As Exception
            err("Roster Add Duties", Ex)
        End Try

    End Sub

    Private Sub Duties_in_TextChanged(sender As Object, e As EventArgs) Handles Duties_in.TextChanged
        Cap_Toggle(Duties_in)
        Add_Button_active(Duties_in, Duties_M_add)
    End Sub
    Private Sub Duties_GotFocus(sender As Object, e As EventArgs) Handles Duties.GotFocus
        current_listbox_active = 2
    End Sub
    ''' <summary>
    ''' Keeps the grid in step with ticks made by the user. Ticking a duty for the selected event
    ''' adds a default grid row, or shows the existing one. Unticking, once confirmed, blanks that
    ''' row. All of this is skipped while loading_new_project is -1 or no duty is selected.
    ''' </summary>
    Private Sub Duties_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Duties.ItemCheck
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Combo_Select As Integer
        Dim Record_Check As Integer
        Dim Move_Listbox_Item_Store_Stop_Row As Integer
        Dim Roster_Store_Project_id As Integer
        Dim Master_Duty_Store_ID As Integer
        Dim Backup_Date As Integer
        Dim Daily_Dates As Integer
        Dim Description_List_Box_Year As String
        Dim Over_Write_Date As String
        Dim Move_Listbox_Item_D As Integer

        ' ItemCheck fires before the tick changes, so e.NewValue, not GetItemChecked, tells which
        ' way it is going.
        If loading_new_project <> -1 Then
            If Duties.SelectedIndex <> -1 Then
                If Roster_Project.SelectedIndex = -1 Then
                    Combo_Select = MsgBox("You need to select the 'Roster Event' first before attempting to attach duties to the event", MsgBoxStyle.Information, Pc)
                    Duties.SetItemChecked(Duties.SelectedIndex, False)
                    Exit Sub
                End If

                Change = -1

                Roster_Project_id = ListItemD(Roster_Project, -1)
                Master_Duty_ID = ListItemD(Duties, -1)

                ' A pair may already have a grid row, for example one re-ticked during a rename.
                ' Reusing it keeps the pair from getting a second row.
                If e.NewValue = CheckState.Checked Then

                    ' Matching uses both ids, so the same duty can have separate settings under
                    ' different events.
                    For Record_Check = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                            list_box_on(Record_Check)
                            Exit Sub
                        End If
                    Next Record_Check

                    ' The defaults are people and team index 0 (1 each), frequency index 1 ("3
                    ' weeks"), pattern 0, all five flags off, day index 0 (Sunday), and no
                    ' frequency start.
                    Roster_Store_Project_id = Roster_Project_id
                    Master_Duty_Store_ID = Master_Duty_ID
                    Backup_Date = 0
                    Daily_Dates = 0
                    Move_Listbox_Item_Store_Stop_Row = 1
                    Move_Listbox_Item_D = 0
                    Description_List_Box_Year = ""
                    Over_Write_Date = ""

                    ' Arguments follow the 14-column order used by load_Roster.
                    Roster_Store.Rows.Add(Roster_Store_Project_id, Master_Duty_Store_ID, Backup_Date, Daily_Dates, Over_Write_Date, Move_Listbox_Item_Store_Stop_Row, Move_Listbox_Item_D, Move_Listbox_Item_D, Move_Listbox_Item_D, Move_Listbox_Item_D, Move_Listbox_Item_D, Move_Listbox_Item_D, Move_Listbox_Item_D, Description_List_Box_Year)

                    list_box_on(Roster_Store.Rows.Count - 1)

                Else
                    ' Unticking discards the pair's settings, so the user confirms first.
                    Combo_Select = MsgBox("Caution..." & Carriage_R_D & "By deselecting this item you will remove all information attached to this duty. Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    ' Answering No forces the tick back to checked through e.NewValue. The flag
                    ' guards against re-entry while this happens.
                    If Combo_Select = vbNo Then
                        loading_new_project = -1
                        e.NewValue = CheckState.Checked
                        loading_new_project = 0
                        Exit Sub
                    End If
                    ' The row is blanked rather than removed. All 14 cells become "", which reads
                    ' as 0, so no later lookup matches it. Save_Roster's final pass then deletes
                    ' the pair from tbl_roster_duty.
                    For Record_Check = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                            Properties_panel.Enabled = False
                            reset_details()

                            ' Cells 0 and 1 are blanked too, which is what detaches the row from
                            ' its pair.
                            For Move_Listbox_Item_Store_Stop_Row = 0 To 13
                                Roster_Store.Rows(Record_Check).Cells(Move_Listbox_Item_Store_Stop_Row).Value = ""
                            Next Move_Listbox_Item_Store_Stop_Row

                            Exit Sub
                        End If
                    Next Record_Check
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set to -1 in Roster_Setup_Shown, so pattern radio changes made during construction and load
    ''' are ignored.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Change is -1 when there are unsaved edits and is what FormClosing checks. Loading_Old_Data
    ''' is -1 while list_box_on copies a stored row into the controls, so the option handlers do not
    ''' write those values back or set Change.
    ''' </summary>
    Dim Change, Loading_Old_Data As Integer
    ''' <summary>
    ''' Selecting a duty puts its name into Duties_in for renaming. If the duty is ticked for the
    ''' selected event, the pair's grid row is shown in the option controls; otherwise the controls
    ''' are reset and disabled.
    ''' </summary>
    Private Sub Duties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Duties.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_check As Integer

        ' Ignores the selection cleared by Btn_Delete_Click.
        If loading = -1 Then Return

        If Duties.SelectedIndex = -1 Then Return

        If loading_new_project <> -1 Then
            ' Reacts only when the selection moved to a different duty, so clicking the selected
            ' duty again keeps edit_mode and the shown details unchanged.
            If Duties_memory <> Duties.SelectedIndex Then
                current_listbox_active = 2
                Duties_in.Text = ListDesc(Duties, -1)
                Duties_memory = Duties.SelectedIndex
                edit_mode = -1

                ' An unticked duty or no selected event has no grid row to show.
                If Duties.GetItemChecked(Duties.SelectedIndex) = False Or Roster_Project.SelectedIndex = -1 Then
                    Properties_panel.Enabled = False
                    reset_details()

                Else
                    ' The flag is set before list_box_on and cleared on both exits, matched row or
                    ' not.
                    Loading_Old_Data = -1

                    Roster_Project_id = ListItemD(Roster_Project, -1)
                    Master_Duty_ID = ListItemD(Duties, -1)

                    For Record_check = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Record_check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_check).Cells(1).Value) = Master_Duty_ID Then
                            list_box_on(Record_check)
                            Loading_Old_Data = 0
                            Exit Sub
                        End If
                    Next Record_check
                    Loading_Old_Data = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies grid row pos into the option controls and enables the panel. Stored indexes select
    ''' combo items directly: cell 2 value 2 selects "3" in duty_m.
    ''' </summary>
    Sub list_box_on(ByVal pos As Integer)
        ' Val turns a blank cell into 0, so a blanked row shows the first item of each combo.
        duty_m.SelectedIndex = CInt(Val(Roster_Store.Rows(pos).Cells(2).Value))
        teams_m.SelectedIndex = CInt(Val(Roster_Store.Rows(pos).Cells(3).Value))
        ' Cell 5 is the frequency index; 0 selects "2 weeks".
        frequency.SelectedIndex = CInt(Val(Roster_Store.Rows(pos).Cells(5).Value))
        If Len(Roster_Store.Rows(pos).Cells(13).Value) > 0 Then
            freq_start.Value = Roster_Store.Rows(pos).Cells(13).Value
        Else
            freq_start.Value = Now
        End If
        ' setting_up stops produce_pattern from resetting the frequency or showing its start-day
        ' message while a stored pattern is shown. It still enables the matching panel and writes
        ' cell 6.
        setting_up = -1
        Select Case Val(Roster_Store.Rows(pos).Cells(6).Value)
            Case 0
                pattern1.Checked = True
            Case 1
                pattern2.Checked = True
            Case 2
                pattern3.Checked = True
        End Select
        setting_up = 0
        ' Any nonzero flag value ticks the box; 0 or blank leaves it clear.
        If Val(Roster_Store.Rows(pos).Cells(7).Value) = 0 Then
            ab1.Checked = False
        Else
            ab1.Checked = True
        End If
        If Val(Roster_Store.Rows(pos).Cells(8).Value) = 0 Then
            ab2.Checked = False
        Else
            ab2.Checked = True
        End If
        If Val(Roster_Store.Rows(pos).Cells(9).Value) = 0 Then
            ab3.Checked = False
        Else
            ab3.Checked = True
        End If
        If Val(Roster_Store.Rows(pos).Cells(10).Value) = 0 Then
            ab4.Checked = False
        Else
            ab4.Checked = True
        End If
        If Val(Roster_Store.Rows(pos).Cells(11).Value) = 0 Then
            ab5.Checked = False
        Else
            ab5.Checked = True
        End If
        ' avail_day runs Sunday to Saturday, so cell 12 value 0 is Sunday.
        avail_day.SelectedIndex = CInt(Val(Roster_Store.Rows(pos).Cells(12).Value))
        Properties_panel.Enabled = True

    End Sub
    ''' <summary>
    ''' Like Library_p_add_Click: focuses Duties_in and sends Enter, so Duties_in_KeyDown does the
    ''' work.
    ''' </summary>
    Private Sub Assets_M_add_Click(sender As Object, e As EventArgs) Handles Duties_M_add.Click
        Duties_in.Focus()
        SendKeys.Send(Chr(13))
    End Sub

    ''' <summary>
    ''' Moves the item selected in the last active list up one place. Change is set only when
    ''' Move_Up reports a move.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        Try
            ' Both a known active list and some selection are needed. The selection may belong to
            ' the other list, since only one of the two is checked.
            If current_listbox_active = 0 Or (Roster_Project.SelectedIndex = -1 And Duties.SelectedIndex = -1) Then
                MsgBox("Please select which item that you wish to move", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Find_Listbox_Active returns Nothing when current_listbox_active is not 1 or 2.
            If Move_Up(Find_Listbox_Active) = True Then
                Change = -1
            End If

        Catch ex As Exception
            err("Roster Move Up", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps current_listbox_active to a list box: 1 Roster_Project, 2 Duties, anything else
    ''' Nothing.
    ''' </summary>
    Function Find_Listbox_Active() As ListBox
        Select Case current_listbox_active
            Case 1
                Return Roster_Project
            Case 2
                Return Duties
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Same checks as btn_up_Click; Change is set only when Move_Down reports a move.
    ''' </summary>
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        Try
            If current_listbox_active = 0 Or (Roster_Project.SelectedIndex = -1 And Duties.SelectedIndex = -1) Then
                MsgBox("Please select which item that you wish to move", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            If Move_Down(Find_Listbox_Active) = True Then
                Change = -1
            End If


        Catch ex As Exception
            err("Roster Move Down", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected event or duty from its list after confirmation. All grid rows that
    ''' refer to it are blanked, so Save_Roster later deletes them from tbl_roster_duty. The form
    ''' then returns to a state with nothing selected.
    ''' </summary>
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Combo_Select As Integer
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer

        Try
            If Roster_Project.SelectedIndex = -1 And Duties.SelectedIndex = -1 Then
                Combo_Select = MsgBox("Please choose either a roster event or a duty to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If current_listbox_active = 0 Then
                Combo_Select = MsgBox("Please choose either a roster event or a duty to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Which list is affected depends on current_listbox_active, not on which list has a
            ' selection.
            If current_listbox_active = 1 Then
                If Roster_Project.Items.Count = 0 Then Exit Sub
                Combo_Select = MsgBox("Are you sure that you wish to delete this Roster Event?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If Combo_Select = vbNo Then Exit Sub
            Else
                If Duties.Items.Count = 0 Then Exit Sub
                Combo_Select = MsgBox("Are you sure that you wish to delete this Roster Duty?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If Combo_Select = vbNo Then Exit Sub
            End If

            ' Blanks every grid row whose cell 0 is this event, for all of its duties, before the
            ' list item is removed.
            If current_listbox_active = 1 Then
                If Roster_Project.SelectedIndex > -1 Then
                    Roster_Project_id = ListItemD(Roster_Project, -1)
                    Master_Duty_ID = ListItemD(Duties, -1)
                    ' Combo_Select is reused as the row index once the answer has been checked.
                    For Combo_Select = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Combo_Select).Cells(0).Value) = Roster_Project_id Then
                            For Record_Check = 0 To 13
                                Roster_Store.Rows(Combo_Select).Cells(Record_Check).Value = ""
                            Next Record_Check
                        End If
                    Next Combo_Select
                    Roster_Project.Items.RemoveAt(Roster_Project.SelectedIndex)
                    loading_new_project = -1
                    For Record_Check = 0 To Duties.Items.Count - 1
                        Duties.SetItemChecked(Record_Check, False)
                    Next Record_Check
                    loading_new_project = 0
                End If
            End If
            ' Blanks every grid row whose cell 1 is this duty, under every event.
            If current_listbox_active = 2 Then
                If Duties.SelectedIndex > -1 Then
                    Master_Duty_ID = ListItemD(Duties, -1)
                    For Combo_Select = 0 To Roster_Store.Rows.Count - 1
                        If Val(Roster_Store.Rows(Combo_Select).Cells(1).Value) = Master_Duty_ID Then
                            For Record_Check = 0 To 13
                                Roster_Store.Rows(Combo_Select).Cells(Record_Check).Value = ""
                            Next Record_Check
                        End If
                    Next Combo_Select
                    Duties.Items.RemoveAt(Duties.SelectedIndex)
                    edit_mode = 0
                End If
            End If
            ' After either delete, both inputs are cleared and nothing is selected.
            Duties_in.Text = ""
            Roster_In.Text = ""
            Roster_Project.SelectedIndex = -1
            ' The loading flag makes Duties_SelectedIndexChanged ignore the cleared selection.
            loading = -1
            Duties.SelectedIndex = -1
            loading = 0
            Properties_panel.Enabled = False
            reset_details()
            For Record_Check = 0 To Duties.Items.Count - 1
                Duties.SetItemChecked(Record_Check, False)
            Next Record_Check
            Duties_Panel.Enabled = False
            Change = -1
        Catch ex As Exception
            err("Roster Setup Delete", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets cancel so FormClosing skips Save_Roster, then closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cancel = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the chosen duty_m index into cell 2 of the selected pair's grid row. It does nothing
    ''' while a stored row is shown or reset_details is running. The teams_m, frequency and
    ''' avail_day handlers follow the same pattern for cells 3, 5 and 12.
    ''' </summary>
    Private Sub duty_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles duty_m.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer

        ' These guards keep list_box_on and reset_details from writing their own values back to
        ' the grid.
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Record_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                ' The index is stored, not the displayed number; Save_Roster adds 1.
                Roster_Store.Rows(Record_Check).Cells(2).Value = duty_m.SelectedIndex
                Exit Sub
            End If
        Next Record_Check
    End Sub

    ''' <summary>
    ''' Writes the teams_m index to cell 3 of the selected pair's row under the same guards.
    ''' </summary>
    Private Sub teams_m_SelectedIndexChanged(sender As Object, e As EventArgs) Handles teams_m.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Record_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                Roster_Store.Rows(Record_Check).Cells(3).Value = teams_m.SelectedIndex
                Exit Sub
            End If
        Next Record_Check
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio turning off as well as the one turning on, so
    ''' produce_pattern runs only for the one now checked.
    ''' </summary>
    Private Sub pattern1_CheckedChanged(sender As Object, e As EventArgs) Handles pattern1.CheckedChanged

        If loaded = 0 Then Return

        ' Only the newly checked radio applies its pattern number.
        If pattern1.Checked = True Then
            produce_pattern(0)
        End If
        If Loading_Old_Data <> -1 Then
            Change = -1
        End If
    End Sub
    ''' <summary>
    ''' Applies pattern index (0, 1 or 2) to the selected pair. It stores the index in cell 6 and
    ''' enables the matching panel: none for 0, frequency_panel for 1, Regular_panel for 2. When the
    ''' user picks it (setting_up 0), it also sets or clears the frequency start.
    ''' </summary>
    Sub produce_pattern(ByVal index As Integer)
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Description_Cham As String
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer

        ' Does nothing before the form is shown or while reset_details restores defaults.
        If loaded = 0 Then Return
        If closing_listboxes = -1 Then Return

        If Loading_Old_Data = 0 Then
            Change = -1
        End If

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d

        ' setting_up is -1 only inside list_box_on. Stored frequency data is then left as it is,
        ' and no message is shown.
        If setting_up = 0 Then
            If index = 1 Then
                ' Choosing pattern 1 records the current freq_start value as the start. The day of
                ' week of that date is reported to the user.
                Roster_Store.Rows(Record_Pos).Cells(13).Value = freq_start.Value
                Description_Cham = Date.Parse(freq_start.Value).DayOfWeek.ToString
                MsgBox("Please note that you have chosen to start the frequency on a " & Description_Cham & " based on the starting date that's entered." & Carriage_R_D & "This means that the roster Auto Build program will only build rosters for this duty on dates that are also " & Description_Cham & " for the frequency you have set here." & Carriage_R_D & "To Change the starting date for the day please change the 'Starting From' option.", MsgBoxStyle.Information, Pc)
            Else
                ' Leaving pattern 1 returns the frequency to index 0 and clears its start in the
                ' grid row.
                frequency.SelectedIndex = 0
                freq_start.Value = Now
                Roster_Store.Rows(Record_Pos).Cells(5).Value = 0
                Roster_Store.Rows(Record_Pos).Cells(13).Value = ""
            End If
        End If

        ' The index is written to cell 6 even while setting_up is -1, so cell 6 and the enabled
        ' panel stay consistent.
        If index = 0 Then
            Roster_Store.Rows(Record_Pos).Cells(6).Value = 0
            frequency_panel.Enabled = False
            Regular_panel.Enabled = False
        End If
        If index = 1 Then
            Roster_Store.Rows(Record_Pos).Cells(6).Value = 1
            frequency_panel.Enabled = True
            Regular_panel.Enabled = False
        End If
        If index = 2 Then
            Roster_Store.Rows(Record_Pos).Cells(6).Value = 2
            frequency_panel.Enabled = False
            Regular_panel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The pattern handlers start acting only after the form is shown.
    ''' </summary>
    Private Sub Roster_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    ''' <summary>
    ''' Same as pattern1_CheckedChanged, with pattern index 1.
    ''' </summary>
    Private Sub pattern2_CheckedChanged(sender As Object, e As EventArgs) Handles pattern2.CheckedChanged
        If loaded = 0 Then Return
        If pattern2.Checked = True Then
            produce_pattern(1)
        End If


        If Loading_Old_Data <> -1 Then
            Change = -1
        End If
    End Sub

    ''' <summary>
    ''' Same as pattern1_CheckedChanged, with pattern index 2.
    ''' </summary>
    Private Sub pattern3_CheckedChanged(sender As Object, e As EventArgs) Handles pattern3.CheckedChanged
        If loaded = 0 Then Return
        If pattern3.Checked = True Then
            produce_pattern(2)
        End If
        If Loading_Old_Data <> -1 Then
            Change = -1
        End If

    End Sub
    ''' <summary>
    ''' -1 while list_box_on selects the stored pattern radio. produce_pattern and
    ''' freq_start_ValueChanged check it to leave stored frequency data alone.
    ''' </summary>
    Dim setting_up As Integer
    ''' <summary>
    ''' Writes the frequency index to cell 5 of the selected pair's row. Index 0 means "2 weeks" and
    ''' is saved as 1.
    ''' </summary>
    Private Sub frequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles frequency.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Record_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                ' produce_pattern also sets frequency.SelectedIndex, which comes through here when
                ' the guards allow it.
                Roster_Store.Rows(Record_Check).Cells(5).Value = frequency.SelectedIndex
                Exit Sub
            End If
        Next Record_Check

    End Sub

    ''' <summary>
    ''' Stores the chosen start date, formatted by Date_Short_Time, in cell 13 of the selected
    ''' pair's row.
    ''' </summary>
    Private Sub freq_start_ValueChanged(sender As Object, e As EventArgs) Handles freq_start.ValueChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer

        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return
        ' An extra guard beyond the other option handlers, because list_box_on sets freq_start
        ' directly.
        If setting_up <> 0 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Record_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                ' An empty cell 13 is saved as an empty frequency_start, and list_box_on then
                ' shows the current date.
                Roster_Store.Rows(Record_Check).Cells(13).Value = Date_Short_Time(freq_start.Value)
                Exit Sub
            End If
        Next Record_Check
    End Sub

    ''' <summary>
    ''' Stores ab1 as 1 or 0 in cell 7 of the selected pair's row. ab2 to ab5 use cells 8 to 11 the
    ''' same way, and Save_Roster writes them to columns one to five.
    ''' </summary>
    Private Sub ab1_CheckedChanged(sender As Object, e As EventArgs) Handles ab1.CheckedChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer

        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d
        ' The flag is always written as 1 or 0; list_box_on treats any nonzero value as ticked.
        If ab1.Checked = True Then
            Roster_Store.Rows(Record_Pos).Cells(7).Value = 1
        Else
            Roster_Store.Rows(Record_Pos).Cells(7).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as ab1_CheckedChanged, for cell 8.
    ''' </summary>
    Private Sub ab2_CheckedChanged(sender As Object, e As EventArgs) Handles ab2.CheckedChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d
        If ab2.Checked = True Then
            Roster_Store.Rows(Record_Pos).Cells(8).Value = 1
        Else
            Roster_Store.Rows(Record_Pos).Cells(8).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as ab1_CheckedChanged, for cell 9.
    ''' </summary>
    Private Sub ab3_CheckedChanged(sender As Object, e As EventArgs) Handles ab3.CheckedChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d
        If ab3.Checked = True Then
            Roster_Store.Rows(Record_Pos).Cells(9).Value = 1
        Else
            Roster_Store.Rows(Record_Pos).Cells(9).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as ab1_CheckedChanged, for cell 10.
    ''' </summary>
    Private Sub ab4_CheckedChanged(sender As Object, e As EventArgs) Handles ab4.CheckedChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d
        If ab4.Checked = True Then
            Roster_Store.Rows(Record_Pos).Cells(10).Value = 1
        Else
            Roster_Store.Rows(Record_Pos).Cells(10).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as ab1_CheckedChanged, for cell 11.
    ''' </summary>
    Private Sub ab5_CheckedChanged(sender As Object, e As EventArgs) Handles ab5.CheckedChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Find_view_d As Integer
        Dim Record_Pos As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Find_view_d = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Find_view_d).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Find_view_d).Cells(1).Value) = Master_Duty_ID Then
                Record_Pos = Find_view_d
                Exit For
            End If
        Next Find_view_d
        If ab5.Checked = True Then
            Roster_Store.Rows(Record_Pos).Cells(11).Value = 1
        Else
            Roster_Store.Rows(Record_Pos).Cells(11).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the day index to cell 12 of the selected pair's row. Sunday is 0, and Save_Roster
    ''' adds 1.
    ''' </summary>
    Private Sub avail_day_SelectedIndexChanged(sender As Object, e As EventArgs) Handles avail_day.SelectedIndexChanged
        Dim Roster_Project_id As Integer
        Dim Master_Duty_ID As Integer
        Dim Record_Check As Integer
        If Loading_Old_Data = -1 Then Return
        If closing_listboxes = -1 Then Return

        Change = -1

        Roster_Project_id = ListItemD(Roster_Project, -1)
        Master_Duty_ID = ListItemD(Duties, -1)

        For Record_Check = 0 To Roster_Store.Rows.Count - 1
            If Val(Roster_Store.Rows(Record_Check).Cells(0).Value) = Roster_Project_id And Val(Roster_Store.Rows(Record_Check).Cells(1).Value) = Master_Duty_ID Then
                ' The raw index is stored; load_Roster subtracts 1 from p_day to get it back.
                Roster_Store.Rows(Record_Check).Cells(12).Value = avail_day.SelectedIndex
                Exit Sub
            End If
        Next Record_Check
    End Sub

    ''' <summary>
    ''' -1 while reset_details restores defaults, so the option handlers and produce_pattern ignore
    ''' the control changes it makes.
    ''' </summary>
    Dim closing_listboxes As Integer
    ''' <summary>
    ''' Puts every option control back to its first choice without touching the grid, and disables
    ''' the two pattern panels. Callers disable Properties_panel themselves.
    ''' </summary>
    Sub reset_details()
        closing_listboxes = -1
        duty_m.SelectedIndex = 0
        teams_m.SelectedIndex = 0
        ' Checking pattern1 reaches produce_pattern, which returns at once because
        ' closing_listboxes is -1. The panel states therefore have to be set below.
        pattern1.Checked = True
        frequency.SelectedIndex = 0
        freq_start.Value = Now
        ab1.Checked = False
        ab2.Checked = False
        ab3.Checked = False
        ab4.Checked = False
        ab5.Checked = False
        avail_day.SelectedIndex = 0

        ' Set explicitly because the guarded produce_pattern call above did not do it.
        frequency_panel.Enabled = False
        Regular_panel.Enabled = False
        closing_listboxes = 0
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
