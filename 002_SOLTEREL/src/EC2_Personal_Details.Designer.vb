''' <summary>
''' Summary description for EC2_Personal_Details.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EC2_Personal_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EC2_Personal_Details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.P_Name, Me.Details, Me.Picture1})
        Me.Detail1.Name = "Detail1"
        '
        'P_Name
        '
        Me.P_Name.Height = 0.2755906!
        Me.P_Name.Left = 0.0!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "color: DarkRed; font-family: Microsoft Sans Serif; font-size: 14.25pt; font-we" &
    "ight: normal; text-align: left; ddo-char-set: 0"
        Me.P_Name.Text = "Namey"
        Me.P_Name.Top = 0.0!
        Me.P_Name.Width = 1.929134!
        '
        'Details
        '
        Me.Details.CanShrink = True
        Me.Details.Height = 0.2755905!
        Me.Details.Left = 0.07874016!
        Me.Details.Name = "Details"
        Me.Details.Style = "font-family: Microsoft Sans Serif; font-size: 14.25pt; ddo-char-set: 0"
        Me.Details.Text = "Details"
        Me.Details.Top = 0.2834646!
        Me.Details.Width = 3.017323!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.2755905!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 1.456693!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = 0.0!
        Me.Picture1.Width = 0.3937008!
        '
        'EC2_Personal_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.174803!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" &
    "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: it" &
    "alic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
End Class
