' Lays out and fills a per-person detail sub-report on an ActiveReports section report, one detail
' row for each entry in Report_person_id. At report start, ReportStart computes a vertical offset
' from the group header's slot. Setup_Objects then positions the detail controls, Setup_Header
' positions the header controls, and the section heights are measured. FetchData then runs once
' per row, advancing the shared module-level cursor pos until the id list is exhausted. Layout is
' driven by the Sub_Objects table for Active_Sub, where each control is paired with a fixed slot
' index, so control numbers and slot numbers must stay in step.
Partial Public Class Section_Personal_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    'Declare the Compensation by a Module Level Variable as all SubReports will have separate Compensation values

    ' Report events: one detail row a person, as the other Section_ sub-reports have them.
    Private Sub Section_Personal_Details_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Setup runs only while Dont_Activate_build is not -1; setting it to -1 straight away
        ' means a repeated ReportStart with the flag still -1 skips the whole build.
        If Dont_Activate_build <> -1 Then
            Dont_Activate_build = -1
            Try
                ' Resets the custom-report offset so values left over from a previously built
                ' sub-report do not carry into this one.
                Custom_Report_Compansation = 0
                ' When slot 0 (the group header) is active, the offset becomes the header's bottom
                ' edge; for example, Top 10 and Height 40 give 50. Every detail control placed by
                ' Setup_Objects is shifted by this amount, so it must be set before that call.
                If Sub_Objects(Active_Sub, 0).status = -1 Then Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
                Me.PrintWidth = Custom_Section_Print_Width
                ' Letting the detail grow and shrink allows its height to follow the placed
                ' controls rather than the designer default.
                Detail1.CanGrow = True
                Detail1.CanShrink = True
                ' Controls are positioned before the height helpers run, because those helpers
                ' measure the areas the controls now occupy.
                Setup_Objects()
                Setup_Header()
                ' Measures the detail and group header areas from the controls just placed;
                ' reordering these after the setup calls would measure an unpopulated layout.
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
            Catch ex As Exception
                ' Any exception during setup is reported at level 0 and the report continues with
                ' whatever layout was applied before the failure.
                err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the next person's row: name, the details of slots 2 to 16 (Custom_Personal_Details_Slots), the bar code.
    ''' EOF once the list is used up.
    ''' </summary>
    Private Sub Section_Personal_Details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Try
            ' EOF is cleared first so each call yields a row unless the end test below sets it.
            eArgs.EOF = False
            ' pos is shared module state that starts at -1, so the first increment lands on index
            ' 0.
            pos = pos + 1
            ' Ends the data either when the id list is used up or when the section is switched off
            ' with -1. For example, with three ids UBound is 2, pos runs 0, 1, 2, and at 3 EOF is
            ' raised. Resetting pos to -1 lets the next run start again from the first person.
            If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Personal = -1 Then eArgs.EOF = True : pos = -1 : Exit Sub
            ' The person id, not pos, is the key for the detail slots, while the given name is
            ' read by position from a parallel array; the two arrays must share the same ordering.
            Dim id As Integer = Report_person_id(pos)
            ' The returned array must hold at least 15 entries (indices 0 to 14); a shorter one
            ' throws inside the assignments below and is reported by the catch.
            Dim v() As String = Custom_Personal_Details_Slots(id)
            ' Objects2 gets the name and v(0) onward fill Objects3 onward, so each value's index
            ' is two less than its control's number.
            Objects2.Text = Report_Given_Name(pos) : Objects3.Text = v(0) : Objects4.Text = v(1) : Objects5.Text = v(2) : Objects6.Text = v(3)
            Objects7.Text = v(4) : Objects8.Text = v(5) : Objects9.Text = v(6) : Objects10.Text = v(7) : Objects11.Text = v(8) : Objects12.Text = v(9)
            Objects13.Text = v(10) : Objects14.Text = v(11) : Objects15.Text = v(12) : Objects16.Text = v(13) : Objects17.Text = v(14)
            ' The bar code is the id followed by P; for example, id 42 encodes as 42P.
            Barcode1.Text = id & "P"
        Catch ex As Exception
            ' A failing row is reported at level 0 and FetchData returns with EOF still False.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sizes the group header from slot 0 and lays out its 25 header controls from slots 0 to 24 of
    ''' Active_Sub's Sub_Objects entries.
    ''' </summary>
    Public Sub Setup_Header()
        Try

            'Custom COde To Set Size
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                ' Sub_Objects stores sizes in pixels, while the section height is in inches, hence
                ' the conversion.
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height) 'Default is 1" so we need inches in our section
                ' The header's grow and shrink behaviour is taken from the same slot 0 entry, and
                ' only when that slot is active; otherwise the designer values stay.
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If

            'change the following line of code
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)

            ' Slots 5 to 9 are placed as frames.
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)

            ' Slots 10 to 14 are placed as horizontal lines.
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)

            ' Slots 15 to 24 are placed as vertical lines.
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)

            ' Stacking order is applied only after every header control has been placed, so it can
            ' act on the whole set.
            Call Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            ' An exception here stops the remaining header calls, and it is logged as a warning
            ' rather than ending the report.
            Call Error_Control.err("Custom Report - Section Sub Build Header", ex, "", Custom_Report.ERROR_LEVEL.ERROR_WARNING)
        End Try

    End Sub

    ''' <summary>
    ''' Positions the detail-band controls from Active_Sub's slots, shifting each by
    ''' Sub_Report_Compensation so the detail sits below the header area.
    ''' </summary>
    Public Sub Setup_Objects()
        Try

            'change the following line of code
            Call Setup_SectionSub_Objects(Active_Sub, Objects2, 1, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects3, 2, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects4, 3, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects5, 4, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects6, 5, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects7, 6, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects8, 7, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects9, 8, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects10, 9, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects11, 10, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects12, 11, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects13, 12, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects14, 13, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects15, 14, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects16, 15, Sub_Report_Compensation)

            ' Slot 16 is reserved for the bar code, which gets its own setup routine.
            Call Setup_SectionSub_BarCode_Objects(Active_Sub, Barcode1, 16, Sub_Report_Compensation)

            ' Slot 17 is not placed here; text slots resume at 18 to 29 with Objects19 to
            ' Objects30.
            Call Setup_SectionSub_Objects(Active_Sub, Objects19, 18, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects20, 19, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects21, 20, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects22, 21, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects23, 22, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects24, 23, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects25, 24, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects26, 25, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects27, 26, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects28, 27, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects29, 28, Sub_Report_Compensation)
            Call Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)

            ' Slots 65 to 69 are horizontal lines.
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Call Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            ' Slots 70 to 80 are vertical lines.
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects72, 71, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects73, 72, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects74, 73, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects75, 74, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects76, 75, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects77, 76, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects78, 77, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects79, 78, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects80, 79, Sub_Report_Compensation)
            Call Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects81, 80, Sub_Report_Compensation)

            ' Slots 60 to 64 are frames. They are placed after the lines, although the final
            ' stacking comes from the z-order call below.
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Call Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            ' Slots 30 to 59 are static labels, the largest group, covering Objects31 to
            ' Objects60.
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects32, 31, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects33, 32, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects34, 33, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects35, 34, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects36, 35, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects37, 36, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects38, 37, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects39, 38, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects40, 39, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects41, 40, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects42, 41, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects43, 42, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects44, 43, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects45, 44, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects46, 45, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects47, 46, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects48, 47, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects49, 48, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects50, 49, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects51, 50, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects52, 51, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects53, 52, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects54, 53, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects55, 54, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects56, 55, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects57, 56, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects58, 57, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects59, 58, Sub_Report_Compensation)
            Call Setup_SectionSub_Label_Objects(Active_Sub, Objects60, 59, Sub_Report_Compensation)

            ' Stacking order is set once all detail controls exist; an exception in any earlier
            ' call skips this and the remaining placements, and is logged as a warning.
            Call Setup_SectionSub_Detail_Z_Order()

        Catch ex As Exception
            Call Error_Control.err("Custom Report - Section Sub build objects", ex, "", Custom_Report.ERROR_LEVEL.ERROR_WARNING)
        End Try
    End Sub

End Class
