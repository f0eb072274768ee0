Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Library_BarCode_6_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Border As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    '*** NOTE : The following procedure is required by the ActiveReports Designer
    '*** It can be modified using the ActiveReports Designer.
    '*** It is recommended NOT to modify this using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_BarCode_6_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Border = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Id, Me.Barcode1, Me.Border, Me.Alpha_label, Me.Label1})
        Me.Detail1.Height = 0.7392719!
        Me.Detail1.Name = "Detail1"
        '
        'Id
        '
        Me.Id.Height = 0.2074804!
        Me.Id.Left = 0.3149607!
        Me.Id.Name = "Id"
        Me.Id.Style = "text-align: left"
        Me.Id.Text = Nothing
        Me.Id.Top = 0.3165354!
        Me.Id.Visible = False
        Me.Id.Width = 2.272835!
        '
        'Barcode1
        '
        Me.Barcode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.Height = 0.3125984!
        Me.Barcode1.Left = 0.0!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowBarWidth = 1.0!
        Me.Barcode1.QuietZoneBottom = 0.0!
        Me.Barcode1.QuietZoneLeft = 0.0!
        Me.Barcode1.QuietZoneRight = 0.0!
        Me.Barcode1.QuietZoneTop = 0.0!
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.003937008!
        Me.Barcode1.Visible = False
        Me.Barcode1.Width = 2.587795!
        '
        'Border
        '
        Me.Border.Height = 0.4375!
        Me.Border.Left = 2.73937!
        Me.Border.Name = "Border"
        Me.Border.RoundingRadius = 9.999999!
        Me.Border.Top = 0.003937006!
        Me.Border.Visible = False
        Me.Border.Width = 0.7291667!
        '
        'Alpha_label
        '
        Me.Alpha_label.Height = 0.3818898!
        Me.Alpha_label.Left = 4.343701!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Text = "Alpha label is not used in this report but is still needed to get the data, its s" &
    "et to be invisable"
        Me.Alpha_label.Top = 0.2011811!
        Me.Alpha_label.Visible = False
        Me.Alpha_label.Width = 2.98937!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label1.Text = "ID:"
        Me.Label1.Top = 0.3271654!
        Me.Label1.Visible = False
        Me.Label1.Width = 0.2755906!
        '
        'Library_BarCode_6_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.87874!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
