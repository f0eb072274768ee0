<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assets_4_Column_Portrait
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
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
    Private WithEvents F_Asset As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column1_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column2_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column3_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine5 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Column4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents CrossSectionLine6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Column4_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Public Sub New()
        MyBase.New()
        ' This call is required by the report designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Report overrides dispose to clean up the component list. 
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Assets_4_Column_Portrait))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_Asset = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Column2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Column3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Column1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Column4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Column1_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Column2_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Column3_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Column4_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_Asset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column1_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column2_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column3_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column4_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.F_Asset, Me.Column2, Me.Column3, Me.Column1, Me.Column4})
        Me.Detail1.Height = 0.2402393!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.4330709!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 1.141732!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'F_Asset
        '
        Me.F_Asset.CanShrink = True
        Me.F_Asset.Height = 0.1968504!
        Me.F_Asset.Left = 0.07874016!
        Me.F_Asset.Name = "F_Asset"
        Me.F_Asset.Style = "font-size: 9.75pt"
        Me.F_Asset.Text = Nothing
        Me.F_Asset.Top = 0.002362207!
        Me.F_Asset.Width = 1.889764!
        '
        'Column2
        '
        Me.Column2.CanShrink = True
        Me.Column2.Height = 0.1968504!
        Me.Column2.Left = 3.486614!
        Me.Column2.Name = "Column2"
        Me.Column2.Style = "font-size: 9.75pt"
        Me.Column2.Text = Nothing
        Me.Column2.Top = 0!
        Me.Column2.Width = 1.338583!
        '
        'Column3
        '
        Me.Column3.CanShrink = True
        Me.Column3.Height = 0.1968504!
        Me.Column3.Left = 4.92126!
        Me.Column3.Name = "Column3"
        Me.Column3.Style = "font-size: 9.75pt"
        Me.Column3.Text = Nothing
        Me.Column3.Top = 0!
        Me.Column3.Width = 1.338582!
        '
        'Column1
        '
        Me.Column1.CanShrink = True
        Me.Column1.Height = 0.1968504!
        Me.Column1.Left = 2.047244!
        Me.Column1.Name = "Column1"
        Me.Column1.Style = "font-size: 9.75pt"
        Me.Column1.Text = Nothing
        Me.Column1.Top = 0!
        Me.Column1.Width = 1.338583!
        '
        'Column4
        '
        Me.Column4.CanShrink = True
        Me.Column4.Height = 0.1968504!
        Me.Column4.Left = 6.344489!
        Me.Column4.Name = "Column4"
        Me.Column4.Style = "font-size: 9.75pt"
        Me.Column4.Text = Nothing
        Me.Column4.Top = 0!
        Me.Column4.Width = 1.338583!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo})
        Me.ReportHeader1.Height = 0.6145834!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.03937008!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 5.944882!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.03937008!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Assets Column Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 5.944882!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.102363!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0.03937008!
        Me.Header_line.LineWeight = 2.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0!
        Me.Header_line.Width = 7.716536!
        Me.Header_line.X1 = 0.03937008!
        Me.Header_line.X2 = 7.755906!
        Me.Header_line.Y1 = 0!
        Me.Header_line.Y2 = 0!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Column1_label, Me.Column2_label, Me.Column3_label, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.Column4_label, Me.Line1, Me.Header_line})
        Me.PageHeader1.Height = 0.2604167!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label1.Text = "Asset"
        Me.Label1.Top = 0!
        Me.Label1.Width = 1.929134!
        '
        'Column1_label
        '
        Me.Column1_label.Height = 0.1968504!
        Me.Column1_label.HyperLink = Nothing
        Me.Column1_label.Left = 2.047244!
        Me.Column1_label.Name = "Column1_label"
        Me.Column1_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column1_label.Text = "Column1"
        Me.Column1_label.Top = 0!
        Me.Column1_label.Width = 1.338582!
        '
        'Column2_label
        '
        Me.Column2_label.Height = 0.1968504!
        Me.Column2_label.HyperLink = Nothing
        Me.Column2_label.Left = 3.486614!
        Me.Column2_label.Name = "Column2_label"
        Me.Column2_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column2_label.Text = "Column2"
        Me.Column2_label.Top = 0!
        Me.Column2_label.Width = 1.338583!
        '
        'Column3_label
        '
        Me.Column3_label.Height = 0.1968504!
        Me.Column3_label.HyperLink = Nothing
        Me.Column3_label.Left = 4.92126!
        Me.Column3_label.Name = "Column3_label"
        Me.Column3_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column3_label.Text = "Column3"
        Me.Column3_label.Top = 0!
        Me.Column3_label.Width = 1.338583!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0!
        Me.CrossSectionLine1.Left = 6.299213!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0!
        Me.CrossSectionLine2.Left = 4.88189!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0!
        Me.CrossSectionLine3.Left = 2.007874!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 2.980232E-08!
        Me.CrossSectionLine4.Left = 0.03937008!
        Me.CrossSectionLine4.LineWeight = 2.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0!
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0!
        Me.CrossSectionLine5.Left = 7.755906!
        Me.CrossSectionLine5.LineWeight = 2.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 0!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0!
        Me.CrossSectionLine6.Left = 3.425197!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0!
        '
        'Column4_label
        '
        Me.Column4_label.Height = 0.1968504!
        Me.Column4_label.HyperLink = Nothing
        Me.Column4_label.Left = 6.344489!
        Me.Column4_label.Name = "Column4_label"
        Me.Column4_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column4_label.Text = "Column4"
        Me.Column4_label.Top = 0!
        Me.Column4_label.Width = 1.338583!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.03937008!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1968504!
        Me.Line1.Width = 7.716536!
        Me.Line1.X1 = 0.03937008!
        Me.Line1.X2 = 7.755906!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1968504!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.34375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.165355!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.07755906!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0.03937006!
        Me.thin_line.LineWeight = 2.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.716536!
        Me.thin_line.X1 = 0.03937006!
        Me.thin_line.X2 = 7.755906!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0.03937008!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.716536!
        Me.thick_line.X1 = 0.03937008!
        Me.thick_line.X2 = 7.755906!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.03937008!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07874016!
        Me.Footer_vision.Width = 7.007874!
        '
        'Assets_4_Column_Portrait
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.774439!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_Asset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column1_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column2_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column3_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column4_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
