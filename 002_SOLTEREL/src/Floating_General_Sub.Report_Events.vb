' Builds and fills a floating sub-report section. At report start, a one-time guard sets the print
' width, lays out the detail and header controls, and then measures the detail and group-header
' areas. FetchData walks the shared Report_person_id list with the pos counter. For each person it
' gets one text block for the selected Custom_Report_sub, or a single row for family sections, and
' writes it into the text boxes. The group header's Format handler collapses the header to zero
' height while the deactivation flag is -1, and restores its remembered height otherwise.
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Floating_General_Sub
    Inherits GrapeCity.ActiveReports.SectionReport


    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Group_Height_memory keeps the designed height across formats. Only a positive height is
        ' saved, so collapsing an already collapsed header cannot overwrite the memory with 0. The
        ' first format after the flag leaves -1 restores the height and clears the memory.
        If Startup_Shutdown.Custom_Floating_Deactive_Sub = -1 Then
            '24/07/07
            'setting height to 0 goes to inactive mode
            '===========================================
            If Me.GroupHeader1.Height > 0 Then
                Group_Height_memory = Me.GroupHeader1.Height
            End If


            ' CanGrow is switched off so the zero-height header cannot expand again to fit its
            ' controls.
            Me.GroupHeader1.CanGrow = False

            Me.GroupHeader1.Height = 0
            '===========================================
        Else
            If Group_Height_memory > 0 Then
                Me.GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If

            ' CanGrow is turned back on in either case, even when there was no stored height to
            ' restore.
            Me.GroupHeader1.CanGrow = True
        End If
    End Sub

    ' Report events, as Floating_Fixed_Data_Sub has them: the layout is built once per instance.
    Private Sub Floating_General_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        If Dont_Activate_build = True Then Exit Sub
        ' The flag is set before the Try, so a build that fails is not retried on a later
        ' ReportStart.
        Dont_Activate_build = True
        Try
            Custom_Report_Compansation = 0
            If Sub_Section_Objects(0).status = True Then Sub_Report_Compensation = Sub_Section_Objects(0).Top + Sub_Section_Objects(0).Height
            Me.PrintWidth = PixelToInches(Objects(103).width)
            Detail1.CanGrow = True
            Detail1.CanShrink = True
            Setup_Objects()
            Setup_Header()
            ' The heights are measured only after Setup_Objects and Setup_Header, so the
            ' measurement sees the controls where they were placed.
            Customs_Main_Report.Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Floating_Sub.Custom_Find_Height_Of_Section_Group_Header_Area(Me, GroupHeader1)
        Catch ex As Exception
            ' The error is reported and swallowed, and the report goes on with whatever layout was
            ' built before the failure.
            err("Custom Report - Setup Floating Sub", ex, "", 0)
        End Try
    End Sub

    ''' <summary>The header and its items (Custom_Floating_Sub.Setup_Floating_Header), then their layering.</summary>
    Private Sub Setup_Header()
        Try
            ' The header controls are passed as three fixed groups of five, five and fifteen.
            Custom_Floating_Sub.Setup_Floating_Header(GroupHeader1, {Header1, Header2, Header3, Header4, Header5}, {Header6, Header7, Header8, Header9, Header10},
                {Header11, Header12, Header13, Header14, Header15, Header16, Header17, Header18, Header19, Header20, Header21, Header22, Header23, Header24, Header25})
            Setup_floating_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Floating Sub Build Header", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' A row a person for the section Custom_Report_sub names, as Report_Section_Sub_Reports lays it out (name in slot 1;
    ''' 0 personal details in slots 2-17, 1 status, 2 groups, 3 active and potential ministry, 4 medical, 5 relationships,
    ''' 8 SMS and 9 email lists in slot 2 on), or one row of the family's group (11) or file memo (15) in slot 1.
    ''' EOF once the list is used up or the section is switched off.
    ''' </summary>
    Private Sub Floating_General_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Try
            eArgs.EOF = False
            ' pos is advanced before the bound check, so it must be -1 before the first fetch.
            ' With three ids (UBound 2), rows use pos 0, 1 and 2. The fourth call sees 3, ends the
            ' data and resets pos to -1, so the next run starts at 0 again.
            pos = pos + 1
            Dim family As Boolean = Custom_Report_sub = 11 OrElse Custom_Report_sub = 15
            ' Family sections cap pos at 0, which gives exactly one row. The deactivation flag
            ' ends the data even when ids remain.
            If pos > If(family, 0, UBound(Report_person_id)) Or Custom_Floating_Deactive_Sub = -1 Then eArgs.EOF = True : pos = -1 : Exit Sub
            ' potential is filled only for case 3; otherwise Objects4 is blanked. Unlisted section
            ' numbers leave data empty, so the row shows only the name.
            Dim data As String = "", potential As String = ""
            Select Case Custom_Report_sub
                Case 1 : Retrieve_Status(Report_person_id(pos), data)
                Case 2 : Retrieve_in_group(Report_person_id(pos), data)
                Case 3 : Retrieve_ministry_active(Report_person_id(pos), data) : Retrieve_ministry_potential(Report_person_id(pos), potential)
                Case 4 : Retrieve_medical(Report_person_id(pos), data)
                Case 5 : Retrieve_Relationship(Report_person_id(pos), data)
                Case 8 : Retrieve_Sms_list(Report_person_id(pos), data)
                Case 9 : Retrieve_Email_list(Report_person_id(pos), data)
                Case 11 : Retrieve_Family_Group(data)
                Case 15 : Retrieve_Family_Memo(data)
            End Select
            If family Then
                Objects2.Text = data
            ElseIf Custom_Report_sub = 0 Then
                ' v must hold at least 15 entries, v(0) to v(14), which are mapped in order onto
                ' Objects3 to Objects17.
                Dim v() As String = Custom_Personal_Details_Slots(Report_person_id(pos))
                Objects2.Text = Report_Given_Name(pos) : Objects3.Text = v(0) : Objects4.Text = v(1) : Objects5.Text = v(2) : Objects6.Text = v(3)
                Objects7.Text = v(4) : Objects8.Text = v(5) : Objects9.Text = v(6) : Objects10.Text = v(7) : Objects11.Text = v(8) : Objects12.Text = v(9)
                Objects13.Text = v(10) : Objects14.Text = v(11) : Objects15.Text = v(12) : Objects16.Text = v(13) : Objects17.Text = v(14)
                ' The barcode carries the person id followed by a "P".
                Barcode1.Text = Report_person_id(pos) & "P"
            Else
                Objects2.Text = Report_Given_Name(pos) : Objects3.Text = data : Objects4.Text = potential
            End If
        Catch ex As Exception
            err("Custom Report - Floating Sub Fetch Data", ex, "", 0)
        End Try
    End Sub

End Class
