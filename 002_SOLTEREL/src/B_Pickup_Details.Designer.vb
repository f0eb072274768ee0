<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class B_Pickup_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(B_Pickup_Details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.M_Mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Pin = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Projector = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Home = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.M_Mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Pin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Projector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.M_Mobile, Me.m_Pin, Me.m_Email, Me.m_Projector, Me.lb1, Me.lb2, Me.lb3, Me.lb4, Me.lb5, Me.lb6, Me.Home, Me.lb7, Me.Notes})
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1968504!
        Me.Address.Left = 0.9055119!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Address.Text = "Address"
        Me.Address.Top = 0!
        Me.Address.Width = 4.015749!
        '
        'M_Mobile
        '
        Me.M_Mobile.CanShrink = True
        Me.M_Mobile.Height = 0.1968504!
        Me.M_Mobile.Left = 0.9055119!
        Me.M_Mobile.Name = "M_Mobile"
        Me.M_Mobile.Style = "font-size: 9.75pt"
        Me.M_Mobile.Text = "Mobile"
        Me.M_Mobile.Top = 0.2007874!
        Me.M_Mobile.Width = 4.015749!
        '
        'm_Pin
        '
        Me.m_Pin.CanShrink = True
        Me.m_Pin.Height = 0.1968504!
        Me.m_Pin.Left = 0.9055119!
        Me.m_Pin.Name = "m_Pin"
        Me.m_Pin.Style = "font-size: 9.75pt"
        Me.m_Pin.Text = "PIN"
        Me.m_Pin.Top = 0.5984249!
        Me.m_Pin.Width = 4.015749!
        '
        'm_Email
        '
        Me.m_Email.CanShrink = True
        Me.m_Email.Height = 0.1968504!
        Me.m_Email.Left = 0.9055119!
        Me.m_Email.Name = "m_Email"
        Me.m_Email.Style = "font-size: 9.75pt"
        Me.m_Email.Text = "Email"
        Me.m_Email.Top = 0.4015749!
        Me.m_Email.Width = 4.015749!
        '
        'm_Projector
        '
        Me.m_Projector.CanShrink = True
        Me.m_Projector.Height = 0.1968504!
        Me.m_Projector.Left = 0.9055119!
        Me.m_Projector.Name = "m_Projector"
        Me.m_Projector.Style = "font-size: 9.75pt"
        Me.m_Projector.Text = "Projector"
        Me.m_Projector.Top = 0.7992123!
        Me.m_Projector.Width = 4.015749!
        '
        'lb1
        '
        Me.lb1.CanShrink = True
        Me.lb1.Height = 0.1968504!
        Me.lb1.Left = 0.03936934!
        Me.lb1.Name = "lb1"
        Me.lb1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb1.Text = Nothing
        Me.lb1.Top = 0!
        Me.lb1.Width = 0.8661417!
        '
        'lb2
        '
        Me.lb2.CanShrink = True
        Me.lb2.Height = 0.1968504!
        Me.lb2.Left = 0.03936934!
        Me.lb2.Name = "lb2"
        Me.lb2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb2.Text = Nothing
        Me.lb2.Top = 0.2007874!
        Me.lb2.Width = 0.8661417!
        '
        'lb3
        '
        Me.lb3.CanShrink = True
        Me.lb3.Height = 0.1968504!
        Me.lb3.Left = 0.03936934!
        Me.lb3.Name = "lb3"
        Me.lb3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb3.Text = Nothing
        Me.lb3.Top = 0.4015749!
        Me.lb3.Width = 0.8661417!
        '
        'lb4
        '
        Me.lb4.CanShrink = True
        Me.lb4.Height = 0.1968504!
        Me.lb4.Left = 0.03936934!
        Me.lb4.Name = "lb4"
        Me.lb4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb4.Text = Nothing
        Me.lb4.Top = 0.5984256!
        Me.lb4.Width = 0.8661417!
        '
        'lb5
        '
        Me.lb5.CanShrink = True
        Me.lb5.Height = 0.1968504!
        Me.lb5.Left = 0.03936934!
        Me.lb5.Name = "lb5"
        Me.lb5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb5.Text = Nothing
        Me.lb5.Top = 0.7992123!
        Me.lb5.Width = 0.8661417!
        '
        'lb6
        '
        Me.lb6.CanShrink = True
        Me.lb6.Height = 0.1968504!
        Me.lb6.Left = 0.03937008!
        Me.lb6.Name = "lb6"
        Me.lb6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb6.Text = Nothing
        Me.lb6.Top = 1.003937!
        Me.lb6.Width = 0.8661417!
        '
        'Home
        '
        Me.Home.CanShrink = True
        Me.Home.Height = 0.1968504!
        Me.Home.Left = 0.9055118!
        Me.Home.Name = "Home"
        Me.Home.Style = "font-size: 9.75pt"
        Me.Home.Text = "Home"
        Me.Home.Top = 1.003937!
        Me.Home.Width = 4.015749!
        '
        'lb7
        '
        Me.lb7.CanShrink = True
        Me.lb7.Height = 0.1968504!
        Me.lb7.Left = 0.03937008!
        Me.lb7.Name = "lb7"
        Me.lb7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb7.Text = Nothing
        Me.lb7.Top = 1.208661!
        Me.lb7.Width = 0.8661417!
        '
        'Notes
        '
        Me.Notes.CanShrink = True
        Me.Notes.Height = 0.1968504!
        Me.Notes.Left = 0.9055118!
        Me.Notes.Name = "Notes"
        Me.Notes.Style = "font-size: 9.75pt"
        Me.Notes.Text = "Notes"
        Me.Notes.Top = 1.208661!
        Me.Notes.Width = 4.015749!
        '
        'B_Pickup_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.972441!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" &
            "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.M_Mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Pin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Projector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents M_Mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Pin As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Projector As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Home As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
