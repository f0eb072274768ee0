' Builds a section report that prints one detail band per row of the shared Master_Table. Each
' band shows a teacher name, with pickup and student subreports beside it and an optional portrait
' subreport. ReportStart creates the subreports, runs the shared setup routines and sets
' Table_Switch entries from the pass flags, all before Setup_Class_Report_Data_Tables is called.
' FetchData then advances the pos cursor, skipping rows that fail the class-room tagging check,
' and Detail1_Format reads the row at pos. ReportEnd disposes the subreports that ReportStart
' created.
Imports GrapeCity.ActiveReports.Chart.Data
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Chart.Designer
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Chart

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class A_Teacher_Student_Report
    Inherits GrapeCity.ActiveReports.SectionReport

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
    Private WithEvents Teacher_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport_Portrait As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Student_Detail As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents PickupDetails As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Row cursor into Master_Table shared by FetchData and Detail1_Format; -1 means there is no
    ''' current row, both before the first fetch and after end of data.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Subreport instances are created in ReportStart and disposed in ReportEnd; the portrait one
    ''' stays Nothing unless pass20 is -1.
    ''' </summary>
    Dim Portrait_SubReport As Teachers_1_Portrait = Nothing
    Dim Pickup_SubReport As B_Teacher_Details = Nothing
    Dim Student_SubReport As C_Student_Control_For_Teacher = Nothing

    Public Sub New()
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(A_Teacher_Student_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Teacher_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport_Portrait = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Student_Detail = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PickupDetails = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        CType(Me.Teacher_Name, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Teacher_Name, Me.SubReport_Portrait, Me.Student_Detail, Me.PickupDetails, Me.Line1})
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
        'Teacher_Name
        '
        Me.Teacher_Name.CanShrink = True
        Me.Teacher_Name.Height = 0.1968504!
        Me.Teacher_Name.Left = 0!
        Me.Teacher_Name.Name = "Teacher_Name"
        Me.Teacher_Name.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Teacher_Name.Text = "Teacher"
        Me.Teacher_Name.Top = 0.03937008!
        Me.Teacher_Name.Width = 7.742126!
        '
        'SubReport_Portrait
        '
        Me.SubReport_Portrait.CloseBorder = False
        Me.SubReport_Portrait.Height = 0.1968504!
        Me.SubReport_Portrait.Left = 0.03937008!
        Me.SubReport_Portrait.Name = "SubReport_Portrait"
        Me.SubReport_Portrait.Report = Nothing
        Me.SubReport_Portrait.ReportName = "SubReport1"
        Me.SubReport_Portrait.Top = 0.2413386!
        Me.SubReport_Portrait.Visible = False
        Me.SubReport_Portrait.Width = 1.338583!
        '
        'Student_Detail
        '
        Me.Student_Detail.CloseBorder = False
        Me.Student_Detail.Height = 0.1968505!
        Me.Student_Detail.Left = 1.417323!
        Me.Student_Detail.Name = "Student_Detail"
        Me.Student_Detail.Report = Nothing
        Me.Student_Detail.ReportName = "Student Details"
        Me.Student_Detail.Top = 0.472441!
        Me.Student_Detail.Width = 6.377953!
        '
        'PickupDetails
        '
        Me.PickupDetails.CloseBorder = False
        Me.PickupDetails.Height = 0.1968505!
        Me.PickupDetails.Left = 1.417323!
        Me.PickupDetails.Name = "PickupDetails"
        Me.PickupDetails.Report = Nothing
        Me.PickupDetails.ReportName = "pickup Details"
        Me.PickupDetails.Top = 0.2413386!
        Me.PickupDetails.Width = 6.377953!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7086615!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0.7086615!
        Me.Line1.Y2 = 0.7086615!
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
        Me.Title.Left = 0!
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
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Teacher / Student Report"
        Me.Report_Name.Top = 0!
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
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0!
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
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.047245!
        '
        'A_Teacher_Student_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-siz" &
                    "e: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "H" &
                    "eading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Teacher_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Errors are ignored so that a failed disposal, or a subreport left Nothing, does not stop
        ' the remaining subreports from being disposed.
        On Error Resume Next
        ' Same condition as in ReportStart, so the portrait subreport is disposed only when it was
        ' created.
        If pass20 = -1 Then
            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing
        End If


        Pickup_SubReport.Document.Dispose()
        Pickup_SubReport.Dispose()
        Pickup_SubReport = Nothing

        Student_SubReport.Document.Dispose()
        Student_SubReport.Dispose()
        Student_SubReport = Nothing
    End Sub
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Subreports are created fresh on each run and attached to their controls here, so
        ' ReportEnd can dispose them. SubReport_Portrait is hidden in the designer and is shown
        ' only when the portrait branch runs.
        Pickup_SubReport = New B_Teacher_Details
        PickupDetails.Report = Pickup_SubReport

        If pass20 = -1 Then
            Portrait_SubReport = New Teachers_1_Portrait
            SubReport_Portrait.Report = Portrait_SubReport
            SubReport_Portrait.Visible = True
        End If

        Student_SubReport = New C_Student_Control_For_Teacher
        Student_Detail.Report = Student_SubReport


        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Call Setup_Report_Data_Tables()


        ' Filter type 0 appends Sign_Class_Name to the heading; for example, class Blue gives
        ' "Teacher / Student Report - 'Blue'".
        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Teacher / Student Report - '" & Sign_Class_Name & "'"
        End If

        If pass15 = -1 Or pass14 = -1 Then
            'load in any sms or email lists
            Call DB_Family_View_Single3.OpenSV3("Tbl_Sign_Teacher")

            Call DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")
        End If

        ' Each flag only turns Table_Switch entries on and nothing here turns one off, so
        ' overlapping flags such as pass18 and pass25 just set the same entries again.
        If pass12 = -1 Then
            Table_Switch(3) = -1  ' staff 
            Table_Switch(4) = -1  ' phone and email
        End If

        If pass13 = -1 Then
            Table_Switch(3) = -1  ' Staff linking fields
        End If

        If pass21 = -1 Then
            Table_Switch(16) = -1  ' all documents
        End If

        If pass11 = -1 Then
            Table_Switch(17) = -1  ' tellmemore
            Table_Switch(5) = -1  ' emergency - but it also includes schedule
        End If

        If pass18 = -1 Then
            Table_Switch(2) = -1 ' filter using class rooms
        End If

        If pass27 = -1 Or pass28 = -1 Or pass29 = -1 Or pass30 = -1 Then
            Table_Switch(1) = -1
            Table_Switch(2) = -1
        End If

        If pass29 = -1 Then
            Table_Switch(3) = -1  ' staff
            Table_Switch(21) = -1  ' mindee report for speech clap

        End If
        If pass32 = -1 Then
            Table_Switch(5) = -1  ' emergency
            Table_Switch(6) = -1  ' moving contract
            Table_Switch(7) = -1  ' private contract

        End If
        If pass25 = -1 Or pass18 = -1 Then
            Table_Switch(1) = -1  'Room History
            Table_Switch(2) = -1  ' Student History
        End If

        If pass31 = -1 Then
            Table_Switch(21) = -1  ' minder report

            Table_Switch(1) = -1  ' Room History

            Table_Switch(3) = -1  ' staff
            Table_Switch(4) = -1  ' phone and email
        End If

        If pass33 = -1 Or pass26 = -1 Then
            Table_Switch(0) = -1  'study timetable
            Table_Switch(1) = -1  'Room History
        End If
        If pass35 = -1 Then
            Table_Switch(22) = -1 ' break timetable
        End If

        ' These three entries are set on every run regardless of the flags, and all switch changes
        ' happen before Setup_Class_Report_Data_Tables is called.
        Table_Switch(13) = -1  ' teacher room constraints
        Table_Switch(14) = -1  ' room type constraints
        Table_Switch(20) = -1  ' room constraints
        Call Setup_Class_Report_Data_Tables()


        If pass32 = -1 Or pass11 = -1 Then
            Call Load_Report_Class_List()
        End If

        ' Lets a detail band split across pages instead of being moved whole to the next page.
        Detail1.KeepTogether = False

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

Next_One:
        ' Example with three rows: fetches see pos 0, 1 and 2, then pos 3 exceeds the last index 2
        ' and EOF is signalled.
        pos = pos + 1 ' increment position counter 

        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True ' signal the end of assigning data to the report
            ' Resetting to -1 lets a later run start again at row 0; Detail1_Format also treats -1
            ' as "no row" and skips formatting.
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If
        'For class rooms which have been selected then check they are tagged to this child
        If Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("Teacher_Id")))) = 0 Then GoTo Next_One
        ' Set only for rows that pass the tagging check; for example, Class_ID 7 gives
        ' "Class_id=7".
        Teacher_class_filter = "Class_id=" & Master_Table.Rows(pos).Item("Class_ID")


    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' The page number text is filled by the shared helper each time the footer is formatted.
        Call Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim Main_label As String
        Dim Title_Name As String

        Teacher_Name.Text = ""
        Main_label = ""
        Title_Name = ""

        ' After end of data pos is -1, so no row is read and the name stays blank.
        If pos = -1 Then Exit Sub

        progress_bar = progress_bar + 1

        Dim Teacher_Id As Integer = Master_Table.Rows(pos).Item("Teacher_Id")
        Dim Person_Id As Integer = Master_Table.Rows(pos).Item("Person_Id")

        If pass18 = -1 Then
            Call Teacher_Details_Report_title(pos, Title_Name)
        End If
        ' Title_Name is joined to Name with no separator; for example, Surname Smith, an empty
        ' title and Name Ann give "Smith Ann".
        Dim Main_Name As String = Master_Table.Rows(pos).Item("Surname") & " " & Title_Name & Master_Table.Rows(pos).Item("Name")

        ' The class prefix appears only for filter type 1 outside class manager mode, giving for
        ' example "Blue \ Smith Ann".
        If Sign_Class_Filter_Type = 1 And Class_Manager_Report_Mode = 0 Then
            Main_label = Master_Table.Rows(pos).Item("Class_Name") & " \ "
        End If

        Teacher_Name.Text = Main_label + Main_Name

        ' Publishes the current row index in a shared variable for code outside this class.
        Class_Room_Report_Position = pos

        Student_Detail.Visible = True

    End Sub


End Class
