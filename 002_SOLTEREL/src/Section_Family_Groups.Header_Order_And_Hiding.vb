' Controls how the group header band is layered and whether it shows. One routine reads the active
' row of the shared Startup_Shutdown.Sub_Header_objects table and calls BringToFront on Header1 to
' Header25 in descending Zorder, so lower Zorder values end up on top. The Format handler for
' GroupHeader1 hides the band by collapsing it to zero height when
' Custom_Section_Deactive_Family_Groups is set. It keeps the prior height in Group_Height_memory
' so a later format can restore it.
Partial Public Class Section_Family_Groups
    Inherits GrapeCity.ActiveReports.SectionReport

    'this procedure re-orders the section to bring the objects to the front
    Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            ' Starting below zero means that, when no entry is active, the loop below never runs
            ' and nothing is reordered.
            Dim max_z_value = -1
            ' Scans column indexes 0 to one below the upper bound of the second dimension, so the
            ' last column is never examined; only entries with status True count.
            For j = 0 To UBound(Startup_Shutdown.Sub_Header_objects, 2) - 1

                If Startup_Shutdown.Sub_Header_objects(Active_Sub, j).status = True Then
                    If max_z_value < Startup_Shutdown.Sub_Header_objects(Active_Sub, j).Zorder Then
                        max_z_value = Startup_Shutdown.Sub_Header_objects(Active_Sub, j).Zorder
                    End If
                End If

            Next

            Dim i = 0
            Dim z_order = max_z_value
            ' Walks levels from the highest down to 0, and each BringToFront places its header
            ' above those already raised. So the lowest Zorder finishes on top: with Zorders 2, 0
            ' and 1, the entries are raised in the order 2, 1, 0. Negative Zorders are never
            ' raised.
            For loop_count = max_z_value To 0 Step -1


                For i = 0 To UBound(Startup_Shutdown.Sub_Header_objects, 2) - 1

                    If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).status = True Then
                        If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder = z_order Then
                            ' Column index i maps to Header(i+1), and indexes above 24 match no
                            ' case. Among equal Zorders the higher index is raised last and sits
                            ' on top.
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
                                Case 24
                                    Header25.BringToFront()


                            End Select
                        End If
                    End If

                Next

                z_order = z_order - 1
            Next

        Catch ex As Exception
            Call err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Family_Groups = True Then
            ' Only a positive height is saved, so repeated formats while hidden do not overwrite
            ' the stored height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If

            GroupHeader1.CanGrow = False 'FALSE
            GroupHeader1.Height = 0
        Else
            ' Restores the stored height once and then clears it, so the next hide saves the
            ' current height again.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If

            GroupHeader1.CanGrow = True
        End If
    End Sub


End Class
