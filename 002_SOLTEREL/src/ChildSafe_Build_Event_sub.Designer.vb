Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChildSafe_Build_Event_sub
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Event_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Event_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.event_title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Event_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.event_title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Event_Date, Me.event_title})
        Me.Detail1.Height = 2!
        Me.Detail1.Name = "Detail1"
        '
        'Event_Date
        '
        Me.Event_Date.Height = 0.1771654!
        Me.Event_Date.Left = 2.244095!
        Me.Event_Date.Name = "Event_Date"
        Me.Event_Date.Text = Nothing
        Me.Event_Date.Top = 0!
        Me.Event_Date.Width = 1.377952!
        '
        'event_title
        '
        Me.event_title.Height = 0.1771654!
        Me.event_title.Left = 0!
        Me.event_title.Name = "event_title"
        Me.event_title.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.event_title.Text = Nothing
        Me.event_title.Top = 0!
        Me.event_title.Width = 2.204725!
        '
        'ChildSafe_Build_Event_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.3125!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic",
                    "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Event_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.event_title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

End Sub

    Private WithEvents Event_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents event_title As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
