Partial Public Class Section_Status
    Inherits GrapeCity.ActiveReports.SectionReport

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
    ''' Layers the header items by their saved Zorder, so Zorder 0 ends up in front of all others.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try

            'FIND MAX ZORDER VALUE
            Dim MAX_Zorder As Integer = -1

            For i_objnum As Integer = 0 To UBound(Sub_Header_objects, 1) - 1
                If Sub_Header_objects(Active_Sub, i_objnum).status = -1 Then
                    If MAX_Zorder < Sub_Header_objects(Active_Sub, i_objnum).Zorder Then
                        MAX_Zorder = Sub_Header_objects(Active_Sub, i_objnum).Zorder
                    End If
                End If
            Next

            'PUSH ALL OBJECTS IN DESIGN VIEW TO BACK ACCORDING TO ZORDER
            For Zorder_level As Integer = MAX_Zorder To 0 Step -1
                For i_objnum As Integer = 0 To UBound(Sub_Header_objects, 1) - 1
                    If Sub_Header_objects(Active_Sub, i_objnum).status = -1 Then
                        If Sub_Header_objects(Active_Sub, i_objnum).Zorder = Zorder_level Then
                            ' Object index n drives HeaderN+1, so index 0 is Header1 and index 24
                            ' is Header25. Indexes above 24 move nothing.
                            Select Case i_objnum
                                Case 0 : Header1.BringToFront()
                                Case 1 : Header2.BringToFront()
                                Case 2 : Header3.BringToFront()
                                Case 3 : Header4.BringToFront()
                                Case 4 : Header5.BringToFront()
                                Case 5 : Header6.BringToFront()
                                Case 6 : Header7.BringToFront()
                                Case 7 : Header8.BringToFront()
                                Case 8 : Header9.BringToFront()
                                Case 9 : Header10.BringToFront()
                                Case 10 : Header11.BringToFront()
                                Case 11 : Header12.BringToFront()
                                Case 12 : Header13.BringToFront()
                                Case 13 : Header14.BringToFront()
                                Case 14 : Header15.BringToFront()
                                Case 15 : Header16.BringToFront()
                                Case 16 : Header17.BringToFront()
                                Case 17 : Header18.BringToFront()
                                Case 18 : Header19.BringToFront()
                                Case 19 : Header20.BringToFront()
                                Case 20 : Header21.BringToFront()
                                Case 21 : Header22.BringToFront()
                                Case 22 : Header23.BringToFront()
                                Case 23 : Header24.BringToFront()
                                Case 24 : Header25.BringToFront()
                            End Select
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            ' The error is reported and not rethrown, so items already moved keep their new order.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Status = -1 Then
            ' Saving only a positive height stops a second collapse from overwriting the saved
            ' height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            ' CanGrow is turned off so content cannot stretch the header back out from zero
            ' height.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' Clearing the memory after restoring applies the saved height once. When nothing is
            ' saved, the current height is left unchanged.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub

End Class
