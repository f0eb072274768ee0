' Builds the controls of the active sub-report section and then stacks them front to back.
' Setup_Objects passes each numbered control to the Custom_Section_sub helper for its kind,
' together with its zero-based slot and the shared Active_Sub and Sub_Report_Compensation values,
' and then calls Setup_SectionSub_Detail_Z_Order. That method reads the status and Zorder fields
' of the Active_Sub row of Sub_Objects and calls BringToFront on the matching controls in
' descending Zorder. The last control moved, the one with the lowest Zorder, ends up in front.
' Both methods depend on the same fixed pairing of slot n with control Objects(n+1), written out
' by hand in each. Failures in either method are reported through err and are not rethrown.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports Xceed.Ftp
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports MailBee.ImapMail
Imports System.Xml.Serialization
Imports Xceed.Zip

Partial Public Class Section_Sms
    Inherits GrapeCity.ActiveReports.SectionReport

    Sub Setup_Objects()
        ' A single Try covers every call, so an exception from any helper skips all remaining
        ' controls and the Z ordering step, and is only reported through err.
        Try

            ' Each slot index is one less than the control's number (Objects2 is slot 1), and
            ' every call gets the same Active_Sub and Sub_Report_Compensation. A control added
            ' here also needs a matching Case in Setup_SectionSub_Detail_Z_Order, or it is never
            ' stacked.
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
            ' Objects30 at slot 29 ends the general range; slot 30 begins the label range set up
            ' further down.
            Custom_Section_sub.Setup_SectionSub_Objects(Active_Sub, Objects30, 29, Sub_Report_Compensation)

            '####  Setup the Horizontal Line Objects in the Section  ####
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects66, 65, Sub_Report_Compensation)
            ' The horizontal line slots 65 to 69 continue from Objects66 above and keep the rule
            ' that the slot is the control number minus one.
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects67, 66, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects68, 67, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects69, 68, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Horizontal_Line_Objects(Active_Sub, Objects70, 69, Sub_Report_Compensation)

            '####  Setup the Vertical Line Objects in the Section  ####
            Custom_Section_sub.Setup_SectionSub_Vertical_Line_Objects(Active_Sub, Objects71, 70, Sub_Report_Compensation)
            ' The vertical line slots run from 70 to 80. Objects81 at slot 80 is the highest slot
            ' set up here and the highest one the Z order Select Case handles.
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

            '####  Setup the Frame Objects in the Section  ####
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects61, 60, Sub_Report_Compensation)
            ' The frame slots 60 to 64 are set up after the lines even though their slots come
            ' earlier. For active slots, the final stacking is set afterwards by
            ' Setup_SectionSub_Detail_Z_Order.
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects62, 61, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects63, 62, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects64, 63, Sub_Report_Compensation)
            Custom_Section_sub.Setup_SectionSub_Frame_Objects(Active_Sub, Objects65, 64, Sub_Report_Compensation)

            '####  Setup the Label Objects in the Section  ####
            Custom_Section_sub.Setup_SectionSub_Label_Objects(Active_Sub, Objects31, 30, Sub_Report_Compensation)
            ' Labels are the last group. Objects60 at slot 59 ends it, just below the frame range
            ' that starts at 60.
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

            ' This runs only if every setup call above returned without an exception. It reorders
            ' the controls by the Zorder values stored for the active sub-report.
            Setup_SectionSub_Detail_Z_Order()
        Catch ex As Exception
            ' Reports the failure under this step's label and does not rethrow, so the caller
            ' continues with only the controls that were set up before the fault.
            err("Custom Report - Section Sub build objects", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Stacks the controls of the active sub-report so that a lower Zorder sits in front of a
    ''' higher one. Example: active slot 5 with Zorder 2, slot 40 with Zorder 0 and slot 70 with
    ''' Zorder 2 give a maximum of 2. Pass 2 brings Objects6 and then Objects71 forward, pass 1
    ''' finds nothing, and pass 0 brings Objects41 forward. The result, front to back, is Objects41,
    ''' Objects71, Objects6. Controls that are never brought forward end up behind all those that
    ''' were.
    ''' </summary>
    Sub Setup_SectionSub_Detail_Z_Order()
        ' An exception ends the reordering at that point and is reported under this method's own
        ' label.
        Try
            ' Starting at -1 means that when no slot in the row is active, the descending loop
            ' below runs from -1 to 0 with Step -1 and does nothing.
            Dim ZOrder As Int32 = -1
            ' UBound with dimension 2 gives the last index of the second dimension, so every slot
            ' in the Active_Sub row is scanned.
            For l = 0 To UBound(Sub_Objects, 2)
                ' Only slots whose status is True count. Inactive slots cannot raise the maximum,
                ' whatever Zorder they hold.
                If Sub_Objects(Active_Sub, l).status = True Then
                    ' Keeps the running maximum; an equal value leaves it unchanged.
                    If ZOrder < Sub_Objects(Active_Sub, l).Zorder Then ZOrder = Sub_Objects(Active_Sub, l).Zorder
                End If
            Next

            ' The walk goes from the highest Zorder down to 0 because each BringToFront puts its
            ' control on top of all the others. The controls moved last, those with Zorder 0,
            ' therefore finish in front. Negative Zorder values are never reached, so those
            ' controls keep their current position.
            For l = ZOrder To 0 Step -1
                ' Within one Zorder value, slots are visited in ascending order. Among ties, the
                ' higher slot is moved later and ends up in front of the lower one.
                For m = 0 To UBound(Sub_Objects, 2)
                    ' The status test is repeated here so that an inactive slot is never brought
                    ' forward, even if its Zorder matches the current pass.
                    If Sub_Objects(Active_Sub, m).status = True Then
                        ' The whole row is scanned again for every Zorder value from the maximum
                        ' down to 0. The work therefore grows with the largest Zorder times the
                        ' slot count, even for values that no slot uses.
                        If Sub_Objects(Active_Sub, m).Zorder = l Then
                            ' The slot index m selects its control by the same fixed mapping as
                            ' Setup_Objects, where the control number is m + 1.
                            Select Case m
                                ' Slot 0 has no control mapped, which matches Setup_Objects
                                ' setting up nothing at slot 0.
                                Case 0
                                    '#####  Nothing to Bring Forward  #####
                                Case 1
                                    ' Slots 1 to 29 are the general objects that Setup_Objects
                                    ' sets up first.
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
                                    ' Slots 30 to 59 are the label controls.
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
                                    ' Slots 60 to 64 are the frame controls.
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
                                    ' Slots 65 to 69 are the horizontal line controls.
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
                                    ' Slots 70 to 80 are the vertical line controls.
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
                                ' A slot above 80, which can only occur if Sub_Objects is wider
                                ' than 81 slots, has no control mapped here and is left as it is.
                                Case Else
                                    '#####  Nothing to Bring Forward  #####
                            End Select
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            ' Reports through err and does not rethrow. Controls already brought forward keep
            ' their new positions, so a fault partway through leaves the stacking only partly
            ' applied.
            err("Custom Report - Section Sub Detail Z Order", ex, "", 0)
        End Try
    End Sub

End Class
