<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finance_Individual_Analysis_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Finance_Individual_Analysis_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.t_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t_Amount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.t_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_Amount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnCount = 2
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.t_Date, Me.t_Amount})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        't_Date
        '
        Me.t_Date.Height = 0.1968504!
        Me.t_Date.Left = 0.03937008!
        Me.t_Date.Name = "t_Date"
        Me.t_Date.Style = "text-align: right"
        Me.t_Date.Text = Nothing
        Me.t_Date.Top = 0.0!
        Me.t_Date.Width = 1.535433!
        '
        't_Amount
        '
        Me.t_Amount.Height = 0.1968504!
        Me.t_Amount.Left = 1.614173!
        Me.t_Amount.Name = "t_Amount"
        Me.t_Amount.Style = "text-align: left"
        Me.t_Amount.Text = Nothing
        Me.t_Amount.Top = 0.0!
        Me.t_Amount.Width = 1.22874!
        '
        'Finance_Individual_Analysis_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.322835!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.t_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_Amount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents t_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t_Amount As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
