' Sets the stacking order of the report's controls from the Zorder values held in the Objects and
' Header_Objects arrays. Each of the three methods first scans one slice of an array for entries
' whose status is -1 and takes the largest Zorder among them. It then walks Zorder values from
' that maximum down to 0 and calls BringToFront on the control tied to each matching index, so the
' last control raised ends on top. Setup_Z_Order handles the Objects entries, Setup_Header_Z_Order
' handles Header_Objects 0 to 49 and the Header controls, and Setup_Page_Header_Z_Order handles
' Header_Objects 50 to 99 and the Page_Header controls. None of the methods depends on another,
' and each reads the status and Zorder values exactly as they stand when it is called.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Extensibility.Barcode
Imports System.Drawing.Imaging
Imports System.Math
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Each BringToFront places its control above the controls raised before it. Calling them from
    ''' the highest Zorder down to 0 therefore leaves Zorder 0 on top and the highest Zorder lowest
    ''' among the active controls. Example: active entries 0, 1 and 2 with Zorder 2, 0 and 1 are
    ''' raised in the order 0, 2, 1, so entry 1 ends on top, then entry 2, then entry 0. Among equal
    ''' Zorder values the higher index is raised later and so lies above.
    ''' </summary>
    Public Sub Setup_Z_Order()
        ' An exception from any step is caught below with no handling, so the method returns
        ' normally and the controls keep whatever order was reached.
        Try
            'Detail Level
            Dim last_z_order As Integer = -1
            ' The bound stops one short of UBound, so the final slot of Objects is never examined,
            ' either here or in the placing loop. If no entry has status -1, last_z_order stays -1
            ' and the next loop runs zero times.
            For x = 0 To UBound(Objects) - 1 'Find the last z order
                If Objects(x).status = -1 Then
                    ' Only entries with status -1 can raise the maximum, so an entry with any
                    ' other status and a large Zorder adds no extra passes.
                    If last_z_order < Objects(x).Zorder Then
                        last_z_order = Objects(x).Zorder
                    End If
                End If
            Next
            ' Makes one full pass over the array for each Zorder value, so the work grows as
            ' (largest Zorder + 1) times the array length. Zorder values below 0 are never
            ' reached, so their controls stay where they are. Gaps in the numbering only give
            ' passes that raise nothing.
            For x = last_z_order To 0 Step -1
                For u = 0 To UBound(Objects) - 1
                    ' Entries with any other status are skipped in every pass, so their controls
                    ' keep their existing stacking position.
                    If Objects(u).status = -1 Then
                        If Objects(u).Zorder = x Then
                            ' The array index picks the control: index n maps to the control
                            ' numbered n + 1, except for the cases noted below. An index with no
                            ' Case is skipped without error.
                            Select Case u
                                Case 0
                                    Objects1.BringToFront()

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
                                    ' Index 7 is tied to Personal_Details_in_one_object rather
                                    ' than to a numbered control.
                                    Personal_Details_in_one_object.BringToFront()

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

                                Case 81
                                    Objects82.BringToFront()

                                Case 82
                                    Objects83.BringToFront()

                                Case 83
                                    Objects84.BringToFront()

                                Case 84
                                    Objects85.BringToFront()

                                Case 85
                                    Objects86.BringToFront()

                                Case 86
                                    Objects87.BringToFront()

                                Case 87
                                    Objects88.BringToFront()


                                Case 88
                                    Objects89.BringToFront()


                                Case 89
                                    Objects90.BringToFront()

                                Case 90
                                    Objects91.BringToFront()

                                Case 91
                                    Objects92.BringToFront()

                                Case 92
                                    Objects93.BringToFront()

                                Case 93
                                    Objects94.BringToFront()

                                Case 94
                                    Objects95.BringToFront()

                                Case 95
                                    Objects96.BringToFront()


                                Case 96
                                    Objects97.BringToFront()

                                Case 97
                                    Objects98.BringToFront()

                                Case 98
                                    Objects99.BringToFront()

                                Case 99
                                    Objects100.BringToFront()

                                ' There is no Case for indices 100 to 104, so those entries are
                                ' never raised. Indices 105 to 107 resume the n + 1 mapping, and
                                ' any index past 107 is ignored.
                                Case 105
                                    Objects106.BringToFront()
                                Case 106
                                    Objects107.BringToFront()
                                Case 107
                                    Objects108.BringToFront()

                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the same two-pass scheme as Setup_Z_Order, but only over Header_Objects 0 to 49 and the
    ''' Header controls. The maximum is taken over this slice alone, so page header entries at 50
    ''' and above add no empty passes here.
    ''' </summary>
    Public Sub Setup_Header_Z_Order()

        Try
            ''Header Objects
            Dim last_header_z_order As Integer = -1
            'Header_Level
            For x = 0 To 49 'Find the last z order
                ' Indexes Header_Objects directly up to 49, so the array needs at least 50 slots.
                ' A shorter array throws before anything is raised, and the error goes to the
                ' Catch below.
                If Header_Objects(x).status = -1 Then
                    If last_header_z_order < Header_Objects(x).Zorder Then
                        last_header_z_order = Header_Objects(x).Zorder
                    End If
                End If
            Next
            ' Zorder 0 is raised last and ends on top. With no active entries, the -1 start makes
            ' this loop run zero times.
            For x = last_header_z_order To 0 Step -1
                For u = 0 To 49
                    If Header_Objects(u).status = -1 Then
                        If Header_Objects(u).Zorder = x Then
                            ' Only indices 0 to 28 map to Header1 through Header29. Active entries
                            ' at 29 to 49 still count toward the maximum but raise nothing.
                            Select Case u
                                Case 0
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

                                Case 25
                                    Header26.BringToFront()

                                Case 26
                                    Header27.BringToFront()

                                Case 27
                                    Header28.BringToFront()

                                Case 28
                                    Header29.BringToFront()

                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' Errors go to Error_Control.err with a context label instead of reaching the caller,
            ' so a failure leaves the header controls in whatever order was reached.
            Error_Control.err("Custom Report - Main Report Header Z Order", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors Setup_Header_Z_Order for the page header: it reads entries 50 to 99 of
    ''' Header_Objects, with index 50 + n tied to Page_Header(n + 1). Zorder values are compared
    ''' only within this slice, so the page header order and the report header order are independent
    ''' of each other.
    ''' </summary>
    Public Sub Setup_Page_Header_Z_Order()

        Try
            ''Header Objects
            Dim last_header_z_order As Integer = -1
            'Header_Level
            For x = 50 To 99 'Find the last z order
                ' Requires Header_Objects to have at least 100 slots, since the same array serves
                ' both header methods and is split at index 50.
                If Header_Objects(x).status = -1 Then
                    If last_header_z_order < Header_Objects(x).Zorder Then
                        last_header_z_order = Header_Objects(x).Zorder
                    End If
                End If
            Next
            ' Uses the same descending walk: the lowest Zorder in the slice is raised last and
            ' ends above the rest, and a -1 maximum makes the loop run zero times.
            For x = last_header_z_order To 0 Step -1
                For u = 50 To 99
                    If Header_Objects(u).status = -1 Then
                        If Header_Objects(u).Zorder = x Then
                            ' Indices 50 to 78 map to Page_Header1 through Page_Header29. Indices
                            ' 79 to 99 have no control and are skipped.
                            Select Case u
                                Case 50
                                    Page_Header1.BringToFront()

                                Case 51
                                    Page_Header2.BringToFront()

                                Case 52
                                    Page_Header3.BringToFront()

                                Case 53
                                    Page_Header4.BringToFront()

                                Case 54
                                    Page_Header5.BringToFront()

                                Case 55
                                    Page_Header6.BringToFront()

                                Case 56
                                    Page_Header7.BringToFront()

                                Case 57
                                    Page_Header8.BringToFront()

                                Case 58
                                    Page_Header9.BringToFront()

                                Case 59
                                    Page_Header10.BringToFront()

                                Case 60
                                    Page_Header11.BringToFront()

                                Case 61
                                    Page_Header12.BringToFront()

                                Case 62
                                    Page_Header13.BringToFront()

                                Case 63
                                    Page_Header14.BringToFront()

                                Case 64
                                    Page_Header15.BringToFront()

                                Case 65
                                    Page_Header16.BringToFront()

                                Case 66
                                    Page_Header17.BringToFront()

                                Case 67
                                    Page_Header18.BringToFront()

                                Case 68
                                    Page_Header19.BringToFront()

                                Case 69
                                    Page_Header20.BringToFront()

                                Case 70
                                    Page_Header21.BringToFront()

                                Case 71
                                    Page_Header22.BringToFront()

                                Case 72
                                    Page_Header23.BringToFront()

                                Case 73
                                    Page_Header24.BringToFront()

                                Case 74
                                    Page_Header25.BringToFront()

                                Case 75
                                    Page_Header26.BringToFront()

                                Case 76
                                    Page_Header27.BringToFront()

                                Case 77
                                    Page_Header28.BringToFront()

                                Case 78
                                    Page_Header29.BringToFront()

                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' Failures are reported through Error_Control.err, so the caller sees no exception and
            ' the page header keeps the order reached before the error.
            Error_Control.err("Custom Report - Main Report Header Z Order", ex, "", 0)
        End Try
    End Sub

End Class
