' Connects the controls of the family notebook section report to their per-slot layout data, then
' fixes the order in which they are drawn. Setup_Objects passes each control to the
' Custom_Section_sub helper for its kind: rich text, nested sub-report, plain object, horizontal
' line, vertical line, frame or label. Each call also carries the control's slot index, Active_Sub
' and Sub_Report_Compensation. Once every control is configured, Setup_SectionSub_Detail_Z_Order
' reads the status and Zorder of each slot in row Active_Sub of Sub_Objects. It then restacks the
' visible controls with BringToFront. Both methods index by Active_Sub, so the layout and the
' stacking both come from whichever row Active_Sub holds when Setup_Objects is called.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Imports GrapeCity.ActiveReports.Extensibility

Partial Public Class Section_Family_Notebook
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Designer Code"
    ''' <summary>
    ''' Slot indexes run one below the number in a control's name, so Objects5 takes slot 4 and
    ''' Objects81 takes slot 80. General_Plain, visit_plain and SubSubFloating take slots 1 to 3,
    ''' and this method gives slot 0 no control. The calls are grouped by kind of control rather
    ''' than by slot. For visible controls, the final stacking is set by the Z order pass at the
    ''' end, not by the order of these calls.
    ''' </summary>
    Sub Setup_Objects()

        ' A single Try covers every call. An exception in any helper therefore skips all remaining
        ' controls and the Z order pass, and the exception is passed to err with the context
        ' string below.
        Try

            'Patient Family Notebook

            'Family Notebook
            Call Custom_Section_sub.Setup_SectionSub_RTF_Objects(Active_Sub, General_Plain, 1, Sub_Report_Compensation)
            ' The same rich text helper is used as for General_Plain, with the next slot.
            Call Custom_Section_sub.Setup_SectionSub_RTF_Objects(Active_Sub, visit_plain, 2, Sub_Report_Compensation)
            ' SubSubFloating is the only control in this method set up through the nested
            ' sub-report helper, and it takes slot 3.
            Call Custom_Section_sub.Setup_SectionSub_Sub_Objects(Active_Sub, SubSubFloating, 3, Sub_Report_Compensation)

            'Compensation Questions
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation)
            ' From here to slot 29, each plain control ObjectsN is paired with slot N-1; for
            ' example, Objects6 takes slot 5 and Objects30 takes slot 29.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation)

            'Hours Worked
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation)
            ' The hours-worked group takes five slots in a row, 6 to 10, and has no separate
            ' total.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation)


            'Weekly Income
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation)
            ' Weekly income fills slots 11 to 15, and its total is Objects17 in slot 16, directly
            ' after the group.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation)
            'total
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects17, 16, Sub_Report_Compensation)


            'Plane Fare
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects18, 17, Sub_Report_Compensation)
            ' Plane fare has four entries in slots 17 to 20, and its total is Objects22 in slot
            ' 21.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation)
            'total
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation)

            'Other Expense
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation)
            ' Other expense has the same four-plus-total layout: entries in slots 22 to 25 and the
            ' total in slot 26.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation)
            'total
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation)

            'signature
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation)
            ' The signature block ends at slot 29. Slots 30 to 59 are not set up through the
            ' plain-object helper; they are set up as labels further down.
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)




            'empowerment archive
            Call Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            ' The horizontal lines are Objects66 to Objects70 in slots 65 to 69, each going
            ' through the line helper rather than the plain-object helper.
            Call Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            ' The eleven vertical lines take slots 70 to 80. Objects81 in slot 80 is the highest
            ' slot configured anywhere in this method.
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation)

            ' The frames take slots 60 to 64, lower than the line slots, even though they are set
            ' up after the lines.
            Call Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)



            'labels
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            ' The thirty labels, Objects31 to Objects60, fill slots 30 to 59 and close the gap
            ' between the signature block and the frames.
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects32, 31, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects33, 32, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects34, 33, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects35, 34, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects36, 35, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects37, 36, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects38, 37, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects39, 38, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects40, 39, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects41, 40, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects42, 41, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects43, 42, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects44, 43, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects45, 44, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects46, 45, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects47, 46, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects48, 47, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects49, 48, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects50, 49, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects51, 50, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects52, 51, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects53, 52, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects54, 53, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects55, 54, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects56, 55, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects57, 56, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects58, 57, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects59, 58, Sub_Report_Compensation)
            Call Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)


            ' This call runs only after every control has been passed to its helper. Because the
            ' called method has its own Try, its failures are reported under its own label and
            ' never reach the Catch below.
            Call Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            ' The exception goes to err with a context string and is not rethrown. Setup_Objects
            ' then returns normally, leaving any controls after the failing one unconfigured.
            err("Custom Report - Section Sub build objects", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Restacks visible controls one Zorder group at a time, from the highest value down to 0. Each
    ''' BringToFront puts a control above everything already there, so groups handled later end up
    ''' nearer the front. Zorder 0 therefore ends frontmost. Example: slot 4 has Zorder 2, and slots
    ''' 10 and 12 have Zorder 0. Objects5 is brought forward first, then Objects11, then Objects13.
    ''' The final order from top down is Objects13, Objects11, Objects5.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()
        'This process puts the objects in order so that ones on top do not obscure those underneath

        'Multiple fields may share the same Zorder

        Dim Last_Zorder As Integer
        Dim i As Integer

        ' Any exception stops the restack part way, leaving the controls moved so far in their new
        ' positions, and is reported through err.
        Try

            ' -1 is below any Zorder the loops below will act on. If no slot is visible, it stays
            ' -1 and the While loop never runs.
            Last_Zorder = -1
            'find last Zorder
            For i = 0 To UBound(Sub_Objects, 2)


                ' The For above uses UBound(Sub_Objects, 2), the upper bound of the second
                ' dimension. Every slot in row Active_Sub is therefore scanned, including slot 0
                ' and any slot past 80.
                With Sub_Objects(Active_Sub, i)
                    ' Only a status of -1 counts here. Hidden slots cannot raise the maximum, and
                    ' the restack below never moves them.
                    If .status = -1 Then     'only look at visible fields

                        ' Only the largest Zorder among visible slots is kept, so several slots
                        ' sharing a value do no harm.
                        If Last_Zorder < .Zorder Then
                            Last_Zorder = .Zorder
                        End If

                    End If
                End With

            Next


            ' Every integer from the maximum down to 0 is visited, even values no slot uses. The
            ' work is therefore about (maximum + 1) times the slot count. A visible slot with a
            ' negative Zorder is never matched and keeps its prior stacking.
            While Last_Zorder >= 0  'execute all Z Order values as needed from highest to lowest

                ' Within one Zorder value, slots are brought forward in ascending index order. The
                ' higher slot index ends on top of others sharing that value.
                For i = 0 To UBound(Sub_Objects, 2) 'find all fields withe the current Zorder

                    With Sub_Objects(Active_Sub, i)

                        ' Visibility is checked again because the scan covers all slots, not just
                        ' those found in the first pass.
                        If .status = -1 Then     'only set obects that are visible

                            ' Only slots in the current group are moved on this pass. Each slot is
                            ' moved at most once overall, since its Zorder matches exactly one
                            ' value of Last_Zorder.
                            If .Zorder = Last_Zorder Then   'only set objects in current Zorder group

                                ' Each case maps slot i to the control whose name ends in i+1.
                                ' Slot 0 and any slot above 80 match no BringToFront, so those
                                ' entries are left where they are.
                                Select Case i
                                    ' Slot 0 matches this case and nothing is done.
                                    Case Is = 0
                                    Case Is = 1
                                        ' Each BringToFront places the control above all others in
                                        ' the section, overriding where earlier calls in this
                                        ' method put it.
                                        Objects2.BringToFront()

                                    Case Is = 2
                                        Objects3.BringToFront()

                                    Case Is = 3
                                        Objects4.BringToFront()

                                    Case Is = 4
                                        Objects5.BringToFront()

                                    Case Is = 5
                                        Objects6.BringToFront()

                                    Case Is = 6
                                        Objects7.BringToFront()

                                    Case Is = 7
                                        Objects8.BringToFront()

                                    Case Is = 8
                                        Objects9.BringToFront()

                                    Case Is = 9
                                        Objects10.BringToFront()

                                    Case Is = 10
                                        Objects11.BringToFront()

                                    Case Is = 11
                                        Objects12.BringToFront()

                                    Case Is = 12
                                        Objects13.BringToFront()

                                    Case Is = 13
                                        Objects14.BringToFront()

                                    Case Is = 14
                                        Objects15.BringToFront()

                                    Case Is = 15
                                        Objects16.BringToFront()

                                    Case Is = 16
                                        Objects17.BringToFront()

                                    Case Is = 17
                                        Objects18.BringToFront()

                                    Case Is = 18
                                        Objects19.BringToFront()

                                    Case Is = 19
                                        Objects20.BringToFront()

                                    Case Is = 20
                                        Objects21.BringToFront()

                                    Case Is = 21
                                        Objects22.BringToFront()

                                    Case Is = 22
                                        Objects23.BringToFront()

                                    Case Is = 23
                                        Objects24.BringToFront()

                                    Case Is = 24
                                        Objects25.BringToFront()

                                    Case Is = 25
                                        Objects26.BringToFront()

                                    Case Is = 26
                                        Objects27.BringToFront()

                                    Case Is = 27
                                        Objects28.BringToFront()

                                    Case Is = 28
                                        Objects29.BringToFront()

                                    Case Is = 29
                                        Objects30.BringToFront()

                                    ' Slots 30 to 59 are the labels configured last in
                                    ' Setup_Objects. With an equal Zorder, they still end beneath
                                    ' frames and lines because those have higher slots.
                                    Case Is = 30
                                        Objects31.BringToFront()

                                    Case Is = 31
                                        Objects32.BringToFront()

                                    Case Is = 32
                                        Objects33.BringToFront()

                                    Case Is = 33
                                        Objects34.BringToFront()

                                    Case Is = 34
                                        Objects35.BringToFront()

                                    Case Is = 35
                                        Objects36.BringToFront()

                                    Case Is = 36
                                        Objects37.BringToFront()

                                    Case Is = 37
                                        Objects38.BringToFront()

                                    Case Is = 38
                                        Objects39.BringToFront()

                                    Case Is = 39
                                        Objects40.BringToFront()

                                    Case Is = 40
                                        Objects41.BringToFront()

                                    Case Is = 41
                                        Objects42.BringToFront()

                                    Case Is = 42
                                        Objects43.BringToFront()

                                    Case Is = 43
                                        Objects44.BringToFront()

                                    Case Is = 44
                                        Objects45.BringToFront()

                                    Case Is = 45
                                        Objects46.BringToFront()

                                    Case Is = 46
                                        Objects47.BringToFront()

                                    Case Is = 47
                                        Objects48.BringToFront()

                                    Case Is = 48
                                        Objects49.BringToFront()

                                    Case Is = 49
                                        Objects50.BringToFront()

                                    Case Is = 50
                                        Objects51.BringToFront()

                                    Case Is = 51
                                        Objects52.BringToFront()

                                    Case Is = 52
                                        Objects53.BringToFront()

                                    Case Is = 53
                                        Objects54.BringToFront()

                                    Case Is = 54
                                        Objects55.BringToFront()

                                    Case Is = 55
                                        Objects56.BringToFront()

                                    Case Is = 56
                                        Objects57.BringToFront()

                                    Case Is = 57
                                        Objects58.BringToFront()

                                    Case Is = 58
                                        Objects59.BringToFront()

                                    Case Is = 59
                                        Objects60.BringToFront()

                                    ' Slots 60 to 64 are the frames. Within a shared Zorder, they
                                    ' end above the labels but below the lines in slots 65 to 80.
                                    Case Is = 60
                                        Objects61.BringToFront()

                                    Case Is = 61
                                        Objects62.BringToFront()

                                    Case Is = 62
                                        Objects63.BringToFront()

                                    Case Is = 63
                                        Objects64.BringToFront()

                                    Case Is = 64
                                        Objects65.BringToFront()


                                    ' Slots 65 to 69 are the horizontal lines. Within a shared
                                    ' Zorder, they end above every frame and label.
                                    Case Is = 65
                                        Objects66.BringToFront()


                                    Case Is = 66
                                        Objects67.BringToFront()

                                    Case Is = 67
                                        Objects68.BringToFront()

                                    Case Is = 68
                                        Objects69.BringToFront()


                                    Case Is = 69
                                        Objects70.BringToFront()

                                    ' Slots 70 to 80 are the vertical lines, which are brought
                                    ' forward after the horizontal lines when their Zorder is the
                                    ' same.
                                    Case Is = 70
                                        Objects71.BringToFront()

                                    Case Is = 71
                                        Objects72.BringToFront()

                                    Case Is = 72
                                        Objects73.BringToFront()

                                    Case Is = 73
                                        Objects74.BringToFront()

                                    Case Is = 74
                                        Objects75.BringToFront()

                                    Case Is = 75
                                        Objects76.BringToFront()

                                    Case Is = 76
                                        Objects77.BringToFront()

                                    Case Is = 77
                                        Objects78.BringToFront()

                                    Case Is = 78
                                        Objects79.BringToFront()

                                    Case Is = 79
                                        Objects80.BringToFront()

                                    ' Slot 80 is the highest slot any case handles. With the same
                                    ' Zorder as others, Objects81 is brought forward last and ends
                                    ' frontmost.
                                    Case Is = 80
                                        Objects81.BringToFront()


                                End Select

                            End If 'end of Zorder check

                        End If    'end of visible field check

                    End With

                Next

                ' The group value is lowered only after a full scan of all slots, so every control
                ' in one group is placed before any control of the next lower group.
                Last_Zorder -= 1

            End While

        Catch ex As Exception
            ' This context string tells failures here apart from those reported by Setup_Objects.
            ' The error is not rethrown, so Setup_Objects finishes as normal afterwards.
            err("Custom Report - Section Sub Detail Z Order", ex)
        End Try


    End Sub

#End Region

End Class
