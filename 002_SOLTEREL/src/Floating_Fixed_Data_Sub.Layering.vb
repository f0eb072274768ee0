' Restacks the report's floating controls so their drawing order follows the Zorder values held in
' two status arrays, one for detail controls and one for group-header controls, and collapses or
' restores the group header on each format pass. Both stacking methods first find the highest
' Zorder among entries whose status is -1. They then walk from that value down to 0 and call
' BringToFront on the control whose number is tied to each matching array index, so the control
' brought forward last, the one with Zorder 0, ends up on top. Both read the arrays as they stand,
' and any exception is handed to err with a label naming the method rather than thrown. The format
' handler keeps Group_Height_memory across events so the header's designed height survives being
' zeroed while Custom_Floating_Deactive_Sub is -1.
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Floating_Fixed_Data_Sub
    Inherits GrapeCity.ActiveReports.SectionReport


#Region "Z Order  Sub"

    ''' <summary>
    ''' Sets the stacking order of detail controls Objects2 through Objects81 from
    ''' Sub_Section_Objects; index i drives control Objects(i+1). Example: active entries at indexes
    ''' 1, 2 and 3 with Zorder 2, 0 and 1 give calls to Objects2, Objects4 and Objects3 in that
    ''' order, leaving Objects3 in front and Objects2 at the back.
    ''' </summary>
    Public Sub Setup_Floating_Detail_Z_Order()

        ' Any failure, such as a Nothing array reaching UBound or an unset control, is caught
        ' below and reported, so callers never see an exception; stacking can stop partway with
        ' earlier BringToFront calls already applied.
        Try
            Dim i As Integer
            Dim count As Integer
            Dim CO1 As Integer

            ' Starting at -1 means that when no entry is active the descending loop below makes no
            ' pass and nothing is restacked.
            count = -1

            'find the highest z order number

            For i = 0 To UBound(Sub_Section_Objects) - 1
                ' Only entries whose status is -1 count, and the loop stops at UBound - 1, so the
                ' array's last slot is never examined in either pass.
                If Sub_Section_Objects(i).status = -1 Then
                    If count < Sub_Section_Objects(i).Zorder Then
                        count = Sub_Section_Objects(i).Zorder
                    End If
                End If
            Next

            'now start at the back and work your way forward

            For CO1 = count To 0 Step -1

                ' The whole array is rescanned for every Zorder value from the highest down to 0.
                ' Entries sharing one Zorder are brought forward in index order, so the higher
                ' index finishes on top of the lower one. Zorder values below 0 are never matched
                ' because the outer loop ends at 0.
                For i = 0 To UBound(Sub_Section_Objects) - 1
                    If Sub_Section_Objects(i).status = -1 Then
                        If Sub_Section_Objects(i).Zorder = CO1 Then
                            Select Case i

                                ' Index 0 moves no control, so an active entry here keeps whatever
                                ' position the layout already gave it.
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
                                ' This is the last handled index; an active entry at index 81 or
                                ' higher matches no Case and is skipped without error.
                                Case 80
                                    Objects81.BringToFront()


                            End Select
                        End If
                    End If
                Next i
            Next CO1
        Catch ex As Exception
            ' The label passed to err names this method; the two trailing arguments are fixed at
            ' an empty string and 0.
            Call err("Custom Report - Floating Sub Detail Z Order", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same back-to-front restacking to group-header controls from
    ''' Sub_Section_Header_Objects, but here the mapping starts at index 0. Index i drives
    ''' Header(i+1), so indexes 0 through 24 cover Header1 through Header25 and later indexes move
    ''' nothing. Example: active entries at indexes 0 and 1 with Zorder 0 and 3 call Header2 and
    ''' then Header1, leaving Header1 in front.
    ''' </summary>
    Public Sub Setup_floating_Header_Detail_Z_Order()

        Try

            Dim i As Integer
            Dim count As Integer
            Dim CO1 As Integer


            ' As in the detail method, -1 leaves the descending loop empty when no header entry is
            ' active.
            count = -1

            'find the highest z order number

            For i = 0 To UBound(Sub_Section_Header_Objects) - 1
                ' Status -1 marks a header entry as active, and the UBound - 1 bound skips the
                ' array's final slot.
                If Sub_Section_Header_Objects(i).status = -1 Then
                    If count < Sub_Section_Header_Objects(i).Zorder Then
                        count = Sub_Section_Header_Objects(i).Zorder
                    End If
                End If
            Next

            'now start at the back and work your way forward

            For CO1 = count To 0 Step -1

                ' Header entries with equal Zorder are handled in index order, so the higher index
                ' ends in front.
                For i = 0 To UBound(Sub_Section_Header_Objects) - 1
                    If Sub_Section_Header_Objects(i).status = -1 Then
                        If Sub_Section_Header_Objects(i).Zorder = CO1 Then
                            Select Case i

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
                                ' This is the highest handled index; header entries past 24 are
                                ' not stacked.
                                Case 24
                                    Header25.BringToFront()

                            End Select
                        End If
                    End If
                Next i
            Next CO1


        Catch ex As Exception
            ' Errors are reported under a header-specific label and swallowed, so a failure
            ' partway leaves earlier BringToFront calls in effect.
            Call err("Custom Report - Floating Sub Header Z Order", ex, "", 0)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Runs each time GroupHeader1 is formatted. It toggles the header between collapsed and normal
    ''' according to Custom_Floating_Deactive_Sub, keeping the designed height in
    ''' Group_Height_memory between events.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As System.EventArgs) Handles GroupHeader1.Format


        ' When the flag is -1 the header is hidden by giving it zero height; any other value
        ' restores it.
        If Custom_Floating_Deactive_Sub = -1 Then

            ' Saving only a nonzero height means later Format events, which see the already zeroed
            ' header, cannot overwrite the stored value with 0.
            If GroupHeader1.Height > 0 Then
                ' they have not started moving it yet
                Group_Height_memory = GroupHeader1.Height
            End If

            ' Growth is switched off so the section's content cannot stretch the header back out
            ' of its zero height.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' Restores only when a height was stored: a stored 0.5 puts the header back at 0.5,
            ' and when nothing was stored the header keeps its current height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                ' Clearing the memory makes the restore happen once. Later Format events with the
                ' flag off leave the height alone, and the next collapse stores a fresh height.
                Group_Height_memory = 0
            End If
            ' Growth is re-enabled on every pass that is not collapsed, whether or not a height
            ' was restored.
            GroupHeader1.CanGrow = True
        End If


    End Sub

End Class
