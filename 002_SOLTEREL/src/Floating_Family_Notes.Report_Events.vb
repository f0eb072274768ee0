' Builds and fills a one-record custom notes section report. At report start it lays itself out
' once from the Sub_Section_Objects settings and shared globals. On each detail format it loads
' the general and visit notes from RTF .fll files under Nbpath. It shows the nested subreport only
' when some person's .fll file exists. ReportStart calls Setup_Custom_Sub, which attaches the
' nested report, sets the compensation and print width, and places objects and header before
' section heights are measured. FetchData yields a single detail row, so Detail1_Format runs once
' per run, and every flag here uses -1 for on, the Visual Basic value of True.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports

Partial Public Class Floating_Family_Notes
    Inherits GrapeCity.ActiveReports.SectionReport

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
    ''' Holds the nested report that Setup_Custom_Sub creates once; its visibility is decided on
    ''' each detail format by whether any person's .fll file exists.
    ''' </summary>
    Private WithEvents SubSubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' Objects2 and Objects3 receive the RTF of the general and visit files, and their Text then
    ''' supplies the plain copies shown in General_Plain and visit_plain.
    ''' </summary>
    Private WithEvents Objects2 As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Objects3 As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents General_Plain As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents visit_plain As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Try
            Dim path As String
            Dim section_done As Integer
            ' Sub_Section_Objects(1) switches the general note on or off; when it is off or its
            ' file is missing, General_Plain is hidden, so the empty-section test further down
            ' treats it as absent.
            If Sub_Section_Objects(1).status = -1 Then
                ' The name is G, then the surname id, then .fll; for example, id 42 gives Nbpath
                ' followed by G42.fll. No separator is added, so Nbpath must already end in one.
                path = Nbpath + "G" & Report_surname_id & ".fll"
                If System.IO.File.Exists(path) Then
                    ' If the file disappears after the Exists check, FileMode.Open throws. The
                    ' Catch then reports it through err, and every later step in this handler is
                    ' skipped.
                    Using pFileStream As New System.IO.FileStream(path, System.IO.FileMode.Open)
                        Objects2.Load(pFileStream, GrapeCity.ActiveReports.SectionReportModel.RichTextType.Rtf)
                    End Using
                    General_Plain.Text = Objects2.Text
                    General_Plain.Visible = True
                Else
                    General_Plain.Visible = False
                End If
            Else
                General_Plain.Visible = False
            End If


            ' Same pattern as the general note, driven by Sub_Section_Objects(2) and using a V
            ' prefix.
            If Sub_Section_Objects(2).status = -1 Then
                path = Nbpath + "V" & Report_surname_id & ".fll"
                If System.IO.File.Exists(path) Then
                    Using pFileStream As New System.IO.FileStream(path, System.IO.FileMode.Open)
                        Objects3.Load(pFileStream, GrapeCity.ActiveReports.SectionReportModel.RichTextType.Rtf)
                    End Using
                    visit_plain.Text = Objects3.Text
                    visit_plain.Visible = True
                Else
                    visit_plain.Visible = False
                End If
            Else
                visit_plain.Visible = False
            End If


            '**************************************************************************************
            ' SUB SUB FLOATING DETAILS
            '**************************************************************************************
            section_done = 0
            ' This only tests whether a file exists. The loop stops at the first person whose file
            ' is present, and an empty id array gives UBound -1, so the loop never runs. With
            ' setting 3 off, section_done stays 0 and the subreport is hidden.
            If Sub_Section_Objects(3).status = -1 Then
                For x1 As Integer = 0 To UBound(Report_person_id)
                    ' Person files carry no letter prefix, unlike the G and V files above.
                    path = Nbpath & Report_person_id(x1) & ".fll"
                    If System.IO.File.Exists(path) Then
                        section_done = -1
                        Exit For
                    End If
                Next
            End If

            If section_done = -1 Then
                SubSubFloating.Visible = True
            Else
                SubSubFloating.Visible = False
            End If

            '******************************
            ' make entire section disappear 
            '********************************
            If General_Plain.Visible = False And visit_plain.Visible = False And SubSubFloating.Visible = False Then
                ' The whole section is collapsed only when all three parts are hidden and setting
                ' 16 asks for sections to appear only when they have data.
                If Custom.Subs_Activate_only_if_data(16) = -1 Then
                    Make_All_Objects_Invisible(CType(Me, SectionReport)) 'hide everything
                End If
            End If
        Catch ex As Exception
            err("Custom Report - Floating Sub Format", ex, "", 0)
        End Try
    End Sub

    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' This gives exactly one record per run. With pos at -1, the first call makes it 0 and
        ' returns a row. The second call makes it 1, ends the data and resets pos to -1, so the
        ' next run behaves the same.
        pos = pos + 1
        ' When Custom_Floating_Deactive_Sub is -1, the first call already ends the data, so no
        ' detail row is produced.
        If pos > 0 Or Custom_Floating_Deactive_Sub = -1 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd


    End Sub

    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()
        ' The guard makes the build run only once; later ReportStart events exit here until
        ' Dont_Activate_build is cleared.
        If Dont_Activate_build = -1 Then Exit Sub
        Dont_Activate_build = -1

        Try
            ' The nested report is created and attached only on first activation; after that, the
            ' existing FloatingSubSubReport is reused.
            If Sub_activated = 0 Then
                Sub_activated = -1
                FloatingSubSubReport = New Custom_Family_NoteBook_sub
                SubSubFloating.Report = FloatingSubSubReport
            End If
            Work_Sub_Report_Compensation()

            ' The print width is object 103's pixel width converted to inches.
            PrintWidth = PixelToInches(Objects(103).width)

            Detail1.CanGrow = True
            Detail1.CanShrink = True

            ' Objects and the header must be placed before the height routines run, because those
            ' routines measure the detail and group header areas as configured.
            Setup_Objects()
            Setup_Header()
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Find_Height_Of_Section_Group_Header_Area(Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Floating Sub", ex, "", 0)
        End Try
    End Sub

    Public Sub Work_Sub_Report_Compensation()
        'Set the report_compenstaion field that shifts all other objects down or up to make room for the sub.
        Custom_Report_Compansation = 0.0 'reset
        ' Sub_Report_Compensation is assigned only when the header object is active. It becomes
        ' that object's bottom edge, for example Top 20 plus Height 30 gives 50. Otherwise it
        ' keeps whatever value it already had.
        If Sub_Section_Objects(0).status = -1 Then
            Sub_Report_Compensation = Sub_Section_Objects(0).Top + Sub_Section_Objects(0).Height 'work out the compensation needed
        End If
    End Sub

    Public Sub Setup_Header()
        Try

            ' The group header takes its height, converted from pixels, and its grow and shrink
            ' behaviour from object 0, but only when that object is active.
            If Sub_Section_Objects(0).status = -1 Then
                GroupHeader1.Height = PixelToInches(Sub_Section_Objects(0).Height)
                GroupHeader1.CanGrow = Sub_Section_Objects(0).Can_Grow
                GroupHeader1.CanShrink = Sub_Section_Objects(0).Can_Shrink
            End If

            ' Each call passes the control together with its fixed index into the floating header
            ' settings, so a control can be moved between index slots only by changing these
            ' pairs.
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header1, 0)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header2, 1)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header3, 2)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header4, 3)
            Custom_Floating_Sub.Setup_Floating_Header_Label_Objects(Header5, 4)

            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header6, 5)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header7, 6)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header8, 7)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header9, 8)
            Custom_Floating_Sub.Setup_Floating_Header_Frame_Objects(Header10, 9)

            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header11, 10)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header12, 11)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header13, 12)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header14, 13)
            Custom_Floating_Sub.Setup_Floating_Header_Horizontal_Line_Objects(Header15, 14)

            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header16, 15)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header17, 16)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header18, 17)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header19, 18)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header20, 19)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header21, 20)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header22, 21)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header23, 22)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header24, 23)
            Custom_Floating_Sub.Setup_Floating_Header_Vertical_Line_Objects(Header25, 24)
            ' Called after every header control has been configured, so the z-order is applied to
            ' their final state.
            Setup_floating_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Floating Sub Build Header", ex, "", 0)
        End Try
    End Sub

End Class
