' Controls how the family notebook report's section headers are stacked and whether its group
' header shows. The z-order routine reads the Sub_Header_objects row selected by Active_Sub. It
' counts only entries whose status is -1 and brings the matching Header controls forward in
' descending Zorder. The group header format handler collapses the header to zero height while
' Custom_Section_Deactive_Family_NoteBook is -1, and restores the remembered height once it is
' not. Both branches share Group_Height_memory.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Section_Family_Notebook
    Inherits GrapeCity.ActiveReports.SectionReport


#Region "Setup Section Sub Header and Detail Control Z Order"
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            ' Stays -1 when no entry in the row is active, so the stacking loop below does
            ' nothing.
            Dim highest_Z As Integer = -1

            For y As Integer = 0 To UBound(Sub_Header_objects, 2)

                If Sub_Header_objects(Active_Sub, y).status = -1 Then
                    If highest_Z < Sub_Header_objects(Active_Sub, y).Zorder Then
                        highest_Z = Sub_Header_objects(Active_Sub, y).Zorder
                    End If
                End If
            Next

            ' Going from the highest Zorder down to 0 and calling BringToFront each time leaves
            ' the lowest Zorder on top. For example, with Header1 at Zorder 2 and Header3 at
            ' Zorder 0, Header1 is brought forward first and then Header3 over it. Entries with a
            ' negative Zorder are never moved.
            For z As Integer = highest_Z To 0 Step -1

                For y As Integer = 0 To UBound(Sub_Header_objects, 2)

                    If Sub_Header_objects(Active_Sub, y).status = -1 Then
                        If Sub_Header_objects(Active_Sub, y).Zorder = z Then
                            ' Column index y maps to HeaderN with N = y + 1; columns past 24 have
                            ' no control and are ignored.
                            Select Case y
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
                                Case Else
                            End Select
                        End If
                    End If
                Next

            Next

        Catch ex As Exception
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

#End Region

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Family_NoteBook = -1 Then 'This section is deactivated.
            ' Only a nonzero height is saved, so later formats of the already collapsed header do
            ' not overwrite the remembered height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            ' CanGrow is turned off, since a growable section could expand past the zero height.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The saved height is restored once and then cleared, so a header that was never
            ' collapsed keeps its designed height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub
End Class
