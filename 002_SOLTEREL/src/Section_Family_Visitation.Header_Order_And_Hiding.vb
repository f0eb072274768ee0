' Stacks the header controls of this section report by the Z order stored for the active
' sub-header set, and collapses or restores the first group header according to a deactivation
' flag. The Z-order routine reads the Sub_Header_objects row at Active_Sub and brings the matching
' controls to the front from the highest Zorder down to zero. The Format handler shares
' Group_Height_memory across calls, so it can put back the height it saved.
Imports GrapeCity.ActiveReports

Partial Public Class Section_Family_Visitation
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Dim Z As Integer
        Dim CNT_Level_3 As Integer
        Dim Obj_j_Max As Integer

        Try
            ' Starting at -1 means that if no object has status -1, the Do loop below never runs
            ' and nothing is restacked.
            Z = -1
            ' The last index used for the second dimension is the first dimension's upper bound
            ' minus one.
            Obj_j_Max = UBound(Sub_Header_objects, 1) - 1
            For CNT_Level_3 = 0 To Obj_j_Max
                ' Only objects whose status is -1 take part, both here and in the restacking pass.
                If Sub_Header_objects(Active_Sub, CNT_Level_3).status = -1 Then
                    If Z < Sub_Header_objects(Active_Sub, CNT_Level_3).Zorder Then
                        Z = Sub_Header_objects(Active_Sub, CNT_Level_3).Zorder
                    End If
                End If
            Next

            ' Each BringToFront puts a control above all others, so the one brought last, with
            ' Zorder 0, ends on top. For example, Zorders 2, 0, 1 on Header1 to Header3 bring
            ' Header1, then Header3, then Header2, leaving Header2 topmost. Ties are brought in
            ' index order, so the higher index wins. Negative Zorders are never processed.
            Do While Z >= 0
                For CNT_Level_3 = 0 To Obj_j_Max
                    If Sub_Header_objects(Active_Sub, CNT_Level_3).status = -1 Then
                        If Sub_Header_objects(Active_Sub, CNT_Level_3).Zorder = Z Then

                            ' Indexes 0 to 24 map to Header1 to Header25, and any higher index
                            ' matches no case and is skipped.
                            Select Case CNT_Level_3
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
                            End Select
                        End If
                    End If
                Next
                Z -= 1
            Loop

        Catch ex As Exception
            ' Any exception stops the routine, and stacking already done stays in place.
            Call err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format

        ' A value of -1 collapses the header to zero height and turns off CanGrow, so its content
        ' cannot expand it again.
        If Custom_Section_Deactive_Family_Visitation = -1 Then
            ' The height is saved only when it is nonzero, so repeated Format calls while
            ' collapsed keep the first saved height.
            If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height
            Me.GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The height is restored once and the memory is reset to 0. If the header was never
            ' collapsed, the memory is 0 and the height is left unchanged.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            Me.GroupHeader1.CanGrow = True
        End If

    End Sub

End Class
