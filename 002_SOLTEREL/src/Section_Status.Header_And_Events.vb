' Lays out and feeds a status sub-report section. On report start it builds the layout once from
' the Sub_Objects and Sub_Header_objects arrays for Active_Sub. FetchData then walks
' Report_person_id one row per call, writing each person's given name and status text. The shared
' index pos carries that walk between FetchData calls and is reset to -1 at the end, while
' Dont_Activate_build stops the build from running twice. The group header collapses to zero
' height whenever Custom_Section_Deactive_Status is -1, parking its height in Group_Height_memory
' until the section is active again. Header setup sizes the header from slot 0, configures 25
' header controls by slot and then restacks them by their stored Zorder.
Partial Public Class Section_Status
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Each HeaderN control stands for slot N-1 in Sub_Header_objects. Declaration order is not
    ''' slot order (Header8 comes before Header7, Header23 after Header25), so match controls by
    ''' their number.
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
    ''' Restacks the header controls by the Zorder stored for each active slot, using BringToFront
    ''' only, so the last control brought forward ends up on top.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Detail_Z_Order()
        Try

            'FIND MAX ZORDER VALUE
            Dim MAX_Zorder As Integer = -1

            ' Only slots with status -1 count. Starting at -1 means that when no slot is active,
            ' the restack loop below runs zero times.
            For i_objnum As Integer = 0 To UBound(Sub_Header_objects, 2)
                If Sub_Header_objects(Active_Sub, i_objnum).status = -1 Then
                    If MAX_Zorder < Sub_Header_objects(Active_Sub, i_objnum).Zorder Then
                        MAX_Zorder = Sub_Header_objects(Active_Sub, i_objnum).Zorder
                    End If
                End If
            Next

            'PUSH ALL OBJECTS IN DESIGN VIEW TO BACK ACCORDING TO ZORDER
            For Zorder_level As Integer = MAX_Zorder To 0 Step -1
                ' Levels run from highest to lowest, so Zorder 0 is brought forward last and sits
                ' frontmost. For Zorders 2, 0, 1 on slots 0, 1, 2, the calls go slot 0, slot 2,
                ' slot 1. Slots sharing a level are raised in index order, so the higher index
                ' ends above. Negative Zorders are never reached.
                For i_objnum As Integer = 0 To UBound(Sub_Header_objects, 2)
                    If Sub_Header_objects(Active_Sub, i_objnum).status = -1 Then
                        If Sub_Header_objects(Active_Sub, i_objnum).Zorder = Zorder_level Then
                            ' Slot index i_objnum maps to control Header(i_objnum+1). Any index
                            ' above 24 matches no case and is passed over.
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
            ' Failures are reported rather than raised, so a partly restacked header can still
            ' print.
            Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the group header is formatted and hides or restores it according to
    ''' Custom_Section_Deactive_Status.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Status = -1 Then
            ' The height is saved only while it is still positive. Without this guard, a second
            ' format after collapsing would overwrite the saved height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' The saved height is restored once and then cleared, so later active passes keep
            ' whatever height the header has by then.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub


    ' Report events: the sub-section fills one row a person, as the other Section_ sub-reports do.
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' Fills one detail row per call. Each call advances pos to the next person whose status should
    ''' print, and sets EOF once the list is used up.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Field_Data is read after each Retrieve_Status call to decide whether the current person
        ' gets a row.
        Dim Field_Data As String
        Try
            Field_Data = ""
            eArgs.EOF = False
            Do
                pos = pos + 1
                ' Setting pos back to -1 makes the next run start at index 0. With UBound 2,
                ' successive calls use pos 0, 1 and 2, and the fourth call reaches 3, which sets
                ' EOF. A deactivated section ends the data at once.
                If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Status = -1 Then eArgs.EOF = True : pos = -1 : Exit Sub
                Retrieve_Status(Report_person_id(pos), Field_Data)
            Loop Until Len(Field_Data) <> 0 OrElse Custom.Subs_Activate_only_if_data(1) <> -1
            ' Objects2 gets the name and Objects3 the status, both indexed by the same pos as
            ' Report_person_id.
            Objects2.Text = Report_Given_Name(pos)
            Objects3.Text = Field_Data
        Catch ex As Exception
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    End Sub

    ''' <summary>
    ''' All layout work happens here, before any FetchData call fills a row.
    ''' </summary>
    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub

    ''' <summary>
    ''' Builds the layout only once; the flag is set before the Try, so a failed build is not retried.
    ''' </summary>
    Private Sub Setup_Custom_Sub()
        If Dont_Activate_build <> -1 Then
            Dont_Activate_build = -1
            Try
                Work_Sub_Report_Compensation()
                Me.PrintWidth = Custom_Section_Print_Width
                Detail1.CanGrow = True
                Detail1.CanShrink = True
                Setup_Objects()
                Setup_Header()
                ' Objects2 is hidden only when slot 0 is flagged for family format only and
                ' Format_Family_Mode is 0.
                If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = -1 And Format_Family_Mode = 0 Then
                    Objects2.Visible = False
                End If
                ' Heights are worked out last, after every control and the header have been set
                ' up.
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
            Catch ex As Exception
                err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Gives Sub_Report_Compensation the bottom edge of header slot 0, for use by the height and
    ''' layout code.
    ''' </summary>
    Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        ' Top and Height are the raw slot values, the same Height that Setup_Header passes to
        ' PixelToInches. For example, Top 10 and Height 30 give 40.
        If Sub_Objects(Active_Sub, 0).status = -1 Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + (Sub_Objects(Active_Sub, 0).Height)
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 of Sub_Objects sets the header's own size and grow/shrink behaviour. Header controls
    ''' are configured from Sub_Header_objects slots 0-24.
    ''' </summary>
    Public Sub Setup_Header()
        Try
            ' Height is converted with PixelToInches because the section height is set in inches.
            ' For an inactive slot 0, the designed height is left as it is.
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If
            ' Slots: 0-4 labels, 5-9 frames, 10-14 horizontal lines, 15-24 vertical lines.
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)
            ' Restacking runs after every slot is configured, so all 25 controls are ordered
            ' together.
            Setup_SectionSub_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub

End Class
