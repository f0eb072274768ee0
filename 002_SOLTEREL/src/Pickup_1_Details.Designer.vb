<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Pickup_1_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lb1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Pin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Projector = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Students = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Added = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Pin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Projector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Added, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lb1, Me.m_Pin, Me.lb2, Me.m_Projector, Me.lb3, Me.Address, Me.lb4, Me.Students, Me.lb5, Me.Added, Me.lb6, Me.Notes})
        Me.Detail1.Height = 1.244094!
        Me.Detail1.Name = "Detail1"
        '
        'lb1
        '
        Me.lb1.CanShrink = True
        Me.lb1.Height = 0.19685!
        Me.lb1.Left = 0!
        Me.lb1.Name = "lb1"
        Me.lb1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb1.Text = "lb1"
        Me.lb1.Top = 0!
        Me.lb1.Width = 0.885512!
        '
        'm_Pin
        '
        Me.m_Pin.CanShrink = True
        Me.m_Pin.Height = 0.19685!
        Me.m_Pin.Left = 0.905512!
        Me.m_Pin.Name = "m_Pin"
        Me.m_Pin.Style = "font-size: 9.75pt"
        Me.m_Pin.Text = "m_Pin"
        Me.m_Pin.Top = 0!
        Me.m_Pin.Width = 5.393701!
        '
        'lb2
        '
        Me.lb2.CanShrink = True
        Me.lb2.Height = 0.19685!
        Me.lb2.Left = 0!
        Me.lb2.Name = "lb2"
        Me.lb2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb2.Text = "lb2"
        Me.lb2.Top = 0.200787!
        Me.lb2.Width = 0.885512!
        '
        'm_Projector
        '
        Me.m_Projector.CanShrink = True
        Me.m_Projector.Height = 0.19685!
        Me.m_Projector.Left = 0.905512!
        Me.m_Projector.Name = "m_Projector"
        Me.m_Projector.Style = "font-size: 9.75pt"
        Me.m_Projector.Text = "m_Projector"
        Me.m_Projector.Top = 0.200787!
        Me.m_Projector.Width = 5.393701!
        '
        'lb3
        '
        Me.lb3.CanShrink = True
        Me.lb3.Height = 0.19685!
        Me.lb3.Left = 0!
        Me.lb3.Name = "lb3"
        Me.lb3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb3.Text = "lb3"
        Me.lb3.Top = 0.401575!
        Me.lb3.Width = 0.885512!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.19685!
        Me.Address.Left = 0.905512!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.401575!
        Me.Address.Width = 5.393701!
        '
        'lb4
        '
        Me.lb4.CanShrink = True
        Me.lb4.Height = 0.19685!
        Me.lb4.Left = 0!
        Me.lb4.Name = "lb4"
        Me.lb4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb4.Text = "lb4"
        Me.lb4.Top = 0.602362!
        Me.lb4.Width = 0.885512!
        '
        'Students
        '
        Me.Students.CanShrink = True
        Me.Students.Height = 0.19685!
        Me.Students.Left = 0.905512!
        Me.Students.Name = "Students"
        Me.Students.Style = "font-size: 9.75pt"
        Me.Students.Text = "Students"
        Me.Students.Top = 0.602362!
        Me.Students.Width = 5.393701!
        '
        'lb5
        '
        Me.lb5.CanShrink = True
        Me.lb5.Height = 0.19685!
        Me.lb5.Left = 0!
        Me.lb5.Name = "lb5"
        Me.lb5.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb5.Text = "lb5"
        Me.lb5.Top = 0.80315!
        Me.lb5.Width = 0.885512!
        '
        'Added
        '
        Me.Added.CanShrink = True
        Me.Added.Height = 0.19685!
        Me.Added.Left = 0.905512!
        Me.Added.Name = "Added"
        Me.Added.Style = "font-size: 9.75pt"
        Me.Added.Text = "Added"
        Me.Added.Top = 0.80315!
        Me.Added.Width = 5.393701!
        '
        'lb6
        '
        Me.lb6.CanShrink = True
        Me.lb6.Height = 0.19685!
        Me.lb6.Left = 0!
        Me.lb6.Name = "lb6"
        Me.lb6.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lb6.Text = "lb6"
        Me.lb6.Top = 1.003937!
        Me.lb6.Width = 0.885512!
        '
        'Notes
        '
        Me.Notes.CanShrink = True
        Me.Notes.Height = 0.19685!
        Me.Notes.Left = 0.905512!
        Me.Notes.Name = "Notes"
        Me.Notes.Style = "font-size: 9.75pt"
        Me.Notes.Text = "Notes"
        Me.Notes.Top = 1.003937!
        Me.Notes.Width = 5.393701!
        '
        'Pickup_1_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.299213!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Pin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Projector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Added, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents lb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Pin As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Projector As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Students As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Added As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
