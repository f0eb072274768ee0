<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Portrait_Common_3
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Dummy declaration of Detail.
    'Do not delete or change the following declaration of Detail; otherwise you will have an error while running the report at design time.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_Common_3))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Portrait1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Surname1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Surname2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Surname3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Portrait1, Me.Portrait2, Me.Portrait3, Me.Surname1, Me.Given1, Me.Surname2, Me.Given2, Me.Surname3, Me.Given3})
        Me.Detail1.Height = 3.375!
        Me.Detail1.Name = "Detail1"
        '
        'Portrait1
        '
        Me.Portrait1.Height = 1.801181!
        Me.Portrait1.HyperLink = Nothing
        Me.Portrait1.ImageData = Nothing
        Me.Portrait1.Left = 0.1181102!
        Me.Portrait1.Name = "Portrait1"
        Me.Portrait1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait1.Top = 0.07874016!
        Me.Portrait1.Visible = False
        Me.Portrait1.Width = 2.401575!
        '
        'Portrait2
        '
        Me.Portrait2.Height = 1.801181!
        Me.Portrait2.HyperLink = Nothing
        Me.Portrait2.ImageData = Nothing
        Me.Portrait2.Left = 2.659843!
        Me.Portrait2.Name = "Portrait2"
        Me.Portrait2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait2.Top = 0.07874016!
        Me.Portrait2.Visible = False
        Me.Portrait2.Width = 2.401575!
        '
        'Portrait3
        '
        Me.Portrait3.Height = 1.801181!
        Me.Portrait3.HyperLink = Nothing
        Me.Portrait3.ImageData = Nothing
        Me.Portrait3.Left = 5.201575!
        Me.Portrait3.Name = "Portrait3"
        Me.Portrait3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait3.Top = 0.07874016!
        Me.Portrait3.Visible = False
        Me.Portrait3.Width = 2.401575!
        '
        'Surname1
        '
        Me.Surname1.CanShrink = True
        Me.Surname1.Height = 0.1968504!
        Me.Surname1.Left = 0.1181102!
        Me.Surname1.Name = "Surname1"
        Me.Surname1.Style = "text-align: center"
        Me.Surname1.Text = Nothing
        Me.Surname1.Top = 1.929134!
        Me.Surname1.Width = 2.401575!
        '
        'Given1
        '
        Me.Given1.CanShrink = True
        Me.Given1.Height = 0.1968504!
        Me.Given1.Left = 0.1181102!
        Me.Given1.Name = "Given1"
        Me.Given1.Style = "text-align: center"
        Me.Given1.Text = Nothing
        Me.Given1.Top = 2.125985!
        Me.Given1.Width = 2.401575!
        '
        'Surname2
        '
        Me.Surname2.CanShrink = True
        Me.Surname2.Height = 0.1968504!
        Me.Surname2.Left = 2.659843!
        Me.Surname2.Name = "Surname2"
        Me.Surname2.Style = "text-align: center"
        Me.Surname2.Text = Nothing
        Me.Surname2.Top = 1.929134!
        Me.Surname2.Width = 2.401575!
        '
        'Given2
        '
        Me.Given2.CanShrink = True
        Me.Given2.Height = 0.1968504!
        Me.Given2.Left = 2.659843!
        Me.Given2.Name = "Given2"
        Me.Given2.Style = "text-align: center"
        Me.Given2.Text = Nothing
        Me.Given2.Top = 2.125985!
        Me.Given2.Width = 2.401575!
        '
        'Surname3
        '
        Me.Surname3.CanShrink = True
        Me.Surname3.Height = 0.1968504!
        Me.Surname3.Left = 5.201575!
        Me.Surname3.Name = "Surname3"
        Me.Surname3.Style = "text-align: center"
        Me.Surname3.Text = Nothing
        Me.Surname3.Top = 1.929134!
        Me.Surname3.Width = 2.401575!
        '
        'Given3
        '
        Me.Given3.CanShrink = True
        Me.Given3.Height = 0.1968504!
        Me.Given3.Left = 5.201575!
        Me.Given3.Name = "Given3"
        Me.Given3.Style = "text-align: center"
        Me.Given3.Text = Nothing
        Me.Given3.Top = 2.125985!
        Me.Given3.Width = 2.401575!
        '
        'Portrait_Common_3
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.702757!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: nor" &
            "mal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Portrait1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Surname1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Surname2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Surname3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
