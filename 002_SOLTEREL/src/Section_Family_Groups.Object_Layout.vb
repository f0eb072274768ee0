' Sets up and layers the controls of one sub-report section in this ActiveReports section report.
' Setup_Objects passes each of the numbered controls Objects2 through Objects81 to one of four
' setup routines. Each call also gets the shared Active_Sub value, a slot index equal to the
' control's number minus one, and Sub_Report_Compensation. After every slot has been passed, it
' calls Setup_SectionSub_Detail_Z_Order, which reads the status and Zorder values in row
' Active_Sub of the two-dimensional Sub_Objects array and restacks the controls with BringToFront.
' Both routines send any exception to err instead of rethrowing it.
Partial Public Class Section_Family_Groups
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Setup Objects"

    Sub Setup_Objects()
        Try

            '-- this is needed to find objects that belong to this section's sub report
            '-- I slipped up and did not use objects.collection.add on the main sections.
            '-- instead of trying to change the whole program, just updated this code.

            Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)
            ' Each call in this block repeats the first one with the next control and the next
            ' slot, so Objects3 goes to slot 2 and Objects30 to slot 29.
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

            ' Line controls use slots 65 to 80, yet their calls come before the frames (60 to 64)
            ' and labels (30 to 59). The slot number, not the position in this list, ties a
            ' control to its Sub_Objects entry.
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            ' Vertical lines take eleven slots, 70 to 80, which are the highest indexes set up
            ' here and match the last Cases in the z-order routine.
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

            ' Frames take slots 60 to 64 for Objects61 to Objects65, the range between the labels
            ' and the horizontal lines.
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            ' Labels fill slots 30 to 59 with Objects31 to Objects60 and are set up after the
            ' lines and frames.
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

            ' This runs only after every setup call has returned without error, and it is the last
            ' step here, so the stacking it sets is the final change this routine makes.
            Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            ' An exception in any setup call skips the remaining calls and the z-order pass. It
            ' goes to err with this context text, an empty string and 0, and is not rethrown, so
            ' the caller carries on as if setup had finished.
            Call err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Restacks the section's controls from the Zorder values in row Active_Sub of Sub_Objects.
    ''' Each BringToFront places its control above everything moved before it, so walking Zorder
    ''' from the highest value down to 0 leaves the Zorder 0 controls frontmost and the highest
    ''' value furthest back. Example: active slots 5, 31 and 60 with Zorder 2, 0 and 1 give
    ''' Highest_Zorder 2. Objects6 is moved first, then Objects61, then Objects32, so the order from
    ''' front to back is Objects32, Objects61, Objects6.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()
        Try

            '-- if the object's zorder is higher than then object with 
            '-- the highest zorder, bring that object to front
            '-- repeat this until the object's zorder equals the top
            '-- to insure the correct z order of objects

            Dim Highest_Zorder As Integer = -1
            ' The first pass counts only entries whose status is True. The maximum starts at -1,
            ' so with no active entries, or only negative Zorder values, the restacking loop runs
            ' zero times.
            For i = 0 To UBound(Sub_Objects, 2)
                If Sub_Objects(Active_Sub, i).status = True Then
                    If Highest_Zorder < Sub_Objects(Active_Sub, i).Zorder Then Highest_Zorder = Sub_Objects(Active_Sub, i).Zorder
                End If
            Next

            Dim ZO As Integer = Highest_Zorder
            ' The slots are scanned once for each Zorder value from Highest_Zorder down to 0. A
            ' value in that range that no entry uses just costs an empty scan, and entries with a
            ' negative Zorder are never moved. The work grows with Highest_Zorder times the number
            ' of slots.
            Do Until ZO < 0
                ' Slots that share a Zorder are moved in ascending slot order, so among ties the
                ' higher slot ends up in front.
                For i = 0 To UBound(Sub_Objects, 2)
                    If Sub_Objects(Active_Sub, i).status = True Then
                        If Sub_Objects(Active_Sub, i).Zorder = ZO Then
                            ' Maps a slot index back to its control Objects(i+1), the same pairing
                            ' Setup_Objects uses. Slot 0 and any index above 80 match no control
                            ' and fall through without moving anything.
                            Select Case i
                                Case 0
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
                                Case 60 : Objects61.BringToFront()
                                Case 61 : Objects62.BringToFront()
                                Case 62 : Objects63.BringToFront()
                                Case 63 : Objects64.BringToFront()
                                Case 64 : Objects65.BringToFront()
                                Case 65 : Objects66.BringToFront()
                                Case 66 : Objects67.BringToFront()
                                Case 67 : Objects68.BringToFront()
                                Case 68 : Objects69.BringToFront()
                                Case 69 : Objects70.BringToFront()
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
                                Case 80 : Objects81.BringToFront()
                            End Select
                        End If
                    End If
                Next
                ' Stepping down by one visits every integer Zorder between the highest and 0, and
                ' the loop ends once ZO reaches -1.
                ZO -= 1
            Loop

        Catch ex As Exception
            ' A failure during restacking goes to err with this context and is not rethrown.
            ' Controls moved before the error keep their new place, and the rest stay where they
            ' were.
            Call err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub

#End Region

End Class
