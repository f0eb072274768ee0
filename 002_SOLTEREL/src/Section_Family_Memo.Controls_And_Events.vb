' Runs a report section that prints the family memo as a single detail record under a configurable
' group header. At report start a one-time setup, guarded by Dont_Activate_build, does the
' following in order: computes the header compensation, sets the print width and growth rules,
' configures the detail objects and the header controls from the Sub_Objects entries for
' Active_Sub, and then computes the section heights. FetchData uses the shared counter pos to give
' out at most one record per run, putting the text from Retrieve_Family_Memo into Objects2. No
' record is produced when Custom_Section_Deactive_Family_Memo is -1, or when the memo is empty and
' flag 15 of Custom.Subs_Activate_only_if_data is -1.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports

Partial Public Class Section_Family_Memo
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " Variables "

    ''' <summary>
    ''' Setup_Header binds these controls to Sub_Objects slots by kind: text boxes Header1 to
    ''' Header5 go to slots 0-4, shapes Header6 to Header10 to slots 5-9 as frames, lines Header11
    ''' to Header15 to slots 10-14 as horizontal lines, and Header16 to Header25 to slots 15-24 as
    ''' vertical lines.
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

#End Region

    Private Sub Detail1_Format(sender As Object, e As System.EventArgs) Handles Detail1.Format
    End Sub

#Region " Records "

    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Try
            Dim Memo_Info As String = ""

            ' EOF is cleared first so that any path reaching the Objects2 assignment emits a
            ' record; only the end-of-data branch below sets it.
            eArgs.EOF = False

10:
            ' With pos at -1, the first call moves it to 0 and prints the memo. The second call
            ' moves it to 1, which is over 0, so the data ends.
            pos = pos + 1
            If pos > 0 Or Custom_Section_Deactive_Family_Memo = -1 Then
                eArgs.EOF = True
                ' Resetting pos to -1 lets the next run of the report start again at 0 and print
                ' the memo once more.
                pos = -1
                Exit Sub
            End If
            Retrieve_Family_Memo(Memo_Info)
            ' Len returns 0 for both an empty string and Nothing, so either counts as no memo.
            If Len(Memo_Info) = 0 AndAlso Custom.Subs_Activate_only_if_data(15) = -1 Then
                ' Jumping back raises pos past 0, so the check above ends the data without a
                ' record and the empty memo is never printed.
                GoTo 10
            End If
            Objects2.Text = Memo_Info

        Catch ex As Exception
            ' The exception is passed to Error_Control.err with a context label and is not
            ' rethrown, so the report keeps running.
            Error_Control.err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub
#End Region

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    ''' <summary>
    ''' Setup happens here, at report start, before any FetchData call.
    ''' </summary>
    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()
        If Dont_Activate_build <> -1 Then
            ' Setting the flag to -1 makes later calls skip the build while the flag stays -1.
            Dont_Activate_build = -1

            Try
                Work_Sub_Report_Compensation()
                Me.PrintWidth = Custom_Section_Print_Width

                Detail1.CanGrow = True
                Detail1.CanShrink = True

                Setup_Objects()
                Setup_Header()
                ' The height routines take the report and its sections, and they run last, after
                ' every control has been configured.
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

            Catch ex As Exception
                Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If
    End Sub

#Region " Subs "

    ''' <summary>
    ''' When header entry 0 is active, Sub_Report_Compensation becomes its bottom edge; for example,
    ''' Top 10 plus Height 40 gives 50. When the entry is inactive, the value set earlier is left
    ''' unchanged.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = -1 Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If
    End Sub

    Public Sub Setup_Header()
        Try
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                ' Sub_Objects heights are in pixels and section heights are in inches, so the
                ' value is converted and then narrowed to Single.
                GroupHeader1.Height = CSng(CommonFunction.PixelToInches(Sub_Objects(Active_Sub, 0).Height))
                ' Can_Grow and Can_Shrink are stored as numbers, and any nonzero value means true.
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow <> 0
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink <> 0
            End If

            ' Slot 0 both sizes the group header above and supplies the first label.
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)

            ' Header7 and Header8 are bound to slots 6 and 7 in the order listed here, not in name
            ' order.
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

            ' Z-order is set only after all twenty-five header controls are configured.
            Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            Error_Control.err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub

#End Region

End Class
