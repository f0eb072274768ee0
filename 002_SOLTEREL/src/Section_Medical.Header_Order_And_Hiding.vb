' Orders the sub-header controls of the medical section by their configured stacking rank and
' collapses or restores the section's group header height on each format pass. The z-order routine
' reads the active row of Sub_Header_objects, finds the highest Zorder among entries whose status
' is True, then walks ranks from that value down to zero, bringing the matching control forward at
' each step. The format handler switches on Custom_Section_Deactive_Medical and uses
' Group_Height_memory to keep the height across passes, so a hidden header can be shown again at
' its earlier size.
Partial Public Class Section_Medical
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The z-order routine reaches these controls by slot number: slot i of the active sub-header
    ''' row is HeaderN with N = i + 1, so slot 4 is Header5 and slot 24 is Header25.
    ''' </summary>
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Each BringToFront call puts a control above all others, so the control brought forward last
    ''' ends on top. Ranks are visited from high to low: with Zorder values 2, 0 and 1, rank 2 goes
    ''' first and rank 0 goes last, leaving the rank 0 control uppermost.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try
            ' Starting below every valid rank means that when no entry is enabled the value stays
            ' -1, and the descending loop from -1 to 0 runs zero times, so nothing is reordered.
            Dim Highest_ZOrder As Integer = -1

            For i = 0 To UBound(Sub_Header_objects, 1) - 1
                If Sub_Header_objects(Active_Sub, i).status = True Then
                    If Highest_ZOrder < Sub_Header_objects(Active_Sub, i).Zorder Then
                        Highest_ZOrder = Sub_Header_objects(Active_Sub, i).Zorder
                    End If
                End If
            Next i

            ' Enabled entries with a negative Zorder are never brought forward. When two entries
            ' share a rank, the one with the higher slot index is handled later and ends above the
            ' other.
            For j = Highest_ZOrder To 0 Step -1
                For i = 0 To UBound(Sub_Header_objects, 1) - 1
                    If Sub_Header_objects(Active_Sub, i).status = True Then
                        If Sub_Header_objects(Active_Sub, i).Zorder = j Then
                            ' Slots above 24 match no case, so they are skipped without error.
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
                Next i
            Next j

        Catch ex As Exception
            ' Any exception here goes to Error_Control.err under this label rather than
            ' propagating to the caller.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Format runs each time the section is laid out, so this state can flip between passes.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Medical = True Then
            ' Saving only a nonzero height keeps a repeated hidden pass from overwriting the
            ' stored size with the 0 set below.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If

            ' Height 0 with CanGrow off keeps content from stretching the header, so the section
            ' takes no space.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The stored height is applied once and then cleared, so later visible passes leave
            ' whatever height is already set.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If

            GroupHeader1.CanGrow = True
        End If
    End Sub
End Class
