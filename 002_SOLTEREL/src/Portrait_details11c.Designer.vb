Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Portrait_details11c
	Inherits GrapeCity.ActiveReports.SectionReport

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

#Region "ActiveReport Designer generated code"
    Private WithEvents Detail1 As Detail

     'NOTE: The contents of this method may be modified using the ActiveReports Visual Studio Tool Extension or the ActiveReports Menu on the visual studio menu if using Visual Studio 2010.
	'Do not modify it in the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_details11c))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.p_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.p_email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p_email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.P_Name, Me.p_mobile, Me.p_email})
        Me.Detail1.Name = "Detail1"
        '
        'P_Name
        '
        Me.P_Name.Height = 0.1771654!
        Me.P_Name.Left = 0!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.P_Name.Text = "Name"
        Me.P_Name.Top = 0!
        Me.P_Name.Width = 1.023622!
        '
        'p_mobile
        '
        Me.p_mobile.Height = 0.1771654!
        Me.p_mobile.Left = 1.062992!
        Me.p_mobile.Name = "p_mobile"
        Me.p_mobile.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.p_mobile.Text = "Mobile"
        Me.p_mobile.Top = 0!
        Me.p_mobile.Width = 1.220472!
        '
        'p_email
        '
        Me.p_email.Height = 0.1771654!
        Me.p_email.Left = 2.362205!
        Me.p_email.Name = "p_email"
        Me.p_email.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.p_email.Text = "Email"
        Me.p_email.Top = 0!
        Me.p_email.Width = 5.078741!
        '
        'Portrait_details11c
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.626706!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents p_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents p_email As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region
End Class
