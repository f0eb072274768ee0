Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports System.Drawing.Text

Partial Public Class Section_Relationship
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
    ''' Stacks the active header objects of the row Active_Sub by their Zorder value. Inactive
    ''' objects are left where they are.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        '//MAKE SURE YOU INCLUDE THIS CODE IN YOUR SECTION
        '//INSIDE THE ACTIVATION ROUTINE FOR Sub_Header_Detail
        Dim ZORDER, tmp_ZORDER As Integer

        Try

            ' Starting at -1 means that with no active objects the stacking loop below runs zero
            ' times and nothing moves.
            ZORDER = -1
            For index = 0 To UBound(Sub_Header_objects, 1) - 1
                If (Sub_Header_objects(Active_Sub, index).status = True) Then
                    If (ZORDER < Sub_Header_objects(Active_Sub, index).Zorder) Then
                        ZORDER = Sub_Header_objects(Active_Sub, index).Zorder
                    End If
                End If
            Next

            ' Counting down matters because each BringToFront puts its object on top of everything
            ' so far. The object with Zorder 0 ends up frontmost. For example, Zorders 2, 1 and 0
            ' are raised in that order, so 0 covers 1 and 1 covers 2. Objects with a negative
            ' Zorder are never raised.
            For tmp_ZORDER = ZORDER To 0 Step -1
                ' When two active objects share a Zorder, the one with the higher index is raised
                ' later and ends in front.
                For index = 0 To UBound(Sub_Header_objects, 1) - 1
                    If (Sub_Header_objects(Active_Sub, index).status = True) Then
                        If (Sub_Header_objects(Active_Sub, index).Zorder = tmp_ZORDER) Then
                            ' Index n maps to Header(n+1). Indexes 5 to 9 are shapes, 10 to 24 are
                            ' lines and 0 to 4 are text boxes. An index above 24 matches no case
                            ' and is skipped.
                            Select Case (index)
                                Case 0 ' Header1
                                    Header1.BringToFront()
                                Case 1 ' Header2
                                    Header2.BringToFront()
                                Case 2 ' Header3
                                    Header3.BringToFront()
                                Case 3 ' Header4
                                    Header4.BringToFront()
                                Case 4 ' Header5
                                    Header5.BringToFront()
                                Case 5 ' Header6
                                    Header6.BringToFront()
                                Case 6 ' Header7
                                    Header7.BringToFront()
                                Case 7 ' Header8
                                    Header8.BringToFront()
                                Case 8 ' Header9
                                    Header9.BringToFront()
                                Case 9 ' Header10
                                    Header10.BringToFront()
                                Case 10 ' Header11
                                    Header11.BringToFront()
                                Case 11 ' Header12
                                    Header12.BringToFront()
                                Case 12 ' Header13
                                    Header13.BringToFront()
                                Case 13 ' Header14
                                    Header14.BringToFront()
                                Case 14 ' Header15
                                    Header15.BringToFront()
                                Case 15 ' Header16
                                    Header16.BringToFront()
                                Case 16 ' Header17
                                    Header17.BringToFront()
                                Case 17 ' Header18
                                    Header18.BringToFront()
                                Case 18 ' Header19
                                    Header19.BringToFront()
                                Case 19 ' Header20
                                    Header20.BringToFront()
                                Case 20 ' Header21
                                    Header21.BringToFront()
                                Case 21 ' Header22
                                    Header22.BringToFront()
                                Case 22 ' Header23
                                    Header23.BringToFront()
                                Case 23 ' Header24
                                    Header24.BringToFront()
                                Case 24 ' Header25
                                    Header25.BringToFront()
                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' On any exception, the rest of the stacking is abandoned and the objects keep
            ' whatever order they had reached.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
        '//MAKE SURE YOU INCLUDE THIS CODE IN YOUR SECTION
        '//INSIDE THE ACTIVATION ROUTINE FOR Sub_Header_Detail
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If (Custom_Section_Deactive_Relationship = True) Then
            ' The height is saved only while it is above zero. Repeated formats of a collapsed
            ' header would otherwise overwrite the saved height with 0.
            If (GroupHeader1.Height > 0) Then Group_Height_memory = GroupHeader1.Height
            ' Growth is turned off so the content cannot stretch the zero height back open.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            If (Group_Height_memory > 0) Then
                GroupHeader1.Height = Group_Height_memory
                ' The saved height is cleared so later formats while active do not keep forcing
                ' it.
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub

End Class
