Option Strict Off
Option Explicit On

Imports System.Resources

''' <summary>
''' Summary description for Absence_Report_Sub.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Absence_Report_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents duty As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents avail As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary> 
	''' Required method for ActiveReport support
	''' </summary> 
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ResourceManager = New ResourceManager(GetType(Absence_Report_Sub))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
		Me.duty = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.avail = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		CType(Me.duty,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.avail,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
		'
		'Detail1
		'
		Me.Detail1.CanShrink = true
		Me.Detail1.ColumnSpacing = 0!
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.duty, Me.avail})
		Me.Detail1.Height = 2!
		Me.Detail1.Name = "Detail1"
		'
		'duty
		'
		Me.duty.CanShrink = true
		Me.duty.Height = 0.1968504!
		Me.duty.Left = 0.1413386!
		Me.duty.Name = "duty"
		Me.duty.Text = Nothing
		Me.duty.Top = 0!
		Me.duty.Width = 2.630709!
		'
		'avail
		'
		Me.avail.CanShrink = true
		Me.avail.Height = 0.1968504!
		Me.avail.Left = 2.874016!
		Me.avail.Name = "avail"
		Me.avail.Text = Nothing
		Me.avail.Top = 0!
		Me.avail.Width = 4.88189!
		'
		'Absence_Report_Sub
		'
		Me.MasterReport = false
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.795275!
		Me.Sections.Add(Me.Detail1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma"& _ 
				"l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita"& _ 
				"lic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.duty,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.avail,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit

End Sub
End Class
