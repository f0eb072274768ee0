Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Portrait_details11b
	Inherits GrapeCity.ActiveReports.SectionReport

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

#Region "ActiveReport Designer generated code"
	Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

	 'NOTE: The contents of this method may be modified using the ActiveReports Visual Studio Tool Extension or the ActiveReports Menu on the visual studio menu if using Visual Studio 2010.
	'Do not modify it in the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Portrait_details11b))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.F_Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.F_Phone})
        Me.Detail1.Height = 3.4375!
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1559055!
        Me.Address.Left = 0!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; font-weight: bold; vertical-" &
    "align: top; ddo-char-set: 0"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.03937009!
        Me.Address.Width = 2.204725!
        '
        'F_Phone
        '
        Me.F_Phone.CanShrink = True
        Me.F_Phone.Height = 0.1559055!
        Me.F_Phone.Left = 0!
        Me.F_Phone.Name = "F_Phone"
        Me.F_Phone.Style = "font-family: Microsoft Sans Serif; font-size: 9.75pt; font-weight: bold; text-ali" &
    "gn: left; ddo-char-set: 0"
        Me.F_Phone.Text = "Phone"
        Me.F_Phone.Top = 0.3149607!
        Me.F_Phone.Width = 2.204725!
        '
        'Portrait_details11b
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.272884!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents F_Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region
End Class
