' Sets the stacking order of the sub-header controls and collapses or restores the group header
' while the report formats. The z-order routine reads the Active_Sub row of Sub_Header_objects,
' and only entries whose status is -1 take part. The Format handler keeps the header's height in
' Group_Height_memory between hiding it and showing it again, so that the height can be put back.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls

Partial Public Class Section_In_Group
    Inherits GrapeCity.ActiveReports.SectionReport

    'Control Z-Order
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            ' Starts at -1 so that when no entry is active, the next loop does not run and no
            ' control is moved.
            Dim Top_Zorder As Integer = -1
            For A = 0 To UBound(Sub_Header_objects, 2)
                If Sub_Header_objects(Active_Sub, A).status = -1 Then
                    If Top_Zorder < Sub_Header_objects(Active_Sub, A).Zorder Then Top_Zorder = Sub_Header_objects(Active_Sub, A).Zorder
                End If
            Next

            ' Goes from the highest Zorder down to 0, so the entry brought to front last (Zorder
            ' 0) ends on top. Example: Header1=2, Header2=0, Header3=1 gives the order Header1,
            ' Header3, Header2, with Header2 topmost. Entries with equal Zorder are raised in
            ' index order, and negative values are never raised.
            For Y = Top_Zorder To 0 Step -1
                For A = 0 To UBound(Sub_Header_objects, 2)
                    If Sub_Header_objects(Active_Sub, A).status = -1 Then
                        If Sub_Header_objects(Active_Sub, A).Zorder = Y Then
                            ' Only indexes 0 to 24 map to controls, and any higher index is
                            ' skipped.
                            Select Case A 'Set layer no. from normal to top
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
            ' Any exception ends the reordering partway, and it is passed to err under this label.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_In_Group = -1 Then 'if group header is deactive - hide it
            ' Saves the height only while it is non-zero, so a second hiding pass does not
            ' overwrite the saved value with 0.
            If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' Restores the height once and then clears the memory, so later passes keep whatever
            ' height the header has at that point.
            If Group_Height_memory > 0 Then GroupHeader1.Height = Group_Height_memory : Group_Height_memory = 0
            GroupHeader1.CanGrow = True
        End If
    End Sub
End Class
