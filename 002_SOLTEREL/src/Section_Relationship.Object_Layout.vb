' Sets up and stacks the numbered controls Objects2 to Objects81 for the active subsection of this
' Section_Relationship report. Setup_Objects passes each control, with its slot index in
' Sub_Objects and Sub_Report_Compensation, to the Custom_Section_sub routine for its kind. Its
' last step calls Setup_SectionSub_Detail_Z_Order. That pass reads the same Sub_Objects row,
' chosen by Active_Sub, and re-layers the controls by their stored Zorder values. Active_Sub and
' Sub_Objects must therefore be filled before Setup_Objects runs. Both methods catch any
' exception, report it through Error_Control.err and do not rethrow it.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports

Partial Public Class Section_Relationship
    Inherits SectionReport

#Region "Custom Object Setup"
    ''' <summary>
    ''' Slots are handled by kind. Slots 1 to 29 go through the general setup routine, 65 to 69 as
    ''' horizontal lines, 70 to 80 as vertical lines, 60 to 64 as frames and 30 to 59 as labels.
    ''' Slot 0 has no control and is never set up here. A control's slot is always its number minus
    ''' one, so Objects61 is slot 60. Adding or renaming a control means keeping that pairing both
    ''' here and in the Select Case of the z-order pass.
    ''' </summary>
    Sub Setup_Objects()
        ' One Try covers every call. An exception in any setup call therefore skips all later
        ' calls, including the z-order pass, and leaves the controls set up so far as they are.
        Try
            ' Active_Sub and Sub_Report_Compensation go unchanged into every call below. Only the
            ' control and its slot index change from line to line.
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
            ' The horizontal lines are slots 65 to 69. Calls here are grouped by kind, not by slot
            ' order, so these run before the frames and labels even though those have lower slot
            ' numbers.
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)
            ' The vertical lines are slots 70 to 80, the highest slots that the z-order Select
            ' Case knows about.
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
            ' The frames are slots 60 to 64. In slot order they sit between the labels and the
            ' lines, but they are set up here before the labels.
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)
            ' The labels fill the contiguous range 30 to 59, directly after the general objects in
            ' slot order.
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
            ' Stacking runs only after every control has been set up, and only when none of the
            ' calls above has thrown.
            Setup_SectionSub_Detail_Z_Order()
        Catch ex As Exception
            ' The context string names this build step in the error report. The other two
            ' arguments are passed as an empty string and 0.
            Error_Control.err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Re-layers the active subsection's controls from the Zorder values in Sub_Objects. Each
    ''' BringToFront puts its control above everything brought forward before it, so walking Zorder
    ''' from the highest value down to 0 leaves Zorder 0 in front and the highest value at the back.
    ''' For example, take slots 3, 7 and 12 with Zorder 2, 0 and 1. They are brought forward in the
    ''' order 3, 12, 7. Objects8 (slot 7) ends up in front, and Objects4 (slot 3) ends up behind the
    ''' other two.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()
        Try
            'set the forward most element number
            Dim forward_most As Integer = -1
            ' Scans every slot of the active row for the largest Zorder among slots whose status
            ' is -1. This pass and the stacking loop below ignore all other slots. If no slot has
            ' status -1, forward_most stays -1. The outer loop then runs from -1 down to 0 with
            ' Step -1, does not execute at all, and leaves the stacking unchanged.
            For yy = 0 To UBound(Sub_Objects, 2)
                ' Status -1 is the only status either loop acts on. A slot with any other status
                ' keeps its current layer.
                If Sub_Objects(Active_Sub, yy).status = -1 Then
                    ' Only the maximum value matters here, so several slots sharing the largest
                    ' Zorder give the same result.
                    If forward_most < Sub_Objects(Active_Sub, yy).Zorder Then
                        forward_most = Sub_Objects(Active_Sub, yy).Zorder
                    End If
                End If
            Next
            ' The loop counts down from the largest Zorder to 0. Slots with a negative Zorder are
            ' never matched and keep their place. A gap in the values, such as Zorder 0 and 5 with
            ' nothing between them, only costs empty passes.
            For zz = forward_most To 0 Step -1
                ' Every slot is scanned again for each Zorder value, so the work is (forward_most
                ' + 1) times the slot count. When two active slots share a Zorder, the higher slot
                ' index is brought forward later and so ends up in front of the lower one.
                For yy = 0 To UBound(Sub_Objects, 2)
                    If Sub_Objects(Active_Sub, yy).status = -1 Then
                        If Sub_Objects(Active_Sub, yy).Zorder = zz Then
                            ' Maps a slot index to its control. As in Setup_Objects, the control's
                            ' number is always the slot index plus one.
                            Select Case yy
                                ' Slot 0 has no control, so an active slot 0 with a matching
                                ' Zorder changes nothing.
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
                                    ' If the array has slots above 80, they match no Case and are
                                    ' skipped even when active.
                                    Objects81.BringToFront()
                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' Logged under its own context string. Controls already brought forward before the
            ' failure keep their new layer, so the stacking can be left partly applied.
            Error_Control.err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub
#End Region

End Class
