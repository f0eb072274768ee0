<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Portrait_Common_1
	Inherits GrapeCity.ActiveReports.SectionReport

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

	Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()

		Dim resources As System.Resources.ResourceManager

		resources = New System.Resources.ResourceManager(GetType(Portrait_Common_1))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
		Me.Portrait1 = New GrapeCity.ActiveReports.SectionReportModel.Picture
		Me.Portrait2 = New GrapeCity.ActiveReports.SectionReportModel.Picture
		Me.Portrait3 = New GrapeCity.ActiveReports.SectionReportModel.Picture
		Me.Portrait4 = New GrapeCity.ActiveReports.SectionReportModel.Picture
		Me.Portrait5 = New GrapeCity.ActiveReports.SectionReportModel.Picture
		Me.Surname1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Given1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Surname2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Given2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Surname3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Given3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Surname4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Given4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Surname5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Given5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Portrait4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Portrait5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Surname1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Given1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Surname2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Given2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Surname3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Given3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Surname4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Given4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Surname5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Given5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.CanShrink = True
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Portrait1, Me.Portrait2, Me.Portrait3, Me.Portrait4, Me.Portrait5, Me.Surname1, Me.Given1, Me.Surname2, Me.Given2, Me.Surname3, Me.Given3, Me.Surname4, Me.Given4, Me.Surname5, Me.Given5})
		Me.Detail1.Name = "Detail1"
		'
		'Portrait1
		'
		Me.Portrait1.Height = 1.003937!
		Me.Portrait1.HyperLink = Nothing
		Me.Portrait1.ImageData = Nothing
		Me.Portrait1.Left = 0.1181102!
		Me.Portrait1.Name = "Portrait1"
		Me.Portrait1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.Portrait1.Top = 0.1181102!
		Me.Portrait1.Visible = False
		Me.Portrait1.Width = 1.338583!
		'
		'Portrait2
		'
		Me.Portrait2.Height = 1.003937!
		Me.Portrait2.HyperLink = Nothing
		Me.Portrait2.ImageData = Nothing
		Me.Portrait2.Left = 1.638976!
		Me.Portrait2.Name = "Portrait2"
		Me.Portrait2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.Portrait2.Top = 0.1181102!
		Me.Portrait2.Visible = False
		Me.Portrait2.Width = 1.338583!
		'
		'Portrait3
		'
		Me.Portrait3.Height = 1.003937!
		Me.Portrait3.HyperLink = Nothing
		Me.Portrait3.ImageData = Nothing
		Me.Portrait3.Left = 3.159843!
		Me.Portrait3.Name = "Portrait3"
		Me.Portrait3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.Portrait3.Top = 0.1181102!
		Me.Portrait3.Visible = False
		Me.Portrait3.Width = 1.338583!
		'
		'Portrait4
		'
		Me.Portrait4.Height = 1.003937!
		Me.Portrait4.HyperLink = Nothing
		Me.Portrait4.ImageData = Nothing
		Me.Portrait4.Left = 4.680709!
		Me.Portrait4.Name = "Portrait4"
		Me.Portrait4.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.Portrait4.Top = 0.1181102!
		Me.Portrait4.Visible = False
		Me.Portrait4.Width = 1.338583!
		'
		'Portrait5
		'
		Me.Portrait5.Height = 1.003937!
		Me.Portrait5.HyperLink = Nothing
		Me.Portrait5.ImageData = Nothing
		Me.Portrait5.Left = 6.201575!
		Me.Portrait5.Name = "Portrait5"
		Me.Portrait5.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
		Me.Portrait5.Top = 0.1181102!
		Me.Portrait5.Visible = False
		Me.Portrait5.Width = 1.338583!
		'
		'Surname1
		'
		Me.Surname1.CanShrink = True
		Me.Surname1.Height = 0.1968504!
		Me.Surname1.Left = 0.1181102!
		Me.Surname1.Name = "Surname1"
		Me.Surname1.Style = "text-align: center"
		Me.Surname1.Text = Nothing
		Me.Surname1.Top = 1.141732!
		Me.Surname1.Width = 1.338583!
		'
		'Given1
		'
		Me.Given1.CanShrink = True
		Me.Given1.Height = 0.1968504!
		Me.Given1.Left = 0.1181102!
		Me.Given1.Name = "Given1"
		Me.Given1.Style = "text-align: center"
		Me.Given1.Text = Nothing
		Me.Given1.Top = 1.338583!
		Me.Given1.Width = 1.338583!
		'
		'Surname2
		'
		Me.Surname2.CanShrink = True
		Me.Surname2.Height = 0.1968504!
		Me.Surname2.Left = 1.638976!
		Me.Surname2.Name = "Surname2"
		Me.Surname2.Style = "text-align: center"
		Me.Surname2.Text = Nothing
		Me.Surname2.Top = 1.141732!
		Me.Surname2.Width = 1.338583!
		'
		'Given2
		'
		Me.Given2.CanShrink = True
		Me.Given2.Height = 0.1968504!
		Me.Given2.Left = 1.638976!
		Me.Given2.Name = "Given2"
		Me.Given2.Style = "text-align: center"
		Me.Given2.Text = Nothing
		Me.Given2.Top = 1.338583!
		Me.Given2.Width = 1.338583!
		'
		'Surname3
		'
		Me.Surname3.CanShrink = True
		Me.Surname3.Height = 0.1968504!
		Me.Surname3.Left = 3.159843!
		Me.Surname3.Name = "Surname3"
		Me.Surname3.Style = "text-align: center"
		Me.Surname3.Text = Nothing
		Me.Surname3.Top = 1.141732!
		Me.Surname3.Width = 1.338583!
		'
		'Given3
		'
		Me.Given3.CanShrink = True
		Me.Given3.Height = 0.1968504!
		Me.Given3.Left = 3.159843!
		Me.Given3.Name = "Given3"
		Me.Given3.Style = "text-align: center"
		Me.Given3.Text = Nothing
		Me.Given3.Top = 1.338583!
		Me.Given3.Width = 1.338583!
		'
		'Surname4
		'
		Me.Surname4.CanShrink = True
		Me.Surname4.Height = 0.1968504!
		Me.Surname4.Left = 4.680709!
		Me.Surname4.Name = "Surname4"
		Me.Surname4.Style = "text-align: center"
		Me.Surname4.Text = Nothing
		Me.Surname4.Top = 1.141732!
		Me.Surname4.Width = 1.338583!
		'
		'Given4
		'
		Me.Given4.CanShrink = True
		Me.Given4.Height = 0.1968504!
		Me.Given4.Left = 4.680709!
		Me.Given4.Name = "Given4"
		Me.Given4.Style = "text-align: center"
		Me.Given4.Text = Nothing
		Me.Given4.Top = 1.338583!
		Me.Given4.Width = 1.338583!
		'
		'Surname5
		'
		Me.Surname5.CanShrink = True
		Me.Surname5.Height = 0.1968504!
		Me.Surname5.Left = 6.201575!
		Me.Surname5.Name = "Surname5"
		Me.Surname5.Style = "text-align: center"
		Me.Surname5.Text = Nothing
		Me.Surname5.Top = 1.141732!
		Me.Surname5.Width = 1.338583!
		'
		'Given5
		'
		Me.Given5.CanShrink = True
		Me.Given5.Height = 0.1968504!
		Me.Given5.Left = 6.201575!
		Me.Given5.Name = "Given5"
		Me.Given5.Style = "text-align: center"
		Me.Given5.Text = Nothing
		Me.Given5.Top = 1.338583!
		Me.Given5.Width = 1.338583!
		'
		'Portrait_Common_1
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.702757!
		Me.Sections.Add(Me.Detail1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
						"nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
						"lic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.Portrait1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Portrait2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Portrait3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Portrait4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Portrait5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Surname1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Given1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Surname2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Given2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Surname3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Given3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Surname4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Given4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Surname5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Given5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Private WithEvents Portrait1 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private WithEvents Portrait2 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private WithEvents Portrait3 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private WithEvents Portrait4 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private WithEvents Portrait5 As GrapeCity.ActiveReports.SectionReportModel.Picture
	Private WithEvents Surname1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Given1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Surname2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Given2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Surname3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Given3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Surname4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Given4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Surname5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents Given5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
