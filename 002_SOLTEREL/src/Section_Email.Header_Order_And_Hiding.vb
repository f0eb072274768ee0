' Sets the stacking order of up to 25 sub-header controls for the active sub-report, and hides or
' restores the first group header while the report formats. The z-order routine reads the status
' and Zorder of each entry in row Active_Sub of Sub_Header_objects, and maps column index i to
' control Header(i+1). The group header handler keeps Group_Height_memory across format events, so
' a height saved while the section is collapsed is put back on the first later format where the
' flag is off.
Imports System.Net.Mail
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf

Partial Public Class Section_Email
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try

            ' Starting at -1 means that when no entry is active, the descending loop below never
            ' runs and no control is moved.
            Dim top As Integer = -1
            For i As Integer = 0 To UBound(Sub_Header_objects, 2)
                If Sub_Header_objects(Active_Sub, i).status = True Then
                    If top < Sub_Header_objects(Active_Sub, i).Zorder Then
                        top = Sub_Header_objects(Active_Sub, i).Zorder
                    End If
                End If
            Next

            ' Controls are brought to front from the highest Zorder down, so the one raised last
            ' (Zorder 0) ends up frontmost; for example, active Zorders 2, 0 and 1 are raised in
            ' the order 2, 1, 0. Entries that share a Zorder are raised by ascending index, so the
            ' higher index sits above. Negative Zorder values are never reached.
            For o As Integer = top To 0 Step -1
                For i As Integer = 0 To UBound(Sub_Header_objects, 2)
                    If Sub_Header_objects(Active_Sub, i).status = True Then
                        If Sub_Header_objects(Active_Sub, i).Zorder = o Then

                            ' Only column indexes 0 to 24 have a control here; a higher index
                            ' matches no case and is skipped.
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
            Next

        Catch ex As Exception
            ' Any exception is passed to Error_Control.err with this context label, and the
            ' remaining controls are left in whatever order they had reached.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Email = True Then
            ' Saving only a positive height stops the original value being overwritten with 0 on
            ' later format events while the section stays collapsed.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' Clearing the memory after restoring means the height is restored only once, and the
            ' next collapse records the current height afresh.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub

End Class
