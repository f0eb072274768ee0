' Defines a section report that prints a family notebook block: a configurable header plus three
' optional parts (a general note, a visit note and a floating subreport) whose layout is read from
' Sub_Objects for the current Active_Sub. ReportStart runs Setup_Custom_Sub, which attaches the
' subreport once, sizes the report and lays out the detail and header controls before any rows are
' formatted. FetchData then supplies a single detail row, and Detail1_Format loads the RTF note
' files found under Nbpath and shows only the parts that have data. When nothing has data and the
' report is set to appear only with data, every object is hidden.
Partial Public Class Section_Family_Notebook
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Header4 and Header5 are header labels configured from Sub_Objects slots 3 and 4 in
    ''' Setup_Header.
    ''' </summary>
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
    ''' <summary>
    ''' Objects26 to Objects30 and Objects56 to Objects60 are declared for the designer, but none of
    ''' the handlers here read or set them.
    ''' </summary>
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
    ''' Objects2 and Objects3 receive the general and visit RTF files; their plain text is copied
    ''' into General_Plain and visit_plain, and the plain boxes' visibility is what decides whether
    ''' each part shows.
    ''' </summary>
    Private WithEvents Objects2 As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Objects3 As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Container for the floating subreport; Setup_Custom_Sub assigns its report, and
    ''' Detail1_Format shows it only when a person file exists.
    ''' </summary>
    Private WithEvents SubSubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents General_Plain As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents visit_plain As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Each of the three optional parts is turned on by its own Sub_Objects slot (1, 2, 3) and
    ''' shown only if its file is found, so a slot that is enabled but has no file still hides its
    ''' part.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Try
            Dim fn As String
            Dim tmp_flag As Integer

            If Sub_Objects(Active_Sub, 1).status = True Then
                ' The general note file name is Nbpath + "G" + Report_surname_id + ".fll", so one
                ' file is shared by the whole surname.
                fn = Nbpath & "G" & Report_surname_id & ".fll"
                If System.IO.File.Exists(fn) Then
                    Dim fs As System.IO.FileStream
                    ' The stream is opened and disposed around the load, so the file is not held
                    ' open between formats; if Load throws, the Catch below runs before Dispose is
                    ' reached.
                    fs = New System.IO.FileStream(fn, System.IO.FileMode.Open)
                    Objects2.Load(fs, GrapeCity.ActiveReports.SectionReportModel.RichTextType.RTF)
                    fs.Dispose()
                    ' Copies the RTF's plain text into the visible box, so only text (no
                    ' formatting) is printed.
                    General_Plain.Text = Objects2.Text
                    General_Plain.Visible = True
                Else
                    General_Plain.Visible = False
                End If
            Else
                General_Plain.Visible = False
            End If

            If Sub_Objects(Active_Sub, 2).status = True Then
                ' The visit note follows the same pattern with a "V" prefix and is loaded into
                ' Objects3.
                fn = Nbpath & "V" & Report_surname_id & ".fll"
                If System.IO.File.Exists(fn) Then
                    Dim fs As System.IO.FileStream
                    fs = New System.IO.FileStream(fn, System.IO.FileMode.Open)
                    Objects3.Load(fs, GrapeCity.ActiveReports.SectionReportModel.RichTextType.RTF)
                    fs.Dispose()
                    visit_plain.Text = Objects3.Text
                    visit_plain.Visible = True
                Else
                    visit_plain.Visible = False
                End If
            Else
                visit_plain.Visible = False
            End If

            tmp_flag = 0
            If Sub_Objects(Active_Sub, 3).status = True Then
                ' Checks each id in Report_person_id and stops at the first one with an existing
                ' file; one file is enough to show the subreport.
                For i = 0 To UBound(Report_person_id)
                    fn = Nbpath & Report_person_id(i) & ".fll"
                    If System.IO.File.Exists(fn) Then
                        ' tmp_flag is an Integer, so True is stored as -1, and the later
                        ' comparison with True matches it.
                        tmp_flag = True
                        Exit For
                    End If
                Next
            End If

            If tmp_flag = True Then
                SubSubFloating.Visible = True
            Else
                SubSubFloating.Visible = False
            End If

            ' Reads the visibility values set above, so this test has to stay after all three
            ' parts have been decided.
            If General_Plain.Visible = False And visit_plain.Visible = False And SubSubFloating.Visible = False Then
                ' Hides the whole section only when the setting at index 16 asks for output only
                ' when there is data.
                If Custom.Subs_Activate_only_if_data(16) = True Then

                    Make_All_Objects_Invisible(Me)

                End If
            End If

        Catch ex As Exception
            ' Any error during formatting is passed to err with a label that identifies this
            ' handler.
            err("Custom Report - Floating Sub Format", ex, "", 0)
        End Try

    End Sub

    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Gives exactly one detail row per run: from pos = -1 the first call makes it 0, so EOF is
        ' False; the next call makes it 1, so EOF is True and pos goes back to -1 for the next
        ' run.
        pos = pos + 1

        ' If the section is deactivated, EOF is True on the first call, so no detail row is
        ' produced.
        If pos > 0 Or Custom_Section_Deactive_Family_NoteBook = True Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Everything has to be laid out at ReportStart, before FetchData and Detail1_Format run.
        Setup_Custom_Sub()
    End Sub


    Private Sub Setup_Custom_Sub()
        Try
            ' Sub_activated acts as a run-once guard: the subreport is created and attached only
            ' while it is 0, and then it is set to -1.
            If Sub_activated = 0 Then
                Sub_activated = -1
                FloatingSubSubReport = New Section_Family_NoteBook_sub
                SubSubFloating.Report = FloatingSubSubReport
            End If

            ' Order matters here: compensation and width come first, then objects and header are
            ' set up, and only after that are the detail and group header heights measured from
            ' the configured controls.
            Work_Sub_Report_Compensation()
            Me.PrintWidth = Custom_Section_Print_Width
            Detail1.CanGrow = True
            Detail1.CanShrink = True
            Setup_Objects()
            Setup_Header()
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub

    Public Sub Work_Sub_Report_Compensation()

        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = True Then

            ' The compensation is the bottom edge of the header in slot 0, for example Top 10 plus
            ' Height 40 gives 50; it is only set when that slot is active.
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If
    End Sub

    Public Sub Setup_Header()
        Try
            If Sub_Objects(Active_Sub, 0).status = True Then
                ' Slot 0 stores its height in pixels, and PixelToInches converts it for the
                ' section height in inches.
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If
            ' Slots 0 to 4 map to Header1 to Header5 as labels, 5 to 9 as frames, 10 to 14 as
            ' horizontal lines and 15 to 24 as vertical lines; each control must be passed with
            ' the slot number that matches its kind.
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

            ' Z-order is applied after every header object has been configured.
            Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub

End Class
