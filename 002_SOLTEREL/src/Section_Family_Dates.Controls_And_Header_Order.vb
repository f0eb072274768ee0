' Orders the section's sub-header controls by their stored Z levels, and hides or restores the
' group header while the report is formatted. The Z-order routine reads the Sub_Header_objects row
' chosen by Active_Sub. It first finds the highest level among active entries, then walks the
' levels downward, calling BringToFront on the matching HeaderN control. The Format handler keeps
' Group_Height_memory across format passes: it remembers the header height when the section is
' switched off and restores it once the section is switched on again.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Partial Public Class Section_Family_Dates
    Inherits GrapeCity.ActiveReports.SectionReport

    Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            '''' Global's Used can be found Under "Startup_Shutdown.vb" - Public Section
            Dim Last_Z_Order = -1 'used to reset the Z order to its original value - Obtained during the first FOR/NEXT loop

            ' UBound on dimension 2 gives the last column index. Only active entries count, so if
            ' none are active Last_Z_Order stays -1 and the next loop never runs.
            For cnt = 0 To UBound(Sub_Header_objects, 2)
                If Sub_Header_objects(Active_Sub, cnt).status = -1 Then 'ensure control is active
                    If Last_Z_Order < Sub_Header_objects(Active_Sub, cnt).Zorder Then Last_Z_Order = Sub_Header_objects(Active_Sub, cnt).Zorder
                End If
            Next

            ' Each later BringToFront lands above earlier ones, so walking from the highest level
            ' down to 0 leaves level 0 on top. For example, levels 2, 0, 1 on Header1..3 are
            ' raised as Header1, Header3, Header2, leaving Header2 frontmost. Within one level the
            ' higher index ends above, and negative levels are never raised.
            For cnt_level = Last_Z_Order To 0 Step -1
                For cnt = 0 To UBound(Sub_Header_objects, 2)
                    If Sub_Header_objects(Active_Sub, cnt).status = -1 Then 'ensure control is active
                        If Sub_Header_objects(Active_Sub, cnt).Zorder = cnt_level Then 'test Z level required
                            ' Each column index maps to one fixed control, and indexes past 24
                            ' match no case and are skipped.
                            Select Case cnt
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
            ' On error the loop stops, but any controls already raised keep their new order.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Family_Dates = True Then
            ' Height is saved only while nonzero, so repeated passes with the section off never
            ' overwrite the remembered height with 0.
            If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height
            ' Turning CanGrow off stops content from expanding the zero-height section back into
            ' view.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The restore happens once, because clearing the memory means a later switch-off
            ' captures the current height afresh. If nothing was saved, the designed height is
            ' left alone.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub

End Class
