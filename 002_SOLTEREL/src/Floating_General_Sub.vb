' Lays out the controls of a section-based sub-report from per-slot settings, then stacks them in
' the order those settings ask for. Setup_Objects hands each control, paired with a fixed slot
' number, to a Custom_Floating_Sub helper chosen by control kind: general object, barcode,
' horizontal or vertical line, frame, or label. Every call gets the same Sub_Report_Compensation
' value. When all slots are set up, Setup_Objects calls Setup_Floating_Detail_Z_Order, which reads
' the Sub_Section_Objects array and calls BringToFront repeatedly so the controls end up layered
' by their stored Zorder values. Setup_floating_Header_Detail_Z_Order does the same stacking for
' Header1 to Header25 from Sub_Section_Header_Objects, and no code in this class calls it. Both
' orderings rely on each control's slot number matching its index in the shared arrays, and
' Custom_Report_sub must hold the same value during setup and ordering so that slot 17 means one
' control throughout.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Floating_General_Sub
    Inherits SectionReport

    ''' <summary>
    ''' Builds every floating control of the detail area, then orders them. For Objects2 to
    ''' Objects81 the slot index is the control's number minus one, so Objects2 is slot 1 and
    ''' Objects81 is slot 80. Slot 0 gets no call here, which matches the empty slot-0 case in the
    ''' detail ordering. The calls are grouped by control kind rather than by slot (65 to 80, then
    ''' 60 to 64, then 30 to 59). Stacking is applied only after all of them, by the final call to
    ''' Setup_Floating_Detail_Z_Order.
    ''' </summary>
    Public Sub Setup_Objects()

        ' All the work runs in one Try. An exception from any helper call skips every later call,
        ' including the Z-order pass at the end, and the exception goes to err with a context
        ' string.
        Try

            ' Slots 1 to 16 go through the general helper. The index passed must equal the
            ' position of this control's entry in Sub_Section_Objects, because
            ' Setup_Floating_Detail_Z_Order maps that same index back to the same control when it
            ' stacks them.
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects2, 1, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects3, 2, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects4, 3, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects5, 4, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects6, 5, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects7, 6, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects8, 7, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects9, 8, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects10, 9, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects11, 10, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects12, 11, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects13, 12, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects14, 13, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects15, 14, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects16, 15, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects17, 16, Me.Sub_Report_Compensation)

            ' Slot 17 holds one of two controls. It is Barcode1, handled by the barcode helper,
            ' when Custom_Report_sub is 0, and Objects18, handled by the general helper,
            ' otherwise. The Z-order pass repeats this exact test for slot 17, so any change to
            ' the condition must be made in both places or the wrong control will be layered.
            If Custom_Report_sub = 0 Then
                ' This is the only use of the barcode helper. Barcode1 takes slot 17 in place of
                ' Objects18, and the index stays 17 in both branches.
                Custom_Floating_Sub.Setup_Floating_BarCode_Objects(Me.Barcode1, 17, Me.Sub_Report_Compensation)
            Else
                Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects18, 17, Me.Sub_Report_Compensation)
            End If

            ' Slots 18 to 29 go back to the general helper after the slot-17 branch, again keeping
            ' index equal to control number minus one.
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects19, 18, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects20, 19, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects21, 20, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects22, 21, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects23, 22, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects24, 23, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects25, 24, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects26, 25, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects27, 26, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects28, 27, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects29, 28, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Me.Objects30, 29, Me.Sub_Report_Compensation)

            'lines
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Me.Objects66, 65, Me.Sub_Report_Compensation)
            ' Together with the Objects66 call just above, slots 65 to 69 (Objects66 to Objects70)
            ' use the horizontal-line helper.
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Me.Objects67, 66, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Me.Objects68, 67, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Me.Objects69, 68, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Me.Objects70, 69, Me.Sub_Report_Compensation)
            ' Slots 70 to 80 (Objects71 to Objects81) use the vertical-line helper. Slot 80 is the
            ' highest detail slot that either this method or the Z-order pass handles.
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects71, 70, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects72, 71, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects73, 72, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects74, 73, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects75, 74, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects76, 75, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects77, 76, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects78, 77, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects79, 78, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects80, 79, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Me.Objects81, 80, Me.Sub_Report_Compensation)

            'frames
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Me.Objects61, 60, Me.Sub_Report_Compensation)
            ' Together with the Objects61 call above, slots 60 to 64 (Objects61 to Objects65) go
            ' through the frame helper. They are set up after the lines even though their slot
            ' numbers are lower.
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Me.Objects62, 61, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Me.Objects63, 62, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Me.Objects64, 63, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Me.Objects65, 64, Me.Sub_Report_Compensation)

            'labels

            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects31, 30, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects32, 31, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects33, 32, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects34, 33, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects35, 34, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects36, 35, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects37, 36, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects38, 37, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects39, 38, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects40, 39, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects41, 40, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects42, 41, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects43, 42, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects44, 43, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects45, 44, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects46, 45, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects47, 46, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects48, 47, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects49, 48, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects50, 49, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects51, 50, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects52, 51, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects53, 52, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects54, 53, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects55, 54, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects56, 55, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects57, 56, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects58, 57, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects59, 58, Me.Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Me.Objects60, 59, Me.Sub_Report_Compensation)

            ' Ordering runs last, once every slot has been passed to its helper, and only when
            ' none of the calls above threw.
            Me.Setup_Floating_Detail_Z_Order()

        Catch ex As Exception
            ' The context text names the setup stage, so failures from here carry different
            ' wording from those raised by the two Z-order methods.
            err("Custom Report - Floating Sub build objects", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Stacks the detail controls by their Zorder values in two passes. The first pass finds the
    ''' largest Zorder among entries whose status is -1. The second counts down from that value to
    ''' 0, and for each value it brings forward, in index order, every active entry holding it. Each
    ''' BringToFront places its control above those already placed, so the control brought last ends
    ''' on top, and lower Zorder values finish in front. Example: slot 3 has Zorder 2, slot 12 has
    ''' Zorder 0 and slot 40 has Zorder 0. The calls then come as Objects4, Objects13, Objects41,
    ''' which leaves Objects41 in front and Objects4 behind both.
    ''' </summary>
    Public Sub Setup_Floating_Detail_Z_Order()

        Try

            ' Starting at -1 means the Do loop below never runs when no entry has status -1, or
            ' when every active entry has a negative Zorder. In that case nothing is reordered.
            Dim highest As Integer = -1

            ' The bound UBound - 1 stops one short of the array's upper bound, so the last element
            ' is read neither here nor in the loop below.
            For cntr = 0 To UBound(Sub_Section_Objects) - 1
                ' Only entries whose status is exactly -1 take part. An entry with any other
                ' status leaves its control where it already sits.
                If Sub_Section_Objects(cntr).status = -1 Then
                    If highest < Sub_Section_Objects(cntr).Zorder Then
                        highest = Sub_Section_Objects(cntr).Zorder
                    End If
                End If
            Next

            ' Each pass rescans the whole array for a single Zorder value, so the work grows with
            ' the highest Zorder times the array length. Values with no matching entry simply give
            ' an empty pass. Negative Zorder values are never reached, because the loop ends once
            ' highest drops below 0.
            Do Until highest < 0
                For cntr = 0 To UBound(Sub_Section_Objects) - 1
                    If Sub_Section_Objects(cntr).status = -1 Then
                        ' Entries that share a Zorder are brought forward in ascending index
                        ' order. Among equal values, the higher slot therefore ends up in front.
                        If Sub_Section_Objects(cntr).Zorder = highest Then

                            ' The case value is the array index, which must equal the slot number
                            ' passed for the same control in Setup_Objects. An active index with
                            ' no case, anything above 80, matches nothing and is skipped without
                            ' error.
                            Select Case cntr

                                ' Slot 0 is matched on purpose and does nothing, so no control is
                                ' moved for it.
                                Case = 0 'background image

                                Case 1
                                    Me.Objects2.BringToFront()
                                Case = 2
                                    Me.Objects3.BringToFront()
                                Case = 3
                                    Me.Objects4.BringToFront()
                                Case = 4
                                    Me.Objects5.BringToFront()
                                Case = 5
                                    Me.Objects6.BringToFront()
                                Case = 6
                                    Me.Objects7.BringToFront()
                                Case = 7
                                    Me.Objects8.BringToFront()
                                Case = 8
                                    Me.Objects9.BringToFront()
                                Case = 9
                                    Me.Objects10.BringToFront()
                                Case = 10
                                    Me.Objects11.BringToFront()
                                Case = 11
                                    Me.Objects12.BringToFront()
                                Case = 12
                                    Me.Objects13.BringToFront()
                                Case = 13
                                    Me.Objects14.BringToFront()
                                Case = 14
                                    Me.Objects15.BringToFront()
                                Case = 15
                                    Me.Objects16.BringToFront()
                                Case = 16
                                    Me.Objects17.BringToFront()

                                Case = 17 'barcode
                                    ' This is the same Custom_Report_sub test used in
                                    ' Setup_Objects, so slot 17 layers whichever of Barcode1 or
                                    ' Objects18 was set up there.
                                    If Custom_Report_sub = 0 Then Me.Barcode1.BringToFront() Else Me.Objects18.BringToFront()
                                Case = 18
                                    Me.Objects19.BringToFront()
                                Case = 19
                                    Me.Objects20.BringToFront()
                                Case = 20
                                    Me.Objects21.BringToFront()
                                Case = 21
                                    Me.Objects22.BringToFront()
                                Case = 22
                                    Me.Objects23.BringToFront()
                                Case = 23
                                    Me.Objects24.BringToFront()
                                Case = 24
                                    Me.Objects25.BringToFront()
                                Case = 25
                                    Me.Objects26.BringToFront()
                                Case = 26
                                    Me.Objects27.BringToFront()
                                Case = 27
                                    Me.Objects28.BringToFront()
                                Case = 28
                                    Me.Objects29.BringToFront()
                                Case = 29
                                    Me.Objects30.BringToFront()
                                Case = 30
                                    Me.Objects31.BringToFront()
                                Case = 31
                                    Me.Objects32.BringToFront()
                                Case = 32
                                    Me.Objects33.BringToFront()
                                Case = 33
                                    Me.Objects34.BringToFront()
                                Case = 34
                                    Me.Objects35.BringToFront()
                                Case = 35
                                    Me.Objects36.BringToFront()
                                Case = 36
                                    Me.Objects37.BringToFront()
                                Case = 37
                                    Me.Objects38.BringToFront()
                                Case = 38
                                    Me.Objects39.BringToFront()
                                Case = 39
                                    Me.Objects40.BringToFront()
                                Case = 40
                                    Me.Objects41.BringToFront()
                                Case = 41
                                    Me.Objects42.BringToFront()
                                Case = 42
                                    Me.Objects43.BringToFront()
                                Case = 43
                                    Me.Objects44.BringToFront()
                                Case = 44
                                    Me.Objects45.BringToFront()
                                Case = 45
                                    Me.Objects46.BringToFront()
                                Case = 46
                                    Me.Objects47.BringToFront()
                                Case = 47
                                    Me.Objects48.BringToFront()
                                Case = 48
                                    Me.Objects49.BringToFront()
                                Case = 49
                                    Me.Objects50.BringToFront()
                                Case = 50
                                    Me.Objects51.BringToFront()
                                Case = 51
                                    Me.Objects52.BringToFront()
                                Case = 52
                                    Me.Objects53.BringToFront()
                                Case = 53
                                    Me.Objects54.BringToFront()
                                Case = 54
                                    Me.Objects55.BringToFront()
                                Case = 55
                                    Me.Objects56.BringToFront()
                                Case = 56
                                    Me.Objects57.BringToFront()
                                Case = 57
                                    Me.Objects58.BringToFront()
                                Case = 58
                                    Me.Objects59.BringToFront()
                                Case = 59
                                    Me.Objects60.BringToFront()
                                ' Slots 60 to 64 are the frames and 65 to 80 the lines. They
                                ' follow the same Zorder rule as the other controls, so a frame
                                ' ends above or below a label purely according to the stored
                                ' values.
                                Case = 60
                                    Me.Objects61.BringToFront()
                                Case = 61
                                    Me.Objects62.BringToFront()
                                Case = 62
                                    Me.Objects63.BringToFront()
                                Case = 63
                                    Me.Objects64.BringToFront()

                                Case = 64
                                    Me.Objects65.BringToFront()
                                Case = 65
                                    Me.Objects66.BringToFront()
                                Case = 66
                                    Me.Objects67.BringToFront()
                                Case = 67
                                    Me.Objects68.BringToFront()
                                Case = 68
                                    Me.Objects69.BringToFront()
                                Case = 69
                                    Me.Objects70.BringToFront()
                                Case = 70
                                    Me.Objects71.BringToFront()
                                Case = 71
                                    Me.Objects72.BringToFront()
                                Case = 72
                                    Me.Objects73.BringToFront()
                                Case = 73
                                    Me.Objects74.BringToFront()
                                Case = 74
                                    Me.Objects75.BringToFront()
                                Case = 75
                                    Me.Objects76.BringToFront()
                                Case = 76
                                    Me.Objects77.BringToFront()
                                Case = 77
                                    Me.Objects78.BringToFront()
                                Case = 78
                                    Me.Objects79.BringToFront()
                                Case = 79
                                    Me.Objects80.BringToFront()
                                Case = 80
                                    Me.Objects81.BringToFront()


                            End Select

                        End If

                    End If
                Next
                ' Stepping down by one per pass makes the Zorder-0 entries the final ones brought
                ' forward, which is what leaves them on top.
                highest -= 1
            Loop

        Catch ex As Exception
            ' The context text marks the detail ordering stage, which separates these failures
            ' from the setup and header ones.
            err("Custom Report - Floating Sub Detail Z Order", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same two-pass stacking as Setup_Floating_Detail_Z_Order to
    ''' Sub_Section_Header_Objects and the controls Header1 to Header25. Index n maps to
    ''' Header(n+1), and unlike the detail method, index 0 is a real control. The same status -1
    ''' filter applies, and lower Zorder still ends in front. Example: Header2 (index 1) has Zorder
    ''' 1 and Header1 (index 0) has Zorder 0. Header2 is brought forward first, then Header1, which
    ''' leaves Header1 in front.
    ''' </summary>
    Public Sub Setup_floating_Header_Detail_Z_Order() 'by default should be in background

        Try

            ' As in the detail method, -1 leaves the Do loop unrun when no header entry is active
            ' with a Zorder of 0 or more.
            Dim highest As Integer = -1

            ' The bound again stops one short of UBound, so the last element of the header array
            ' is never examined.
            For cntr = 0 To UBound(Sub_Section_Header_Objects) - 1
                If Sub_Section_Header_Objects(cntr).status = -1 Then
                    If highest < Sub_Section_Header_Objects(cntr).Zorder Then
                        highest = Sub_Section_Header_Objects(cntr).Zorder
                    End If
                End If
            Next

            ' One full scan of the header array runs per Zorder value, from the highest down to 0.
            ' Headers with negative Zorder are left untouched.
            Do Until highest < 0
                For cntr = 0 To UBound(Sub_Section_Header_Objects) - 1
                    If Sub_Section_Header_Objects(cntr).status = -1 Then
                        If Sub_Section_Header_Objects(cntr).Zorder = highest Then

                            ' Indexes above 24 have no case, so such header entries are skipped
                            ' without error even when they are active.
                            Select Case cntr

                                Case = 0
                                    Me.Header1.BringToFront()
                                Case = 1
                                    Me.Header2.BringToFront()
                                Case = 2
                                    Me.Header3.BringToFront()
                                Case = 3
                                    Me.Header4.BringToFront()
                                Case = 4
                                    Me.Header5.BringToFront()
                                Case = 5
                                    Me.Header6.BringToFront()
                                Case = 6
                                    Me.Header7.BringToFront()
                                Case = 7
                                    Me.Header8.BringToFront()
                                Case = 8
                                    Me.Header9.BringToFront()
                                Case = 9
                                    Me.Header10.BringToFront()
                                Case = 10
                                    Me.Header11.BringToFront()
                                Case = 11
                                    Me.Header12.BringToFront()
                                Case = 12
                                    Me.Header13.BringToFront()
                                Case = 13
                                    Me.Header14.BringToFront()
                                Case = 14
                                    Me.Header15.BringToFront()
                                Case = 15
                                    Me.Header16.BringToFront()
                                Case = 16
                                    Me.Header17.BringToFront()
                                Case = 17
                                    Me.Header18.BringToFront()
                                Case = 18
                                    Me.Header19.BringToFront()
                                Case = 19
                                    Me.Header20.BringToFront()
                                Case = 20
                                    Me.Header21.BringToFront()
                                Case = 21
                                    Me.Header22.BringToFront()
                                Case = 22
                                    Me.Header23.BringToFront()
                                Case = 23
                                    Me.Header24.BringToFront()
                                Case = 24
                                    Me.Header25.BringToFront()

                            End Select

                        End If
                    End If
                Next
                ' Counting down means the header entries with Zorder 0 are moved last and finish
                ' above the other headers.
                highest -= 1
            Loop

        Catch ex As Exception
            ' The context text names the header ordering stage, which separates its failures from
            ' those of the detail methods.
            err("Custom Report - Floating Sub Header Z Order", ex)
        End Try

    End Sub

End Class
