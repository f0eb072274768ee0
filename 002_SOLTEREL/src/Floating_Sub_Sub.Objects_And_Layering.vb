' Lays out, stacks and fills a nested floating section of an ActiveReports section report, one
' detail row per person. At report start it creates the nested report once, choosing the
' individual-date or flexi variant from Custom_Report_sub. It derives a vertical offset from the
' first entry of Sub_Section_Objects, positions the detail and group-header controls through
' Custom_Floating_Sub, and then stacks each set by its Zorder values. Detail1_Format moves the
' shared pos cursor through Report_person_id, writes the person's name and hands the index to the
' nested report through pass4. FetchData ends the data once pos passes the last person.
' Custom_Floating_Deactive_Sub collapses the group header and blanks the detail, and the header's
' height is remembered so it can be restored later.
Partial Public Class Floating_Sub_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Each control is passed with the slot of Sub_Section_Objects that describes it, which is its
    ''' own number minus one (Objects31 uses slot 30). Every call also receives
    ''' Sub_Report_Compensation, so ReportStart must set that value before calling here. Slot 0 is
    ''' never set up here; its entry only supplies the offset.
    ''' </summary>
    Public Sub Setup_Objects()
        Try
            ' Objects2 holds the person's name, which Detail1_Format writes on each row.
            Custom_Floating_Sub.Setup_Floating_Objects(Objects2, 1, Sub_Report_Compensation)
            ' Slot 2 positions the nested report container, which uses a separate routine from the
            ' plain objects.
            Custom_Floating_Sub.Setup_Floating_Sub_Objects(SubSubFloating, 2, Sub_Report_Compensation)

            ' Slots 3 to 29 go through the general floating-object routine. Slots 30 to 59, 60 to
            ' 64, 65 to 69 and 70 to 80 each go through a routine for their own kind of control,
            ' so a control moved to another range must also move to the matching call.
            Custom_Floating_Sub.Setup_Floating_Objects(Objects4, 3, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects5, 4, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects6, 5, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects7, 6, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects8, 7, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects9, 8, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects10, 9, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects11, 10, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects12, 11, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects13, 12, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects14, 13, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects15, 14, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects16, 15, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects17, 16, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects18, 17, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects19, 18, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects20, 19, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects21, 20, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects22, 21, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects23, 22, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects24, 23, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects25, 24, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects26, 25, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects27, 26, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects28, 27, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects29, 28, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects30, 29, Sub_Report_Compensation)


            ' Horizontal lines use slots 65 to 69.
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects66, 65, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects67, 66, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects68, 67, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects69, 68, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects70, 69, Sub_Report_Compensation)

            ' Vertical lines use slots 70 to 80.
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects71, 70, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects72, 71, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects73, 72, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects74, 73, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects75, 74, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects76, 75, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects77, 76, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects78, 77, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects79, 78, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects80, 79, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Vertical_Line_Objects(Objects81, 80, Sub_Report_Compensation)

            ' Frames use slots 60 to 64 and are set up before the labels, although the order of
            ' drawing is decided afterwards by the Zorder pass, not by this call order.
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects61, 60, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects62, 61, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects63, 62, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects64, 63, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects65, 64, Sub_Report_Compensation)

            ' Labels use slots 30 to 59.
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects31, 30, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects32, 31, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects33, 32, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects34, 33, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects35, 34, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects36, 35, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects37, 36, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects38, 37, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects39, 38, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects40, 39, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects41, 40, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects42, 41, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects43, 42, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects44, 43, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects45, 44, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects46, 45, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects47, 46, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects48, 47, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects49, 48, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects50, 49, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects51, 50, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects52, 51, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects53, 52, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects54, 53, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects55, 54, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects56, 55, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects57, 56, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects58, 57, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects59, 58, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Label_Objects(Objects60, 59, Sub_Report_Compensation)

            ' Stacking runs only after every control has been set up. An exception in any earlier
            ' call jumps straight to the Catch, so the remaining setup and the stacking are both
            ' skipped for this run.
            Setup_Floating_Detail_Z_Order()

        Catch ex As Exception
            ' A failure is reported with this label and the method returns normally, so
            ' ReportStart continues with the header setup.
            Error_Control.err("Custom Report - Floating Sub build objects", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the front-to-back order of the detail controls from the Zorder values in
    ''' Sub_Section_Objects, using only entries whose status is True. Each BringToFront puts a
    ''' control above everything placed before it, so controls brought forward later end up on top.
    ''' Walking Zorder from high to low therefore leaves Zorder 0 on top. Example: with slot 5 at
    ''' Zorder 2 and slot 10 at Zorder 0, Objects6 is brought forward first and Objects11 last, so
    ''' Objects11 covers Objects6.
    ''' </summary>
    Public Sub Setup_Floating_Detail_Z_Order()
        Try
            ' A starting value of -1 means that, when no entry is active, the stacking loop below
            ' never runs and nothing is reordered.
            Dim highest As Integer = -1
            ' The scan runs from index 0 to one below the array's upper bound, so the final
            ' element of the array is never read. The stacking loop below uses the same range.
            For x = 0 To UBound(Sub_Section_Objects) - 1
                If Sub_Section_Objects(x).status = True Then
                    If highest < Sub_Section_Objects(x).Zorder Then
                        ' Zorder is converted with CInt before it is stored as the integer
                        ' maximum.
                        highest = CInt(Sub_Section_Objects(x).Zorder)
                    End If
                End If
            Next x

            ' Entries with a negative Zorder are never matched, because the loop stops at 0. When
            ' two entries share a Zorder, the one with the higher slot index is brought forward
            ' later and so ends up above the other.
            For i = highest To 0 Step -1
                For x = 0 To UBound(Sub_Section_Objects) - 1
                    If Sub_Section_Objects(x).status = True Then
                        If Sub_Section_Objects(x).Zorder = i Then
                            Select Case x
                                ' Slot 0 has no control to move; it only supplies the offset that
                                ' ReportStart reads.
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


                                ' Slots with no case, beyond 80, are passed over without raising
                                ' an error.
                                Case Else
                            End Select
                        End If
                    End If
                Next x
            Next i

        Catch ex As Exception
            Error_Control.err("Custom Report - Floating Sub Detail Z Order", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Performs the same high-to-low BringToFront pass as the detail version, but over
    ''' Sub_Section_Header_Objects. Slots 0 to 24 map to Header1 to Header25, and there is no
    ''' skipped slot 0. ReportStart calls it only after Setup_Floating_Header has placed the header
    ''' controls.
    ''' </summary>
    Public Sub Setup_floating_Header_Detail_Z_Order()
        Try
            Dim highest As Integer = -1
            For x = 0 To UBound(Sub_Section_Header_Objects) - 1
                If Sub_Section_Header_Objects(x).status = True Then
                    If highest < Sub_Section_Header_Objects(x).Zorder Then
                        highest = Sub_Section_Header_Objects(x).Zorder
                    End If
                End If
            Next x

            ' Zorder 0 is handled last, so that header control ends up in front of all the others.
            For i = highest To 0 Step -1
                For x = 0 To UBound(Sub_Section_Header_Objects) - 1
                    If Sub_Section_Header_Objects(x).status = True Then
                        If Sub_Section_Header_Objects(x).Zorder = i Then
                            Select Case x
                                Case 0
                                    Me.Header1.BringToFront()
                                Case 1
                                    Me.Header2.BringToFront()
                                Case 2
                                    Me.Header3.BringToFront()
                                Case 3
                                    Me.Header4.BringToFront()
                                Case 4
                                    Me.Header5.BringToFront()
                                Case 5
                                    Me.Header6.BringToFront()
                                Case 6
                                    Me.Header7.BringToFront()
                                Case 7
                                    Me.Header8.BringToFront()
                                Case 8
                                    Me.Header9.BringToFront()
                                Case 9
                                    Me.Header10.BringToFront()
                                Case 10
                                    Me.Header11.BringToFront()
                                Case 11
                                    Me.Header12.BringToFront()
                                Case 12
                                    Me.Header13.BringToFront()
                                Case 13
                                    Me.Header14.BringToFront()
                                Case 14
                                    Me.Header15.BringToFront()
                                Case 15
                                    Me.Header16.BringToFront()
                                Case 16
                                    Me.Header17.BringToFront()
                                Case 17
                                    Me.Header18.BringToFront()
                                Case 18
                                    Me.Header19.BringToFront()
                                Case 19
                                    Me.Header20.BringToFront()
                                Case 20
                                    Me.Header21.BringToFront()
                                Case 21
                                    Me.Header22.BringToFront()
                                Case 22
                                    Me.Header23.BringToFront()
                                Case 23
                                    Me.Header24.BringToFront()
                                Case 24
                                    Me.Header25.BringToFront()

                                Case Else
                            End Select
                        End If
                    End If
                Next x
            Next i

        Catch ex As Exception
            Error_Control.err("Custom Report - Floating Sub Header Z Order", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on each format of the group header. While the sub section is deactivated, the header is
    ''' forced to zero height and cannot grow. Once it is active again, the saved height is put back
    ''' a single time.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Floating_Deactive_Sub = True Then
            ' This check keeps a repeated format of the already-collapsed header from overwriting
            ' the saved height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            ' CanGrow is turned off so that the content cannot stretch the header back up from
            ' zero height.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' A value of 0 in Group_Height_memory means there is nothing to restore, so a header
            ' that was never collapsed keeps its current height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                ' The memory is cleared after use, so later formats do not keep resetting the
                ' height to this value.
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub


    ' Report events, as Section_In_Date and Section_Flexi have them for the same sections (6 individual dates, 7 flexi
    ' fields): a row a person with the name, the person's entries shown by the nested report (pass4 names the person).
    Private Sub Floating_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Sub_activated set to -1 marks that the nested report already exists, so later starts
        ' reuse it rather than building a new one.
        If Sub_activated = 0 Then
            Sub_activated = -1
            ' The value 6 selects the individual-date nested report and any other value selects
            ' the flexi one. Detail1_Format uses the same test to choose its lookup for whether a
            ' person has entries.
            If Custom_Report_sub = 6 Then FloatingSubSubReport = New Individual_Date_Sub_Sub Else FloatingSubSubReport = New Flexi_Sub_Sub
            ' Attaching the report here means the container shows the nested report on every
            ' detail row, and that report finds the person through pass4.
            SubSubFloating.Report = FloatingSubSubReport
        End If
        Try
            ' This resets Custom_Report_Compansation, a name spelled differently from the
            ' Sub_Report_Compensation that Setup_Objects passes on.
            Custom_Report_Compansation = 0
            ' The offset is the bottom edge of slot 0, its top plus its height. Example: top 40
            ' and height 25 give 65. If slot 0 is inactive, the value left from earlier is kept.
            If Sub_Section_Objects(0).status = True Then Sub_Report_Compensation = Sub_Section_Objects(0).Top + Sub_Section_Objects(0).Height
            ' The print width is taken from the pixel width of entry 103 of Objects and converted
            ' to inches.
            Me.PrintWidth = PixelToInches(Objects(103).width)
            Detail1.CanGrow = True
            Detail1.CanShrink = True
            ' Setup_Objects runs after the offset is set, because every setup call reads
            ' Sub_Report_Compensation.
            Setup_Objects()
            ' The header controls are passed in three groups of 5, 5 and 15, covering Header1 to
            ' Header25 once each, for the header routine to lay out.
            Custom_Floating_Sub.Setup_Floating_Header(GroupHeader1, {Header1, Header2, Header3, Header4, Header5}, {Header6, Header7, Header8, Header9, Header10},
                {Header11, Header12, Header13, Header14, Header15, Header16, Header17, Header18, Header19, Header20, Header21, Header22, Header23, Header24, Header25})
            ' Header stacking must follow the header setup, and the detail stacking has already
            ' run inside Setup_Objects.
            Setup_floating_Header_Detail_Z_Order()
            ' The heights of the detail and the group header are worked out last, after every
            ' control has been placed and ordered.
            Customs_Main_Report.Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Floating_Sub.Custom_Find_Height_Of_Section_Group_Header_Area(Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Floating Sub", ex, "", 0)
        End Try
    End Sub

    ''' <summary>The next person's row; a person with no entries is passed over when the section shows only data.</summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' The loop advances pos at least once. It then keeps advancing while the section is set to
        ' show only data and the current person has no entries, so the row settles on the next
        ' person who should print.
        Try
            Do
                ' pos is shared with FetchData, which resets it to -1 so that this first step
                ' lands on index 0.
                pos += 1
                ' Past the last person, or while the section is deactivated, every object is made
                ' invisible and the method returns. The name is not written, pass4 is not changed,
                ' and pos stays beyond the end so that FetchData reports EOF.
                If pos > UBound(Report_person_id) Or Custom_Floating_Deactive_Sub = True Then Make_All_Objects_Invisible(Me) : Exit Sub
            Loop While Custom.Subs_Activate_only_if_data(Custom_Report_sub) = True AndAlso
                If(Custom_Report_sub = 6, Find_Individual_Date_specific_person_exists(Report_person_id(pos)), Find_Individual_Flexi_person_exists(Report_person_id(pos))) = 0
            ' The entry lookup runs only when only-data mode is on, because AndAlso stops at a
            ' False first test. Example: with people 0 to 2 and person 1 having no entries, the
            ' rows show persons 0 and 2.
            Objects2.Text = Report_Given_Name(pos)
            ' pass4 tells the nested report which person to show, so it must be set on each row
            ' that prints.
            pass4 = pos
        Catch ex As Exception
            err("Custom Report - Floating Sub Format", ex, "", 0)
        End Try
    End Sub

    ''' <summary>Ends the data once Detail1_Format has run past the last person.</summary>
    Private Sub Floating_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF becomes True only after Detail1_Format has moved pos beyond the upper bound of
        ' Report_person_id.
        eArgs.EOF = pos > UBound(Report_person_id)
        ' Resetting pos to -1 lets the next run of the report start again at the first person.
        If eArgs.EOF Then pos = -1
    End Sub

End Class
