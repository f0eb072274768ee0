' Puts the sub-header controls of the active sub-header set in a stacking order, and hides or
' restores the group header while the report formats. The ordering routine reads the status and
' Zorder of each entry in row Active_Sub of Sub_Header_objects, then calls BringToFront on the
' matching Header control. The Format handler checks the Custom_Section_Deactive_Family_Contacts
' flag. It keeps the height from before collapsing in Group_Height_memory, so a later format pass
' can give the section its height back.
Imports GrapeCity.ActiveReports
Imports System.Drawing.Drawing2D
Imports GrapeCity.ActiveReports.Document.Section
Partial Public Class Section_Family_Contacts
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Setup Header Z Order"
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            ' Starting at -1 means that when no entry is active, the descending loop below runs
            ' zero times and nothing is reordered.
            Dim Top_ZOrder As Integer = -1

            'caculate top z order (highest ZOrder number)
            For i As Integer = 0 To UBound(Sub_Header_objects, 1) - 1
                If Sub_Header_objects(Active_Sub, i).status = True Then
                    If Top_ZOrder < Sub_Header_objects(Active_Sub, i).Zorder Then
                        Top_ZOrder = Sub_Header_objects(Active_Sub, i).Zorder
                    End If
                End If
            Next

            'For each z order (starting at lowest) bring object to the front.
            For Z_ctr As Integer = Top_ZOrder To 0 Step -1
                For i As Integer = 0 To UBound(Sub_Header_objects, 1) - 1
                    If Sub_Header_objects(Active_Sub, i).status = True Then
                        If Sub_Header_objects(Active_Sub, i).Zorder = Z_ctr Then
                            ' Index i maps to control Header(i+1); an index above 24 matches no
                            ' case and moves nothing.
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
            ' Any exception is passed to err with a label naming this routine, instead of stopping
            ' report processing.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub
#End Region

#Region " Section Size Adjust"
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Family_Contacts = True Then
            ' Saving only a nonzero height stops a repeated collapsed pass from overwriting the
            ' stored height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            ' Growth is switched off so content cannot expand the zero-height section again.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' A zero in Group_Height_memory means no height is stored; clearing it after restoring
            ' stops the same height from being reapplied on later passes.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub
#End Region

End Class
