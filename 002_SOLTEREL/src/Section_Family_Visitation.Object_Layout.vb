' Lays out the detail controls of the active sub-report section and then sets their stacking
' order. Setup_Objects passes each control, Objects2 through Objects81, to a Custom_Section_sub
' helper chosen by the control's kind. With it goes the control's slot in the Sub_Objects row
' picked by Active_Sub, and that slot is always the control number minus one.
' Setup_SectionSub_Detail_Z_Order then reads status and Zorder from that same row and calls
' BringToFront on the matching controls. Both routines depend on Active_Sub naming the same row
' and on that fixed control-to-slot numbering. Each routine reports its own exceptions through err
' instead of passing them up.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Partial Public Class Section_Family_Visitation
    Inherits SectionReport


    ''' <summary>
    ''' Runs the setup helpers one control kind at a time and finishes with the stacking pass. Any
    ''' exception from a helper skips every later helper and the stacking pass too, and is reported
    ''' once here. Slot 0 is not given to any helper here, and the stacking pass also ties no
    ''' control to it.
    ''' </summary>
    Sub Setup_Objects()

        'Perform error control in the controlling section.  Do not call the error control routine in the sub procedure.
        Try
            ' Slots 1 to 29 (Objects2 to Objects30) go through the general setup helper, and the
            ' third argument is the slot index, so Objects2 reads slot 1 and Objects30 reads slot
            ' 29. Keep this numbering in step with the Select Case in
            ' Setup_SectionSub_Detail_Z_Order, which maps each index back to the same control;
            ' changing one without the other moves the wrong control.
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects3, 2, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects4, 3, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects17, 16, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects18, 17, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)

            ' Slots 65 to 69 (Objects66 to Objects70) are set up as horizontal lines. The groups
            ' are not called in slot order: lines and frames come before the labels in slots 30 to
            ' 59. For slots whose status is -1, the stacking is set afterwards by the stacking
            ' pass from their Zorder values.
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            ' Slots 70 to 80 (Objects71 to Objects81) are set up as vertical lines. Slot 80 is the
            ' highest slot that any helper or any Select Case branch handles.
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation)

            ' Slots 60 to 64 (Objects61 to Objects65) are set up as frames.
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            ' Slots 30 to 59 (Objects31 to Objects60) are set up as labels, which completes the
            ' run of slots 1 to 80.
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects32, 31, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects33, 32, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects34, 33, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects35, 34, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects36, 35, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects37, 36, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects38, 37, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects39, 38, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects40, 39, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects41, 40, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects42, 41, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects43, 42, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects44, 43, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects45, 44, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects46, 45, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects47, 46, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects48, 47, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects49, 48, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects50, 49, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects51, 50, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects52, 51, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects53, 52, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects54, 53, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects55, 54, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects56, 55, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects57, 56, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects58, 57, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects59, 58, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)

            ' Runs only after every helper above has finished without throwing. It catches and
            ' reports its own exceptions, so a failure during stacking never reaches the Catch
            ' below.
            Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            'Perform error control in the controlling section.  Do not call the error control in the sub procedures
            err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try

    End Sub


    ''' <summary>
    ''' Sets the stacking of the active sub-report's controls in two passes over the Active_Sub row
    ''' of Sub_Objects. The first pass finds the largest Zorder among slots whose status is -1. The
    ''' second walks Zorder values from that maximum down to 0 and calls BringToFront on each
    ''' matching slot's control. The result depends on the order of those calls: every call places
    ''' its control above all the others, so the last control moved ends up frontmost.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()
        ' If anything here throws, the rest of the stacking is skipped and the controls already
        ' moved stay where they are. The error is reported under this routine's own context text.
        Try
            'set all detail sub Z order
            Dim highest_z_order As Integer = -1
            ' do_loop holds the Zorder value being placed, and i holds the slot index within the
            ' Active_Sub row.
            Dim do_loop As Integer
            Dim i As Integer
            ' UBound(Sub_Objects, 2) is the highest slot index in the second dimension, so both
            ' passes scan every slot of the row, including slot 0 and any slot above 80.
            For i = 0 To UBound(Sub_Objects, 2)
                ' Only slots with status -1 take part; slots with any other status neither raise
                ' the maximum nor get moved. If no slot has status -1, highest_z_order stays at
                ' -1.
                If Sub_Objects(Active_Sub, i).status = -1 Then
                    If highest_z_order < Sub_Objects(Active_Sub, i).Zorder Then
                        highest_z_order = Sub_Objects(Active_Sub, i).Zorder
                    End If
                End If
            Next i

            ' Counts down, so larger Zorder values are brought forward first and smaller ones
            ' later cover them. For example, if slot 3 has Zorder 2 and slot 40 has Zorder 0,
            ' Objects4 is moved first and then Objects41 is placed over it, so Objects41 ends in
            ' front. With highest_z_order at -1, a loop from -1 to 0 with Step -1 runs zero times
            ' and nothing is moved. Slots with a negative Zorder are never reached, so they keep
            ' whatever stacking they had before this pass.
            For do_loop = highest_z_order To 0 Step -1

                ' The whole row is rescanned for each Zorder value, so the work is
                ' (highest_z_order + 1) times the slot count. Slots sharing a Zorder are moved in
                ' ascending index order, so the higher slot wins a tie. For example, if slots 5
                ' and 9 both have Zorder 1, Objects6 is moved and then Objects10, so Objects10
                ' sits above it.
                For i = 0 To UBound(Sub_Objects, 2)
                    If Sub_Objects(Active_Sub, i).status = -1 Then
                        If Sub_Objects(Active_Sub, i).Zorder = do_loop Then

                            'order the objects from lowest to highest in the list above
                            Select Case i
                                ' Slot 0 has no control in this mapping, so an active slot 0 is
                                ' skipped without any effect.
                                Case 0
                                ' From here on, each case i brings control Objects(i + 1) forward,
                                ' the same pairing of slot and control that Setup_Objects uses.
                                ' Adding a control means adding both a setup call and a case with
                                ' matching numbers.
                                Case 1
                                    Objects2.BringToFront()
                                Case 2
                                    Objects3.BringToFront()
                                Case 3
                                    Objects4.BringToFront()
                                Case 4
                                    Objects5.BringToFront()
                                Case 5
                                    Objects6.BringToFront()
                                Case 6
                                    Objects7.BringToFront()
                                Case 7
                                    Objects8.BringToFront()
                                Case 8
                                    Objects9.BringToFront()
                                Case 9
                                    Objects10.BringToFront()
                                Case 10
                                    Objects11.BringToFront()
                                Case 11
                                    Objects12.BringToFront()
                                Case 12
                                    Objects13.BringToFront()
                                Case 13
                                    Objects14.BringToFront()
                                Case 14
                                    Objects15.BringToFront()
                                Case 15
                                    Objects16.BringToFront()
                                Case 16
                                    Objects17.BringToFront()
                                Case 17
                                    Objects18.BringToFront()
                                Case 18
                                    Objects19.BringToFront()
                                Case 19
                                    Objects20.BringToFront()
                                Case 20
                                    Objects21.BringToFront()
                                Case 21
                                    Objects22.BringToFront()
                                Case 22
                                    Objects23.BringToFront()
                                Case 23
                                    Objects24.BringToFront()
                                Case 24
                                    Objects25.BringToFront()
                                Case 25
                                    Objects26.BringToFront()
                                Case 26
                                    Objects27.BringToFront()
                                Case 27
                                    Objects28.BringToFront()
                                Case 28
                                    Objects29.BringToFront()
                                Case 29
                                    Objects30.BringToFront()
                                Case 30
                                    Objects31.BringToFront()
                                Case 31
                                    Objects32.BringToFront()
                                Case 32
                                    Objects33.BringToFront()
                                Case 33
                                    Objects34.BringToFront()
                                Case 34
                                    Objects35.BringToFront()
                                Case 35
                                    Objects36.BringToFront()
                                Case 36
                                    Objects37.BringToFront()
                                Case 37
                                    Objects38.BringToFront()
                                Case 38
                                    Objects39.BringToFront()
                                Case 39
                                    Objects40.BringToFront()
                                Case 40
                                    Objects41.BringToFront()
                                Case 41
                                    Objects42.BringToFront()
                                Case 42
                                    Objects43.BringToFront()
                                Case 43
                                    Objects44.BringToFront()
                                Case 44
                                    Objects45.BringToFront()
                                Case 45
                                    Objects46.BringToFront()
                                Case 46
                                    Objects47.BringToFront()
                                Case 47
                                    Objects48.BringToFront()
                                Case 48
                                    Objects49.BringToFront()
                                Case 49
                                    Objects50.BringToFront()
                                Case 50
                                    Objects51.BringToFront()
                                Case 51
                                    Objects52.BringToFront()
                                Case 52
                                    Objects53.BringToFront()
                                Case 53
                                    Objects54.BringToFront()
                                Case 54
                                    Objects55.BringToFront()
                                Case 55
                                    Objects56.BringToFront()
                                Case 56
                                    Objects57.BringToFront()
                                Case 57
                                    Objects58.BringToFront()
                                Case 58
                                    Objects59.BringToFront()
                                Case 59
                                    Objects60.BringToFront()
                                Case 60
                                    Objects61.BringToFront()
                                Case 61
                                    Objects62.BringToFront()
                                Case 62
                                    Objects63.BringToFront()
                                Case 63
                                    Objects64.BringToFront()
                                Case 64
                                    Objects65.BringToFront()
                                Case 65
                                    Objects66.BringToFront()
                                Case 66
                                    Objects67.BringToFront()
                                Case 67
                                    Objects68.BringToFront()
                                Case 68
                                    Objects69.BringToFront()
                                Case 69
                                    Objects70.BringToFront()
                                Case 70
                                    Objects71.BringToFront()
                                Case 71
                                    Objects72.BringToFront()
                                Case 72
                                    Objects73.BringToFront()
                                Case 73
                                    Objects74.BringToFront()
                                Case 74
                                    Objects75.BringToFront()
                                Case 75
                                    Objects76.BringToFront()
                                Case 76
                                    Objects77.BringToFront()
                                Case 77
                                    Objects78.BringToFront()
                                Case 78
                                    Objects79.BringToFront()
                                Case 79
                                    Objects80.BringToFront()
                                Case 80
                                    Objects81.BringToFront()
                                ' Any active slot above 80 falls through here and is skipped,
                                ' whatever its Zorder is.
                                Case Else
                                    'not sure what this could be
                            End Select
                        End If
                    End If

                Next i
            Next do_loop


        Catch ex As Exception
            'Perform error control in the controlling section.  Do not call the error control in the sub procedures
            err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try

    End Sub

End Class
