' Runs the dashboard's venue-booking and alert views. Picking a project or changing either booking
' date reloads the venue data through load_Venue. Double-clicking a room, booking-type or booking
' row opens a modal dialog. The conflict, reminder and asset alert grids open a booking, a
' conflict list or asset details. Values reach each dialog through the pass and PassA variables
' set just before ShowDialog, and a dialog that leaves -1 in pass9 or pass10 causes a reload
' afterwards. Venue_Alert_Focus records which alert grid last took focus so the shared Open
' Booking button reads from it, and loaded_in_Surnames_Check keeps the five surname checkboxes
' moving together without re-entering their handlers.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    Dim loading_Alert_data As Integer
    ''' <summary>
    ''' Set to 1 when Conflict_Grid gains focus and to 2 when Reminder_Grid gains focus;
    ''' btn_Reminder_Click picks its source grid from this value, and with any other value, such as
    ''' the default 0 before either grid has been focused, that handler does nothing.
    ''' </summary>
    Dim Venue_Alert_Focus As Integer
    ''' <summary>
    ''' Re-entry guard for the surname checkboxes: it holds -1 while one handler is setting the
    ''' other four boxes, so the CheckedChanged events those assignments raise return at once
    ''' instead of cascading; it is set back to 0 when the handler finishes.
    ''' </summary>
    Dim loaded_in_Surnames_Check As Integer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Booking_Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Booking_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Venue_project As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents In_Surname1 As System.Windows.Forms.CheckBox
    Friend WithEvents In_Surname2 As System.Windows.Forms.CheckBox
    Friend WithEvents In_Surname3 As System.Windows.Forms.CheckBox
    Friend WithEvents In_Surname4 As System.Windows.Forms.CheckBox
    Friend WithEvents In_Surname5 As System.Windows.Forms.CheckBox
    Public WithEvents Conflict_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Conflict As System.Windows.Forms.Button
    Public WithEvents Reminder_Grid As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Open_Booking As System.Windows.Forms.Button
    Public WithEvents Booking_Grid As System.Windows.Forms.DataGridView


    Private Sub Venue_project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_project.SelectedIndexChanged
        ' A SelectedIndex of -1 means no item is selected, so only a real selection updates
        ' Venue_Booking_Project_Id and reloads.
        If Venue_project.SelectedIndex > -1 Then
            ' The project value comes from ComboItemD on the combo and is stored before load_Venue
            ' runs, so that load sees the new project.
            Venue_Booking_Project_Id = ComboItemD(Venue_project, -1)
            load_Venue()
        Else
            ' With no project selected, the label and both date pickers are disabled instead of
            ' reloading.
            Label64.Enabled = False
            Booking_Date_From.Enabled = False
            Booking_Date_to.Enabled = False
        End If
    End Sub




    Private Sub Booking_Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date_From.ValueChanged
        ' Reloads only while form_active is -1, so date changes made while form_active holds any
        ' other value don't trigger load_Venue.
        If form_active = -1 Then
            load_Venue()
        End If
    End Sub

    Private Sub Booking_Date_to_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date_to.ValueChanged
        ' Same rule as the From picker, so a change at either end of the date range reloads the
        ' venue data.
        If form_active = -1 Then
            load_Venue()
        End If
    End Sub

    Private Sub Booking_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Room_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Room_Grid.DoubleClick
        ' Both the row count and the current row index are checked before any cell is read; if the
        ' grid is empty, nothing is shown at all.
        If Room_Grid.Rows.Count > 0 Then
            If Room_Grid.CurrentRow.Index > -1 Then
                ' Column 1 is tested for zero; Val returns 0 for empty or non-numeric text, so
                ' such a cell is also treated as having no records to view.
                If Val(Room_Grid.Item(1, Room_Grid.CurrentRow.Index).Value) = 0 Then
                    MsgBox("There are no records for this Room to be viewed", MsgBoxStyle.Information, Pc)
                Else
                    ' pass1 = 1 and pass2 = the column 2 value go to Dashboard_Venue_Room, with a
                    ' title built from column 0 and both date pickers, e.g. "Bookings using the
                    ' Room - Hall between <from> and <to>" with each date formatted by
                    ' Date_Short_Time.
                    pass1 = 1
                    pass2 = Val(Room_Grid.Item(2, Room_Grid.CurrentRow.Index).Value)
                    PassA = "Bookings using the Room - " & Room_Grid.Item(0, Room_Grid.CurrentRow.Index).Value & " between " & Date_Short_Time(Booking_Date_From.Value) & " and " & Date_Short_Time(Booking_Date_to.Value)
                    ' pass9 is cleared before the dialog opens so that only a dialog that sets it
                    ' to -1 causes load_Venue to run afterwards.
                    pass9 = 0
                    Dashboard_Venue_Room.ShowDialog(Me)
                    If pass9 = -1 Then
                        load_Venue()
                    End If
                End If
            Else
                MsgBox("Please select the records you wish to view first", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub

    Private Sub Room_Grid_GotFocus(sender As Object, e As EventArgs) Handles Room_Grid.GotFocus
        ' Each of the three venue grids calls Registry_focus on the other two when it gains focus:
        ' this handler names Booking_Grid and Booking_Type_Grid, and the matching handlers below
        ' name their own partners.
        Registry_focus(Booking_Grid)
        Registry_focus(Booking_Type_Grid)

    End Sub

    Private Sub Booking_Type_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Booking_Type_Grid.CellContentClick

    End Sub

    Private Sub Booking_Type_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Booking_Type_Grid.DoubleClick
        If Booking_Type_Grid.Rows.Count > 0 Then
            If Booking_Type_Grid.CurrentRow.Index > -1 Then
                ' As in the room grid, Val of column 1 being 0, including for a blank or
                ' non-numeric cell, means the row has nothing to list.
                If Val(Booking_Type_Grid.Item(1, Booking_Type_Grid.CurrentRow.Index).Value) = 0 Then
                    Dim Number As Integer = Val(Booking_Type_Grid.Item(1, Booking_Type_Grid.CurrentRow.Index).Value)
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Else
                    ' The row index picks the filter code sent to Dashboard_Venue_Global: row 0
                    ' gives pass1 1 (all fixed), row 1 gives 3 (pattern 1), row 2 gives 4 (pattern
                    ' 2), row 3 gives 2 (expired fixed), row 4 gives 5 (expired pattern 2).
                    If Booking_Type_Grid.CurrentRow.Index = 0 Then
                        PassA = "All Fixed Bookings"
                        pass1 = 1
                    End If
                    If Booking_Type_Grid.CurrentRow.Index = 3 Then
                        ' Today's date at 00:00:01 is formatted with Forced_Date_Format only to
                        ' show the expiry cutoff in the dialog title.
                        Dim temp = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 1).ToString(Forced_Date_Format)

                        PassA = "All Expired Fixed Bookings before " + temp
                        pass1 = 2
                    End If

                    If Booking_Type_Grid.CurrentRow.Index = 1 Then
                        PassA = "All Pattern 1 Bookings"
                        pass1 = 3
                    End If

                    If Booking_Type_Grid.CurrentRow.Index = 2 Then
                        PassA = "All Pattern 2 Bookings"
                        pass1 = 4
                    End If

                    If Booking_Type_Grid.CurrentRow.Index = 4 Then
                        PassA = "All Expired Pattern 2 Bookings"
                        pass1 = 5
                    End If

                    ' pass9 is cleared so a reload happens only if Dashboard_Venue_Global reports
                    ' -1.
                    pass9 = 0
                    Dashboard_Venue_Global.ShowDialog(Me)
                    If pass9 = -1 Then
                        load_Venue()
                    End If
                End If
            Else
                MsgBox("Please select the records you wish to view first", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub

    Private Sub Booking_Type_Grid_GotFocus(sender As Object, e As EventArgs) Handles Booking_Type_Grid.GotFocus
        ' Counterpart of the Room_Grid and Booking_Grid focus handlers, naming the other two venue
        ' grids.
        Registry_focus(Booking_Grid)
        Registry_focus(Room_Grid)
    End Sub

    Private Sub In_Surname1_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname1.CheckedChanged
        ' Skips the body when another surname handler is already running and is the one setting
        ' this box.
        If loaded_in_Surnames_Check <> -1 Then
            ' The guard is raised before the other boxes are touched; without it, each assignment
            ' would re-enter a sibling handler and call Load_Family_Record_Files again.
            loaded_in_Surnames_Check = -1
            ' The clicked box's new state is copied to the other four, so all five boxes are
            ' always checked or unchecked together.
            If In_Surname1.Checked = True Then
                In_Surname2.Checked = True
                In_Surname3.Checked = True
                In_Surname4.Checked = True
                In_Surname5.Checked = True
            Else
                In_Surname2.Checked = False
                In_Surname3.Checked = False
                In_Surname4.Checked = False
                In_Surname5.Checked = False
            End If
            ' Runs once per user click, after all five boxes agree, and the guard is lowered only
            ' after it returns.
            Load_Family_Record_Files()
            loaded_in_Surnames_Check = 0
        End If
    End Sub

    Private Sub ToolStripDropDownButton_Toolbox_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Toolbox.Click

    End Sub

    Private Sub In_Surname2_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname2.CheckedChanged
        ' Same mirroring as In_Surname1_CheckedChanged, with In_Surname2 as the source box.
        If loaded_in_Surnames_Check <> -1 Then
            loaded_in_Surnames_Check = -1
            If In_Surname2.Checked = True Then
                In_Surname1.Checked = True
                In_Surname3.Checked = True
                In_Surname4.Checked = True
                In_Surname5.Checked = True
            Else
                In_Surname1.Checked = False
                In_Surname3.Checked = False
                In_Surname4.Checked = False
                In_Surname5.Checked = False
            End If
            Load_Family_Record_Files()
            loaded_in_Surnames_Check = 0
        End If
    End Sub

    Private Sub In_Surname3_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname3.CheckedChanged
        ' Same mirroring as In_Surname1_CheckedChanged, with In_Surname3 as the source box.
        If loaded_in_Surnames_Check <> -1 Then
            loaded_in_Surnames_Check = -1
            If In_Surname3.Checked = True Then
                In_Surname1.Checked = True
                In_Surname2.Checked = True
                In_Surname4.Checked = True
                In_Surname5.Checked = True
            Else
                In_Surname1.Checked = False
                In_Surname2.Checked = False
                In_Surname4.Checked = False
                In_Surname5.Checked = False
            End If
            Load_Family_Record_Files()
            loaded_in_Surnames_Check = 0
        End If
    End Sub

    Private Sub In_Surname4_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname4.CheckedChanged
        ' Same mirroring as In_Surname1_CheckedChanged, with In_Surname4 as the source box.
        If loaded_in_Surnames_Check <> -1 Then
            loaded_in_Surnames_Check = -1
            If In_Surname4.Checked = True Then
                In_Surname1.Checked = True
                In_Surname2.Checked = True
                In_Surname3.Checked = True
                In_Surname5.Checked = True
            Else
                In_Surname1.Checked = False
                In_Surname2.Checked = False
                In_Surname3.Checked = False
                In_Surname5.Checked = False
            End If
            Load_Family_Record_Files()
            loaded_in_Surnames_Check = 0
        End If
    End Sub

    Private Sub In_Surname5_CheckedChanged(sender As Object, e As EventArgs) Handles In_Surname5.CheckedChanged
        ' Same mirroring as In_Surname1_CheckedChanged, with In_Surname5 as the source box.
        If loaded_in_Surnames_Check <> -1 Then
            loaded_in_Surnames_Check = -1
            If In_Surname5.Checked = True Then
                In_Surname1.Checked = True
                In_Surname2.Checked = True
                In_Surname3.Checked = True
                In_Surname4.Checked = True
            Else
                In_Surname1.Checked = False
                In_Surname2.Checked = False
                In_Surname3.Checked = False
                In_Surname4.Checked = False
            End If
            Load_Family_Record_Files()
            loaded_in_Surnames_Check = 0
        End If
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub Age_info_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Age_info.CellContentClick

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The startup dialog opens only once Dashboard_loading_complete is non-zero; unlike the
        ' other dialogs here, it is shown without an owner.
        If Dashboard_loading_complete <> 0 Then

            Dashboard_Default_Startup.ShowDialog()

        End If
    End Sub

    Private Sub Btn_Conflict_Click(sender As Object, e As EventArgs) Handles Btn_Conflict.Click
        If Conflict_Grid.Rows.Count > 0 Then
            If Conflict_Grid.CurrentRow.Index > -1 Then
                ' The list is cleared first so it holds only the current row's conflicts.
                Global_listbox.Items.Clear()
                ' Column 7 holds comma-separated text. For example, "A,,B," splits into "A", "",
                ' "B" and "", and only "A" and "B" are added because empty pieces are skipped.
                Dim Standard_Name_Data_split1 = CType(Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Cells(7).Value, String).Split(",")
                For b = 0 To UBound(Standard_Name_Data_split1)
                    If Len(Standard_Name_Data_split1(b)) > 0 Then
                        Global_listbox.Items.Add(Standard_Name_Data_split1(b))
                    End If
                Next

                ' If every piece was empty, for example when the cell holds "", the list stays
                ' empty and a message is shown instead of the conflict dialog.
                If Global_listbox.Items.Count > 0 Then
                    Make_Booking_Conflict.ShowDialog()
                Else
                    MsgBox("No Conflicts Exist", MsgBoxStyle.Information, Pc)
                End If
            End If
        Else
            MsgBox("Please Select the Booking that you wish to view its conflicts", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub Conflict_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Conflict_Grid.CellContentClick

    End Sub

    Private Sub Conflict_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Conflict_Grid.DoubleClick
        ' Double-clicking the grid gives it focus, so Venue_Alert_Focus is already 1 and the Open
        ' Booking handler reads from Conflict_Grid.
        btn_Open_Booking.PerformClick()
    End Sub

    Private Sub CarePlus_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Alert_Displays.CellContentClick

    End Sub

    Private Sub Conflict_Grid_GotFocus(sender As Object, e As EventArgs) Handles Conflict_Grid.GotFocus
        ' Does nothing while form_active is 0; otherwise it marks this grid as the Open Booking
        ' source before anything else.
        If form_active <> 0 Then
            Venue_Alert_Focus = 1

            ' Registry_focus is called on the four other alert grids.
            Registry_focus(CarePlus_Alert_Displays)
            Registry_focus(Date_Alert_Displays)
            Registry_focus(Reminder_Grid)
            Registry_focus(Asset_Alert_Display)
            Try
                ' Only a non-empty grid enables the Conflict and Open Booking buttons and turns
                ' off Alert_panel, Btn_Asset and the Alert_Names rows; any exception in this block
                ' is caught and ignored.
                If Conflict_Grid.Rows.Count > 0 Then
                    Alert_panel.Enabled = False
                    Btn_Conflict.Enabled = True
                    btn_Open_Booking.Enabled = True
                    Btn_Asset.Enabled = False

                    Alert_Names.Rows.Clear()
                    ' The current row is re-selected so the highlighted row is the one the buttons
                    ' will read.
                    If Conflict_Grid.CurrentRow.Index > -1 Then
                        Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Selected = True
                    End If
                End If

            Catch er As Exception
            End Try
        End If
    End Sub

    Private Sub Date_Alert_Displays_ColumnHeadersHeightChanged(sender As Object, e As EventArgs) Handles Date_Alert_Displays.ColumnHeadersHeightChanged

    End Sub

    Private Sub Reminder_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Reminder_Grid.CellContentClick

    End Sub

    Private Sub Reminder_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Reminder_Grid.DoubleClick
        ' As with Conflict_Grid, the double-click gives this grid focus first, so
        ' Venue_Alert_Focus is 2 when the button handler runs.
        btn_Open_Booking.PerformClick()
    End Sub

    Private Sub Reminder_Grid_GotFocus(sender As Object, e As EventArgs) Handles Reminder_Grid.GotFocus
        ' Mirrors Conflict_Grid_GotFocus with marker 2, except that Btn_Conflict stays disabled
        ' because the conflict list is only read from Conflict_Grid.
        If form_active <> 0 Then
            Venue_Alert_Focus = 2
            Registry_focus(CarePlus_Alert_Displays)
            Registry_focus(Date_Alert_Displays)
            Registry_focus(Conflict_Grid)
            Registry_focus(Asset_Alert_Display)
            Try
                If Reminder_Grid.Rows.Count > 0 Then
                    Alert_panel.Enabled = False
                    Btn_Conflict.Enabled = False
                    btn_Open_Booking.Enabled = True
                    Btn_Asset.Enabled = False

                    Alert_Names.Rows.Clear()
                    If Reminder_Grid.CurrentRow.Index > -1 Then
                        Reminder_Grid.Rows(Reminder_Grid.CurrentRow.Index).Selected = True

                    End If

                End If

            Catch er As Exception
            End Try
        End If
    End Sub

    Private Sub btn_Reminder_Click(sender As Object, e As EventArgs) Handles btn_Open_Booking.Click
        ' Clicking this button takes focus from the grid, but the LostFocus handlers leave
        ' Venue_Alert_Focus and btn_Open_Booking unchanged, so the click still reads the grid that
        ' last had focus.
        If Venue_Alert_Focus = 1 Then
            If Conflict_Grid.Rows.Count > 0 Then
                If Conflict_Grid.CurrentRow.Index > -1 Then
                    ' For a conflict row, pass1 comes from column 6 and pass2 from column 9;
                    ' pass10 is cleared so that only a dialog returning -1 triggers Load_Alerts.
                    pass1 = CInt(Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Cells(6).Value)
                    pass10 = 0
                    pass2 = CInt(Conflict_Grid.Rows(Conflict_Grid.CurrentRow.Index).Cells(9).Value)
                    Make_Booking.ShowDialog(Me)
                    If pass10 = -1 Then
                        Load_Alerts()
                    End If
                Else
                    MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information, Pc)
                End If
            End If
        End If

        ' A separate If rather than ElseIf, but Venue_Alert_Focus holds one value, so at most one
        ' branch runs per click.
        If Venue_Alert_Focus = 2 Then
            If Reminder_Grid.Rows.Count > 0 Then
                If Reminder_Grid.CurrentRow.Index > -1 Then
                    ' For a reminder row, pass1 also comes from column 6 but pass2 comes from
                    ' column 8, not column 9 as in the conflict grid.
                    pass1 = CInt(Reminder_Grid.Rows(Reminder_Grid.CurrentRow.Index).Cells(6).Value)
                    pass10 = 0
                    pass2 = CInt(Reminder_Grid.Rows(Reminder_Grid.CurrentRow.Index).Cells(8).Value)
                    Make_Booking.ShowDialog(Me)
                    If pass10 = -1 Then
                        Load_Alerts()

                    End If
                Else
                    MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information, Pc)
                End If
            End If
        End If
    End Sub

    Private Sub Booking_Grid_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles Booking_Grid.CellContentClick

    End Sub

    Private Sub Booking_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Booking_Grid.DoubleClick
        If Booking_Grid.Rows.Count > 0 Then
            If Booking_Grid.CurrentRow.Index > -1 Then
                ' For a venue booking, pass1 comes from column 15 and pass2 is the selected
                ' project's value. A -1 in pass10 reloads through load_Venue rather than
                ' Load_Alerts, because this grid is part of the venue view.
                pass1 = CInt(Booking_Grid.Rows(Booking_Grid.CurrentRow.Index).Cells(15).Value)
                pass10 = 0
                pass2 = ComboItemD(Venue_project, -1)
                Make_Booking.ShowDialog(Me)
                If pass10 = -1 Then
                    load_Venue()
                End If
            Else
                MsgBox("Please Select which booking that you wish to open first", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub

    Private Sub Booking_Grid_GotFocus(sender As Object, e As EventArgs) Handles Booking_Grid.GotFocus
        ' Counterpart of the Room_Grid and Booking_Type_Grid focus handlers, naming the other two
        ' venue grids.
        Registry_focus(Room_Grid)
        Registry_focus(Booking_Type_Grid)
    End Sub

    Private Sub Dashboard_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged

    End Sub

    Private Sub Conflict_Grid_LostFocus(sender As Object, e As EventArgs) Handles Conflict_Grid.LostFocus
        ' Only Alert_panel and Btn_Conflict are turned off; Open Booking stays enabled so a click
        ' on it, which moves focus off the grid, can still act on this grid.
        Alert_panel.Enabled = False
        Btn_Conflict.Enabled = False
    End Sub
    Private Sub Reminder_Grid_LostFocus(sender As Object, e As EventArgs) Handles Reminder_Grid.LostFocus
        ' Same as Conflict_Grid_LostFocus, leaving Open Booking enabled for the grid that last had
        ' focus.
        Alert_panel.Enabled = False
        Btn_Conflict.Enabled = False
    End Sub

    Private Sub CarePlus_Alert_Displays_LostFocus(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.LostFocus

        ' Leaving this grid turns off both booking buttons.
        Btn_Conflict.Enabled = False
        btn_Open_Booking.Enabled = False
        If loading_Alert_data = 0 Then
        End If

    End Sub

    Private Sub Date_Alert_Displays_LostFocus(sender As Object, e As EventArgs) Handles Date_Alert_Displays.LostFocus

        ' Leaving this grid turns off both booking buttons.
        Btn_Conflict.Enabled = False
        btn_Open_Booking.Enabled = False
        If loading_Alert_data = 0 Then
        End If

    End Sub

    Private Sub Dashboard_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Program_Selection fills the width left beside Panel1, less 13; for example, a 1200-wide
        ' form with a 250-wide panel gives 937.
        Program_Selection.Width = Me.Width - Panel1.Width - 13
    End Sub

    Private Sub Alert_Names_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Alert_Names.CellContentClick

    End Sub

    Private Sub Roll_Day_Event_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Roll_Day_Event.CellContentClick


    End Sub

    Private Sub Roll_Analysis_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Roll_Analysis.CellContentClick

    End Sub

    Private Sub Registry_Commitment_type_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Commitment_type.CellContentClick

    End Sub

    Private Sub dates_unknown_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dates_unknown.CellContentClick

    End Sub

    Private Sub In_date_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles In_date.CellContentClick

    End Sub

    Private Sub fam_date_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles fam_date.CellContentClick

    End Sub

    Private Sub group_total_grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles group_total_grid.CellContentClick

    End Sub

    Private Sub Stats_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Stats.CellContentClick

    End Sub

    Private Sub attendance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles attendance.SelectedIndexChanged

    End Sub

    Private Sub Age_info_DragLeave(sender As Object, e As EventArgs) Handles Age_info.DragLeave

    End Sub

    Private Sub Alert_Names_GotFocus(sender As Object, e As EventArgs) Handles Alert_Names.GotFocus
        ' Neither booking button applies while Alert_Names has focus.
        btn_Open_Booking.Enabled = False
        Btn_Conflict.Enabled = False
    End Sub

    Private Sub TabPage11_Click(sender As Object, e As EventArgs) Handles TabPage11.Click

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 15
        Tutor_Location(1) = 2
        ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub TabPage12_Click(sender As Object, e As EventArgs) Handles TabPage12.Click

    End Sub

    Private Sub Asset_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Asset_Alert_Display.CellContentClick

    End Sub

    Private Sub Asset_Alert_Display_DoubleClick(sender As Object, e As EventArgs) Handles Asset_Alert_Display.DoubleClick
        ' Opening an asset category by double-click follows the same path as clicking Btn_Asset.
        Btn_Asset.PerformClick()
    End Sub

    Private Sub Asset_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles Asset_Alert_Display.GotFocus
        ' Unlike the conflict and reminder handlers, the booking buttons and Alert_panel are
        ' turned off before the row check, so they end up off even when this grid is empty.
        ' Venue_Alert_Focus is left as it was.
        If form_active <> 0 Then

            btn_Open_Booking.Enabled = False
            Btn_Conflict.Enabled = False
            Alert_panel.Enabled = False
            Registry_focus(Date_Alert_Displays)
            Registry_focus(Conflict_Grid)
            Registry_focus(Reminder_Grid)
            Registry_focus(CarePlus_Alert_Displays)
            Try
                ' Btn_Asset is enabled only when there is a row to open; any exception in this
                ' block is caught and ignored.
                If Asset_Alert_Display.Rows.Count > 0 Then
                    Btn_Asset.Enabled = True
                    If Asset_Alert_Display.CurrentRow.Index > -1 Then
                        Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Selected = True
                    End If
                End If

            Catch er As Exception
            End Try
        End If

    End Sub

    Private Sub TabPage10_Click(sender As Object, e As EventArgs) Handles TabPage10.Click

    End Sub

    Private Sub Btn_Asset_Click(sender As Object, e As EventArgs) Handles Btn_Asset.Click
        If Asset_Alert_Display.Rows.Count > 0 Then
            If Asset_Alert_Display.CurrentRow.Index > -1 Then
                ' Columns 2 and 3 go to pass2 and pass3 and column 0 becomes the caption in PassA.
                ' No pass value is checked after the dialog closes, so nothing is reloaded.
                pass2 = CInt(Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Cells(2).Value)
                pass3 = CInt(Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Cells(3).Value)
                PassA = CStr(Asset_Alert_Display.Rows(Asset_Alert_Display.CurrentRow.Index).Cells(0).Value)
                Dashboard_Asset.ShowDialog(Me)
            End If
        Else
            MsgBox("Please Select a Asset Category that you wish to view", MsgBoxStyle.Information, Pc)
        End If

    End Sub

    Private Sub Asset_Alert_Display_LostFocus(sender As Object, e As EventArgs) Handles Asset_Alert_Display.LostFocus
        ' Btn_Asset is enabled only by Asset_Alert_Displays_GotFocus and disabled whenever the
        ' asset grid loses focus.
        Btn_Asset.Enabled = False
    End Sub

End Class
