' Builds and fills an ActiveReports sub report that lists family records of one kind for the
' surname in Report_surname_id. ReportStart picks one of the family tables S, T, U or V by
' Custom_Report_sub and collects each matching row's Dummy_Key into F_key. It then calls
' Setup_Custom_Sub, which lays out the header and detail controls once from Sub_Section_Objects
' and the compensation offset. FetchData then walks F_key with the shared counter pos, looks each
' key up again in DtsetMV0 and fills Objects2 to Objects4 for one detail row per key. F_key has to
' be filled before the first FetchData call, and Sub_Report_Compensation has to be set before
' Setup_Objects uses it.
Partial Public Class Floating_Fixed_Data_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'Build Custom Sub ALL report
        Try
            ' ReDim to -1 leaves an empty array whose UBound is -1, so the grow-by-one pattern
            ' below starts at index 0: the first row turns UBound -1 into 0 and is stored at
            ' F_key(0).
            ReDim F_key(-1)
            ' Values 10, 12, 13 and 14 select tables S, T, U and V, and any other value leaves
            ' F_key empty, so the first FetchData call finds pos 0 greater than UBound -1 and the
            ' sub report prints no rows.
            Select Case Custom_Report_sub
                Case 10
                    ' The filter is built by joining "surname_id=" and Report_surname_id, so only
                    ' rows for the current surname are kept, in the order Family_Table_Data
                    ' returns them.
                    For Each row As DataRow In Family_Table_Data("S", "surname_id=" & Report_surname_id)
                        ' The array grows by one element per row, and UBound then points at the
                        ' new last slot.
                        ReDim Preserve F_key(UBound(F_key) + 1)
                        F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
                    Next
                Case 12
                    For Each row As DataRow In Family_Table_Data("T", "surname_id=" & Report_surname_id)
                        ReDim Preserve F_key(UBound(F_key) + 1)
                        F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
                    Next
                Case 13
                    For Each row As DataRow In Family_Table_Data("U", "surname_id=" & Report_surname_id)
                        ' Only rows for which Suppress_family_date_check returns 0 are kept, so
                        ' table U can give fewer keys than it has rows for the surname.
                        If Suppress_family_date_check(Mrow(row, "family_date_id")) = 0 Then
                            ReDim Preserve F_key(UBound(F_key) + 1)
                            F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
                        End If
                    Next
                Case 14
                    For Each row As DataRow In Family_Table_Data("V", "surname_id=" & Report_surname_id)
                        ReDim Preserve F_key(UBound(F_key) + 1)
                        F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
                    Next
            End Select

            ' Layout runs after the keys are collected, and it is still inside the same Try, so a
            ' failure in either part is reported under the same title.
            Setup_Custom_Sub()

        Catch ex As Exception
            ' The exception is reported and not rethrown, so the report carries on with whatever
            ' F_key already holds.
            err("Custom Report - Setup Floating Sub", ex, "", 0)
        End Try
    End Sub

    Private Sub Setup_Custom_Sub()
        ' The flag is set before the Try, so the layout is built at most once while it stays True,
        ' even if ReportStart fires again, and a build that fails partway is not retried.
        If Dont_Activate_build = True Then Exit Sub
        Dont_Activate_build = True
        Try
            ' The compensation has to be computed first, because Setup_Objects passes
            ' Sub_Report_Compensation to every detail control it places.
            Work_Sub_Report_Compensation()
            ' The report's print width comes from the pixel width of Objects(103), converted to
            ' inches.
            Me.PrintWidth = PixelToInches(Objects(103).width)

            'Turn CanGrow on for "Detail" to account for other section compensation values
            Detail1.CanGrow = True

            'Turn CanShrink on for "Detail" to account for other section compensation values
            Detail1.CanShrink = True

            ' Detail controls are placed before the header, and both are set up before the two
            ' height calls below, so those calls measure the finished layout.
            Setup_Objects()
            Setup_Header()

            ' Find the Highest point in the next rows to find the section height.
            Customs_Main_Report.Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Floating_Sub.Custom_Find_Height_Of_Section_Group_Header_Area(Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Floating Sub", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sub_Report_Compensation becomes the bottom edge of Sub_Section_Objects(0), its Top plus its
    ''' Height, and is changed only when that entry's status is True; otherwise it keeps whatever
    ''' value it had.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        If Sub_Section_Objects(0).status = True Then
            Sub_Report_Compensation = Sub_Section_Objects(0).Top + Sub_Section_Objects(0).Height
        End If
    End Sub
    ''' <summary>
    ''' When Sub_Section_Objects(0) is active, its pixel height and CanGrow/CanShrink settings size
    ''' GroupHeader1; otherwise the header keeps its designed size.
    ''' </summary>
    Public Sub Setup_Header()
        Try
            If Sub_Section_Objects(0).status = True Then
                GroupHeader1.Height = PixelToInches(Sub_Section_Objects(0).Height)
                GroupHeader1.CanGrow = CBool(Sub_Section_Objects(0).Can_Grow)
                GroupHeader1.CanShrink = CBool(Sub_Section_Objects(0).Can_Shrink)
            End If
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header1, 0)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header2, 1)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header3, 2)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header4, 3)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header5, 4)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header6, 5)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header7, 6)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header8, 7)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header9, 8)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header10, 9)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header11, 10)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header12, 11)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header13, 12)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header14, 13)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header15, 14)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header16, 15)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header17, 16)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header18, 17)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header19, 18)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header20, 19)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header21, 20)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header22, 21)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header23, 22)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header24, 23)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header25, 24)

            ' Stacking order is applied only after all 25 header controls have been configured.
            Setup_floating_Header_Detail_Z_Order()
        Catch ex As Exception
            ' A failure anywhere in the header setup skips the remaining calls, including the
            ' stacking-order step.
            err("Custom Report - Floating Sub Build Header", ex, "", 0)
        End Try
    End Sub
    Public Sub Setup_Objects()
        Try
            Custom_Floating_Sub.Setup_Floating_Objects(Objects2, 1, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Objects(Objects3, 2, Sub_Report_Compensation)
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
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects66, 65, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects67, 66, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects68, 67, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects69, 68, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Horizontal_Line_Objects(Objects70, 69, Sub_Report_Compensation)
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
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects61, 60, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects62, 61, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects63, 62, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects64, 63, Sub_Report_Compensation)
            Custom_Floating_Sub.Setup_Floating_Frame_Objects(Objects65, 64, Sub_Report_Compensation)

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
            ' Stacking order for the detail controls is applied only after every detail control
            ' has been placed.
            Setup_Floating_Detail_Z_Order()
        Catch ex As Exception
            ' An exception stops the remaining placements, so the controls after the failing one
            ' keep their designer settings.
            err("Custom Report - Floating Sub build objects", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The Format handler does no work, because all row content is set in FetchData.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As System.EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' One detail row per family row collected in F_key by ReportStart, read from the family
    ''' table Custom_Report_sub chose, with the same fields as the matching Section_Family_ sub
    ''' reports (contacts, events, dates, visitation). pos goes back to -1 at the end, so a
    ''' later run starts at the first key again.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Try
            ' EOF is cleared on every call so the engine asks for another row, until the end test
            ' below sets it.
            eArgs.EOF = False
            ' pos is advanced before use, so starting from -1 the first call reads F_key(0). With
            ' three keys (UBound 2), the calls read positions 0, 1 and 2, and the fourth call
            ' reaches 3, ends the data and resets pos.
            pos = pos + 1
            ' When Custom_Floating_Deactive_Sub is -1, the data ends at once, so the sub report
            ' prints no detail rows whatever F_key holds.
            If pos > UBound(F_key) Or Custom_Floating_Deactive_Sub = -1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            ' The three boxes are cleared for every row so values from the previous row never
            ' carry over when a lookup finds nothing or a field is set only conditionally.
            Objects2.Text = "" : Objects3.Text = "" : Objects4.Text = ""
            ' rows is late-bound, so the DataRow array returned by Select can be used through
            ' .length and indexing without a declared type.
            Dim rows As Object
            Select Case Custom_Report_sub
                Case 10
                    ' The table letter matches the one used in ReportStart for the same
                    ' Custom_Report_sub, so each key is looked up in the table it came from.
                    rows = DtsetMV0.Tables("S").Select("dummy_key =" & F_key(pos))
                    ' If no row matches the key, the row prints with the cleared, blank boxes.
                    If rows.length > 0 Then
                        Objects2.Text = Vrow(rows(0)("contact"))
                        Objects3.Text = Vrow(rows(0)("phone"))
                    End If
                Case 12
                    rows = DtsetMV0.Tables("T").Select("dummy_key =" & F_key(pos))
                    If rows.length > 0 Then
                        Dim d As Date = Vrow(rows(0)("event_date"))
                        ' A date whose year is 1, the Date default, leaves Objects2 blank instead
                        ' of printing that default date.
                        If d.Year > 1 Then Objects2.Text = Date_Short_Time(d)
                        Objects3.Text = Vrow(rows(0)("event"))
                    End If
                Case 13
                    rows = DtsetMV0.Tables("U").Select("Dummy_Key =" & F_key(pos))
                    If rows.length > 0 Then
                        ' Unlike cases 12 and 14, the date here is formatted without the year-1
                        ' check.
                        Objects2.Text = Date_Short_Time(Vrow(rows(0)("family_date")))
                        Objects3.Text = Vrow(rows(0)("date_description"))
                        ' Objects4 shows X only when the tagged flag is True and otherwise stays
                        ' blank from the clearing above.
                        If Vrow(rows(0)("family_date_tagged")) = True Then Objects4.Text = "X"
                    End If
                Case 14
                    rows = DtsetMV0.Tables("V").Select("dummy_key =" & F_key(pos))
                    If rows.length > 0 Then
                        ' Case 14 reads its fields through .Item, which looks them up the same way
                        ' as the shorter indexer used in the other cases.
                        Dim d As Date = Vrow(rows(0).Item("date1"))
                        If d.Year > 1 Then Objects2.Text = Date_Short_Time(d)
                        Objects3.Text = Vrow(rows(0).Item("Requested_by"))
                        Objects4.Text = Vrow(rows(0).Item("visitor"))
                    End If
            End Select
            ' Years stored as 1800 stand for an unknown year, shown as XXXX as elsewhere.
            If InStr(1, Objects2.Text, "1800") > 0 Then Objects2.Text = Left1(Objects2.Text, Len(Objects2.Text) - 4) & "XXXX"
        Catch ex As Exception
            ' Errors are reported and the call returns normally with EOF still False, so the
            ' engine goes on to request the next key.
            err("Custom Report - Floating Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The ReportEnd handler does no cleanup, because the reset of pos for a later run already
    ''' happens in FetchData when the keys run out.
    ''' </summary>
    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
    End Sub

End Class
