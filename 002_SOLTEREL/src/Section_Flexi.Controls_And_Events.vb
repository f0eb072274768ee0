' Drives a repeated sub-report section that prints one row per learner from the shared
' Report_person_id array, walking it with the shared pos index. At report start it attaches a
' nested Flexi_Sub_Sub report once, then sizes the print width, detail area and group header from
' the active sub's Sub_Objects settings. Each FetchData call decides whether another detail row
' follows, and each Detail1 format advances pos, skips learners without flexi data when that
' option is on, and writes the learner's given name. FetchData resets pos to -1 once the list is
' exhausted, so the next pass starts at index 0.
Imports GrapeCity
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Section_Flexi

    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Setup_Header styles and positions these header controls, each tied to a fixed Sub_Objects
    ''' slot for the active sub. Their order here differs from the slot order.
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
    Private WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Holds the nested report. ReportStart gives it a new Flexi_Sub_Sub only while Sub_activated
    ''' is still unset.
    ''' </summary>
    Private WithEvents SubSubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport

    ''' <summary>
    ''' pos is advanced before it is read, so on entry pos must be one below the next learner to
    ''' print. FetchData's reset to -1 gives index 0 on a fresh pass.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Try
Do_Again:
10:
            pos += 1
            ' With three learners UBound is 2, so pos 3 hides the row. When the section is
            ' deactivated, pos still advances by one per row, so rows stay hidden until pos passes
            ' the end and FetchData stops the data.
            If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Flexi = True Then
                ' End the report if we go past the last learner or the section is deactivated
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If

            ' If the learner does not have any data and the subs activate only if data setting is ticked then move on to the next learner
            If Find_Individual_Flexi_person_exists(Report_person_id(pos)) = 0 AndAlso Custom.Subs_Activate_only_if_data(7) = True Then
                ' Jumps back to increment pos again. A run of learners with no data is skipped
                ' within a single format call, and if the run reaches the end, the first check
                ' hides the objects.
                GoTo Do_Again
            End If

            Objects2.Text = Report_Given_Name(pos)
            ' Records the index of the learner actually printed, after any skipping.
            pass4 = pos
        Catch ex As Exception
            ' The exception goes to err with this context text, and the row is not retried.
            err("Custom Report - Floating Sub Format", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' FetchData runs before each detail format, so pos here is the last formatted index. The row
    ''' formatted past the last learner is hidden by Detail1_Format, and the following FetchData
    ''' ends the data.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > UBound(Report_person_id) Then
            eArgs.EOF = True
            ' Because Detail1_Format starts with pos += 1, resetting to -1 makes the next run of
            ' this section begin at the first learner.
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Sub_activated is compared with 0 and then set True, so the nested report is created and
        ' attached only on the first start while the flag stays set. Setup_Custom_Sub runs on
        ' every start.
        If Sub_activated = 0 Then
            Sub_activated = True
            ' set up a new instance of the report
            FloatingSubSubReport = New Flexi_Sub_Sub
            ' attach it to the sub-report control
            SubSubFloating.Report = FloatingSubSubReport
        End If
        Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()
        Try
            ' Compensation is recomputed before the object setup and height calculations that
            ' follow.
            Work_Sub_Report_Compensation()
            PrintWidth = Custom_Section_Print_Width
            Detail1.CanGrow = True
            Detail1.CanShrink = True

            Setup_Objects()
            Setup_Header()
            ' Objects2 is hidden only when slot 0 is marked family-only and family mode is 0. Both
            ' tests are evaluated because And does not short-circuit.
            If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = True And Format_Family_Mode = 0 Then
                Objects2.Visible = False
            End If
            ' Heights are worked out last, after the objects and header controls have been set up.
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub

    Sub Work_Sub_Report_Compensation()
        ' Custom_Report_Compansation is cleared here and not set again in this method.
        Custom_Report_Compansation = 0
        Sub_Report_Compensation = 0
        ' When the header status is off, the compensation stays 0. When it is on, for example,
        ' Top 10 and Height 25 give 35.
        If Sub_Objects(Active_Sub, 0).status = True Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If
    End Sub

    Sub Setup_Header()
        Try
            ' Group header height and grow/shrink come from slot 0 only when its status is on.
            ' Otherwise the header keeps its current settings. PixelToInches converts the stored
            ' pixel height into the inch units that section heights use.
            If Sub_Objects(Active_Sub, 0).status = True Then
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If
            ' Slot 0 feeds both the group header settings above and the first label. Slots map in
            ' fixed blocks: 0 to 4 are labels, 5 to 9 frames, 10 to 14 horizontal lines and 15 to
            ' 24 vertical lines.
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
            ' Z order is applied only after all 25 header slots have been configured.
            Setup_SectionSub_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try

    End Sub

End Class
