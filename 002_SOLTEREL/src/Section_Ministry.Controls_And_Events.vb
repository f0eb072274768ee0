' Builds and fills a section subreport that prints one row per person: a given name plus that
' person's ministry status and potential text. On ReportStart, Setup_Custom_Sub runs once, guarded
' by the shared Dont_Activate_build flag. It sizes the report and its header from the Sub_Objects
' entries for Active_Sub and configures the header label, frame and line controls. Each FetchData
' call then advances the shared pos index through Report_person_id and fills the detail controls.
' When the list runs out, pos is put back to -1, so a later run starts again at index 0.
Imports GrapeCity.ActiveReports
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Image
Partial Public Class Section_Ministry
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Each call supplies one record. pos is incremented before it is used, so it must be one below
    ''' the next index to print when the call starts.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim v_status As String, v_potential As String

        Try
            v_status = ""
            v_potential = ""

            eArgs.EOF = False
            Do
10:             pos = pos + 1

                ' The list ends when pos passes the upper bound, or at once when
                ' Custom_Section_Deactive_Ministry is -1. For example, with an upper bound of 2,
                ' calls print pos 0, 1 and 2; the fourth call sees 3 > 2, sets EOF and resets pos
                ' to -1.
                If pos > UBound(Report_person_id) Or Custom_Section_Deactive_Ministry = -1 Then
                    eArgs.EOF = True
                    pos = -1

                    Exit Sub
                End If

                'Save the status and set it up.
                Retrieve_ministry_active(Report_person_id(pos), v_status)

                ' The loop condition reads v_status and v_potential after these two calls. When
                ' setting 3 of Subs_Activate_only_if_data is -1, people with both values empty are
                ' skipped and the next pos is tried. Otherwise a single pass is made per call.
                Retrieve_ministry_potential(Report_person_id(pos), v_potential)
            Loop While Len(v_status) = 0 And Len(v_potential) = 0 AndAlso Custom.Subs_Activate_only_if_data(3) = -1

            Objects2.Text = Report_Given_Name(pos)

            Objects3.Text = v_status

            Objects4.Text = v_potential

            Exit Sub

        Catch ex As Exception

            Call err("Custom Report - Section Sub Fetch Data", ex, "", 0)

        End Try
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub
    Private Sub Setup_Custom_Sub()

        ' The flag is set before the Try, so setup is not attempted again even if it fails
        ' partway.
        If Dont_Activate_build = -1 Then Exit Sub
        Dont_Activate_build = -1

        Try


            Call Work_Sub_Report_Compensation()
            Me.PrintWidth = Custom_Section_Print_Width

            Me.Detail1.CanGrow = True
            Me.Detail1.CanShrink = True

            Setup_Objects()
            Setup_Header()

            ' The name column is hidden outside family mode when object 0 is marked for family
            ' format only.
            If Sub_Objects(Active_Sub, 0).Display_Only_in_Family_format = -1 AndAlso Format_Family_Mode = 0 Then
                Me.Objects2.Visible = False
            End If

            'set the height of the detail area
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            ' These height calculations run last, after the objects and header have been
            ' configured.
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

        Catch ex As Exception

            Call err("Custom Report - Setup Section Sub", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Both compensation values are cleared first. Sub_Report_Compensation then becomes the bottom
    ''' edge of object 0 when its status is -1; for example, Top 20 and Height 30 give 50.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()

        Custom_Report_Compansation = 0
        Sub_Report_Compensation = 0

        'Find the bottom object. - Faster
        If Sub_Objects(Active_Sub, 0).status = -1 Then Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height

    End Sub

    ''' <summary>
    ''' Header slots follow a fixed layout. Slots 0–4 are labels, 5–9 are frames, 10–14 are
    ''' horizontal lines and 15–24 are vertical lines, and control HeaderN always takes slot N-1.
    ''' </summary>
    Public Sub Setup_Header()

        Try

            If Sub_Objects(Active_Sub, 0).status = -1 Then

                ' Object heights are stored in pixels and converted to inches for the section
                ' height.
                Me.GroupHeader1.Height = CSng(PixelToInches(Sub_Objects(Active_Sub, 0).Height))

                '''''''''''STATUS AND POTENTIAL''''''''''''''''''''''''''''

                Me.GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow <> 0
                ' Can_Grow and Can_Shrink are numeric; any nonzero value counts as enabled.
                Me.GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink <> 0

            End If

            ''''''''''''''''''''''''''        '''''''''''''''''''''''''''''

            ''' Build the Labels'''

            '''''''''''''''''''''''''       ''''''''''''''''''''''''''''''
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)


            ''''''''''''''''''''''''''        '''''''''''''''''''''''''''''

            ''' Build the Frame Objects'''

            '''''''''''''''''''''''''       ''''''''''''''''''''''''''''''
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)


            ''''''''''''''''''''''''''        '''''''''''''''''''''''''''''

            ''' Build the Line Objects'''

            '''''''''''''''''''''''''       ''''''''''''''''''''''''''''''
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

            ''''''''''''''''''''''''''        '''''''''''''''''''''''''''''

            Setup_SectionSub_Header_Detail_Z_Order()


        Catch ex As Exception

            Call err("Custom Report - Section Sub Build Header", ex, "", 0)

        End Try
    End Sub


End Class
