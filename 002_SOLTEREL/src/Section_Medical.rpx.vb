Imports System.Drawing.Printing

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Section_Medical
    Inherits SectionReport

#Region "Controls"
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

#Region "Dialog Fields"

#End Region

#Region "Fields"

#End Region
#Region "Other Fields"

#End Region


#Region "All & Empty Events"


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub


#End Region

#Region "Fetch Data events"

    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'Identify the data being displayed on each line and/or group this section is connected to

        Dim doc As String
        Try
            doc = ""
            ' FetchData supplies one row per call. EOF stays False unless the end of the list is
            ' reached below.
            eArgs.EOF = False
10:     'Loops until it finds something to read (May be mutiple Patners)
            pos += 1
            ' Report_person_id is walked one index per call. A deactivated section ends at once
            ' and prints no rows. pos goes back to -1 so the next run starts again at index 0.
            If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Medical = -1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If

            'Loops till it finds something to print
            Retrieve_medical(Report_person_id(pos), doc)
            ' When the report only shows sections with data, a person with no medical text is
            ' skipped and the next index is read in the same call.
            If Len(doc) = 0 AndAlso Custom.Subs_Activate_only_if_data(4) = True Then GoTo 10

            'Copy data to report (Must exist on each sub report which uses this section)
            Objects2.Text = Report_Given_Name(pos)
            Objects3.Text = doc

        Catch ex As Exception
            ' The error is logged and not rethrown, so the report keeps running.
            Error_Control.err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

#End Region

#Region "Report Start events"


#End Region

#Region "Report End events"

    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub


#End Region

#Region "Custom_Setup_Report"

    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub

#End Region

#Region "Section Sub print details"
    'Works out how much the report and  how much each section compensates from its supposed top

    'Misc Fields

    'Setup

#End Region

#Region "Section Sub Build"

    Private Sub Setup_Custom_Sub()
        'Builds section on screen and in desiger
        'Sets up the section and all objects and variables associated with it

        'Setup Section Sub
        If Dont_Activate_build = True Then Exit Sub
        ' Storing True in an Integer keeps -1, which matches the test above. The build therefore
        ' runs only once per instance, even if ReportStart fires again.
        Dont_Activate_build = True

        Try
            'Setup Main Report Height and Size
            Work_Sub_Report_Compensation()

            'Setup Section Sub Height and Size
            Me.PrintWidth = Custom_Section_Print_Width

            ' The detail height follows the length of the medical text in Objects3.
            Detail1.CanGrow = True
            Detail1.CanShrink = True

            'Setup sub objects Height and Size
            Setup_Objects()

            'Setup Sub Section Header
            Setup_Header()

            'Setup Section Family Set up Objects that should not be seen in only one format
            If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = True AndAlso Format_Family_Mode = False Then
                ' Objects2 holds the person's name. It is hidden outside family mode when row 0
                ' says it belongs only to the family format.
                Objects2.Visible = False
            End If

            'Setup Object Heights
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)

            'Setup Header Heights
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

        Catch ex As Exception
            Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' The result is the lowest bottom edge of the header settings in their stored pixel units,
    ''' with no conversion. Example: Top 20 + Height 30 gives 50.
    ''' </summary>
    Sub Work_Sub_Report_Compensation()
        'The report must be moved down to fit all fields as on the default report
        'Determine Report Compensation for Starting Position
100:    Custom_Report_Compansation = 0

        'finds object that takes the lowest position and adds its hight
110:    If Sub_Objects(Active_Sub, 0).status = True Then
120:        Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If

    End Sub
    Sub Setup_Header()
        'Sets up the header section and each of its objects

        Try
            ' Row 0 of Sub_Objects holds the settings for the section header itself.
            If Sub_Objects(Active_Sub, 0).status = True Then
                ' The saved height is in pixels and is converted to inches before it is given to
                ' the section. If status is False, the designer height, grow and shrink are kept.
                GroupHeader1.Height = CSng(CommonFunction.PixelToInches(Sub_Objects(Active_Sub, 0).Height))
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If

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

            'Z Order the objects so the line and shading is behind the text
            Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            Error_Control.err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try

    End Sub


#End Region
End Class
