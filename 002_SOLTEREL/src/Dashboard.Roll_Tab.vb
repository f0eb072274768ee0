' Drives the roll and finance parts of the dashboard form by reacting to its controls. Picking a
' roll project fills the date list and a checked list of up to seven services, and each later
' change rebuilds roll_active from the checked services, reruns Dash_Date_Analysis and then
' check_status to enable or grey out the grids and labels. Double-clicking a grid row copies the
' selection into shared pass and Pass variables and opens Dashboard_People_Roll as a modal dialog.
' Integer flags hold -1 for true and 0 for false, and several are raised around code that would
' otherwise fire other handlers and repeat the analysis.
Imports System.Windows.Forms.ComboBox
Imports System.Data.Oledb
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nonzero stops A_To_SelectedIndexChanged from running the financial analysis.
    ''' </summary>
    Private Do_only_one_finance_analysis As Integer
    ''' <summary>
    ''' Set to -1 while the code ticks attendance items itself, so attendance_ItemCheck does not
    ''' rerun the analysis for every item.
    ''' </summary>
    Private dont_do_roll_analysis As Integer
    ''' <summary>
    ''' One entry per attendance item in list order: -1 when the service is checked, 0 when not;
    ''' filled by Get_Roll_attendance and attendance_ItemCheck.
    ''' </summary>
    Private roll_active() As Integer

    ''' <summary>
    ''' Raised to -1 only for the duration of the Process_data(-1) calls below, then put back to 0.
    ''' </summary>
    Private Ignore_loading_in_records As Integer

    ''' <summary>
    ''' While nonzero, a project change fills the date list but does not select its first date.
    ''' </summary>
    Private loading_roll_dates As Integer

    ''' <summary>
    ''' Set to -1 whenever the roll or finance project selection changes.
    ''' </summary>
    Private save_change As Integer

    ''' <summary>
    ''' Rebuilds everything that depends on the project: the date list, the services list with all
    ''' items checked, the roll array and the analysis grid, then records the chosen index.
    ''' </summary>
    Private Sub Roll_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Roll_Project.SelectedIndexChanged
        Try
            Dim str As String
            Dim int As Integer

            Roll_Date.Items.Clear()

            ' Each returned row becomes one date entry, shown as Date_Short_Time text with its
            ' roll_date_id stored alongside for later ComboItemD lookups.
            OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Roll_Project, Roll_Project.SelectedIndex) & ";")

            For x = 0 To MaxRowSV
                str = Date_Short_Time(ViewSV("roll_date", x))
                int = ViewSV("roll_date_id", x)
                ComboBuild(Roll_Date, str, int)
            Next
            ' MaxRowSV is -1 when the query returned no rows, so the project has no roll dates and
            ' all roll controls, the project list included, are greyed out.
            If MaxRowSV = -1 Then
                Label15.Enabled = False
                Roll_Project.Enabled = False
                Label16.Enabled = False
                Roll_Date.Enabled = False
                Roll_Day_Event.Enabled = False
                Roll_Day_Absent.Enabled = False
                Roll_Day_Other.Enabled = False
                Roll_Analysis.Enabled = False
                Label18.Enabled = False
                lookback.Enabled = False
                Label17.Enabled = False
                Label19.Enabled = False
                attendance.Enabled = False
                Label22.Enabled = False
                Label24.Enabled = False
                Label26.Enabled = False
                Button3.Enabled = False
            Else
                If loading_roll_dates = 0 Then
                    ' Selecting the first date raises Roll_Date_SelectedIndexChanged, which fills
                    ' the three day grids for that date.
                    Roll_Date.SelectedIndex = 0
                End If
                Label15.Enabled = True
                Roll_Project.Enabled = True
                Label16.Enabled = True
                Roll_Date.Enabled = True
                Roll_Day_Event.Enabled = True
                Roll_Day_Absent.Enabled = True
                Roll_Day_Other.Enabled = True
                Roll_Analysis.Enabled = True
                Label18.Enabled = True
                lookback.Enabled = True
                Label17.Enabled = True
                Label19.Enabled = True
                attendance.Enabled = True
                Label22.Enabled = True
                Label24.Enabled = True
                Label26.Enabled = True
                Button3.Enabled = True

            End If

            attendance.Items.Clear()
            ' Only row 0 of the setup is read; it holds seven service names with a location number
            ' for each.
            OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Roll_Project, Roll_Project.SelectedIndex) & ";")
            If MaxRowSV > -1 Then
                Dim roll_temp(6) As String
                Dim roll_temp_location(6) As Integer


                roll_temp(0) = ViewSV("service1", 0)
                roll_temp(1) = ViewSV("service2", 0)
                roll_temp(2) = ViewSV("service3", 0)
                roll_temp(3) = ViewSV("service4", 0)
                roll_temp(4) = ViewSV("service5", 0)
                roll_temp(5) = ViewSV("service6", 0)
                roll_temp(6) = ViewSV("service7", 0)

                roll_temp_location(0) = ViewSV("Location1", 0)
                roll_temp_location(1) = ViewSV("Location2", 0)
                roll_temp_location(2) = ViewSV("Location3", 0)
                roll_temp_location(3) = ViewSV("Location4", 0)
                roll_temp_location(4) = ViewSV("Location5", 0)
                roll_temp_location(5) = ViewSV("Location6", 0)
                roll_temp_location(6) = ViewSV("Location7", 0)


                ' Services are listed in location order 1 to 11, each carrying its service number
                ' x + 1 (1 to 7). For example, with service1 at location 2, service2 at location 1
                ' and service3 at location 0, the list reads service2, service1, then service3
                ' from the loop below. Services with an empty name are skipped, and a location
                ' outside 0 to 11 leaves the service out of the list.
                For location As Integer = 1 To 11
                    For x = 0 To 6
                        If roll_temp_location(x) = location Then
                            If Len(roll_temp(x)) > 0 Then
                                ListBuild(attendance, roll_temp(x), x + 1)
                            End If

                        End If
                    Next
                Next
                ' Order by attendance number so remove 0 and put at bottom of list
                'by loop for loop as older attendances may have location 0
                For x = 0 To 6
                    If roll_temp_location(x) = 0 Then
                        If Len(roll_temp(x)) > 0 Then
                            ListBuild(attendance, roll_temp(x), x + 1)
                        End If
                    End If
                Next
            Else
                ' Without a setup row the list stays empty, and the roll controls are greyed out.
                Label15.Enabled = False
                Roll_Project.Enabled = False
                Label16.Enabled = False
                Roll_Date.Enabled = False
                Roll_Day_Event.Enabled = False
                Roll_Day_Absent.Enabled = False
                Roll_Day_Other.Enabled = False
                Roll_Analysis.Enabled = False
                Label18.Enabled = False
                lookback.Enabled = False
                Label17.Enabled = False
                Label19.Enabled = False
                attendance.Enabled = False
                Label22.Enabled = False
                Label24.Enabled = False
                Label26.Enabled = False
            End If

            ' Ticking every item here would otherwise raise attendance_ItemCheck once per item and
            ' rerun the analysis each time.
            dont_do_roll_analysis = -1
            For x = 0 To attendance.Items.Count - 1
                attendance.SetItemChecked(x, True)
            Next
            dont_do_roll_analysis = 0

            ' roll_active is built once, after all items are ticked, and then drives a single
            ' analysis run.
            Get_Roll_attendance(roll_active)
            Dash_Date_Analysis(roll_active, Roll_Project, Roll_Date, lookback, Roll_Analysis, attendance, Average_Label, Roll_Analysis_from, Roll_Analysis_to)
            check_status()

            ' The index goes to Save_Roll_project and save_change is set to -1.
            Save_Roll_project = Roll_Project.SelectedIndex
            save_change = -1
        Catch ex As Exception
            err("Dashboard Roll Project Index Change", ex)
        End Try
    End Sub
    ''' <summary>
    ''' A new date refreshes the day grids through Specific_Date_Analysis, then reruns the lookback
    ''' analysis from the current service ticks.
    ''' </summary>
    Private Sub Roll_Date_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Roll_Date.SelectedIndexChanged

        Specific_Date_Analysis(Roll_Project, Roll_Date, Roll_Day_Event, Roll_Day_Absent, Roll_Day_Other, Day_Label)
        Get_Roll_attendance(roll_active)
        Dash_Date_Analysis(roll_active, Roll_Project, Roll_Date, lookback, Roll_Analysis, attendance, Average_Label, Roll_Analysis_from, Roll_Analysis_to)
        check_status()

    End Sub
    ''' <summary>
    ''' Shows or greys each grid according to whether it has rows. The lookback controls follow the
    ''' analysis grid, and the attendance list is enabled again when that grid has rows.
    ''' </summary>
    Public Sub check_status()
        ' Any failing statement, such as reading CurrentRow when there is none, is skipped, and
        ' the next check still runs.
        On Error Resume Next
        If Roll_Day_Event.Rows.Count = 0 Then
            Turn_Grid_On_Off(False, Roll_Day_Event, dummy_grid)
        Else
            Turn_Grid_On_Off(True, Roll_Day_Event, dummy_grid)

        End If
        If Roll_Day_Absent.Rows.Count = 0 Then
            Turn_Grid_On_Off(False, Roll_Day_Absent, dummy_grid)
        Else
            Turn_Grid_On_Off(True, Roll_Day_Absent, dummy_grid)

        End If

        If Roll_Analysis.Rows.Count = 0 Then
            Turn_Grid_On_Off(False, Roll_Analysis, dummy_grid)
            Label18.Enabled = False
            lookback.Enabled = False
            Label17.Enabled = False
            Label19.Enabled = False
            Label22.Enabled = False
            Label24.Enabled = False
            Label26.Enabled = False
        Else
            Turn_Grid_On_Off(True, Roll_Analysis, dummy_grid)
            attendance.Enabled = True
            ' The list takes dummy_combo's back colour so that it matches an ordinary enabled
            ' combo.
            attendance.BackColor = dummy_combo.BackColor
            Label18.Enabled = True
            lookback.Enabled = True
            Label17.Enabled = True
            Label19.Enabled = True
            Label22.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
        End If


        ' The Other grid gets no on/off switch here; only its current row is deselected.
        If Roll_Day_Other.Rows.Count > 0 Then
            If Roll_Day_Other.CurrentRow.Index > -1 Then
                Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the people list for the double-clicked event row. Column 3 is the total, columns 1 and
    ''' 2 are attendance and visitors, and column 4 is passed on in pass4.
    ''' </summary>
    Private Sub Roll_Day_Event_DoubleClick(sender As Object, e As EventArgs) Handles Roll_Day_Event.DoubleClick
        If Roll_Day_Event.Rows.Count > 0 Then
            If Roll_Day_Event.CurrentRow.Index > -1 Then
                If Roll_Date.SelectedIndex > -1 Then
                    ' Val gives 0 for a blank or non-numeric total, so such rows also show the
                    ' message and open no dialog.
                    If Val(Roll_Day_Event.Rows(Roll_Day_Event.CurrentRow.Index).Cells(3).Value) = 0 Then
                        MsgBox("There are no records to show.", vbInformation, Pc)
                        Exit Sub
                    End If
                    ' pass1 holds the grid row, pass2 the roll_date_id and pass3 the project id;
                    ' pass5 = 1 marks the event grid as the source.
                    pass1 = Roll_Day_Event.CurrentRow.Index
                    'trap id else update will not work
                    pass2 = ComboItemD(Roll_Date, Roll_Date.SelectedIndex)
                    Report_lower_Date = DB_Date_Format(Roll_Date.SelectedItem.ToString)
                    pass3 = ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
                    pass4 = Roll_Day_Event.Rows(pass1).Cells(4).Value
                    pass5 = 1
                    PassA = "People Attending the `" & Roll_Day_Event.Rows(pass1).Cells(0).Value & "' event"
                    PassB = "Attendance = " & Roll_Day_Event.Rows(pass1).Cells(1).Value & " / " & "Visitors = " & Roll_Day_Event.Rows(pass1).Cells(2).Value & " / " & "Total = " & Roll_Day_Event.Rows(pass1).Cells(3).Value
                    PassC = Roll_Date.SelectedItem.ToString
                    PassD = ""
                    Dashboard_People_Roll.ShowDialog()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the highlighted row in the other three grids so that only the focused grid shows a
    ''' selection; errors are swallowed.
    ''' </summary>
    Private Sub Roll_Day_Event_GotFocus(sender As Object, e As EventArgs) Handles Roll_Day_Event.GotFocus
        Try
            If Roll_Day_Absent.Rows.Count > 0 Then
                If Roll_Day_Absent.CurrentRow.Index > -1 Then
                    Roll_Day_Absent.Rows(Roll_Day_Absent.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Day_Other.Rows.Count > 0 Then
                If Roll_Day_Other.CurrentRow.Index > -1 Then
                    Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Analysis.Rows.Count > 0 Then
                If Roll_Analysis.CurrentRow.Index > -1 Then
                    Roll_Analysis.Rows(Roll_Analysis.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Roll_Day_Absent_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Roll_Day_Absent.CellContentClick

    End Sub

    ''' <summary>
    ''' Same as the event double-click, but for absence reasons: column 1 is the total, column 2
    ''' goes in pass4, and pass5 = 2.
    ''' </summary>
    Private Sub Roll_Day_Absent_DoubleClick(sender As Object, e As EventArgs) Handles Roll_Day_Absent.DoubleClick
        If Roll_Day_Absent.Rows.Count > 0 Then
            If Roll_Day_Absent.CurrentRow.Index > -1 Then
                If Roll_Date.SelectedIndex > -1 Then
                    If Val(Roll_Day_Absent.Rows(Roll_Day_Absent.CurrentRow.Index).Cells(1).Value) = 0 Then
                        MsgBox("There are no records to show.", vbInformation, Pc)
                        Exit Sub
                    End If
                    pass1 = Roll_Day_Absent.CurrentRow.Index
                    'trap id else update will not work
                    pass2 = ComboItemD(Roll_Date, Roll_Date.SelectedIndex)
                    Report_lower_Date = DB_Date_Format(Roll_Date.SelectedItem.ToString)
                    pass3 = ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
                    pass4 = Roll_Day_Absent.Rows(pass1).Cells(2).Value
                    pass5 = 2
                    PassA = "People Absent because `" & Roll_Day_Absent.Rows(pass1).Cells(0).Value & "'"
                    PassB = "Total = " & Roll_Day_Absent.Rows(pass1).Cells(1).Value
                    PassC = ""
                    PassD = ""
                    Dashboard_People_Roll.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps only one grid visibly selected, as in Roll_Day_Event_GotFocus.
    ''' </summary>
    Private Sub Roll_Day_Absent_GotFocus(sender As Object, e As EventArgs) Handles Roll_Day_Absent.GotFocus
        Try
            If Roll_Day_Event.Rows.Count > 0 Then
                If Roll_Day_Event.CurrentRow.Index > -1 Then
                    Roll_Day_Event.Rows(Roll_Day_Event.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Day_Other.Rows.Count > 0 Then
                If Roll_Day_Other.CurrentRow.Index > -1 Then
                    Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Analysis.Rows.Count > 0 Then
                If Roll_Analysis.CurrentRow.Index > -1 Then
                    Roll_Analysis.Rows(Roll_Analysis.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Roll_Day_Other_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Roll_Day_Other.CellContentClick

    End Sub

    ''' <summary>
    ''' Other rows carry only a name and a total; pass5 = 3, and no pass4 value is set here.
    ''' </summary>
    Private Sub Roll_Day_Other_DoubleClick(sender As Object, e As EventArgs) Handles Roll_Day_Other.DoubleClick
        If Roll_Day_Other.Rows.Count > 0 Then
            If Roll_Day_Other.CurrentRow.Index > -1 Then
                If Roll_Date.SelectedIndex > -1 Then
                    If Val(Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Cells(1).Value) = 0 Then
                        MsgBox("There are no records to show.", vbInformation, Pc)
                        Exit Sub
                    End If
                    pass1 = Roll_Day_Other.CurrentRow.Index
                    'trap id else update will not work
                    pass2 = ComboItemD(Roll_Date, Roll_Date.SelectedIndex)
                    Report_lower_Date = DB_Date_Format(Roll_Date.SelectedItem.ToString)
                    pass3 = ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
                    pass5 = 3
                    'obviously other is a single attendance type so no visitors etc
                    PassA = "'" & Roll_Day_Other.Rows(pass1).Cells(0).Value
                    PassB = "Total = " & Roll_Day_Other.Rows(pass1).Cells(1).Value
                    PassC = ""
                    PassD = ""
                    Dashboard_People_Roll.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps only one grid visibly selected, as in Roll_Day_Event_GotFocus.
    ''' </summary>
    Private Sub Roll_Day_Other_GotFocus(sender As Object, e As EventArgs) Handles Roll_Day_Other.GotFocus
        Try
            If Roll_Day_Event.Rows.Count > 0 Then
                If Roll_Day_Event.CurrentRow.Index > -1 Then
                    Roll_Day_Event.Rows(Roll_Day_Event.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Day_Absent.Rows.Count > 0 Then
                If Roll_Day_Absent.CurrentRow.Index > -1 Then
                    Roll_Day_Absent.Rows(Roll_Day_Absent.CurrentRow.Index).Selected = False
                End If
            End If

            If Roll_Analysis.Rows.Count > 0 Then
                If Roll_Analysis.CurrentRow.Index > -1 Then
                    Roll_Analysis.Rows(Roll_Analysis.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the people list for a row of the lookback analysis over the checked services and a
    ''' date range that starts at the selected date and spans lookback entries of the date list.
    ''' </summary>
    Private Sub Roll_Analysis_DoubleClick(sender As Object, e As EventArgs) Handles Roll_Analysis.DoubleClick

        Dim max_item As Integer
        Dim array_active As Integer
        Dim array_count As Integer

        Try
            If Roll_Analysis.Rows.Count > 0 Then
                If Roll_Analysis.CurrentRow.Index > -1 Then
                    If Roll_Date.SelectedIndex > -1 Then
                        If Val(Roll_Analysis.Rows(Roll_Analysis.CurrentRow.Index).Cells(1).Value) = 0 Then
                            MsgBox("There are no records to show.", vbInformation, Pc)
                            Exit Sub
                        End If
                        pass1 = Roll_Analysis.CurrentRow.Index
                        'trap id else update will not work
                        pass2 = ComboItemD(Roll_Date, Roll_Date.SelectedIndex)
                        ' Unlike the other double-clicks, the date text is kept unformatted here;
                        ' Correct_Date_Order is later applied to both range ends.
                        Report_lower_Date = Roll_Date.SelectedItem.ToString
                        pass3 = ComboItemD(Roll_Project, Roll_Project.SelectedIndex)
                        pass5 = 4
                        PassA = Trim(Roll_Analysis.Rows(pass1).Cells(0).Value)
                        PassB = "Total = " & Roll_Analysis.Rows(pass1).Cells(1).Value
                        PassC = ""
                        PassD = ""
                        ' PassE is taken from the first date entry's text through Right1 with 4.
                        PassE = Right1(Roll_Date.Items.Item(0).ToString, 4)
                        max_item = attendance.Items.Count - 1
                        ' array_active starts at 0, and when no service is ticked the handler
                        ' leaves without a message or dialog.
                        For roll_item = 0 To max_item
                            If roll_active(roll_item) = -1 Then
                                array_active = -1
                                Exit For
                            End If

                        Next
                        If array_active = 0 Then
                            Exit Sub
                        End If
                        ' Analysis_service is indexed by service number 1 to 7; every slot is
                        ' cleared before the ticked ones are set to -1.
                        For x = 1 To 7
                            Analysis_service(x) = 0
                        Next
                        For x1 = 0 To max_item
                            If roll_active(x1) = -1 Then
                                ' ListItemD returns the number stored with the item, which
                                ' ListBuild set to the service number x + 1.
                                array_count = ListItemD(attendance, x1)
                                Analysis_service(array_count) = -1
                            End If
                        Next

                        Dim lookback_int As Integer
                        lookback_int = Val(lookback.Text)

                        ' Example with 10 dates: selected index 7 and lookback 5 give 7 + 5 - 1 =
                        ' 11, past the last index 9, so the upper date becomes item 9 and lookback
                        ' shrinks to 10 - 7 = 3. Selected index 2 with lookback 4 instead gives
                        ' item 5.
                        If Roll_Date.SelectedIndex + lookback_int - 1 > Roll_Date.Items.Count - 1 Then
                            ' protect against rolls with missing dates and so rolls have been deleted in the past
                            ' set end date my back counting
                            Report_Upper_Date = Roll_Date.Items.Item(Roll_Date.Items.Count - 1).ToString
                            ' set lookback cakc field to that number
                            lookback_int = Roll_Date.Items.Count - Roll_Date.SelectedIndex
                            ' The flag stops lookback_TextChanged from rerunning the analysis when
                            ' the shortened value is written back.
                            Dash_Roll_Analysis_Lookback_update = -1
                            lookback.Text = CStr(lookback_int)
                            Dash_Roll_Analysis_Lookback_update = 0
                        Else
                            ' this is the inteligence required to make roll analysis from and to work - normally just + lookback for RDA to day
                            ' but the user might have limited the size of lookback earlier and made it small
                            Report_Upper_Date = Roll_Date.Items.Item(Roll_Date.SelectedIndex + lookback_int - 1).ToString
                        End If

                        Correct_Date_Order(Report_lower_Date, Report_Upper_Date)

                        Dashboard_People_Roll.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
            err("Dashboard Roll analysis", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only one grid visibly selected, though unlike the other focus handlers this one has no
    ''' error trap.
    ''' </summary>
    Private Sub Roll_Analysis_GotFocus(sender As Object, e As EventArgs) Handles Roll_Analysis.GotFocus
        If Roll_Day_Event.Rows.Count > 0 Then
            If Roll_Day_Event.CurrentRow.Index > -1 Then
                Roll_Day_Event.Rows(Roll_Day_Event.CurrentRow.Index).Selected = False
            End If
        End If

        If Roll_Day_Absent.Rows.Count > 0 Then
            If Roll_Day_Absent.CurrentRow.Index > -1 Then
                Roll_Day_Absent.Rows(Roll_Day_Absent.CurrentRow.Index).Selected = False
            End If
        End If

        If Roll_Day_Other.Rows.Count > 0 Then
            If Roll_Day_Other.CurrentRow.Index > -1 Then
                Roll_Day_Other.Rows(Roll_Day_Other.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    Private Sub lookback_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lookback.KeyPress
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Any typed change to the lookback count reruns the analysis, except while the flag is -1
    ''' during a programmatic update.
    ''' </summary>
    Private Sub lookback_TextChanged(sender As Object, e As EventArgs) Handles lookback.TextChanged

        If Dash_Roll_Analysis_Lookback_update = 0 Then
            Get_Roll_attendance(roll_active)
            Dash_Date_Analysis(roll_active, Roll_Project, Roll_Date, lookback, Roll_Analysis, attendance, Average_Label, Roll_Analysis_from, Roll_Analysis_to)
            check_status()
        End If
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the box's state changes, so GetItemChecked still returns the old
    ''' state for the clicked item; its entry comes from e.NewValue instead.
    ''' </summary>
    Private Sub attendance_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles attendance.ItemCheck
        If dont_do_roll_analysis = 0 Then

            If attendance.Items.Count > 0 Then
                ' The array is rebuilt with Items.Count + 1 slots; the last slot is never assigned
                ' and so stays 0.
                ReDim roll_active(0 To attendance.Items.Count)
                ' now load up the array
                For x = 0 To attendance.Items.Count - 1
                    If x = e.Index Then
                        If e.NewValue = CheckState.Checked Then
                            roll_active(x) = -1
                        Else
                            roll_active(x) = 0

                        End If
                    Else
                        ' CInt(True) is -1 in Visual Basic, matching the -1 used for a checked
                        ' entry above.
                        roll_active(x) = CInt(attendance.GetItemChecked(x) = True)
                    End If

                Next
            End If

            ' The array built here is passed straight in without calling Get_Roll_attendance,
            ' which would still see the old state.
            Dash_Date_Analysis(roll_active, Roll_Project, Roll_Date, lookback, Roll_Analysis, attendance, Average_Label, Roll_Analysis_from, Roll_Analysis_to)
            check_status()
        End If
    End Sub

    ''' <summary>
    ''' Fills the caller's array from the current ticks, -1 for checked and 0 for not. ByRef lets
    ''' the ReDim replace the caller's array, and an empty list leaves that array untouched.
    ''' </summary>
    Public Sub Get_Roll_attendance(ByRef roll_active() As Integer)

        If attendance.Items.Count > 0 Then
            ReDim roll_active(0 To attendance.Items.Count)

            ' now load up the array
            For x = 0 To attendance.Items.Count - 1

                roll_active(x) = CInt(attendance.GetItemChecked(x) = True)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Reacts only while form_active is -1; the new adult age then reprocesses all data.
    ''' </summary>
    Private Sub Adult_Age_Begins_at_ValueChanged(sender As Object, e As EventArgs) Handles Adult_Age_Begins_at.ValueChanged
        ' if form active
        If form_active = -1 Then
            ' Ignore_loading_in_records and pass2 are set to -1 only around Process_data(-1) and
            ' reset to 0 afterwards.
            Ignore_loading_in_records = -1
            Adult_age = CInt(Adult_Age_Begins_at.Value)
            pass2 = -1
            Process_data(-1)
            pass2 = 0
            Ignore_loading_in_records = 0
        End If
    End Sub

    ''' <summary>
    ''' Changing the reference date stores it in start_date and reprocesses, with the same flags as
    ''' the adult age change but no form_active check.
    ''' </summary>
    Private Sub Todays_Date_ValueChanged(sender As Object, e As EventArgs) Handles Todays_Date_field.ValueChanged
        start_date = (Todays_Date_field.Value)
        Ignore_loading_in_records = -1
        pass2 = -1
        Process_data(-1)
        pass2 = 0
        Ignore_loading_in_records = 0
    End Sub

    ''' <summary>
    ''' The date tab keeps its own reference date in Dates_start_date and recalculates only the
    ''' individual and family groups.
    ''' </summary>
    Private Sub Date_Tab_Todays_Date_ValueChanged(sender As Object, e As EventArgs) Handles Date_Tab_Todays_Date.ValueChanged
        Dates_start_date = (Date_Tab_Todays_Date.Value)
        Process_Individual_group()
        Process_family_group()
    End Sub

    ''' <summary>
    ''' A new finance project reloads its dates through Load_Finance_dates, and the index is stored
    ''' in Save_Finance_project.
    ''' </summary>
    Private Sub Finance_project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Finance_project.SelectedIndexChanged
        Load_Finance_dates()
        Save_Finance_project = Finance_project.SelectedIndex
        save_change = -1
    End Sub
    ''' <summary>
    ''' Every change of the start period reruns the financial analysis.
    ''' </summary>
    Private Sub a_From_SelectedIndexChanged(sender As Object, e As EventArgs) Handles a_From.SelectedIndexChanged
        financial_analaysis()
    End Sub

    ''' <summary>
    ''' A change of the end period reruns it only while Do_only_one_finance_analysis is 0.
    ''' </summary>
    Private Sub A_To_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A_To.SelectedIndexChanged
        If Do_only_one_finance_analysis = 0 Then
            financial_analaysis()
        End If
    End Sub

End Class
