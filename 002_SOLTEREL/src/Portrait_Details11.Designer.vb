<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Portrait_Details11
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_Details11))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Portrait1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait4 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait5 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait7 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait6 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait8 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait9 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait10 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Portrait11 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Name1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Name11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Portrait11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Name11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Portrait1, Me.Portrait2, Me.Portrait3, Me.Portrait4, Me.Portrait5, Me.Portrait7, Me.Portrait6, Me.Portrait8, Me.Portrait9, Me.Portrait10, Me.Portrait11, Me.Name1, Me.Name2, Me.Name3, Me.Name4, Me.Name5, Me.Name6, Me.Name7, Me.Name8, Me.Name9, Me.Name10, Me.Name11})
        Me.Detail1.Height = 3.8125!
        Me.Detail1.Name = "Detail1"
        '
        'Portrait1
        '
        Me.Portrait1.Height = 0.984252!
        Me.Portrait1.HyperLink = Nothing
        Me.Portrait1.ImageData = Nothing
        Me.Portrait1.Left = 0.03937008!
        Me.Portrait1.Name = "Portrait1"
        Me.Portrait1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait1.Top = 0.0!
        Me.Portrait1.Width = 0.984252!
        '
        'Portrait2
        '
        Me.Portrait2.Height = 0.984252!
        Me.Portrait2.HyperLink = Nothing
        Me.Portrait2.ImageData = Nothing
        Me.Portrait2.Left = 1.102362!
        Me.Portrait2.Name = "Portrait2"
        Me.Portrait2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait2.Top = 0.0!
        Me.Portrait2.Width = 0.984252!
        '
        'Portrait3
        '
        Me.Portrait3.Height = 0.984252!
        Me.Portrait3.HyperLink = Nothing
        Me.Portrait3.ImageData = Nothing
        Me.Portrait3.Left = 2.283465!
        Me.Portrait3.Name = "Portrait3"
        Me.Portrait3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait3.Top = 0.0!
        Me.Portrait3.Width = 0.984252!
        '
        'Portrait4
        '
        Me.Portrait4.Height = 0.984252!
        Me.Portrait4.HyperLink = Nothing
        Me.Portrait4.ImageData = Nothing
        Me.Portrait4.Left = 3.346457!
        Me.Portrait4.Name = "Portrait4"
        Me.Portrait4.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait4.Top = 0.0!
        Me.Portrait4.Width = 0.984252!
        '
        'Portrait5
        '
        Me.Portrait5.Height = 0.984252!
        Me.Portrait5.HyperLink = Nothing
        Me.Portrait5.ImageData = Nothing
        Me.Portrait5.Left = 4.409449!
        Me.Portrait5.Name = "Portrait5"
        Me.Portrait5.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait5.Top = 0.0!
        Me.Portrait5.Width = 0.984252!
        '
        'Portrait7
        '
        Me.Portrait7.Height = 0.984252!
        Me.Portrait7.HyperLink = Nothing
        Me.Portrait7.ImageData = Nothing
        Me.Portrait7.Left = 3.346457!
        Me.Portrait7.Name = "Portrait7"
        Me.Portrait7.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait7.Top = 1.259843!
        Me.Portrait7.Width = 0.984252!
        '
        'Portrait6
        '
        Me.Portrait6.Height = 0.984252!
        Me.Portrait6.HyperLink = Nothing
        Me.Portrait6.ImageData = Nothing
        Me.Portrait6.Left = 2.283465!
        Me.Portrait6.Name = "Portrait6"
        Me.Portrait6.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait6.Top = 1.259843!
        Me.Portrait6.Width = 0.984252!
        '
        'Portrait8
        '
        Me.Portrait8.Height = 0.984252!
        Me.Portrait8.HyperLink = Nothing
        Me.Portrait8.ImageData = Nothing
        Me.Portrait8.Left = 4.409449!
        Me.Portrait8.Name = "Portrait8"
        Me.Portrait8.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait8.Top = 1.259843!
        Me.Portrait8.Width = 0.984252!
        '
        'Portrait9
        '
        Me.Portrait9.Height = 0.984252!
        Me.Portrait9.HyperLink = Nothing
        Me.Portrait9.ImageData = Nothing
        Me.Portrait9.Left = 2.283465!
        Me.Portrait9.Name = "Portrait9"
        Me.Portrait9.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait9.Top = 2.519685!
        Me.Portrait9.Width = 0.984252!
        '
        'Portrait10
        '
        Me.Portrait10.Height = 0.984252!
        Me.Portrait10.HyperLink = Nothing
        Me.Portrait10.ImageData = Nothing
        Me.Portrait10.Left = 3.346457!
        Me.Portrait10.Name = "Portrait10"
        Me.Portrait10.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait10.Top = 2.519685!
        Me.Portrait10.Width = 0.984252!
        '
        'Portrait11
        '
        Me.Portrait11.Height = 0.984252!
        Me.Portrait11.HyperLink = Nothing
        Me.Portrait11.ImageData = Nothing
        Me.Portrait11.Left = 4.409449!
        Me.Portrait11.Name = "Portrait11"
        Me.Portrait11.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Portrait11.Top = 2.519685!
        Me.Portrait11.Width = 0.984252!
        '
        'Name1
        '
        Me.Name1.Height = 0.1968504!
        Me.Name1.Left = 0.03937008!
        Me.Name1.Name = "Name1"
        Me.Name1.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name1.Text = Nothing
        Me.Name1.Top = 1.023622!
        Me.Name1.Width = 0.984252!
        '
        'Name2
        '
        Me.Name2.Height = 0.1968504!
        Me.Name2.Left = 1.102362!
        Me.Name2.Name = "Name2"
        Me.Name2.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name2.Text = Nothing
        Me.Name2.Top = 1.023622!
        Me.Name2.Width = 0.9842521!
        '
        'Name3
        '
        Me.Name3.Height = 0.1968504!
        Me.Name3.Left = 2.283465!
        Me.Name3.Name = "Name3"
        Me.Name3.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name3.Text = Nothing
        Me.Name3.Top = 1.023622!
        Me.Name3.Width = 0.9842521!
        '
        'Name4
        '
        Me.Name4.Height = 0.1968504!
        Me.Name4.Left = 3.346457!
        Me.Name4.Name = "Name4"
        Me.Name4.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name4.Text = Nothing
        Me.Name4.Top = 1.023622!
        Me.Name4.Width = 0.9842521!
        '
        'Name5
        '
        Me.Name5.Height = 0.1968504!
        Me.Name5.Left = 4.409449!
        Me.Name5.Name = "Name5"
        Me.Name5.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name5.Text = Nothing
        Me.Name5.Top = 1.023622!
        Me.Name5.Width = 0.9842521!
        '
        'Name6
        '
        Me.Name6.Height = 0.1968504!
        Me.Name6.Left = 2.283465!
        Me.Name6.Name = "Name6"
        Me.Name6.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name6.Text = Nothing
        Me.Name6.Top = 2.283465!
        Me.Name6.Width = 0.9842521!
        '
        'Name7
        '
        Me.Name7.Height = 0.1968504!
        Me.Name7.Left = 3.346457!
        Me.Name7.Name = "Name7"
        Me.Name7.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name7.Text = Nothing
        Me.Name7.Top = 2.283465!
        Me.Name7.Width = 0.9842521!
        '
        'Name8
        '
        Me.Name8.Height = 0.1968504!
        Me.Name8.Left = 4.409449!
        Me.Name8.Name = "Name8"
        Me.Name8.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name8.Text = Nothing
        Me.Name8.Top = 2.283465!
        Me.Name8.Width = 0.9842521!
        '
        'Name9
        '
        Me.Name9.Height = 0.1968504!
        Me.Name9.Left = 2.283465!
        Me.Name9.Name = "Name9"
        Me.Name9.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name9.Text = Nothing
        Me.Name9.Top = 3.543307!
        Me.Name9.Width = 0.9842521!
        '
        'Name10
        '
        Me.Name10.Height = 0.1968504!
        Me.Name10.Left = 3.346457!
        Me.Name10.Name = "Name10"
        Me.Name10.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name10.Text = Nothing
        Me.Name10.Top = 3.543307!
        Me.Name10.Width = 0.9842521!
        '
        'Name11
        '
        Me.Name11.Height = 0.1968504!
        Me.Name11.Left = 4.409449!
        Me.Name11.Name = "Name11"
        Me.Name11.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: top"
        Me.Name11.Text = Nothing
        Me.Name11.Top = 3.543307!
        Me.Name11.Width = 0.9842521!
        '
        'Portrait_Details11
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.504331!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Portrait11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Name11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Portrait1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait4 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait5 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait7 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait6 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait8 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait9 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait10 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Portrait11 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Name1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Name11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
