' Sets the stacking order of the sub-header controls and hides or restores the group header.
' Setup_SectionSub_Header_Detail_Z_Order reads row Active_Sub of Sub_Header_objects and brings the
' active headers to the front in descending Zorder. GroupHeader1_Format runs on each format of the
' group header. It collapses the header while Custom_Section_Deactive_In_Date is True and restores
' its height from Group_Height_memory once the flag is cleared.
Imports GrapeCity.ActiveReports

Partial Public Class Section_In_Date
    Inherits GrapeCity.ActiveReports.SectionReport

    Sub Setup_SectionSub_Header_Detail_Z_Order()

        Try

            Dim zorder As Integer
            ' Starting below 0 means no active entry leaves the loop from -1 down to 0 empty, so
            ' nothing is reordered.
            zorder = -1

            ' First pass finds the highest Zorder among active entries in the Active_Sub row.
            For q = 0 To UBound(Sub_Header_objects, 2)

                If Sub_Header_objects(Active_Sub, q).status = True Then
                    If zorder < Sub_Header_objects(Active_Sub, q).Zorder Then
                        zorder = Sub_Header_objects(Active_Sub, q).Zorder
                    End If
                End If

            Next

            ' Bringing higher values to the front first leaves lower values on top. For Zorders 2,
            ' 0 and 1, the order is 2, then 1, then 0, so Zorder 0 ends uppermost. Negative
            ' Zorders are never matched. Equal values are handled in index order, so the later
            ' index lands above.
            For x = zorder To 0 Step -1

                For q = 0 To UBound(Sub_Header_objects, 2)

                    If Sub_Header_objects(Active_Sub, q).status = True Then

                        If Sub_Header_objects(Active_Sub, q).Zorder = x Then

                            ' Index q drives HeaderN where N is q+1. Indexes above 24 match no
                            ' case and are skipped.
                            Select Case q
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
            Error_Control.Err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try

    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        If Custom_Section_Deactive_In_Date = True Then

            ' The height is saved only while positive, so later passes at height 0 don't overwrite
            ' the saved value with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If

            ' Growth is turned off so the section's contents can't stretch it back open.
            GroupHeader1.CanGrow = False

            GroupHeader1.Height = 0

        Else
            ' The saved height is restored once and then cleared. A zero value means there is
            ' nothing to restore.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If

            GroupHeader1.CanGrow = True

        End If

    End Sub
End Class
