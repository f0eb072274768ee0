''' <summary>
''' Runs the chain of modal set-up dialogs needed before a classroom report is produced, and returns
''' -1 if the user backs out or 0 when the report may go ahead. It first clears the shared pass
''' variables, then picks a dialog sequence either from the custom letter type (when
''' Custom_Report_type is 5) or from the number in Selected_report_To_run. The forms and this
''' function share state only through module-level globals: values such as pass1, pass2 and pass4
''' are set before a form opens so the form can read them, and read back after ShowDialog returns. A
''' dialog signals cancel by leaving -1 in pass1, or in pass2 for the label and birth date dialogs.
''' </summary>
Module Class_Room_PreFlight_Check
    Function Pre_Flight_Class_Room_Test_Test() As Integer
        ' ReDim without Preserve gives indexes 0 to 50 and throws away whatever the array held
        ' from an earlier report, so every run starts from an empty table.
        ReDim Table_Switch(50)
        ' Every pass variable is zeroed on each call, so a -1 or preset left by an earlier report
        ' cannot look like a cancel or an option in this run; the dialogs below only see values
        ' this function sets after this point.
        pass1 = 0
        pass2 = 0
        pass3 = 0
        pass4 = 0
        pass5 = 0
        pass6 = 0
        pass7 = 0
        pass8 = 0
        pass9 = 0
        pass10 = 0
        pass11 = 0
        pass12 = 0
        pass13 = 0
        pass14 = 0
        pass15 = 0
        pass16 = 0
        pass17 = 0
        pass18 = 0
        pass19 = 0
        pass20 = 0
        pass21 = 0
        pass22 = 0
        pass23 = 0
        pass24 = 0
        pass25 = 0 'Flight control test
        pass26 = 0 'Flight control test
        pass27 = 0 'Flight control test
        pass28 = 0 'Current Class Room
        pass29 = 0 'Current search name
        pass30 = 0 'Number of Name change records to display
        pass31 = 0 'Enter the search description for name changes
        pass32 = 0 'No date selected if="0"
        pass33 = 0 'used for return value if cancel btn pressed
        pass34 = 0 'used if the password check is performed 
        pass35 = 0 'Signing records
        pass36 = 0 'Normal Bar Code records
        ' These two flags are set again on every call, not only the first time the module is used.
        check_sort_position = -1 ' Disable after first used
        Portrait_Error_Check_Active = -1 ' Disable after first used
        ' The custom letter path is handled on its own and returns before the report-number
        ' dispatch below, so Selected_report_To_run is ignored when Custom_Report_type is 5.
        If Custom_Report_type = 5 Then
            ' The three branches differ only in which common and run dialogs they use;
            ' Class_Room_Label_Mode 1, 2 or 3 is set before the dialogs open so they can read it.
            ' Any other letter value matches no case, shows nothing and falls through to return 0.
            Select Case Class_Room_Custom_Letter
                Case 1
                    Class_Room_Label_Mode = 1
                    Pre_Flight_Students_Common.ShowDialog()
                    ' ShowDialog is modal, so pass1 here holds whatever the common dialog left in
                    ' it; -1 means the user cancelled and nothing further is shown.
                    If pass1 = -1 Then
                        Return -1
                    End If
                    Call CursorBusy()
                    Pre_Flight_Students_1_Run.ShowDialog()
                    ' The tag dialog is only needed when a tagging filter is active after the run
                    ' dialog closes. pass1 is reset first so the -1 test after it reflects only
                    ' the tag dialog and not a value left by the run dialog.
                    If Class_Room_Tagging_filter > 0 Then
                        pass1 = 0
                        Pre_Flight_Report_Tag.ShowDialog()
                        If pass1 = -1 Then
                            Return -1
                        End If
                    End If
                Case 2
                    Class_Room_Label_Mode = 2
                    Pre_Flight_Pickups_Common.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                    Call CursorBusy()
                    Pre_Flight_Pickups_1_Run.ShowDialog()
                    If Class_Room_Tagging_filter > 0 Then
                        pass1 = 0
                        Pre_Flight_Report_Tag.ShowDialog()
                        If pass1 = -1 Then
                            Return -1
                        End If
                    End If
                Case 3
                    Class_Room_Label_Mode = 3
                    Pre_Flight_Teachers_Common.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                    Call CursorBusy()
                    Pre_Flight_Teachers_1_Run.ShowDialog()
                    If Class_Room_Tagging_filter > 0 Then
                        pass1 = 0
                        Pre_Flight_Report_Tag.ShowDialog()
                        If pass1 = -1 Then
                            Return -1
                        End If
                    End If
            End Select
            ' A completed custom letter returns without the busy cursor and DoEvents call at the
            ' end of the function.
            Return 0
        End If

        ' This preset is applied before the main dispatch so the first dialog opened for these
        ' reports finds 578 in pass1. For example, report 1565 gets 578 here, then matches the
        ' pickups case below and opens Pre_Flight_Pickups_Common with that value. Only a -1 left
        ' by the dialog counts as a cancel.
        Select Case Selected_report_To_run
            Case 1502, 1522, 1542, 1562, 1565, 1568, 1572, 1573, 1574, 1575
                pass1 = 578 ' Default for Alert and Opening type reports
        End Select

        ' Select Case runs only the first case that matches, so each report number follows exactly
        ' one sequence. A number that matches no case opens no dialog and still returns 0.
        Select Case Selected_report_To_run
            ' Most branches follow the same pattern: a selection dialog (cancel returns -1), the
            ' busy cursor, a run dialog, then the tag dialog when a tagging filter is set.
            Case 1501
                Class_Manager_Report_Mode = 1
                Pre_Flight_Students_Detail.ShowDialog()
                If pass1 = -1 Then Return -1
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If

            Case 1503
                ' 1503 and 1576 share the records dialog and differ only by this pass2 value (0
                ' here, -1 for 1576) and by the run dialog that follows.
                pass2 = 0
                Pre_Flight_Students_Records.ShowDialog()
                If pass1 = -1 Then Return -1
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If

            Case 1606
                Class_Manager_Report_Mode = 1
                Pre_Flight_Students_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If

            Case 1576
                pass2 = -1
                Pre_Flight_Students_Records.ShowDialog()
                If pass1 = -1 Then Return -1
                Call CursorBusy()
                ' Unlike 1503, this report uses the status run dialog rather than the general
                ' students run dialog.
                Pre_Flight_Students_Reports_Status_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If

            Case 1521
                Class_Manager_Report_Mode = 1
                Pre_Flight_Pickups_Detail.ShowDialog()
                If pass1 = -1 Then Return -1
                ' In the 1521, 1523, 1580, 1541 and 1608 branches the run dialog opens before the
                ' busy cursor is set, while most other branches set the cursor first.
                Pre_Flight_Pickups_1_Run.ShowDialog()
                Call CursorBusy()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If
            Case 1523
                ' The PIN column needs admin access. If it is not active yet, the user is told
                ' why, and the password dialog opens with pass1 preset to 987 so that dialog can
                ' read it.
                If Sign_Pin_Admin_Active = 0 Then
                    MsgBox("To activate the P.I.N. to be displayed in the report you will need to enter the Admin Password for Class Management." & Carriage_R_D & "This password is setup in the Classroom Manager Setup area which is accessed from the Main Menu." & Carriage_R_D & "The next window will allow you to enter the password.", MsgBoxStyle.Information, Pc)
                    pass1 = 987
                    Sign_Admin_Password.ShowDialog()
                    If pass1 = -1 Then Return -1
                    ' A password dialog that closes without cancelling can still leave admin
                    ' access off; the report is then refused with -1 as well.
                    If Sign_Pin_Admin_Active = 0 Then Return -1
                End If
                ' This value replaces the 987 used by the password dialog, so the pickups dialog
                ' receives its own preset.
                pass1 = 612
                Pre_Flight_Pickups_Common.ShowDialog()
                If pass1 = -1 Then Return -1
                Pre_Flight_Pickups_1_Run.ShowDialog()
                Call CursorBusy()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If
            Case 1580
                pass1 = 613
                Pre_Flight_Pickups_Common.ShowDialog()
                If pass1 = -1 Then Return -1
                Pre_Flight_Pickups_1_Run.ShowDialog()
                Call CursorBusy()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If
            Case 1541
                Class_Manager_Report_Mode = 1
                Pre_Flight_Teachers_Detail.ShowDialog()
                If pass1 = -1 Then Return -1
                Pre_Flight_Teachers_1_Run.ShowDialog()
                Call CursorBusy()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If

            Case 1608
                Class_Manager_Report_Mode = 1
                Pre_Flight_Teacher_Student.ShowDialog()
                If pass1 = -1 Then Return -1
                Pre_Flight_Teachers_1_Run.ShowDialog()
                Call CursorBusy()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then Return -1
                End If

            Case 1560
                Class_Manager_Report_Mode = 1
                ' The class detail report needs only its selection dialog; there is no run dialog
                ' and no tag step.
                Pre_Flight_Class_Detail.ShowDialog()
                If pass1 = -1 Then Return -1
                Call CursorBusy()

            ' 1502, 1562 and 1572 arrive here with pass1 already set to 578 by the preset above,
            ' while 1504 to 1520 reach the students dialog with pass1 still 0.
            Case 1502, 1562, 1572, 1504 To 1520

                Class_Manager_Report_Mode = 1
                Pre_Flight_Students_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If

            Case 1582 To 1593
                Class_Manager_Report_Mode = 1
                ' Class_Bar_Code_Mode 1 marks the student barcode range; the pickups range below
                ' uses 2.
                Class_Bar_Code_Mode = 1
                ' Only 1590 and 1591 preset pass1 to 123 and, after the tag step, go on to the
                ' label dialog. For example, 1585 gets neither: it shows the students dialog, the
                ' run dialog and, when a filter is set, the tag dialog.
                If Selected_report_To_run = 1590 Or Selected_report_To_run = 1591 Then
                    pass1 = 123
                End If
                Pre_Flight_Students_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
                If Selected_report_To_run = 1590 Or Selected_report_To_run = 1591 Then
                    ' pass4 2 is handed to the label dialog for these reports, and pass2 is
                    ' cleared so the -1 test afterwards reflects only that dialog.
                    pass4 = 2
                    pass2 = 0
                    Pre_flight_Labels.ShowDialog()
                    If pass2 = -1 Then
                        Return -1
                    End If
                End If

            Case 1594 To 1605
                Class_Manager_Report_Mode = 1
                Class_Bar_Code_Mode = 2
                Pre_Flight_Pickups_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Pickups_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
                ' Within the pickups barcode range, only 1602 and 1603 continue to the label
                ' dialog.
                If Selected_report_To_run = 1602 Or Selected_report_To_run = 1603 Then
                    pass4 = 2
                    pass2 = 0
                    Pre_flight_Labels.ShowDialog()
                    If pass2 = -1 Then
                        Return -1
                    End If
                End If

            ' 1522, 1565 and 1573 carry the 578 preset, while 1524 to 1540 reach the pickups
            ' dialog with pass1 still 0.
            Case 1522, 1565, 1573, 1524 To 1540
                Class_Manager_Report_Mode = 1
                Pre_Flight_Pickups_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Pickups_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If

            ' The teachers branch, where 1542, 1568 and 1574 come in with the 578 preset.
            Case 1542, 1543 To 1559, 1568, 1574
                Class_Manager_Report_Mode = 1
                Pre_Flight_Teachers_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Teachers_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If

            Case 1561, 1571, 1575
                Class_Manager_Report_Mode = 1
                ' Class-level reports need one selection dialog and no run or tag dialogs.
                Pre_Flight_Class_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
            Case 1563, 1564
                ' In this pair only 1564 presets pass1 to 123 before the students dialog.
                If Selected_report_To_run = 1564 Then
                    pass1 = 123
                End If
                Class_Manager_Report_Mode = 1
                Pre_Flight_Students_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
                ' The lower number of each label pair sends pass4 = 1 to the label dialog and the
                ' higher sends 0. For example, 1563 gives 1 and 1564 gives 0.
                If Selected_report_To_run = 1563 Then
                    pass4 = 1
                Else
                    pass4 = 0
                End If
                pass2 = 0
                Pre_flight_Labels.ShowDialog()
                If pass2 = -1 Then
                    Return -1
                End If
                ' The label mode is only set once the label dialog has closed without a cancel,
                ' using the same 1, 2 and 3 numbering as the custom letter path for students,
                ' pickups and teachers.
                Class_Room_Label_Mode = 1
            Case 1566, 1567
                Class_Manager_Report_Mode = 1
                Pre_Flight_Pickups_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Pickups_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
                If Selected_report_To_run = 1566 Then
                    pass4 = 1
                Else
                    pass4 = 0
                End If
                pass2 = 0
                Pre_flight_Labels.ShowDialog()
                If pass2 = -1 Then
                    Return -1
                End If
                ' Pickups label pair; it ends with label mode 2.
                Class_Room_Label_Mode = 2
            Case 1569, 1570
                Class_Manager_Report_Mode = 1
                Pre_Flight_Teachers_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Teachers_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
                If Selected_report_To_run = 1569 Then
                    pass4 = 1
                Else
                    pass4 = 0
                End If
                pass2 = 0
                Pre_flight_Labels.ShowDialog()
                If pass2 = -1 Then
                    Return -1
                End If
                ' Teachers label pair; it ends with label mode 3.
                Class_Room_Label_Mode = 3
            Case 1577
                ' Class statistics need one dialog and no busy cursor inside the branch.
                Pre_Flight_Class_Statistics.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
            Case 1578, 1579

                ' The two statistics reports share their dialogs and differ only by pass2: -1 for
                ' 1579 and 0 for 1578.
                If Selected_report_To_run = 1579 Then
                    pass2 = -1
                Else
                    pass2 = 0
                End If
                Pre_Flight_Students_Statistics.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_Statistics_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
            Case 1581
                Class_Manager_Report_Mode = 1
                ' Student pickup report: its own selection dialog, followed by the general
                ' students run dialog.
                Pre_Flight_Students_Pickup.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Students_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
            Case 1607
                Class_Manager_Report_Mode = 1
                ' Pickup student report: its own selection dialog, followed by the general pickups
                ' run dialog.
                Pre_Flight_Pickup_Student.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
                Call CursorBusy()
                Pre_Flight_Pickups_1_Run.ShowDialog()
                If Class_Room_Tagging_filter > 0 Then
                    pass1 = 0
                    Pre_Flight_Report_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Return -1
                    End If
                End If
            Case 1609
                ' A single dialog with no run step and no tag step.
                Pre_Flight_Class2_Common.ShowDialog()
                If pass1 = -1 Then
                    Return -1
                End If
            Case 1610, 1611
                ' The students dialog is opened with pass1 preset to 590; the birth date dialog
                ' then signals a cancel through pass2, not pass1.
                pass1 = 590
                Class_Manager_Report_Mode = 1
                Pre_Flight_Students_Common.ShowDialog()
                If pass1 = -1 Then Return -1
                Pre_Flight_Class_BirthDate.ShowDialog()
                If pass2 = -1 Then Return -1
                ' The birth date dialog's choice in pass4 decides which of the pair is run: 1
                ' selects 1610 and 2 selects 1611. Any other value, including the 0 set at the
                ' start, leaves the number the user picked.
                If pass4 = 1 Then Selected_report_To_run = 1610
                If pass4 = 2 Then Selected_report_To_run = 1611
                ' pass1 gets 1590 for the run dialog. This branch never opens the tag dialog, even
                ' when a tagging filter is set.
                pass1 = 1590
                Pre_Flight_Students_1_Run.ShowDialog()
                Call CursorBusy()

        End Select
        ' Reached by every report-number branch that was not cancelled. DoEvents processes pending
        ' window messages so the closed dialogs are cleared from the screen before the report
        ' starts.
        Call CursorBusy()
        Application.DoEvents()
        ' 0 tells the caller every dialog in the chosen sequence finished without a cancel.
        Return 0
    End Function
End Module
