' Applies the stacking order stored in Startup_Shutdown for the active sub-report to this
' section's controls, and hides or restores GroupHeader1 as the report formats. Both z-order
' routines first find the highest Zorder among entries in the Active_Sub row whose status is -1.
' They then walk the Zorder values down to zero and call BringToFront on the control paired with
' each matching slot index, so the entry with the smallest Zorder ends up on top. The detail
' routine reads Sub_Objects and drives the Objects and Barcode1 controls, while the header routine
' reads Sub_Header_objects and drives the Header controls. GroupHeader1_Format keeps the header's
' height in Group_Height_memory while Custom_Section_Deactive_Personal is -1, so the height can be
' put back when that flag changes.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Aggregates
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Section_Personal_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Reorders the detail controls of this section to match the Zorder values recorded for slot
    ''' row Active_Sub in Startup_Shutdown.Sub_Objects, skipping any slot whose status is not -1.
    ''' </summary>
    Public Sub Setup_SectionSub_Detail_Z_Order()

        Try

            ' Starting at -1 means that when no slot is active the descending loop below runs from
            ' -1 to 0 with Step -1, which makes zero passes, so nothing is reordered.
            Dim z_high As Integer = -1


            ' Scans the second dimension, which holds the object slots of the Active_Sub row, to
            ' find the largest Zorder among active slots; inactive slots never raise the bound.
            For i = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                If Startup_Shutdown.Sub_Objects(Active_Sub, i).status = -1 Then
                    If z_high < Startup_Shutdown.Sub_Objects(Active_Sub, i).Zorder Then
                        z_high = CInt(Startup_Shutdown.Sub_Objects(Active_Sub, i).Zorder)
                    End If
                End If
            Next


            ' Each BringToFront puts a control above everything already placed, so walking from
            ' high to low leaves the lowest Zorder on top. Example: slot 1 has Zorder 0, and slots
            ' 3 and 5 have Zorder 1. With z1 = 1, Objects4 and then Objects6 are raised, and with
            ' z1 = 0, Objects2 is raised. The final order from the top is Objects2, Objects6,
            ' Objects4. Gaps between Zorder values only cost an extra scan with no matches.
            For z1 = z_high To 0 Step -1
                ' Slots that share a Zorder are raised in ascending index order, so among equals
                ' the highest slot index finishes on top.
                For z = 0 To UBound(Startup_Shutdown.Sub_Objects, 2)
                    If Startup_Shutdown.Sub_Objects(Active_Sub, z).status = -1 Then
                        If Startup_Shutdown.Sub_Objects(Active_Sub, z).Zorder = z1 Then
                            ' Slot index z maps to control number z + 1, except slot 17, which
                            ' maps to Barcode1. Slot 0 has no action and so keeps its current
                            ' position, and any slot above 80 matches no case.
                            Select Case z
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
                                    ' The control for slot 17 is the barcode rather than
                                    ' Objects18, so any change to the slot layout must keep this
                                    ' pairing.
                                    Barcode1.BringToFront()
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
            ' The exception is handed to Error_Control.err with this label instead of leaving the
            ' method. Controls that were raised before the failure stay where they were moved, so
            ' the stacking can be partly applied.
            Error_Control.err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same descending-Zorder scheme to the header controls, using
    ''' Startup_Shutdown.Sub_Header_objects for the Active_Sub row. Slots 0 to 24 map to Header1 to
    ''' Header25.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()

        Try

            ' As in the detail routine, the value stays at -1 when no header slot is active, and
            ' the reordering loop then does nothing.
            Dim z_high As Integer = -1


            For i = 0 To UBound(Startup_Shutdown.Sub_Header_objects) - 1
                If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).status = -1 Then
                    If z_high < Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder Then
                        z_high = Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder
                    End If
                End If
            Next
            ' Header slots are raised from the highest Zorder down to zero, so the lowest Zorder
            ' finishes on top. Slots with equal Zorder are raised in index order, leaving the
            ' later slot uppermost.
            For z1 = z_high To 0 Step -1
                For z = 0 To UBound(Startup_Shutdown.Sub_Header_objects) - 1
                    If Startup_Shutdown.Sub_Header_objects(Active_Sub, z).status = -1 Then
                        If Startup_Shutdown.Sub_Header_objects(Active_Sub, z).Zorder = z1 Then
                            ' Unlike the detail routine, slot 0 here has a control, so every
                            ' listed slot from 0 to 24 can be moved.
                            Select Case z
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
                            End Select
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            ' Failures are reported under a separate label from the detail routine, so the log
            ' shows which section's ordering failed.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs each time GroupHeader1 is formatted. It collapses the header while
    ''' Custom_Section_Deactive_Personal is -1 and otherwise restores the height saved earlier.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format
        If Startup_Shutdown.Custom_Section_Deactive_Personal = -1 Then
            ' The height is saved only when it is positive, because a later Format pass while the
            ' header is already collapsed would otherwise overwrite the saved height with 0 and
            ' lose it.
            If Me.GroupHeader1.Height > 0 Then
                Me.Group_Height_memory = Me.GroupHeader1.Height
            End If
            ' CanGrow is turned off so the zero-height section is not expanded again to fit its
            ' controls, which would undo the hiding.
            Me.GroupHeader1.CanGrow = False
            Me.GroupHeader1.Height = 0
        Else
            ' The height is restored only when one was saved, so a header that was never collapsed
            ' keeps its designed height.
            If Me.Group_Height_memory > 0 Then
                Me.GroupHeader1.Height = Me.Group_Height_memory
                ' Clearing the saved value means later Format passes in the visible state leave
                ' the height alone until the header is collapsed again and a fresh height is
                ' stored.
                Me.Group_Height_memory = 0
            End If
            ' Growth is re-enabled so the restored header can expand to fit its content as it did
            ' before it was hidden.
            Me.GroupHeader1.CanGrow = True
        End If
    End Sub


End Class
