' Sub-report that prints one row per person, with the person's name and SMS text, under a
' configurable group header. ReportStart builds the layout once from Sub_Objects(Active_Sub, …):
' print width, detail objects, header objects, then section heights. FetchData then walks
' Report_person_id using the shared index pos and fills Objects2 and Objects3 for each row it
' emits. When the list runs out, pos is reset to -1 so a later run starts again at index 0.
Partial Public Class Section_Sms
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Setup objects"

#End Region


    ' Report events: the sub-section fills one row a person, as the other Section_ sub-reports do.
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' Fills one detail row per call. Each call advances pos to the next person whose SMS numbers should
    ''' print, and sets EOF once the list is used up.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Field_Data As String
        Try
            Field_Data = ""
            eArgs.EOF = False
            ' When Custom.Subs_Activate_only_if_data(8) is -1, people whose SMS text comes back
            ' empty are skipped. Otherwise the loop stops after one person, so empty rows also
            ' print.
            Do
                pos = pos + 1
                ' For example, with UBound 2 and pos at -1, indexes 0, 1 and 2 are fetched, and at
                ' 3 EOF ends the section. Custom_Section_Deactive_SMS = -1 ends it at once with no
                ' rows.
                If pos > UBound(Report_person_id) Or Custom_Section_Deactive_SMS = -1 Then eArgs.EOF = True : pos = -1 : Exit Sub
                ' The loop condition relies on Retrieve_Sms_list filling Field_Data for this
                ' person.
                Retrieve_Sms_list(Report_person_id(pos), Field_Data)
            Loop Until Len(Field_Data) <> 0 OrElse Custom.Subs_Activate_only_if_data(8) <> -1
            ' Setup_Custom_Sub hides Objects2 when the section is family-only and
            ' Format_Family_Mode is 0, so the name may not show.
            Objects2.Text = Report_Given_Name(pos)
            Objects3.Text = Field_Data
        Catch ex As Exception
            ' The exception goes to err with a context label. EOF stays False for this call.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The layout has to exist before FetchData fills any row.
        Setup_Custom_Sub()
    End Sub

    ''' <summary>
    ''' Builds the layout only once; the flag is set before the Try, so a failed build is not retried.
    ''' </summary>
    Private Sub Setup_Custom_Sub()
        ' A value of -1 means the build has already run for this report instance.
        If Dont_Activate_build <> -1 Then
            Dont_Activate_build = -1
            Try
                Work_Sub_Report_Compensation()
                Me.PrintWidth = Custom_Section_Print_Width
                Detail1.CanGrow = True
                Detail1.CanShrink = True
                Setup_Objects()
                Setup_Header()
                ' The name column is hidden when slot 0 is marked family-only but family format is
                ' off.
                If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = -1 And Format_Family_Mode = 0 Then
                    Objects2.Visible = False
                End If
                ' Heights are measured only after the objects and the header are placed, because
                ' the measurements depend on them.
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
            Catch ex As Exception
                err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' When header slot 0 is active, Sub_Report_Compensation becomes its bottom edge. For example,
    ''' Top 20 and Height 30 give 50.
    ''' </summary>
    Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = -1 Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + (Sub_Objects(Active_Sub, 0).Height)
        End If
    End Sub

    Public Sub Setup_Header()
        Try
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                ' The slot height is converted from pixels to inches before it is assigned to the
                ' section.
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
            ' Z-order is applied last, once every header object has been configured.
            Setup_SectionSub_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub

End Class
