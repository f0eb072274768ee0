' Prepares the active sub-report's drawable controls and then restacks them. Setup_Objects hands
' each control, with its slot index and Sub_Report_Compensation, to a setup helper for its kind.
' It then calls Setup_SectionSub_Detail_Z_Order, which reads row Active_Sub of Sub_Objects and
' brings the matching controls to the front in an order set by each slot's Zorder. Both methods
' share Active_Sub and the same slot-to-control mapping: slot i always means control Objects(i+1).
' Failures are passed to Error_Control.err instead of being thrown to the caller.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.PageReportModel
Imports GrapeCity.ActiveReports.Document.Section

Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Export.Html.Section
Imports GrapeCity.ActiveReports.Export.Word.Section
Imports GrapeCity.ActiveReports.Export.Xml.Section
Imports GrapeCity.ActiveReports.Export.Excel.Section


Partial Public Class Section_Status
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Entry point for building the active sub-report's controls. The slot index passed with each
    ''' control is always one less than the number in the control's name, and
    ''' Setup_SectionSub_Detail_Z_Order uses the same mapping. A new control must follow this
    ''' mapping in both methods, or it will be set up from one slot and restacked from another. Slot
    ''' 0 gets no call here.
    ''' </summary>
    Sub Setup_Objects()

        ' All the calls share one Try. If any helper throws, the remaining controls are skipped
        ' and the z-order pass does not run. The report then keeps whatever state the earlier
        ' calls left.
        Try

            ' Slots 1 to 29 (Objects2 to Objects30) all go through the general helper. Each call
            ' passes the same Active_Sub and Sub_Report_Compensation, so every control in this
            ' block is prepared for the same sub-report with the same compensation value.
            Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects3, 2, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects4, 3, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation)

            Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects17, 16, Sub_Report_Compensation)

            Setup_SectionSub_Objects(Active_Sub, Objects18, 17, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation)

            Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation)
            Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)

            ' The helpers are not called in slot order. Horizontal lines (slots 65 to 69) come
            ' first, then vertical lines, then frames, then labels. Any effect on stacking from
            ' this call order is replaced by the z-order pass at the end, which calls BringToFront
            ' on every active slot whose Zorder is 0 or more.
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            ' Vertical lines take slots 70 to 80, eleven controls in all. Objects81 at slot 80 is
            ' the highest index that the z-order method maps to a control.
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation)

            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation)
            Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation)

            ' Frames take slots 60 to 64. They are set up after both line blocks but before the
            ' labels.
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            ' Labels take slots 30 to 59. They are set up last among all the controls, just before
            ' the restacking.
            Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects32, 31, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects33, 32, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects34, 33, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects35, 34, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects36, 35, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects37, 36, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects38, 37, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects39, 38, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects40, 39, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects41, 40, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects42, 41, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects43, 42, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects44, 43, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects45, 44, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects46, 45, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects47, 46, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects48, 47, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects49, 48, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects50, 49, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects51, 50, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects52, 51, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects53, 52, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects54, 53, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects55, 54, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects56, 55, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects57, 56, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects58, 57, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects59, 58, Sub_Report_Compensation)
            Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)

            ' The restacking must run after every helper call, so it works on the final set of
            ' controls. It is also inside this Try, but its own Try catches its failures first, so
            ' that failure is reported under its own context string.
            Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception

            Error_Control.err("Custom Report - Section Sub build objects", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Restacks the active sub-report's controls so that a smaller Zorder draws above a larger one.
    ''' It first finds the largest Zorder among slots whose status is -1. It then walks z from that
    ''' value down to 0 and calls BringToFront for each slot at that level. Because each
    ''' BringToFront puts its control on top, the controls brought last, those with Zorder 0, end up
    ''' uppermost.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order() ' This was so it can properly show it's Items in the correct Z Order

        Try

            ' Starts at -1 so that a row with no status -1 slots leaves the value unchanged. The
            ' descending loop from -1 to 0 then runs no passes, and nothing is restacked.
            Dim z_order As Integer = -1

            ' UBound with dimension 2 gives the last slot index of each row of Sub_Objects. The
            ' method reads only row Active_Sub, and slots past 80 match no branch below.
            For i = 0 To UBound(Sub_Objects, 2)

                ' Only slots whose status is -1 take part. Slots with any other status are ignored
                ' both when finding the maximum and when restacking, so their controls keep their
                ' current stacking.
                If Sub_Objects(Active_Sub, i).status = -1 Then

                    If z_order < Sub_Objects(Active_Sub, i).Zorder Then

                        z_order = Sub_Objects(Active_Sub, i).Zorder

                    End If

                End If

            Next

            ' Worked example: slot 2 has Zorder 1, slot 30 has Zorder 1 and slot 5 has Zorder 0.
            ' The maximum is 1. On pass z=1, Objects3 and then Objects31 are brought forward. On
            ' pass z=0, Objects6 is brought forward. The final order from top down is Objects6,
            ' Objects31, Objects3. A slot with a negative Zorder is never reached by any pass.
            For z = z_order To 0 Step -1

                ' Each pass scans every slot in ascending index order. When two active slots share
                ' a Zorder, the one with the higher index is brought forward later, so it ends up
                ' above the other.
                For i = 0 To UBound(Sub_Objects, 2)

                    ' Matching the exact Zorder value means each active slot is brought forward at
                    ' most once, on the pass for its own level.
                    If Sub_Objects(Active_Sub, i).status = -1 AndAlso Sub_Objects(Active_Sub, i).Zorder = z Then

                        ' Slot 0 matches this branch but does nothing, so its control, if any, is
                        ' never restacked. Slots 1 to 80 each map to Objects(i+1), the same
                        ' pairing Setup_Objects uses when it passes the slot index.
                        If i = 0 Then 'Rectangle Item 1

                        ElseIf i = 1 Then 'Draw Line Item 2

                            ' From here through slot 29, each branch brings forward the control
                            ' that Setup_Objects set up with the general helper for the same slot.
                            Objects2.BringToFront()

                        ElseIf i = 2 Then 'Ellipse Item 3

                            Objects3.BringToFront()

                        ElseIf i = 3 Then 'Diamond Item 4

                            Objects4.BringToFront()

                        ElseIf i = 4 Then 'Triangle Item 5

                            Objects5.BringToFront()

                        ElseIf i = 5 Then 'Indicator Item 6

                            Objects6.BringToFront()

                        ElseIf i = 6 Then 'Y Axis Item 7

                            Objects7.BringToFront()

                        ElseIf i = 7 Then 'X Axis Item 8

                            Objects8.BringToFront()

                        ElseIf i = 8 Then 'Bumper Item 9

                            Objects9.BringToFront()

                        ElseIf i = 9 Then 'Dimension Item 10

                            Objects10.BringToFront()

                        ElseIf i = 10 Then 'AutoSizer Item 11

                            Objects11.BringToFront()

                        ElseIf i = 11 Then 'Stacked Bar Item 12

                            Objects12.BringToFront()

                        ElseIf i = 12 Then 'Grouped Bar Item 13

                            Objects13.BringToFront()

                        ElseIf i = 13 Then 'Mini Bar Item 14

                            Objects14.BringToFront()

                        ElseIf i = 14 Then 'Multi Bar Item 15

                            Objects15.BringToFront()

                        ElseIf i = 15 Then 'Dashboard Item 16

                            Objects16.BringToFront()

                        ElseIf i = 16 Then 'LED Item 17

                            Objects17.BringToFront()

                        ElseIf i = 17 Then 'Switch Item 18

                            Objects18.BringToFront()

                        ElseIf i = 18 Then 'Meter Item 19

                            Objects19.BringToFront()

                        ElseIf i = 19 Then 'Gauge Item 20

                            Objects20.BringToFront()

                        ElseIf i = 20 Then 'Cylinder Item 21

                            Objects21.BringToFront()

                        ElseIf i = 21 Then 'Draw Object Item 22

                            Objects22.BringToFront()

                        ElseIf i = 22 Then 'Valve Item 23

                            Objects23.BringToFront()

                        ElseIf i = 23 Then 'Pump Item 24

                            Objects24.BringToFront()

                        ElseIf i = 24 Then 'Fan Item 25

                            Objects25.BringToFront()

                        ElseIf i = 25 Then 'Tank Item 26

                            Objects26.BringToFront()

                        ElseIf i = 26 Then 'Power Source Item 27

                            Objects27.BringToFront()

                        ElseIf i = 27 Then 'Text Item 28

                            Objects28.BringToFront()

                        ElseIf i = 28 Then 'Data Box Item 29

                            Objects29.BringToFront()

                        ElseIf i = 29 Then 'Label Item 30

                            Objects30.BringToFront()

                            'Label Section

                        ElseIf i = 30 Then 'Label 1

                            ' Slots 30 to 59 are the label controls, which Setup_Objects sets up
                            ' with the label helper.
                            Objects31.BringToFront()

                        ElseIf i = 31 Then 'Label 2

                            Objects32.BringToFront()

                        ElseIf i = 32 Then 'Label 3

                            Objects33.BringToFront()

                        ElseIf i = 33 Then 'Label 4

                            Objects34.BringToFront()

                        ElseIf i = 34 Then 'Label 5

                            Objects35.BringToFront()

                        ElseIf i = 35 Then 'Label 6

                            Objects36.BringToFront()

                        ElseIf i = 36 Then 'Label 7

                            Objects37.BringToFront()

                        ElseIf i = 37 Then 'Label 8

                            Objects38.BringToFront()

                        ElseIf i = 38 Then 'Label 9

                            Objects39.BringToFront()

                        ElseIf i = 39 Then 'Label 10

                            Objects40.BringToFront()

                        ElseIf i = 40 Then 'Label 11

                            Objects41.BringToFront()

                        ElseIf i = 41 Then 'Label 12

                            Objects42.BringToFront()

                        ElseIf i = 42 Then 'Label 13

                            Objects43.BringToFront()

                        ElseIf i = 43 Then 'Label 14

                            Objects44.BringToFront()

                        ElseIf i = 44 Then 'Label 15

                            Objects45.BringToFront()

                        ElseIf i = 45 Then 'Label 16

                            Objects46.BringToFront()

                        ElseIf i = 46 Then 'Label 17

                            Objects47.BringToFront()

                        ElseIf i = 47 Then 'Label 18

                            Objects48.BringToFront()

                        ElseIf i = 48 Then 'Label 19

                            Objects49.BringToFront()

                        ElseIf i = 49 Then 'Label 20

                            Objects50.BringToFront()

                        ElseIf i = 50 Then 'Label 21

                            Objects51.BringToFront()

                        ElseIf i = 51 Then 'Label 22

                            Objects52.BringToFront()

                        ElseIf i = 52 Then 'Label 23

                            Objects53.BringToFront()

                        ElseIf i = 53 Then 'Label 24

                            Objects54.BringToFront()

                        ElseIf i = 54 Then 'Label 25

                            Objects55.BringToFront()

                        ElseIf i = 55 Then 'Label 26

                            Objects56.BringToFront()

                        ElseIf i = 56 Then 'Label 27

                            Objects57.BringToFront()

                        ElseIf i = 57 Then 'Label 28

                            Objects58.BringToFront()

                        ElseIf i = 58 Then 'Label 29

                            Objects59.BringToFront()

                        ElseIf i = 59 Then 'Label 30

                            Objects60.BringToFront()

                            'Frame Section

                        ElseIf i = 60 Then 'Frame 1

                            ' Slots 60 to 64 are the frames. Their stacking is decided only by
                            ' Zorder and slot index, not by where they fell in the setup order.
                            Objects61.BringToFront()

                        ElseIf i = 61 Then 'Frame 2

                            Objects62.BringToFront()

                        ElseIf i = 62 Then 'Frame 3

                            Objects63.BringToFront()

                        ElseIf i = 63 Then 'Frame 4

                            Objects64.BringToFront()

                        ElseIf i = 64 Then 'Frame 5

                            Objects65.BringToFront()

                            'Horizontal Line Section

                        ElseIf i = 65 Then 'Horizontal Line 1

                            ' Slots 65 to 69 are the horizontal lines. They are restacked like
                            ' every other active slot, even though Setup_Objects set them up
                            ' first.
                            Objects66.BringToFront()

                        ElseIf i = 66 Then 'Horizontal Line 2

                            Objects67.BringToFront()

                        ElseIf i = 67 Then 'Horizontal Line 3

                            Objects68.BringToFront()

                        ElseIf i = 68 Then 'Horizontal Line 4

                            Objects69.BringToFront()

                        ElseIf i = 69 Then 'Horizontal Line 5

                            Objects70.BringToFront()

                            'Vertical Line Section

                        ElseIf i = 70 Then 'Vertical Line 1

                            ' Slots 70 to 80 are the vertical lines.
                            Objects71.BringToFront()

                        ElseIf i = 71 Then 'Vertical Line 2

                            Objects72.BringToFront()

                        ElseIf i = 72 Then 'Vertical Line 3

                            Objects73.BringToFront()

                        ElseIf i = 73 Then 'Vertical Line 4

                            Objects74.BringToFront()

                        ElseIf i = 74 Then 'Vertical Line 5

                            Objects75.BringToFront()

                        ElseIf i = 75 Then 'Vertical Line 6

                            Objects76.BringToFront()

                        ElseIf i = 76 Then 'Vertical Line 7

                            Objects77.BringToFront()

                        ElseIf i = 77 Then 'Vertical Line 8

                            Objects78.BringToFront()

                        ElseIf i = 78 Then 'Vertical Line 9

                            Objects79.BringToFront()

                        ElseIf i = 79 Then 'Vertical Line 10

                            Objects80.BringToFront()

                        ElseIf i = 80 Then 'Vertical Line 11

                            ' This is the last mapped slot. Adding a control beyond Objects81
                            ' needs a new branch here as well as a setup call in Setup_Objects.
                            Objects81.BringToFront()

                        End If

                    End If

                Next

            Next

        Catch ex As Exception

            ' An exception partway through the passes leaves the controls brought forward so far
            ' in their new positions. The rest keep their earlier stacking.
            Error_Control.err("Custom Report - Section Sub Detail Z Order", ex, "", 0)

        End Try

    End Sub

End Class
