' Lays out the report's floating controls and sets which of them draws on top of which.
' Setup_Objects passes each control, with its slot index and Sub_Report_Compensation, to a
' placement routine that matches its kind: rich text, sub report, general object, horizontal line,
' vertical line, frame or label. It then calls Setup_Floating_Detail_Z_Order, which reads the
' Zorder and status of each slot in Sub_Section_Objects and calls BringToFront on the matching
' control. Setup_floating_Header_Detail_Z_Order does the same for the Header controls from
' Sub_Section_Header_Objects. GroupHeader1_Format collapses or restores the group header each time
' it is formatted, keeping the original height in Group_Height_memory.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Partial Public Class Floating_Family_Notes
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Places every floating detail control, then sets their stacking. Each call passes a slot
    ''' index one below the number in the control's name (Objects5 gets 4, Objects81 gets 80), and
    ''' the same Sub_Report_Compensation value goes to every call. Slot 0 is never set up here.
    ''' </summary>
    Sub Setup_Objects()
        Try
            ' Slots 1 and 2 are the two rich text controls and slot 3 is the floating sub report;
            ' the general objects start at slot 4.
            Call Setup_Floating_RTF_Objects(General_Plain, 1, Sub_Report_Compensation)
            Call Setup_Floating_RTF_Objects(visit_plain, 2, Sub_Report_Compensation)
            Call Setup_Floating_Sub_Objects(SubSubFloating, 3, Sub_Report_Compensation)
            ' Objects5 through Objects30 fill slots 4 to 29 as general floating objects.
            Call Setup_Floating_Objects(Objects5, 4, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects6, 5, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects7, 6, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects8, 7, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects9, 8, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects10, 9, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects11, 10, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects12, 11, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects13, 12, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects14, 13, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects15, 14, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects16, 15, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects17, 16, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects18, 17, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects19, 18, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects20, 19, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects21, 20, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects22, 21, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects23, 22, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects24, 23, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects25, 24, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects26, 25, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects27, 26, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects28, 27, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects29, 28, Sub_Report_Compensation)
            Call Setup_Floating_Objects(Objects30, 29, Sub_Report_Compensation)
            ' Slots 65 to 69 are horizontal lines. They are placed before slots 30 to 64 because
            ' the calls run grouped by kind, not in slot order.
            Call Setup_Floating_Horizontal_Line_Objects(Objects66, 65, Sub_Report_Compensation)
            Call Setup_Floating_Horizontal_Line_Objects(Objects67, 66, Sub_Report_Compensation)
            Call Setup_Floating_Horizontal_Line_Objects(Objects68, 67, Sub_Report_Compensation)
            Call Setup_Floating_Horizontal_Line_Objects(Objects69, 68, Sub_Report_Compensation)
            Call Setup_Floating_Horizontal_Line_Objects(Objects70, 69, Sub_Report_Compensation)
            ' Slots 70 to 80 are vertical lines, the highest slots in this report.
            Call Setup_Floating_Vertical_Line_Objects(Objects71, 70, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects72, 71, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects73, 72, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects74, 73, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects75, 74, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects76, 75, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects77, 76, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects78, 77, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects79, 78, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects80, 79, Sub_Report_Compensation)
            Call Setup_Floating_Vertical_Line_Objects(Objects81, 80, Sub_Report_Compensation)
            ' Slots 60 to 64 are frames. Placement order has no effect on stacking, because the
            ' z-order pass below sets it from the Zorder values.
            Call Setup_Floating_Frame_Objects(Objects61, 60, Sub_Report_Compensation)
            Call Setup_Floating_Frame_Objects(Objects62, 61, Sub_Report_Compensation)
            Call Setup_Floating_Frame_Objects(Objects63, 62, Sub_Report_Compensation)
            Call Setup_Floating_Frame_Objects(Objects64, 63, Sub_Report_Compensation)
            Call Setup_Floating_Frame_Objects(Objects65, 64, Sub_Report_Compensation)
            ' Objects31 through Objects60 fill slots 30 to 59 as labels.
            Call Setup_Floating_Label_Objects(Objects31, 30, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects32, 31, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects33, 32, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects34, 33, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects35, 34, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects36, 35, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects37, 36, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects38, 37, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects39, 38, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects40, 39, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects41, 40, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects42, 41, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects43, 42, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects44, 43, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects45, 44, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects46, 45, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects47, 46, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects48, 47, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects49, 48, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects50, 49, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects51, 50, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects52, 51, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects53, 52, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects54, 53, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects55, 54, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects56, 55, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects57, 56, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects58, 57, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects59, 58, Sub_Report_Compensation)
            Call Setup_Floating_Label_Objects(Objects60, 59, Sub_Report_Compensation)
            ' Must run after every placement call, since it reorders controls that must already
            ' exist in their final form. If any call above throws, the Catch skips this step and
            ' all placements after the failing one.
            Call Setup_Floating_Detail_Z_Order()
        Catch ex As Exception
            ' The exception is passed to err with a label naming this step, and the report keeps
            ' building.
            Call err("Custom Report - Floating Sub build objects", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Stacks the detail controls so that a lower Zorder value ends up nearer the front. The method
    ''' walks Zorder from the highest value down to 0 and brings each matching control to the front
    ''' in turn, so the last one moved sits on top. For example, slots with Zorder 2, 0 and 1 are
    ''' moved in the order 2, 1, 0, which leaves the Zorder 0 control frontmost. When two slots
    ''' share a Zorder, the higher slot index is moved later and wins.
    ''' </summary>
    Sub Setup_Floating_Detail_Z_Order()
        Try
            'z-Order
            Dim highest_z_order As Int32 = -1
            ' highest_z_order starts at -1. If no slot has status -1, the second loop runs from -1
            ' down to 0, which has no iterations, and nothing is reordered.
            Dim i, j As Integer

            'Find What is the highest_z_order
            For i = 0 To UBound(Sub_Section_Objects) - 1
                ' Only slots with status -1 count toward the highest value. Both loops stop at
                ' UBound - 1, so the last element of Sub_Section_Objects is never read.
                If Sub_Section_Objects(i).status = -1 Then
                    If highest_z_order < Sub_Section_Objects(i).Zorder Then
                        ' CInt converts the stored Zorder to the Int32 loop bound. Slots with a
                        ' negative Zorder are never matched, because the outer loop ends at 0.
                        highest_z_order = CInt(Sub_Section_Objects(i).Zorder)
                    End If
                End If
            Next

            'Brings the z-Order object to front starting at zero
            For i = highest_z_order To 0 Step -1
                ' For each Zorder level, every active slot is scanned. The cost is therefore
                ' (highest Zorder + 1) times the array length.
                For j = 0 To UBound(Sub_Section_Objects) - 1
                    If Sub_Section_Objects(j).status = -1 Then
                        If Sub_Section_Objects(j).Zorder = i Then
                            ' Slot j maps to the control named Objects(j+1), the same numbering
                            ' used by Setup_Objects. A slot above 80 matches no case and is left
                            ' where it is.
                            Select Case j
                                ' Slot 0 has no control to move, so an active slot 0 is matched
                                ' but has no effect.
                                Case 0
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

                            End Select
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            ' The exception is reported through err. Controls moved before the failure keep their
            ' new order.
            Call err("Custom Report - Floating Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same lower-Zorder-in-front stacking to the header controls, using
    ''' Sub_Section_Header_Objects. Nothing in this file calls it, so the caller decides when it
    ''' runs relative to the header layout.
    ''' </summary>
    Sub Setup_floating_Header_Detail_Z_Order()
        Try
            'z-Order
            Dim highest_z_order As Int32 = -1
            ' As in the detail version, highest_z_order stays -1 when no header slot has status
            ' -1, and the reorder loop is then skipped.
            Dim i, j As Integer

            'Find What is the highest_z_order
            For i = 0 To UBound(Sub_Section_Header_Objects) - 1
                ' Only status -1 slots are considered, and the last element of the array is again
                ' excluded by the UBound - 1 bound.
                If Sub_Section_Header_Objects(i).status = -1 Then
                    If highest_z_order < Sub_Section_Header_Objects(i).Zorder Then
                        highest_z_order = Sub_Section_Header_Objects(i).Zorder
                    End If
                End If
            Next

            'Brings the z-Order object to front starting at zero
            For i = highest_z_order To 0 Step -1
                ' The inner scan moves every active slot whose Zorder equals the current level.
                ' Because levels descend to 0, Zorder 0 headers are moved last and end up on top.
                For j = 0 To UBound(Sub_Section_Header_Objects) - 1
                    If Sub_Section_Header_Objects(j).status = -1 Then
                        If Sub_Section_Header_Objects(j).Zorder = i Then
                            ' Unlike the detail mapping, slot 0 here is a real control: slot j
                            ' maps to Header(j+1), for slots 0 to 24.
                            Select Case j
                                Case 0
                                    ' Header1 is moved like any other slot. An active slot above
                                    ' 24 matches no case and keeps its position.
                                    Header1.BringToFront()
                                Case 1
                                    Header2.BringToFront()
                                Case 2
                                    Header3.BringToFront()
                                Case 3
                                    Header4.BringToFront()
                                Case 4
                                    Header5.BringToFront()
                                Case 5
                                    Header6.BringToFront()
                                Case 6
                                    Header7.BringToFront()
                                Case 7
                                    Header8.BringToFront()
                                Case 8
                                    Header9.BringToFront()
                                Case 9
                                    Header10.BringToFront()
                                Case 10
                                    Header11.BringToFront()
                                Case 11
                                    Header12.BringToFront()
                                Case 12
                                    Header13.BringToFront()
                                Case 13
                                    Header14.BringToFront()
                                Case 14
                                    Header15.BringToFront()
                                Case 15
                                    Header16.BringToFront()
                                Case 16
                                    Header17.BringToFront()
                                Case 17
                                    Header18.BringToFront()
                                Case 18
                                    Header19.BringToFront()
                                Case 19
                                    Header20.BringToFront()
                                Case 20
                                    Header21.BringToFront()
                                Case 21
                                    Header22.BringToFront()
                                Case 22
                                    Header23.BringToFront()
                                Case 23
                                    Header24.BringToFront()
                                Case 24
                                    Header25.BringToFront()

                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' Any exception is passed to err under the header z-order label, and the remaining
            ' moves are skipped.
            Call err("Custom Report - Floating Sub Header Z Order", ex, "", 0)
        End Try
    End Sub
    'remove space between Group_Head every time to hide objects
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' Runs on every Format of GroupHeader1, so the header can switch between collapsed and
        ' restored while the report is being built. With the flag True, the header is hidden by
        ' shrinking it to zero height.
        If Custom_Floating_Deactive_Sub = True Then
            ' The height is saved only while it is above 0. A second collapsed pass, when the
            ' height is already 0, therefore does not overwrite the saved value with 0. Example: a
            ' header of 0.5 saves 0.5 and is set to 0, and a later collapsed pass leaves the saved
            ' 0.5 untouched.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            ' CanGrow is turned off so the header's controls cannot stretch the section back past
            ' the zero height set on the next line.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The saved height is restored only if one was recorded. A header that was never
            ' collapsed keeps its designed height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                ' The saved height is cleared after it is restored, so the next collapse records a
                ' fresh height instead of reusing an old one. Continuing the example, the header
                ' returns to 0.5 and Group_Height_memory goes back to 0.
                Group_Height_memory = 0
            End If
            ' CanGrow is switched back on, so the section can again expand to fit its content.
            GroupHeader1.CanGrow = True
        End If
    End Sub
End Class
