<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class BarCode_10
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BarCode_10))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Border = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Barcode1, Me.Border, Me.Alpha_label})
        Me.Detail1.Height = 0.7392719!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.2074804!
        Me.surname.Left = 0!
        Me.surname.Name = "surname"
        Me.surname.Style = "text-align: left"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.3165354!
        Me.surname.Width = 2.587795!
        '
        'Adult_name
        '
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.5240158!
        Me.Adult_name.Width = 2.587795!
        '
        'Barcode1
        '
        Me.Barcode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.Height = 0.3125984!
        Me.Barcode1.Left = 0!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowBarWidth = 1.0!
        Me.Barcode1.QuietZoneBottom = 0!
        Me.Barcode1.QuietZoneLeft = 0!
        Me.Barcode1.QuietZoneRight = 0!
        Me.Barcode1.QuietZoneTop = 0!
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.003937008!
        Me.Barcode1.Width = 2.587795!
        '
        'Border
        '
        Me.Border.Height = 0.4375!
        Me.Border.Left = 2.708268!
        Me.Border.Name = "Border"
        Me.Border.RoundingRadius = 9.999999!
        Me.Border.Top = 0.2082677!
        Me.Border.Visible = False
        Me.Border.Width = 0.7291667!
        '
        'Alpha_label
        '
        Me.Alpha_label.Height = 0.3541667!
        Me.Alpha_label.Left = 4.395669!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Text = "alpha label is not used in this report but is here so it can get the data, it is " &
    "set to be invisibale"
        Me.Alpha_label.Top = 0.2917323!
        Me.Alpha_label.Visible = False
        Me.Alpha_label.Width = 2.999885!
        '
        'BarCode_10
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.87874!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Border As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
