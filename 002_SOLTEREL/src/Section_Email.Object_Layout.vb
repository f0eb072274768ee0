Imports GrapeCity.ActiveReports

Partial Public Class Section_Email
    Inherits SectionReport

    ''' <summary>
    ''' Each call pairs a control with the slot one below its number, so Objects2 goes with slot 1
    ''' and Objects81 with slot 80. The Select Case in Setup_SectionSub_Detail_Z_Order uses the same
    ''' pairing, so moving a control to another slot means changing both places. Slot 0 is never set
    ''' up here. The calls run in groups by kind rather than in slot order. For active slots, the
    ''' final stacking comes from the z-order pass at the end, not from this sequence.
    ''' </summary>
    Public Sub Setup_Objects()
        'Setup active report objects for section sub
        Try

            'Object 1
            Call Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)

            'Object 2
            Call Setup_SectionSub_Objects(Active_Sub, Objects3, 2, Sub_Report_Compensation)

            'Object 3
            Call Setup_SectionSub_Objects(Active_Sub, Objects4, 3, Sub_Report_Compensation)

            'Object 4
            Call Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation)

            'Object 5
            Call Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation)

            'Object 6
            Call Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation)

            'Object 7
            Call Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation)

            'Object 8
            Call Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation)

            'Object 9
            Call Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation)

            'Object 10
            Call Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation)

            'Object 11
            Call Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation)

            'Object 12
            Call Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation)

            'Object 13
            Call Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation)

            'Object 14
            Call Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation)

            'Object 15
            Call Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation)

            'Object 16
            Call Setup_SectionSub_Objects(Active_Sub, Objects17, 16, Sub_Report_Compensation)

            'Object 17
            Call Setup_SectionSub_Objects(Active_Sub, Objects18, 17, Sub_Report_Compensation)

            'Object 18
            Call Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation)

            'Object 19
            Call Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation)

            'Object 20
            Call Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation)

            'Object 21
            Call Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation)

            'Object 22
            Call Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation)

            'Object 23
            Call Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation)

            'Object 24
            Call Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation)

            'Object 25
            Call Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation)

            'Object 26
            Call Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation)

            'Object 27
            Call Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation)

            'Object 28
            Call Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation)

            'Object 29
            Call Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)

            'Line 1
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)

            'Line 2
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)

            'Line 3
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)

            'Line 4
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)

            'Line 5
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            'Line 6
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)

            'Line 7
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation)

            'Line 8
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation)

            'Line 9
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation)

            'Line 10
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation)

            'Line 11
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation)

            'Line 12
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation)

            'Line 13
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation)

            'Line 14
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation)

            'Line 15
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation)

            'Line 16
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation)

            'Frame 1
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)

            'Frame 2
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)

            'Frame 3
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)

            'Frame 4
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)

            'Frame 5
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            'Label 1
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)

            'Label 2
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects32, 31, Sub_Report_Compensation)

            'Label 3
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects33, 32, Sub_Report_Compensation)

            'Label 4
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects34, 33, Sub_Report_Compensation)

            'Label 5
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects35, 34, Sub_Report_Compensation)

            'Label 6
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects36, 35, Sub_Report_Compensation)

            'Label 7
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects37, 36, Sub_Report_Compensation)

            'Label 8
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects38, 37, Sub_Report_Compensation)

            'Label 9
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects39, 38, Sub_Report_Compensation)

            'Label 10
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects40, 39, Sub_Report_Compensation)

            'Label 11
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects41, 40, Sub_Report_Compensation)

            'Label 12
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects42, 41, Sub_Report_Compensation)

            'Label 13
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects43, 42, Sub_Report_Compensation)

            'Label 14
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects44, 43, Sub_Report_Compensation)

            'Label 15
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects45, 44, Sub_Report_Compensation)

            'Label 16
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects46, 45, Sub_Report_Compensation)

            'Label 17
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects47, 46, Sub_Report_Compensation)

            'Label 18
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects48, 47, Sub_Report_Compensation)

            'Label 19
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects49, 48, Sub_Report_Compensation)

            'Label 20
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects50, 49, Sub_Report_Compensation)

            'Label 21
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects51, 50, Sub_Report_Compensation)

            'Label 22
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects52, 51, Sub_Report_Compensation)

            'Label 23
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects53, 52, Sub_Report_Compensation)

            'Label 24
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects54, 53, Sub_Report_Compensation)

            'Label 25
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects55, 54, Sub_Report_Compensation)

            'Label 26
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects56, 55, Sub_Report_Compensation)

            'Label 27
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects57, 56, Sub_Report_Compensation)

            'Label 28
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects58, 57, Sub_Report_Compensation)

            'Label 29
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects59, 58, Sub_Report_Compensation)

            'Label 30
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)

            'Adjust Z-order
            Call Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            ' Any exception skips every remaining setup call and also the z-order pass. Controls
            ' after the failing one keep whatever state they already had. The error goes to err
            ' with this context text and is not rethrown.
            Call err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Restacks the controls so that a lower Zorder ends up in front. It walks Zorder values from
    ''' the highest down to 0 and calls BringToFront on every active control that holds that value,
    ''' so each later call covers the earlier ones. Example: slots 3 and 7 at Zorder 2 and slot 5 at
    ''' Zorder 0 give j = 2. Objects4 and then Objects8 come forward at 2, nothing moves at 1, and
    ''' Objects6 comes forward at 0. The result, front to back, is Objects6, Objects8, Objects4.
    ''' </summary>
    Public Sub Setup_SectionSub_Detail_Z_Order()
        'Set the z-order for AR objects on the active section sub
        Try

            ' i walks slots in the first pass and Zorder values in the second; j holds the highest
            ' Zorder found; c walks slots inside the second pass.
            Dim i, j, c As Integer

            'Get the highest z-order number for any of the section child
            j = -1
            ' The second dimension of Sub_Objects holds the slots, and the first is the section
            ' sub, fixed to Active_Sub here. Starting j at -1 matters when no slot is active: the
            ' descending loop then runs from -1 to 0 with Step -1 and executes zero times.
            For i = 0 To UBound(Sub_Objects, 2) Step 1 'Set the index to the last item
                ' A slot whose status is anything other than -1 takes no part in either pass, so
                ' its control keeps its current place in the stack.
                If Sub_Objects(Active_Sub, i).status = -1 Then 'Only process if the status is active
                    ' Only the maximum is kept. Zorder values need not be contiguous, because a
                    ' value with no slot simply matches nothing in the descending loop.
                    If j < Sub_Objects(Active_Sub, i).Zorder Then j = Sub_Objects(Active_Sub, i).Zorder 'Get the last order index
                End If
            Next

            'Set the z-order for all child objects to the highest z-order 
            For i = j To 0 Step -1
                'Loop through section sub objects
                For c = 0 To UBound(Sub_Objects, 2) Step 1 'Set the index to the last item
                    ' Every Zorder value rescans the whole slot row, so the cost is (j + 1) times
                    ' the row length. One large Zorder makes the pass long even when there are few
                    ' controls.
                    If Sub_Objects(Active_Sub, c).status = -1 Then 'Only process if the status is active
                        ' Controls that share a Zorder are brought forward in ascending slot
                        ' order, so among equals the highest slot ends up in front. A Zorder below
                        ' 0 never matches, because the outer loop stops at 0, and such a control
                        ' stays where it is.
                        If Sub_Objects(Active_Sub, c).Zorder = i Then
                            ' Slot c maps to control Objects(c + 1), the same pairing
                            ' Setup_Objects uses. A slot above 80 matches no case and is skipped
                            ' without error.
                            Select Case c
                                ' Slot 0 has no control to move, which matches Setup_Objects never
                                ' configuring it.
                                Case 0
                                ' Cases 1 to 29 are the general objects set up by
                                ' Setup_SectionSub_Objects.
                                Case 1 : Objects2.BringToFront()
                                Case 2 : Objects3.BringToFront()
                                Case 3 : Objects4.BringToFront()
                                Case 4 : Objects5.BringToFront()
                                Case 5 : Objects6.BringToFront()
                                Case 6 : Objects7.BringToFront()
                                Case 7 : Objects8.BringToFront()
                                Case 8 : Objects9.BringToFront()
                                Case 9 : Objects10.BringToFront()
                                Case 10 : Objects11.BringToFront()
                                Case 11 : Objects12.BringToFront()
                                Case 12 : Objects13.BringToFront()
                                Case 13 : Objects14.BringToFront()
                                Case 14 : Objects15.BringToFront()
                                Case 15 : Objects16.BringToFront()
                                Case 16 : Objects17.BringToFront()
                                Case 17 : Objects18.BringToFront()
                                Case 18 : Objects19.BringToFront()
                                Case 19 : Objects20.BringToFront()
                                Case 20 : Objects21.BringToFront()
                                Case 21 : Objects22.BringToFront()
                                Case 22 : Objects23.BringToFront()
                                Case 23 : Objects24.BringToFront()
                                Case 24 : Objects25.BringToFront()
                                Case 25 : Objects26.BringToFront()
                                Case 26 : Objects27.BringToFront()
                                Case 27 : Objects28.BringToFront()
                                Case 28 : Objects29.BringToFront()
                                Case 29 : Objects30.BringToFront()
                                ' Cases 30 to 59 are the labels set up by
                                ' Setup_SectionSub_Label_Objects.
                                Case 30 : Objects31.BringToFront()
                                Case 31 : Objects32.BringToFront()
                                Case 32 : Objects33.BringToFront()
                                Case 33 : Objects34.BringToFront()
                                Case 34 : Objects35.BringToFront()
                                Case 35 : Objects36.BringToFront()
                                Case 36 : Objects37.BringToFront()
                                Case 37 : Objects38.BringToFront()
                                Case 38 : Objects39.BringToFront()
                                Case 39 : Objects40.BringToFront()
                                Case 40 : Objects41.BringToFront()
                                Case 41 : Objects42.BringToFront()
                                Case 42 : Objects43.BringToFront()
                                Case 43 : Objects44.BringToFront()
                                Case 44 : Objects45.BringToFront()
                                Case 45 : Objects46.BringToFront()
                                Case 46 : Objects47.BringToFront()
                                Case 47 : Objects48.BringToFront()
                                Case 48 : Objects49.BringToFront()
                                Case 49 : Objects50.BringToFront()
                                Case 50 : Objects51.BringToFront()
                                Case 51 : Objects52.BringToFront()
                                Case 52 : Objects53.BringToFront()
                                Case 53 : Objects54.BringToFront()
                                Case 54 : Objects55.BringToFront()
                                Case 55 : Objects56.BringToFront()
                                Case 56 : Objects57.BringToFront()
                                Case 57 : Objects58.BringToFront()
                                Case 58 : Objects59.BringToFront()
                                Case 59 : Objects60.BringToFront()
                                ' Cases 60 to 64 are the frames.
                                Case 60 : Objects61.BringToFront()
                                Case 61 : Objects62.BringToFront()
                                Case 62 : Objects63.BringToFront()
                                Case 63 : Objects64.BringToFront()
                                Case 64 : Objects65.BringToFront()
                                ' Cases 65 to 69 are the horizontal lines.
                                Case 65 : Objects66.BringToFront()
                                Case 66 : Objects67.BringToFront()
                                Case 67 : Objects68.BringToFront()
                                Case 68 : Objects69.BringToFront()
                                Case 69 : Objects70.BringToFront()
                                ' Cases 70 to 80 are the vertical lines.
                                Case 70 : Objects71.BringToFront()
                                Case 71 : Objects72.BringToFront()
                                Case 72 : Objects73.BringToFront()
                                Case 73 : Objects74.BringToFront()
                                Case 74 : Objects75.BringToFront()
                                Case 75 : Objects76.BringToFront()
                                Case 76 : Objects77.BringToFront()
                                Case 77 : Objects78.BringToFront()
                                Case 78 : Objects79.BringToFront()
                                Case 79 : Objects80.BringToFront()
                                ' Objects81 is the last mapped control. Any slot added to
                                ' Setup_Objects also needs a case here, or its control is never
                                ' restacked.
                                Case 80 : Objects81.BringToFront()
                            End Select

                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            ' A failure partway leaves the controls brought forward so far in their new places and
            ' the rest untouched. The error goes to err and is not rethrown.
            Call err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub

End Class
