Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChildSafe_Build_Flags
Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
	'DDTemplatePath:'XML/DDActiveReports7.xml'
Private pos As Integer
Public Sub New()
    MyBase.New()
    pos = -1
	'This call is required by the Designer.
	InitializeComponent
	
	'Add any initialization after the InitializeComponent() call.
	
End Sub

'Overrides to dispose the undelying report.
Protected Overrides Sub Dispose(ByVal disposing As Boolean)
 MyBase.Dispose(disposing)
End Sub

'NOTE: The following procedure is required by the ActiveReports Designer
'It can be modified using the ActiveReports Designer.
'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Flags))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Risk_out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.review_out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Risk_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Status_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Review_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Risk_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.review_out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Risk_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Status_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Review_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Risk_out, Me.status_out, Me.review_out, Me.Risk_label, Me.Status_Label, Me.Review_label})
        Me.Detail1.Height = 2!
        Me.Detail1.Name = "Detail1"
        '
        'Risk_out
        '
        Me.Risk_out.CanShrink = True
        Me.Risk_out.Height = 0.1889764!
        Me.Risk_out.Left = 2.244095!
        Me.Risk_out.Name = "Risk_out"
        Me.Risk_out.Text = "risk"
        Me.Risk_out.Top = 0!
        Me.Risk_out.Width = 2.483858!
        '
        'status_out
        '
        Me.status_out.CanShrink = True
        Me.status_out.Height = 0.1889764!
        Me.status_out.Left = 2.244095!
        Me.status_out.Name = "status_out"
        Me.status_out.Text = "status"
        Me.status_out.Top = 0.1968504!
        Me.status_out.Width = 2.483858!
        '
        'review_out
        '
        Me.review_out.CanShrink = True
        Me.review_out.Height = 0.1968504!
        Me.review_out.Left = 2.244095!
        Me.review_out.Name = "review_out"
        Me.review_out.Text = "review"
        Me.review_out.Top = 0.3937008!
        Me.review_out.Width = 2.483858!
        '
        'Risk_label
        '
        Me.Risk_label.CanShrink = True
        Me.Risk_label.Height = 0.1889764!
        Me.Risk_label.Left = 0.4724412!
        Me.Risk_label.Name = "Risk_label"
        Me.Risk_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Risk_label.Text = "TextBox1"
        Me.Risk_label.Top = 0!
        Me.Risk_label.Width = 1.735827!
        '
        'Status_Label
        '
        Me.Status_Label.CanShrink = True
        Me.Status_Label.Height = 0.1889764!
        Me.Status_Label.Left = 0.4724412!
        Me.Status_Label.Name = "Status_Label"
        Me.Status_Label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Status_Label.Text = "TextBox1"
        Me.Status_Label.Top = 0.1968504!
        Me.Status_Label.Width = 1.735826!
        '
        'Review_label
        '
        Me.Review_label.CanShrink = True
        Me.Review_label.Height = 0.1968504!
        Me.Review_label.Left = 0.4724412!
        Me.Review_label.Name = "Review_label"
        Me.Review_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Review_label.Text = "TextBox1"
        Me.Review_label.Top = 0.3937008!
        Me.Review_label.Width = 1.735826!
        '
        'ChildSafe_Build_Flags
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic",
                    "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Risk_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.review_out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Risk_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Status_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Review_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

End Sub

    Private WithEvents Risk_out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents review_out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Risk_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Status_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Review_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
