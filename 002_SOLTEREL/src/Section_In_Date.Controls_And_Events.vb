' Prints one detail row per person in the shared Report_person_id array, showing that person's
' given name and storing the printed index in pass4. FetchData and Detail1's Format event share
' the cursor pos: FetchData decides whether another row is requested, and Format advances pos,
' optionally skips people with no individual date data, and blanks the row once the list runs out.
' Each ReportStart first creates the nested date sub-report if Sub_activated is still 0. It then
' rebuilds the layout from the Sub_Objects entries of Active_Sub: print width, group header size,
' header controls and the measured section heights.
#Region "Used Namespaces Section"


Imports GrapeCity.ActiveReports

#End Region


Partial Public Class Section_In_Date
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Header2 to Header25 are the group-header controls that Setup_Header binds to Sub_Objects
    ''' slots 1 to 24; their declaration order differs from the slot order (Header7 is slot 6,
    ''' Header8 slot 7), so take the mapping from Setup_Header.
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
    ''' Holds the nested Individual_Date_Sub_Sub report that ReportStart assigns to it.
    ''' </summary>
    Private WithEvents SubSubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport

#Region "Declarations Section"
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Try
Looking_Again:
10:
            ' pos is advanced before it is read, so after FetchData has reset it to -1 the first
            ' row uses index 0.
            pos += 1
            ' With three people (UBound 2), FetchData still allows a row while pos is 2, this line
            ' raises pos to 3, so that last extra row is hidden and the next FetchData ends the
            ' report; a deactivated section hides every row the same way.
            If pos > UBound(Report_person_id) Or Custom_Section_Deactive_In_Date = True Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            ' A result of 0 means the person has no individual date record; only when
            ' Subs_Activate_only_if_data(6) is set does control jump back to try the next person,
            ' otherwise the person prints anyway, and a skip that runs past the end falls into the
            ' hide branch above.
            If Find_Individual_Date_specific_person_exists(Report_person_id(pos)) = 0 Then
                If Custom.Subs_Activate_only_if_data(6) = True Then
                    GoTo Looking_Again
                End If
            End If
            Objects2.Text = Report_Given_Name(pos)
            pass4 = pos
        Catch ex As Exception
            err("Custom Report - Floating Sub Format", ex, "", 0)
        End Try
    End Sub
    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Only the bound is checked here because Format does the increment; resetting pos to -1 on
        ' end of data lets the next run start again at index 0.
        If pos > UBound(Report_person_id) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd


    End Sub
    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Sub_activated works as a one-time flag: while it is 0 the nested report is built and the
        ' flag set to -1, so later starts keep the same instance, while the layout setup below
        ' runs on every start.
        If Sub_activated = 0 Then
            Sub_activated = -1
            FloatingSubSubReport = New Individual_Date_Sub_Sub
            SubSubFloating.Report = FloatingSubSubReport
        End If
        Setup_Custom_Sub()
    End Sub
    Private Sub Setup_Custom_Sub()
        Try
            ' The height measurements at the end of this block run after Setup_Objects and
            ' Setup_Header, once every control has been configured.
            Work_Sub_Report_Compensation()
            Me.PrintWidth = Custom_Section_Print_Width
            Me.Detail1.CanGrow = True
            Me.Detail1.CanShrink = True
            Setup_Objects()
            Setup_Header()
            ' The display-only-in-family-format option on slot 0 hides the name box when the
            ' report is not in family mode.
            If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = True Then
                If Format_Family_Mode = False Then ' If the option is checked, this will turn off the normal But data appears in the family format only display selected Data
                    Me.Objects2.Visible = False
                End If
            End If
            Custom_Find_Height_Of_Detail_Area(Me, Me.Detail1)
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, Me.GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub
    Public Sub Work_Sub_Report_Compensation() 'work out parent report compensation by adding all the objects to the top of the current sub report 
        ' Only slot 0 feeds the compensation: with Top 20 and Height 30 it becomes 50, and with
        ' slot 0 disabled Sub_Report_Compensation keeps whatever value it already had.
        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = True Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If

    End Sub
    Public Sub Setup_Header()
        'If "0" is enabled, set the height of the objects
        Try
            ' Slot 0 is the header area itself; its size is stored in pixels and converted because
            ' ActiveReports section heights are in inches.
            If Sub_Objects(Active_Sub, 0).status = True Then
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If


            ' Slots 0 to 4 are label text boxes, 5 to 9 frames, 10 to 14 horizontal lines and 15
            ' to 24 vertical lines, each set up by the helper for its kind.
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
            ' Z-order is applied last, after all 25 header controls have been set up.
            Setup_SectionSub_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub
#End Region

End Class
