' Defines a section report that prints one detail row per person, giving the person's given name
' and a text value fetched for that person's id. At ReportStart, Setup_Custom_Sub lays out the
' section a single time from the shared Sub_Objects settings for Active_Sub. FetchData then walks
' the shared Report_person_id array through the shared cursor pos, resetting pos to -1 at the end
' so the next pass starts at index 0. People whose fetched value is empty are skipped only when
' Custom.Subs_Activate_only_if_data(9) is False.
Partial Public Class Section_Email
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Setup_Header binds Header2 to Header25 to layout slots by number: each HeaderN takes slot
    ''' N-1. TextBoxes fill slots 0-4, Shapes fill 5-9, horizontal Lines fill 10-14 and vertical
    ''' Lines fill 15-24.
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

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Try
            Dim temp_date As String

            temp_date = ""
            ' EOF starts False so that a row is emitted whenever the loop exits through Exit Do
            ' rather than the end-of-data branch.
            eArgs.EOF = False

            Do
10:             pos = pos + 1

                ' Ends the data either when the ids run out or when the section is switched off.
                ' For example, with an upper bound of 2, fetches see pos values of 0, 1 and 2, and
                ' the fourth fetch reaches 3 and stops. Setting pos back to -1 lets the next run
                ' begin again at index 0.
                If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Email = True Then
                    eArgs.EOF = True
                    pos = -1
                    Exit Sub
                End If


                ' temp_date is passed in here, and its length after this call decides whether the
                ' current person is printed.
                Retrieve_Email_list(Report_person_id(pos), temp_date)

                ' Leaves the loop when a value was found, or whenever flag 9 is not False. When
                ' flag 9 is False, people with an empty value are skipped and the loop advances to
                ' the next id.
                If Len(temp_date) <> 0 OrElse Custom.Subs_Activate_only_if_data(9) <> False Then Exit Do
            Loop

            ' pos still points at the chosen person, so the name and the value come from the same
            ' index.
            Objects2.Text = Report_Given_Name(pos)

            Objects3.Text = temp_date
        Catch ex As Exception
            ' Any exception is reported through err with this context text instead of being passed
            ' on to the report engine.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try

    End Sub
    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub
    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Layout must be in place before the engine starts fetching rows, which is why it is built
        ' in ReportStart.
        Call Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()

        ' The flag is set before the Try, so the build runs once. Later ReportStart calls return
        ' at once while the flag stays True, even if the earlier build failed.
        If Dont_Activate_build = True Then Exit Sub

        Dont_Activate_build = True

        Try

            Work_Sub_Report_Compensation()

            ' Width 
            Me.PrintWidth = Custom_Section_Print_Width

            Me.Detail1.CanGrow = True
            Me.Detail1.CanShrink = True

            Call Setup_Objects()
            Call Setup_Header()

            ' Hides the name box when slot 0 is marked for family format only and the report is
            ' not in family mode.
            If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = True AndAlso Format_Family_Mode = False Then
                Objects2.Visible = False

            End If

            ' Heights are worked out after the objects and the header have been set up.
            Call Custom_Find_Height_Of_Detail_Area(Me, Detail1)


            Call Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)


        Catch ex As Exception
            err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub
    Public Sub Work_Sub_Report_Compensation()


        ' Always zeroes Custom_Report_Compansation. Sub_Report_Compensation is set only when slot
        ' 0 is active and otherwise keeps its earlier value. For example, with Top 20 and Height
        ' 35 it becomes 55.
        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = True Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + (Sub_Objects(Active_Sub, 0).Height)
        End If


    End Sub
    Public Sub Setup_Header()

        Try

            If Sub_Objects(Active_Sub, 0).status = True Then
                ' Slot 0's height is stored in pixels and converted to inches for the section.
                ' Grow and shrink are copied only when slot 0 is active; otherwise the header
                ' keeps its designed settings.
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)

                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If

            ' Each call takes the header control plus its slot index within Active_Sub. Header1
            ' uses slot 0.
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)

            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)

            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)

            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)


            ' Layering is applied after all 25 header controls have been configured.
            Call Setup_SectionSub_Header_Detail_Z_Order()


        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub


End Class
