<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ChildSafe_Build_Application_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(GetType(ChildSafe_Build_Application_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Application_approved = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Application_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Application_Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Application_Number = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.revieved_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.approval_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.approval_text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.approval = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Application_approved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Application_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Application_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Application_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.revieved_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.approval_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.approval_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.approval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Application_approved, Me.Application_Date, Me.Application_Notes, Me.Application_Number, Me.revieved_label, Me.approval_label, Me.approval_text, Me.Notes_label, Me.approval})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Application_approved
        '
        Me.Application_approved.CanShrink = True
        Me.Application_approved.Height = 0.1771654!
        Me.Application_approved.Left = 2.244095!
        Me.Application_approved.Name = "Application_approved"
        Me.Application_approved.Text = Nothing
        Me.Application_approved.Top = 0.1968504!
        Me.Application_approved.Width = 5.433071!
        '
        'Application_Date
        '
        Me.Application_Date.CanShrink = True
        Me.Application_Date.Height = 0.1771654!
        Me.Application_Date.Left = 2.244095!
        Me.Application_Date.Name = "Application_Date"
        Me.Application_Date.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Application_Date.Text = Nothing
        Me.Application_Date.Top = 0.0!
        Me.Application_Date.Width = 1.102362!
        '
        'Application_Notes
        '
        Me.Application_Notes.CanShrink = True
        Me.Application_Notes.Height = 0.1771654!
        Me.Application_Notes.Left = 2.244095!
        Me.Application_Notes.Name = "Application_Notes"
        Me.Application_Notes.Text = Nothing
        Me.Application_Notes.Top = 0.4098426!
        Me.Application_Notes.Width = 5.433072!
        '
        'Application_Number
        '
        Me.Application_Number.CanShrink = True
        Me.Application_Number.Height = 0.1771654!
        Me.Application_Number.Left = 0.0!
        Me.Application_Number.Name = "Application_Number"
        Me.Application_Number.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Application_Number.Text = "Application #"
        Me.Application_Number.Top = 0.0!
        Me.Application_Number.Width = 1.141732!
        '
        'revieved_label
        '
        Me.revieved_label.CanShrink = True
        Me.revieved_label.Height = 0.1771654!
        Me.revieved_label.Left = 1.312992!
        Me.revieved_label.Name = "revieved_label"
        Me.revieved_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.revieved_label.Text = "Recieved:"
        Me.revieved_label.Top = 0.0!
        Me.revieved_label.Width = 0.8389766!
        '
        'approval_label
        '
        Me.approval_label.CanShrink = True
        Me.approval_label.Height = 0.1771654!
        Me.approval_label.Left = 1.076772!
        Me.approval_label.Name = "approval_label"
        Me.approval_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.approval_label.Text = "Approved By:"
        Me.approval_label.Top = 0.1968504!
        Me.approval_label.Width = 1.075197!
        '
        'approval_text
        '
        Me.approval_text.CanShrink = True
        Me.approval_text.Height = 0.1771654!
        Me.approval_text.Left = 4.029922!
        Me.approval_text.Name = "approval_text"
        Me.approval_text.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.approval_text.Text = "Approval:"
        Me.approval_text.Top = 0.0!
        Me.approval_text.Width = 1.075197!
        '
        'Notes_label
        '
        Me.Notes_label.CanShrink = True
        Me.Notes_label.Height = 0.1771654!
        Me.Notes_label.Left = 1.076772!
        Me.Notes_label.Name = "Notes_label"
        Me.Notes_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Notes_label.Text = "Notes:"
        Me.Notes_label.Top = 0.4098426!
        Me.Notes_label.Width = 1.075197!
        '
        'approval
        '
        Me.approval.CanShrink = True
        Me.approval.Height = 0.1771654!
        Me.approval.Left = 5.13189!
        Me.approval.Name = "approval"
        Me.approval.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.approval.Top = 0.0!
        Me.approval.Width = 1.075197!
        '
        'ChildSafe_Build_Application_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight" &
            ": normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: i" &
            "talic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Application_approved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Application_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Application_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Application_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.revieved_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.approval_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.approval_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.approval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Application_approved As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Application_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Application_Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Application_Number As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents revieved_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents approval_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents approval_text As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents approval As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
