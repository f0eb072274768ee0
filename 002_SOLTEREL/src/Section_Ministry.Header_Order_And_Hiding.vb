' Controls how the report's sub-header controls stack and whether the first group header is shown.
' The z-order routine reads the active row of Sub_Header_objects, finds the highest Zorder among
' entries whose status is -1, and then calls BringToFront level by level from that value down to
' 0. As a result, the controls brought forward last, those with Zorder 0, end up on top. The
' GroupHeader1 Format handler collapses or restores that section on each format pass, keeping its
' real height in Group_Height_memory between passes.
Partial Public Class Section_Ministry

    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub Setup_SectionSub_Header_Detail_Z_Order()

        ' Setup DETAIL SECTION
        Try

            '------------------------------------------------------------------
            'BUILD ZORDER LIST
            '------------------------------------------------------------------
            Dim highest_zorder As Integer = -1

            ' Starting at -1 means that if no entry is active, the layering loop below never runs.
            For y = 0 To UBound(Sub_Header_objects, 1) - 1
                ' Only entries with status -1 count toward the highest level, so inactive controls
                ' cannot add extra passes.
                If Sub_Header_objects(Active_Sub, y).status = -1 AndAlso highest_zorder < Sub_Header_objects(Active_Sub, y).Zorder Then highest_zorder = Sub_Header_objects(Active_Sub, y).Zorder
            Next

            '------------------------------------------------------------------
            'LAYER PER ZORDER LEVEL
            '------------------------------------------------------------------
            For xx = highest_zorder To 0 Step -1
                'loop control objects
                For x = 0 To UBound(Sub_Header_objects, 1) - 1
                    'control available
                    If Sub_Header_objects(Active_Sub, x).status = -1 Then
                        ' Lower Zorder values are handled later and so finish in front. For
                        ' example, Header3 at Zorder 2 is raised first and Header1 at 0 after it,
                        ' leaving Header1 on top. Within one level, the higher index is raised
                        ' last.
                        If Sub_Header_objects(Active_Sub, x).Zorder = xx Then
                            ' The index maps to a control by position, 0 to Header1 up to 24 to
                            ' Header25. Any other index raises nothing.
                            Select Case x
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

            '------------------------------------------------------------------

        Catch ex As Exception
            ' Any failure is passed to err with this label, so the layering stops partway instead
            ' of propagating.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try

    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' A value of -1 hides the section for this pass, and any other value shows it.
        If Custom_Section_Deactive_Ministry = -1 Then
            ' The height is saved only while it is above zero, so repeated hidden passes do not
            ' overwrite the saved height with 0.
            If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height
            ' Growth is turned off so content cannot push the zero height back up.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The height is restored only when one was saved. Clearing the memory to 0 lets the
            ' next hide save a fresh height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub
End Class
