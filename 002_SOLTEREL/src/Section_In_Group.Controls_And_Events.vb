' Fills a grouped section sub-report one person at a time from shared report arrays, after laying
' it out once from the settings of the active sub. ReportStart runs Setup_Custom_Sub, which sizes
' the report, configures the detail and group-header controls and computes section heights.
' FetchData then walks Report_person_id with the shared cursor pos and writes each person's given
' name and group text into the detail row. At end of data pos is reset to -1, so the next run
' starts again at index 0.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Section_In_Group
    Inherits SectionReport

    Private WithEvents Header2 As TextBox
    Private WithEvents Header3 As TextBox
    Private WithEvents Header4 As TextBox
    Private WithEvents Header5 As TextBox
    Private WithEvents Header11 As Line
    Private WithEvents Header12 As Line
    Private WithEvents Header13 As Line
    Private WithEvents Header14 As Line
    Private WithEvents Header15 As Line
    Private WithEvents Header6 As Shape
    Private WithEvents Header8 As Shape
    Private WithEvents Header7 As Shape
    Private WithEvents Header9 As Shape
    Private WithEvents Header10 As Shape
    Private WithEvents Header16 As Line
    Private WithEvents Header17 As Line
    Private WithEvents Header19 As Line
    Private WithEvents Header20 As Line
    Private WithEvents Header18 As Line
    Private WithEvents Header21 As Line
    Private WithEvents Header22 As Line
    Private WithEvents Header24 As Line
    Private WithEvents Header25 As Line
    Private WithEvents Header23 As Line
    Private WithEvents Objects30 As TextBox
    Private WithEvents Objects29 As TextBox
    Private WithEvents Objects28 As TextBox
    Private WithEvents Objects27 As TextBox
    Private WithEvents Objects26 As TextBox
    Private WithEvents Objects60 As TextBox
    Private WithEvents Objects59 As TextBox
    Private WithEvents Objects58 As TextBox
    Private WithEvents Objects57 As TextBox
    Private WithEvents Objects56 As TextBox

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Dim Field_Data As String
        Try
            Field_Data = ""
            ' EOF is cleared first, so the engine asks for another row unless the loop below
            ' reaches the end of the list or the group section is switched off.
            eArgs.EOF = False
            ' Each pass advances pos by one and retrieves that person's group text. When
            ' Subs_Activate_only_if_data(2) is -1, people with empty text are skipped; otherwise
            ' the first person is accepted even if their text is empty. With UBound 2 and pos at
            ' -1, three calls return persons 0, 1 and 2, and the fourth sees pos 3 and ends the
            ' data.
            Do
10:             pos = pos + 1
                ' Resetting pos to -1 before leaving means the increment on a later fetch lands on
                ' index 0.
                If pos > UBound(Report_person_id) Or Custom_Section_Deactive_In_Group = -1 Then eArgs.EOF = True : pos = -1 : Exit Sub
                Retrieve_in_group(Report_person_id(pos), Field_Data)
            Loop Until Len(Field_Data) <> 0 OrElse Custom.Subs_Activate_only_if_data(2) <> -1
            ' pos still points at the accepted person, so the name and the text come from the same
            ' index.
            Objects2.Text = Report_Given_Name(pos)
            Objects3.Text = Field_Data
        Catch ex As Exception
            ' Errors are reported through err under this label and are not rethrown.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
    End Sub


    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()

        ' Dont_Activate_build works as a latch: it is set to -1 before any work, so a later
        ' ReportStart skips this whole setup, even if this pass threw.
        If Dont_Activate_build <> -1 Then
            Dont_Activate_build = -1
            Try

                Work_Sub_Report_Compensation()
                Me.PrintWidth = Custom_Section_Print_Width
                Detail1.CanGrow = True
                Detail1.CanShrink = True
                Setup_Objects()
                Setup_Header()


                ' Objects2 shows the given name; it is hidden when this sub is flagged for family
                ' format only and family mode is off.
                If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = -1 And Format_Family_Mode = 0 Then
                    Objects2.Visible = False
                End If

                ' The heights are computed after Setup_Objects and Setup_Header have configured
                ' and hidden the controls.
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

            Catch ex As Exception
                err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If 'Dont_Activate_build 
    End Sub

    Sub Work_Sub_Report_Compensation()

        Custom_Report_Compansation = 0

        ' Slot 0 holds the group-header settings. When its status is -1, the compensation is the
        ' header's bottom edge, Top plus Height: Top 10 and Height 40 give 50.
        If Sub_Objects(Active_Sub, 0).status = -1 Then Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height

    End Sub

    Sub Setup_Header()
        Try

            ' The header's height and grow/shrink flags are taken from slot 0 only when its status
            ' is -1; otherwise the designer values stay. The stored height is in pixels and is
            ' converted to inches.
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                GroupHeader1.Height = CSng(PixelToInches(Sub_Objects(Active_Sub, 0).Height))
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
            ' The z-order is applied only after all header controls have been configured.
            Setup_SectionSub_Header_Detail_Z_Order()


        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub

End Class
