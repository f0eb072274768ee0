' Builds the report controls of one sub section and then sets which of them draw in front of
' which. Setup_Objects hands each control to a Custom_Section_sub helper for its kind (text box,
' horizontal line, vertical line, frame or label), together with Active_Sub, the control's slot
' index and Sub_Report_Compensation. The slot index is always one less than the number in the
' control's name, so Objects2 is slot 1 and Objects81 is slot 80. Setup_SectionSub_Detail_Z_Order
' runs last and reads the same Active_Sub row of Startup_Shutdown.Sub_Objects that the helpers are
' keyed on. Both routines route any exception to Error_Control.err instead of letting it reach the
' caller.
#Region " IMPORTS "

Imports System
Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Aggregates
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

#End Region

Partial Public Class Section_In_Group
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " SETUP OBJECTS "

    ''' <summary>
    ''' Runs one setup call per control in the slot ranges 1–29 (text boxes), 65–69 (horizontal
    ''' lines), 70–80 (vertical lines), 60–64 (frames) and 30–59 (labels), then applies stacking.
    ''' Active_Sub must already point at a valid first-dimension row of
    ''' Startup_Shutdown.Sub_Objects, because the z-order step indexes that array with it. Slot 0
    ''' has no control and gets no setup call here.
    ''' </summary>
    Sub Setup_Objects()

        ' A failure in any setup call skips every call after it, including the z-order pass, so
        ' the controls below the failing one keep whatever state they had.
        Try

            'SET UP INDIVIDUAL OBJECTS ON THE SUB SECTIONS - PU A HOLD OF ITEMS FOR SITING

            'SECTION SUB
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation) 'TEXT BOX
            ' Each text-box call passes the control together with its own slot, offset by one from
            ' the name. A new control added here must keep that offset, or it will read another
            ' slot's settings and be stacked by another slot's Zorder.
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects3, 2, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects4, 3, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects17, 16, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects18, 17, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation) 'TEXT BOX
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation) 'TEXT BOX
            ' Horizontal lines use slots 65–69 for Objects66–Objects70. The call order here does
            ' not follow slot order: lines are set up before the frames in slots 60–64 and the
            ' labels in slots 30–59.
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation) 'HORIZONTAL LINE
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation) 'HORIZONTAL LINE
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation) 'HORIZONTAL LINE
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation) 'HORIZONTAL LINE
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation) 'HORIZONTAL LINE
            ' Vertical lines cover slots 70–80, the last slot this section handles. That is why
            ' the z-order Select Case stops at Case 80.
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation) 'VERTICAL LINE
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation) 'VERTICAL LINE
            ' Frames sit in slots 60–64. They are set up after the lines, but their final stacking
            ' against lines and text still comes only from the Zorder values applied at the end.
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation) 'FRAMES
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation) 'FRAMES
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation) 'FRAMES
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation) 'FRAMES
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation) 'FRAMES
            ' Labels fill slots 30–59 with Objects31–Objects60, and use the label helper rather
            ' than the text-box helper.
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

            'НОВИЙ КОД
            Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception

            ' The context string passed here tells build failures apart from z-order failures,
            ' which report a different text. The exception is not rethrown, so the report goes on
            ' with whatever controls were set up before the fault.
            Call Error_Control.err("Custom Report - Section Sub build objects", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Restacks the active controls of this sub section by their stored Zorder value, not by slot
    ''' number. It first finds the largest Zorder among entries whose status is -1. It then walks
    ''' the values from that maximum down to 0 and calls BringToFront on every active control whose
    ''' Zorder equals the current value. Because each BringToFront puts its control in front of all
    ''' the others, the control brought forward last ends up frontmost. So the lowest Zorder value
    ''' draws on top and the highest ends at the back. Entries with any other status are never moved
    ''' and keep their existing place.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()

        ' Any exception here, such as Active_Sub falling outside the array's first dimension,
        ' stops the restacking partway. Controls already brought forward stay where they were put.
        Try

            'GET THE TOP Z ORDER VALUE
            Dim top_zorder_value As Integer = -1
            ' UBound with dimension 2 gives the last slot index in the second dimension. The scan
            ' covers every slot from 0, including slot 0 and any slots past 80 that have no
            ' control in this section.
            For n = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                With Startup_Shutdown.Sub_Objects(Active_Sub, n)
                    ' Only entries with status -1 take part. An inactive entry with a large Zorder
                    ' cannot raise the starting value of the descending pass.
                    If .status = -1 Then
                        ' The maximum starts at -1. If no entry is active, it stays -1, and the
                        ' descending loop (from -1 to 0 with Step -1) runs zero times, so nothing
                        ' is reordered.
                        If top_zorder_value < .Zorder Then
                            top_zorder_value = .Zorder
                        End If
                    End If
                End With
            Next

            'RUN OUT THE THE TOP VALUE TO SET BOTTOM ZORDER - BY VALUE NOT INDEX NUMBER
            Dim y As Integer
            ' Worked example: slots 3, 10 and 65 are active with Zorder 2, 0 and 1. At x=2
            ' Objects4 is brought forward, at x=1 Objects66, and at x=0 Objects11. The final
            ' front-to-back order is Objects11, Objects66, Objects4. Zorder values below 0 are
            ' never reached, so such controls are left unmoved. Gaps in the values only cost empty
            ' passes: the work is (maximum + 1) times the slot count.
            For x = top_zorder_value To 0 Step -1
                ' The inner scan goes by slot index. When two active controls share a Zorder
                ' value, the one with the higher slot is brought forward later and so ends in
                ' front of the other.
                For y = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                    With Startup_Shutdown.Sub_Objects(Active_Sub, y)
                        If .status = -1 Then
                            ' Matching by equality to the current value is what makes the order
                            ' depend on Zorder rather than slot position. A control is moved once
                            ' for each pass whose value it equals, which means exactly once for a
                            ' Zorder in range.
                            If .Zorder = x Then
                                ' The case list maps slot numbers to controls with the same
                                ' one-off naming as Setup_Objects, so slot n moves Objects(n+1). A
                                ' slot above 80 matches no case and is skipped without error.
                                Select Case y
                                    ' Slot 0 has no control in this section. An active slot 0 is
                                    ' found by the scans and can set the maximum, but nothing is
                                    ' moved for it.
                                    Case 0
                                    Case 1
                                        ' Bringing the control forward here, during the pass for
                                        ' its own Zorder value, places it in front of every
                                        ' control handled earlier in this routine. Controls
                                        ' handled later will be placed in front of it.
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
                                        ' Slot 29 is the last text box. Cases 30–59 below are the
                                        ' labels set up by the label helper.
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
                                        ' Cases 60–64 are the frames. They sit in the same single
                                        ' stacking order as text, labels and lines, so a frame
                                        ' with a higher Zorder than a text box drawn inside it is
                                        ' pushed behind that text.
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
                                        ' Cases 65–69 are the horizontal lines and cases 70–80 the
                                        ' vertical lines, matching the slots passed to the line
                                        ' helpers in Setup_Objects.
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
                                        ' Slot 80, Objects81, is the highest slot with a control.
                                        ' Adding a control beyond it needs a new case here, as
                                        ' well as a setup call.
                                        Objects81.BringToFront()
                                End Select
                            End If
                        End If
                    End With
                Next
            Next

        Catch ex As Exception

            ' The context string reports the failure as a z-order fault. The exception is not
            ' rethrown, so Setup_Objects returns normally even when stacking stops partway.
            Call Error_Control.err("Custom Report - Section Sub Detail Z Order", ex, "", 0)

        End Try

    End Sub

#End Region

End Class
