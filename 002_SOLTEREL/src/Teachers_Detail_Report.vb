' Builds an unbound ActiveReports teacher listing driven by global option flags, where -1 means an
' option is on. ReportStart attaches a details subreport and, when pass19 is on, a portrait
' subreport, then sets up the header, footer, data tables and Table_Switch entries. FetchData
' walks Master_Table row by row, skipping teachers that the class tagging filter rejects.
' Detail1_Format turns the current row into one line of text and decides whether the details
' subreport shows. The row index pos is the state that FetchData and Detail1_Format share, and
' ReportEnd releases the subreports created at start.
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Teachers_Detail_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Index into Master_Table of the current row; -1 means there is no current row, so the first
    ''' FetchData moves to row 0 and Detail1_Format writes nothing while it is -1.
    ''' </summary>
    Dim pos As Integer = -1   'Variable To Store Find Next Record Array Position
    ''' <summary>
    ''' Created in ReportStart only when pass19 is -1, so otherwise it stays Nothing, and ReportEnd
    ''' checks the same flag before releasing it.
    ''' </summary>
    Dim Portrait_SubReport As Teachers_1_Portrait = Nothing
    ''' <summary>
    ''' Always created in ReportStart and released in ReportEnd.
    ''' </summary>
    Dim Details_SubReport As Teachers_1_Details = Nothing

    ''' <summary>
    ''' Builds the layout only; both SubReport controls have no report until ReportStart assigns
    ''' one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Teachers_Detail_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Class_Student = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport_Portrait = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport_Detail = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Class_Student, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Class_Student, Me.SubReport_Portrait, Me.SubReport_Detail})
        Me.Detail1.Height = 2.559056!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.2362205!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 2.283465!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'Class_Student
        '
        Me.Class_Student.CanShrink = True
        Me.Class_Student.Height = 0.1979167!
        Me.Class_Student.Left = 0.0!
        Me.Class_Student.Name = "Class_Student"
        Me.Class_Student.Style = "font-size: 9.75pt"
        Me.Class_Student.Text = "Class_Teacher"
        Me.Class_Student.Top = 0.03937008!
        Me.Class_Student.Width = 7.742126!
        '
        'SubReport_Portrait
        '
        Me.SubReport_Portrait.CloseBorder = False
        Me.SubReport_Portrait.Height = 0.1968504!
        Me.SubReport_Portrait.Left = 0.03937008!
        Me.SubReport_Portrait.Name = "SubReport_Portrait"
        Me.SubReport_Portrait.Report = Nothing
        Me.SubReport_Portrait.ReportName = "SubReport1"
        Me.SubReport_Portrait.Top = 0.2401575!
        Me.SubReport_Portrait.Visible = False
        Me.SubReport_Portrait.Width = 1.338583!
        '
        'SubReport_Detail
        '
        Me.SubReport_Detail.CloseBorder = False
        Me.SubReport_Detail.Height = 0.1968505!
        Me.SubReport_Detail.Left = 1.417323!
        Me.SubReport_Detail.Name = "SubReport_Detail"
        Me.SubReport_Detail.Report = Nothing
        Me.SubReport_Detail.ReportName = "SubReport1"
        Me.SubReport_Detail.Top = 0.2401575!
        Me.SubReport_Detail.Width = 6.324803!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 0.7187501!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.062993!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Teachers Report"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 6.062993!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.161418!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0.0!
        Me.Header_line.Left = 0.0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0.0!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.161024!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0.0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0.0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.047245!
        '
        'Teachers_Detail_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
                    "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" & _
                    "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Class_Student, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the section Format and BeforePrint
    ''' handlers.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Class_Student As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport_Portrait As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport_Detail As GrapeCity.ActiveReports.SectionReportModel.SubReport

    ''' <summary>
    ''' On Error Resume Next lets the remaining release steps run even if one of them raises, for
    ''' example when a subreport reference is Nothing.
    ''' </summary>
    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        'Release objects from memory.
        On Error Resume Next
        If pass19 = -1 Then
            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing
        End If

        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing
    End Sub

    ''' <summary>
    ''' Order matters here: the subreports are attached before Setup_Report, and every Table_Switch
    ''' entry is set before Setup_Class_Report_Data_Tables runs. This routine only ever sets
    ''' switches to True and never clears them.
    ''' </summary>
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'This Report's Starter Routines

        If pass19 = -1 Then  'Include_Portrait = True
            ' The portrait subreport is hidden in the designer layout and is shown only here, when
            ' pass19 is -1.
            Portrait_SubReport = New Teachers_1_Portrait
            SubReport_Portrait.Report = Portrait_SubReport
            SubReport_Portrait.Visible = True
        End If

        Details_SubReport = New Teachers_1_Details
        SubReport_Detail.Report = Details_SubReport

        '++++++++++++++++++++++++++++++++++ Set Up Import Properties For Report Forms ++++++++++++++++++++++++++++++++++++
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        '++++++++++++++++++++++++++++++++++ Initialise Specific Reports ++++++++++++++++++++++++++++++++++++
        Setup_Report_Data_Tables()  'Define Report Database

        ' With filter type 0 the class name goes into the title; with type 1 and report mode 0,
        ' Detail1_Format puts it on each row instead.
        If Sign_Class_Filter_Type = 0 Then   'Report Title Selection
            Report_Name.Text = "Teachers Report - '" & Sign_Class_Name & "'"
        End If


        'Open Sequential Files 
        If pass3 = -1 Or pass4 = -1 Then
            ' Opened when pass3 or pass4 is on; these are the same flags that, along with pass14,
            ' make Detail1_Format fetch contact details.
            Call DB_Family_View_Single3.OpenSV3("Tbl_Sign_Teacher")
            Call DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")
        End If

        'Include_Grouping 
        If pass11 = -1 Then  'Include_Class_Assesment = True
            Table_Switch(16) = True
        End If

        'Include_Health
        If pass13 = -1 Then  'Include_Class_Signing = True
            ' pass13 and pass14 both switch on entry 3, so either flag alone enables it.
            Table_Switch(3) = True
            Table_Switch(4) = True
        End If

        If pass14 = -1 Then  'Include_Class_Teacher = True
            Table_Switch(3) = True
        End If

        'Class_IEP 
        If pass27 = -1 Then  'Include_Class_IEP = True
            Table_Switch(2) = True
        End If

        'Individual_Task
        If Class_Manager_Report_Mode = 1 Then
            ' Task tables are switched on only in report mode 1; the same mode and flag gate
            ' Load_Report_Class_List below.
            If pass15 = -1 Then  'Include_Task = True
                Table_Switch(5) = True
                Table_Switch(17) = True
            End If
        End If

        'Weekly_Function
        If pass10 = -1 Then
            Table_Switch(13) = True
            Table_Switch(14) = True
            Table_Switch(20) = True
        End If


        Call Setup_Class_Report_Data_Tables()  'Define Report Database


        If Class_Manager_Report_Mode = 1 Then
            If pass15 = -1 Then  'Include_Task = True
                Call Load_Report_Class_List()
            End If
        End If

        '++++ Set Group Controls on collapse options +++++++++++++

        Me.Detail1.KeepTogether = False
    End Sub

    ''' <summary>
    ''' Advances pos until Class_Room_Tagging_filter_find returns non-zero for the row's Teacher_Id,
    ''' or until the table runs out. Example with three rows where only rows 0 and 2 pass: the first
    ''' call stops at 0, the second skips 1 and stops at 2, and the third reaches 3, sets EOF and
    ''' resets pos to -1 so a rerun starts from the top. An empty table gives EOF on the first call.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Do
            pos = pos + 1                                          'Count Next Record Position
            If pos > Master_Table.Rows.Count - 1 Then              'Next Record Position = >= Total Number of Records?
                eArgs.EOF = True                               'Yes, Then Finish
                pos = -1                                            'Reset Pos To Start Of File
                Exit Sub
            Else
                eArgs.EOF = False
            End If
        Loop Until Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Teacher_Id"))) <> 0
        ' Reached only when a row was found, so the filter always comes from that row's Class_ID.
        Teacher_class_filter = "Class_id=" & Master_Table.Rows(pos)("Class_ID")     'Set Class Filter For this Teacher

    End Sub

    ''' <summary>
    ''' Fills in the page number text each time the page footer is formatted.
    ''' </summary>
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++ SHOW STUDENT DETAILS REPORT '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    Private Sub Detail1_Format(ByVal sender As Object, e As EventArgs) Handles Detail1.Format

        Dim Student_String As String
        Dim class_Teacher_String As String = ""
        Dim contact_String As String = ""
        Dim title_String As String = ""
        ' Cleared first so that a Format pass with no current row (pos = -1) prints an empty line
        ' rather than the previous teacher.
        Class_Student.Text = ""

        If pos <> -1 Then  ' Check For EOF
            '+++++++++++++++++++++++++++++++ Exit If End Of File Found ++++++++++++++++++++++++++++++++++++
            '++++++++++++++++++++++++++++++ Progress Bar ++++++++++++++++++++++++++++++++++++
            Progress_bar += 1


            ' title_String stays empty unless pass27 is on, which gives "Surname Name" with a
            ' single space; any title text goes between the surname and the name.
            If pass27 = -1 Then  'Include_Class_IEP = True
                Call Teacher_Details_Report_title(pos, title_String)
            End If

            '+++++++++++++++++++++++++++ Students Name ++++++++++++++++++++++++++++++++++++
            Student_String = Master_Table.Rows(pos)("Surname") & " " & title_String & Master_Table.Rows(pos)("Name")

            '+++++++++++++++++++++++++++++++++++++ Catagory Title ++++++++++++++++++++++++++++++++
            '++++++++++++++ Single Title Row +++++
            If Sign_Class_Filter_Type = 1 And Class_Manager_Report_Mode = 0 Then
                ' The trailing " \ " separates the class name from the teacher's name, as in
                ' "ClassName \ Surname Name".
                class_Teacher_String = Master_Table.Rows(pos)("Class_Name") & " \ "
            End If

            If pass3 = -1 Or pass4 = -1 Or pass14 = -1 Then     ' include_Teacher = True Then
                ' The contact text is appended directly after the name, with no separator added
                ' here.
                contact_String = Teacher_Details_Report_Contact_Details(pos)
            End If


            '++++++++++++++++++++++++++++++++++++ Display Results on Screen +++++++++++++++++++++++++++++++++++++++
            Class_Student.Text = class_Teacher_String & Student_String & contact_String

            '++++++++++++++++++++++++++++++ Setup Class Report SubReport Parameters +++++++++++++++++
            Class_Room_Report_Position = pos   'Set Class Record Position

            ' The details subreport shows only when at least one of these five flags is on.
            ' Visibility is set again for every row because the same control renders for each
            ' teacher, and Class_Room_Report_Position has just been set to this row for other code
            ' to read.
            If pass10 = -1 Or pass11 = -1 Or pass12 = -1 Or pass13 = -1 Or pass15 = -1 Then
                SubReport_Detail.Visible = True
            Else
                SubReport_Detail.Visible = False
            End If
        End If
    End Sub

End Class
