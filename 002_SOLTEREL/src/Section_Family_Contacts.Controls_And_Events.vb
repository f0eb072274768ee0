' Builds and fills a family-contacts subreport whose layout is read at run time from per-section
' settings. At report start, the keys of the "S" family rows for Report_surname_id are gathered
' into F_key. A one-time setup then sizes the report and places the header and detail controls
' from the Sub_Objects slots of Active_Sub. Each FetchData call advances the shared cursor pos
' through F_key and copies the contact and phone of the matching DtsetMV0 row into Objects2 and
' Objects3. ReportStart must run before the first fetch, since the fetch loop reads the F_key list
' it rebuilds.
Imports GrapeCity.ActiveReports
Partial Public Class Section_Family_Contacts
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Header text boxes; Setup_Header binds Header2 to Header5 to slots 1 to 4 of the active sub's
    ''' layout.
    ''' </summary>
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Horizontal header lines, bound in Setup_Header to slots 10 to 14.
    ''' </summary>
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Header frames; Setup_Header binds Header6 to Header10 to slots 5 to 9 in number order,
    ''' whatever order they are declared in here.
    ''' </summary>
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Vertical header lines, bound in Setup_Header to slots 15 to 24.
    ''' </summary>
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

#Region "Variables"

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

#End Region


#Region "Names"


#End Region


#Region "Fetch"

    ''' <summary>
    ''' Supplies one detail record per call, and setting EOF ends the subreport. pos is raised
    ''' before each read, so when a pass begins it must sit one below the first index wanted.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Try

            ' EOF is reset on every call, so only the end branch below stops the report.
            eArgs.EOF = False
            Dim cur_row As Object
            ' Section number passed to Subs_Activate_only_if_data, whose result decides whether an
            ' empty key list still yields a blank record.
            Const Section_Sub As Integer = 10

10:         If UBound(F_key) = -1 AndAlso Custom.Subs_Activate_only_if_data(Section_Sub) = 0 Then
                ' With no family rows and that setting at 0, a single blank record is emitted.
                ' F_key gets one slot (UBound 0) and pos is set to 2, so the next call raises pos
                ' to 3, which exceeds 0 and ends the report.
                ReDim F_key(0)
                pos = 2
                Objects2.Text = ""
                Objects3.Text = ""
                Exit Sub

            End If

            pos = pos + 1

            ' Ends the run when every key has been used, or when
            ' Custom_Section_Deactive_Family_Contacts is -1. pos goes back to -1 so a later pass
            ' starts again at index 0. For three keys (UBound 2), records come out for pos 0, 1
            ' and 2, and the call that raises pos to 3 ends it.
            If pos > UBound(F_key) Or Custom_Section_Deactive_Family_Contacts = -1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub

            End If


            ' DataTable.Select returns the rows whose dummy_key equals the current key, and only
            ' the first match is shown.
            cur_row = DtsetMV0.Tables("S").Select("dummy_key =" & F_key(pos))


            If cur_row.length > 0 Then
                Objects2.Text = Vrow(cur_row(0)("contact"))
                Objects3.Text = Vrow(cur_row(0)("phone"))
            End If

        Catch ex As Exception
            ' Errors are handed to Error_Control.err with a context label instead of stopping the
            ' report; EOF keeps the value it had when the error occurred.
            Error_Control.err("Custom Report - Section Sub Fetch Data", ex, "", 0)


        End Try

    End Sub

#End Region


#Region "Report Start"

    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    ''' <summary>
    ''' Rebuilds the key list each time the report starts, then runs the layout setup.
    ''' </summary>
    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Try

            ' ReDim to -1 leaves an empty array whose UBound is -1, the value FetchData tests to
            ' detect that there are no family rows.
            ReDim F_key(-1)

            For Each dr As Object In Family_Data_Reports.Family_Table_Data("S", "surname_id=" & Report_surname_id)

                ' The array grows by one slot per row, so keys keep the order in which
                ' Family_Table_Data returns them.
                ReDim Preserve F_key(UBound(F_key) + 1)
                F_key(UBound(F_key)) = Mrow(dr, "Dummy_Key")

            Next


            Setup_Custom_Sub()

        Catch ex As Exception
            Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)

        End Try

    End Sub

#End Region


#Region "Group Setups"

    ''' <summary>
    ''' Applies the saved layout once. Dont_Activate_build is set before the work begins, so neither
    ''' a later report start nor a failure part way through runs it again.
    ''' </summary>
    Private Sub Setup_Custom_Sub()


        If Dont_Activate_build <> True Then

            Dont_Activate_build = True


            Try

                Work_Sub_Report_Compensation()

                Me.PrintWidth = Custom_Section_Print_Width

                Detail1.CanGrow = True
                Detail1.CanShrink = True


                Setup_Objects()
                Setup_Header()

                ' Heights are computed only after both setup calls, once every control has its
                ' position and size.
                Customs_Main_Report.Custom_Find_Height_Of_Detail_Area(Me, Detail1)


                Custom_Section_sub.Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)


            Catch ex As Exception
                Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)

            End Try


        End If

    End Sub


    ''' <summary>
    ''' Resets Custom_Report_Compansation to 0. Then, only when slot 0 of the active sub is enabled,
    ''' it stores that slot's bottom edge (Top plus Height) in Sub_Report_Compensation; for Top 20
    ''' and Height 30 it holds 50. When slot 0 is off, Sub_Report_Compensation keeps its earlier
    ''' value.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()

        Custom_Report_Compansation = 0

        If Sub_Objects(Active_Sub, 0).status = True Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If

    End Sub


    ''' <summary>
    ''' Lays out the group header from the active sub's Sub_Objects row. Slot 0 gives both the
    ''' header's own size and grow/shrink flags and the placement of Header1.
    ''' </summary>
    Public Sub Setup_Header()


        Try

            If Sub_Objects(Active_Sub, 0).status = True Then
                ' The stored height is in pixels and is converted to inches, the unit
                ' ActiveReports section heights use.
                GroupHeader1.Height = CommonFunction.PixelToInches(CDbl(Sub_Objects(Active_Sub, 0).Height))
                ' Can_Grow and Can_Shrink are numeric flags: 0 means False and any other value
                ' means True.
                GroupHeader1.CanGrow = If(Sub_Objects(Active_Sub, 0).Can_Grow = 0, False, True)
                GroupHeader1.CanShrink = If(Sub_Objects(Active_Sub, 0).Can_Shrink = 0, False, True)
            End If


            ' Slots 0 to 4 are labels, 5 to 9 frames, 10 to 14 horizontal lines and 15 to 24
            ' vertical lines; each control takes the slot given as the last argument.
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

            ' Stacking order is set only after every header control has been placed.
            Setup_SectionSub_Header_Detail_Z_Order()



        Catch ex As Exception
            Error_Control.err("Custom Report - Section Sub Build Header", ex, "", 0)

        End Try

    End Sub


#End Region


End Class
