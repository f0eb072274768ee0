' Hands each control from Objects2 to Objects81 to a setup routine for its kind (general,
' horizontal line, vertical line, frame or label), passing the Active_Sub row, a slot index one
' less than the control's number, and Sub_Report_Compensation, then restacks the controls.
' Setup_Objects drives the work and calls Setup_SectionSub_Detail_Z_Order last. That method reads
' the Active_Sub row of the shared Sub_Objects table, keeps the entries whose status is True, and
' calls BringToFront from the highest Zorder down to 0, so Zorder 0 ends up frontmost. Both
' methods rely on the same fixed pairing of slot y with control Objects(y+1), so adding or
' renumbering a control means changing both. Exceptions in either method are caught and passed to
' Err with a label naming the step.
Partial Public Class Section_Family_Dates
	Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Builds the controls for the sub-report row chosen by Active_Sub. Active_Sub and
    ''' Sub_Report_Compensation must be set before this runs, because every call below reads them.
    ''' Each call pairs a control with slot N-1 of its own number N, for example Objects2 with 1 and
    ''' Objects81 with 80. Slot 0 is never passed here. The stacking step at the end uses the same
    ''' pairing in its Select Case.
    ''' </summary>
    Public Sub Setup_Objects()
        ' A single Try covers every call. If one setup call throws, the calls after it are
        ' skipped, and so is the z-order pass. The controls set up before the failure keep their
        ' new state.
        Try

            ' Slots 1 to 29 (Objects2 to Objects30) go through the general setup routine. Every
            ' call passes the same Active_Sub and Sub_Report_Compensation, and only the control
            ' and its slot index change.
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


            ' The gaps between these calls don't change behaviour. The slot run stays continuous
            ' from 1 through 29.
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
            ' Slots 65 to 69 (Objects66 to Objects70) use the horizontal-line routine. They appear
            ' here before the vertical lines, frames and labels, so their call order does not
            ' follow slot order.
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)
            ' Slots 70 to 80 (Objects71 to Objects81) use the vertical-line routine. Slot 80 is
            ' the highest slot set up, and it is also the highest case the z-order pass handles.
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

            ' Slots 60 to 64 (Objects61 to Objects65) use the frame routine. These calls run after
            ' both line groups and before the labels.
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)


            ' Slots 30 to 59 (Objects31 to Objects60) use the label routine. This is the last
            ' group before restacking.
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

            ' Stacking runs only after all 80 setup calls have finished, so it acts on the
            ' controls as configured. A failure in any earlier call leaves the previous stacking
            ' unchanged.
            Setup_SectionSub_Detail_Z_Order()

        Catch Ex As Exception
            ' The exception is handled here rather than passed to the caller. Err receives a
            ' context label, the exception, an empty string and 0.
            Err("Custom Report - Section Sub build objects", Ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Restacks the controls by the Zorder of each active slot in the Active_Sub row of
    ''' Sub_Objects. Every BringToFront puts its control on top, so the last call wins. The outer
    ''' loop therefore walks Zorder from high to low, leaving Zorder 0 in front. Example: active
    ''' slots 5, 10 and 3 with Zorder 2, 0 and 1 bring forward Objects6, then Objects4, then
    ''' Objects11. The final order from front to back is Objects11, Objects4, Objects6.
    ''' </summary>
    Public Sub Setup_SectionSub_Detail_Z_Order()
        Try
            Dim z As Integer
            ' z starts at -1 so that it still means "no active slot found" after the scan. With
            ' that value, the descending loop from -1 to 0 runs zero times and no control is
            ' moved.
            z = -1

            ' The first pass only finds the largest Zorder among slots whose status is True. It
            ' covers the whole second dimension of Sub_Objects, including slot 0 and any slot
            ' above 80.
            For y = 0 To UBound(Sub_Objects, 2)
                ' Inactive slots are ignored in both passes. Their controls stay wherever earlier
                ' stacking left them, behind or among the active ones.
                If Sub_Objects(Active_Sub, y).status = True Then
                    If z < Sub_Objects(Active_Sub, y).Zorder Then
                        z = Sub_Objects(Active_Sub, y).Zorder
                    End If
                End If
            Next
            ' The loop stops at 0, so a slot with a negative Zorder is never brought forward. That
            ' slot stays behind every active control with Zorder 0 or more. Duplicate Zorder
            ' values are allowed, and all slots sharing a value are handled in the same sweep.
            For z2 = z To 0 Step -1
                ' Within one Zorder, slots are visited in rising order. A higher slot is brought
                ' forward later and so ends above a lower slot with the same Zorder. For example,
                ' slots 4 and 9 that both have Zorder 0 leave Objects10 above Objects5.
                For y = 0 To UBound(Sub_Objects, 2)
                    If Sub_Objects(Active_Sub, y).status = True Then
                        If Sub_Objects(Active_Sub, y).Zorder = z2 Then
                            ' Slot y maps to Objects(y+1), which matches the pairing used by
                            ' Setup_Objects. Slot 0 and any slot above 80 have no case, so they
                            ' are skipped even when active. A new control needs a case here as
                            ' well as a setup call, or it will never be restacked.
                            Select Case y
                                ' Cases 1 to 29 cover the controls that get general setup. Keeping
                                ' the cases in numeric order makes it easy to check the mapping
                                ' against the calls in Setup_Objects.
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
                                ' Cases 60 to 64 are the frame controls. They are restacked by the
                                ' same Zorder rule as every other kind, so a frame with a lower
                                ' Zorder can cover labels or lines.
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
                                ' Case 80 is the last mapped slot. An active slot above 80 still
                                ' counts when the first pass finds the largest Zorder, even though
                                ' no case here moves its control.
                                Case 80
                                    Objects81.BringToFront()
                            End Select
                        End If
                    End If
                Next
            Next
        Catch Ex As Exception
            ' Any exception ends the restacking partway through. Controls brought forward before
            ' the failure keep their new positions, and the error goes to Err with this step's
            ' label.
            Err("Custom Report - Section Sub Detail Z Order", Ex, "", 0)
        End Try
    End Sub

End Class
