' Configures the controls of one section report by passing each placed control, together with its
' slot number and the shared Sub_Report_Compensation value, to the Custom_Section_sub helper for
' its kind: general objects, a floating sub object, horizontal lines, vertical lines, frames and
' labels. Every call and the later stacking step read the same Active_Sub row of
' Startup_Shutdown.Sub_Objects, so that row must be filled before Setup_Objects runs. Stacking is
' applied last, once all slots are configured, by bringing active controls forward from the
' highest Zorder down to 0. Any exception in either method is reported through Error_Control.err
' rather than raised to the caller.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Partial Public Class Section_In_Date
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Hands every slot from 1 to 80 to exactly one setup helper, with control ObjectsN always
    ''' paired with slot N-1, and slot 0 is never passed to any helper. The calls are grouped by
    ''' control kind, not by slot order: slots 1 to 29, then 65 to 69, then 70 to 80, then 60 to 64,
    ''' then 30 to 59.
    ''' </summary>
    Public Sub Setup_Objects()
        ' A throw from any single call jumps straight to the Catch, so every later slot and the
        ' final stacking step are skipped for this run.
        Try
            'Section Sub
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)
            ' Slot 2 is the exception to the ObjectsN pairing: it passes SubSubFloating to the
            ' Setup_SectionSub_Sub_Objects variant instead of passing a numbered control to the
            ' general helper.
            Custom_Section_sub.Setup_SectionSub_Sub_Objects(Active_Sub, SubSubFloating, 2, Sub_Report_Compensation)
            ' From here the general run resumes the usual pairing, with Objects4 at slot 3,
            ' Objects5 at slot 4, and so on.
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
            ' Slot 29 closes the general group, and labels take over at slot 30 further down.
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)
            '-04
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            ' Slots 65 to 69 (Objects66 to Objects70) go to the horizontal-line helper.
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)
            '-05
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            ' Slots 70 to 80 (Objects71 to Objects81) go to the vertical-line helper, and slot 80
            ' is the highest slot that either method touches.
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
            '-03
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            ' Slots 60 to 64 (Objects61 to Objects65) go to the frame helper.
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)
            '-01
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            ' Slots 30 to 59 (Objects31 to Objects60) go to the label helper, the largest group at
            ' thirty controls.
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
            ' After this call every slot from 1 to 80 has been configured once, so the stacking
            ' pass that follows sees the final set of controls.
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)

            '
            ' SectionSub_Detail_Z_Order():  Set the Z-Order on all Detail objects.
            Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            ' The context text names the build stage, and the exception is passed on together with
            ' an empty string and zero; execution then returns normally to the caller.
            Error_Control.err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try

    End Sub


    ''' <summary>
    ''' Reorders the section's controls from the Zorder values in the Active_Sub row of
    ''' Startup_Shutdown.Sub_Objects, considering only entries whose status is True. Zorder 0 ends
    ''' up in front and larger values sit further back. Inactive slots and slots above 80 keep
    ''' whatever position they already had.
    ''' </summary>
    Public Sub Setup_SectionSub_Detail_Z_Order()

        ' SectionSub_Detail_Z_Order():  Set the Z-Order on all Detail objects.

        Try
            ' The -1 start makes the method do nothing when no entry is active: the descending
            ' loop then runs For -1 To 0 Step -1, which executes zero times.
            Dim max_zorder As Integer = -1
            Dim i As Integer
            Dim o As Integer
            ' UBound with dimension 2 gives the last column index, so the scan covers every slot
            ' of the Active_Sub row, including slot 0 and any slot beyond 80.
            For i = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                ' Only active entries can raise the maximum, so an inactive entry with a large
                ' Zorder does not add empty passes.
                If Startup_Shutdown.Sub_Objects(Active_Sub, i).status = True Then
                    If max_zorder < Startup_Shutdown.Sub_Objects(Active_Sub, i).Zorder Then
                        max_zorder = Startup_Shutdown.Sub_Objects(Active_Sub, i).Zorder
                    End If
                End If
            Next i
            ' Each BringToFront places its control above all the others, so the last call wins.
            ' Walking from the highest Zorder down to 0 therefore leaves Zorder 0 on top. For
            ' example, slot 5 at Zorder 2, slot 70 at Zorder 1 and slot 40 at Zorder 0 give the
            ' calls Objects6, Objects71, Objects41, leaving Objects41 in front and Objects6 at the
            ' back. A negative Zorder is never reached, so such a control is not moved.
            For o = max_zorder To 0 Step -1
                ' The whole row is rescanned for each level, costing (max_zorder + 1) times the
                ' number of slots. When two active slots share a Zorder, the higher slot is
                ' brought forward later and so lies in front of the lower one.
                For i = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                    ' Both tests are needed: status filters out unused slots, whose stored Zorder
                    ' might otherwise match a level and move a control.
                    If Startup_Shutdown.Sub_Objects(Active_Sub, i).status = True AndAlso Startup_Shutdown.Sub_Objects(Active_Sub, i).Zorder = o Then
                        ' Slot i maps to control Objects(i+1). Slot values without a Case fall
                        ' through the Select and are silently ignored.
                        Select Case i
                            ' Slot 0 has no control here, matching the setup list, which also
                            ' starts at slot 1.
                            Case 0
                                '   ** do nothing
                            Case 1
                                Me.Objects2.BringToFront()
                            Case 2
                                ' Slot 2 moves Objects3, while the setup list gave slot 2 to
                                ' SubSubFloating, so SubSubFloating keeps its existing position
                                ' during this pass.
                                Me.Objects3.BringToFront()
                            Case 3
                                Me.Objects4.BringToFront()
                            Case 4
                                Me.Objects5.BringToFront()
                            Case 5
                                Me.Objects6.BringToFront()
                            Case 6
                                Me.Objects7.BringToFront()
                            Case 7
                                Me.Objects8.BringToFront()
                            Case 8
                                Me.Objects9.BringToFront()
                            Case 9
                                Me.Objects10.BringToFront()
                            Case 10
                                Me.Objects11.BringToFront()
                            Case 11
                                Me.Objects12.BringToFront()
                            Case 12
                                Me.Objects13.BringToFront()
                            Case 13
                                Me.Objects14.BringToFront()
                            Case 14
                                Me.Objects15.BringToFront()
                            Case 15
                                Me.Objects16.BringToFront()
                            Case 16
                                Me.Objects17.BringToFront()
                            Case 17
                                Me.Objects18.BringToFront()
                            Case 18
                                Me.Objects19.BringToFront()
                            Case 19
                                Me.Objects20.BringToFront()
                            Case 20
                                Me.Objects21.BringToFront()
                            Case 21
                                Me.Objects22.BringToFront()
                            Case 22
                                Me.Objects23.BringToFront()
                            Case 23
                                Me.Objects24.BringToFront()
                            Case 24
                                Me.Objects25.BringToFront()
                            Case 25
                                Me.Objects26.BringToFront()
                            Case 26
                                Me.Objects27.BringToFront()
                            Case 27
                                Me.Objects28.BringToFront()
                            Case 28
                                Me.Objects29.BringToFront()
                            Case 29
                                Me.Objects30.BringToFront()
                            Case 30
                                ' Slots 30 to 59 are the label controls configured by the label
                                ' helper.
                                Me.Objects31.BringToFront()
                            Case 31
                                Me.Objects32.BringToFront()
                            Case 32
                                Me.Objects33.BringToFront()
                            Case 33
                                Me.Objects34.BringToFront()
                            Case 34
                                Me.Objects35.BringToFront()
                            Case 35
                                Me.Objects36.BringToFront()
                            Case 36
                                Me.Objects37.BringToFront()
                            Case 37
                                Me.Objects38.BringToFront()
                            Case 38
                                Me.Objects39.BringToFront()
                            Case 39
                                Me.Objects40.BringToFront()
                            Case 40
                                Me.Objects41.BringToFront()
                            Case 41
                                Me.Objects42.BringToFront()
                            Case 42
                                Me.Objects43.BringToFront()
                            Case 43
                                Me.Objects44.BringToFront()
                            Case 44
                                Me.Objects45.BringToFront()
                            Case 45
                                Me.Objects46.BringToFront()
                            Case 46
                                Me.Objects47.BringToFront()
                            Case 47
                                Me.Objects48.BringToFront()
                            Case 48
                                Me.Objects49.BringToFront()
                            Case 49
                                Me.Objects50.BringToFront()
                            Case 50
                                Me.Objects51.BringToFront()
                            Case 51
                                Me.Objects52.BringToFront()
                            Case 52
                                Me.Objects53.BringToFront()
                            Case 53
                                Me.Objects54.BringToFront()
                            Case 54
                                Me.Objects55.BringToFront()
                            Case 55
                                Me.Objects56.BringToFront()
                            Case 56
                                Me.Objects57.BringToFront()
                            Case 57
                                Me.Objects58.BringToFront()
                            Case 58
                                Me.Objects59.BringToFront()
                            Case 59
                                Me.Objects60.BringToFront()
                            Case 60
                                ' Slots 60 to 64 are the frame controls.
                                Me.Objects61.BringToFront()
                            Case 61
                                Me.Objects62.BringToFront()
                            Case 62
                                Me.Objects63.BringToFront()
                            Case 63
                                Me.Objects64.BringToFront()
                            Case 64
                                Me.Objects65.BringToFront()
                            Case 65
                                ' Slots 65 to 69 are the horizontal lines.
                                Me.Objects66.BringToFront()
                            Case 66
                                Me.Objects67.BringToFront()
                            Case 67
                                Me.Objects68.BringToFront()
                            Case 68
                                Me.Objects69.BringToFront()
                            Case 69
                                Me.Objects70.BringToFront()
                            Case 70
                                ' Slots 70 to 80 are the vertical lines.
                                Me.Objects71.BringToFront()
                            Case 71
                                Me.Objects72.BringToFront()
                            Case 72
                                Me.Objects73.BringToFront()
                            Case 73
                                Me.Objects74.BringToFront()
                            Case 74
                                Me.Objects75.BringToFront()
                            Case 75
                                Me.Objects76.BringToFront()
                            Case 76
                                Me.Objects77.BringToFront()
                            Case 77
                                Me.Objects78.BringToFront()
                            Case 78
                                Me.Objects79.BringToFront()
                            Case 79
                                Me.Objects80.BringToFront()
                            Case 80
                                ' Slot 80 (Objects81) is the last mapped slot, the same upper
                                ' limit as in Setup_Objects.
                                Me.Objects81.BringToFront()
                        End Select
                    End If
                Next i
            Next o

        Catch ex As Exception
            ' A failure part-way through leaves the controls already brought forward in their new
            ' order. The rest keep their earlier stacking, and the error is reported instead of
            ' being raised.
            Error_Control.err("Custom Report - Section Sub Detail Z Order", ex, "", 0)

        End Try

    End Sub

End Class
