<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class D_Student_Details_2
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Alerts As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Class_L As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Birthdate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Home As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents medical As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Age As GrapeCity.ActiveReports.SectionReportModel.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(D_Student_Details_2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alerts = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Class_L = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Birthdate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Home = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.medical = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Age = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Class_L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Birthdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.medical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Age, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alerts, Me.Class_L, Me.Notes, Me.Address, Me.Birthdate, Me.Mobile, Me.Email, Me.Home, Me.lb1, Me.lb2, Me.lb3, Me.lb4, Me.lb5, Me.lb6, Me.lb7, Me.lb8, Me.medical, Me.lb9, Me.lbage, Me.Age})
        Me.Detail1.Height = 2.885417!
        Me.Detail1.Name = "Detail1"
        '
        'Alerts
        '
        Me.Alerts.CanShrink = True
        Me.Alerts.Height = 0.1968504!
        Me.Alerts.Left = 0.9055119!
        Me.Alerts.Name = "Alerts"
        Me.Alerts.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Alerts.Text = "Alerts"
        Me.Alerts.Top = 0.0!
        Me.Alerts.Width = 4.055119!
        '
        'Class_L
        '
        Me.Class_L.CanShrink = True
        Me.Class_L.Height = 0.1968504!
        Me.Class_L.Left = 0.9055118!
        Me.Class_L.Name = "Class_L"
        Me.Class_L.Style = "font-size: 9.75pt"
        Me.Class_L.Text = "Class"
        Me.Class_L.Top = 1.204724!
        Me.Class_L.Width = 4.055119!
        '
        'Notes
        '
        Me.Notes.CanShrink = True
        Me.Notes.Height = 0.1968504!
        Me.Notes.Left = 0.9055118!
        Me.Notes.Name = "Notes"
        Me.Notes.Style = "font-size: 9.75pt"
        Me.Notes.Text = "Notes"
        Me.Notes.Top = 1.417323!
        Me.Notes.Width = 4.055119!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1968504!
        Me.Address.Left = 0.9055118!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.7992126!
        Me.Address.Width = 4.055119!
        '
        'Birthdate
        '
        Me.Birthdate.CanShrink = True
        Me.Birthdate.Height = 0.1968504!
        Me.Birthdate.Left = 0.9055118!
        Me.Birthdate.Name = "Birthdate"
        Me.Birthdate.Style = "font-size: 9.75pt"
        Me.Birthdate.Text = "Birthdate"
        Me.Birthdate.Top = 1.0!
        Me.Birthdate.Width = 0.8267717!
        '
        'Mobile
        '
        Me.Mobile.CanShrink = True
        Me.Mobile.Height = 0.1968504!
        Me.Mobile.Left = 0.9055119!
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Mobile.Text = "Mobile"
        Me.Mobile.Top = 0.1980315!
        Me.Mobile.Width = 4.055119!
        '
        'Email
        '
        Me.Email.CanShrink = True
        Me.Email.Height = 0.1968504!
        Me.Email.Left = 0.9055118!
        Me.Email.Name = "Email"
        Me.Email.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Email.Text = "Email"
        Me.Email.Top = 0.3976378!
        Me.Email.Width = 4.055119!
        '
        'Home
        '
        Me.Home.CanShrink = True
        Me.Home.Height = 0.1968504!
        Me.Home.Left = 0.9055118!
        Me.Home.Name = "Home"
        Me.Home.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Home.Text = "Home"
        Me.Home.Top = 0.5984252!
        Me.Home.Width = 4.055119!
        '
        'lb1
        '
        Me.lb1.CanShrink = True
        Me.lb1.Height = 0.1968504!
        Me.lb1.Left = 0.0!
        Me.lb1.Name = "lb1"
        Me.lb1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb1.Text = Nothing
        Me.lb1.Top = 0.0!
        Me.lb1.Width = 0.8661417!
        '
        'lb2
        '
        Me.lb2.CanShrink = True
        Me.lb2.Height = 0.1968504!
        Me.lb2.Left = 0.0!
        Me.lb2.Name = "lb2"
        Me.lb2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb2.Text = Nothing
        Me.lb2.Top = 0.1980315!
        Me.lb2.Width = 0.8661417!
        '
        'lb3
        '
        Me.lb3.CanShrink = True
        Me.lb3.Height = 0.1968504!
        Me.lb3.Left = 0.0!
        Me.lb3.Name = "lb3"
        Me.lb3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb3.Text = Nothing
        Me.lb3.Top = 0.3976378!
        Me.lb3.Width = 0.8661417!
        '
        'lb4
        '
        Me.lb4.CanShrink = True
        Me.lb4.Height = 0.1968504!
        Me.lb4.Left = 0.0!
        Me.lb4.Name = "lb4"
        Me.lb4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb4.Text = Nothing
        Me.lb4.Top = 0.5984252!
        Me.lb4.Width = 0.8661417!
        '
        'lb5
        '
        Me.lb5.CanShrink = True
        Me.lb5.Height = 0.1968504!
        Me.lb5.Left = 0.0!
        Me.lb5.Name = "lb5"
        Me.lb5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb5.Text = Nothing
        Me.lb5.Top = 0.7992126!
        Me.lb5.Width = 0.8661417!
        '
        'lb6
        '
        Me.lb6.CanShrink = True
        Me.lb6.Height = 0.1968504!
        Me.lb6.Left = 0.0!
        Me.lb6.Name = "lb6"
        Me.lb6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb6.Text = Nothing
        Me.lb6.Top = 1.0!
        Me.lb6.Width = 0.8661417!
        '
        'lb7
        '
        Me.lb7.CanShrink = True
        Me.lb7.Height = 0.1968504!
        Me.lb7.Left = 0.0!
        Me.lb7.Name = "lb7"
        Me.lb7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb7.Text = Nothing
        Me.lb7.Top = 1.204724!
        Me.lb7.Width = 0.8661417!
        '
        'lb8
        '
        Me.lb8.CanShrink = True
        Me.lb8.Height = 0.1968504!
        Me.lb8.Left = 0.0!
        Me.lb8.Name = "lb8"
        Me.lb8.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb8.Text = Nothing
        Me.lb8.Top = 1.417323!
        Me.lb8.Width = 0.8661417!
        '
        'medical
        '
        Me.medical.CanShrink = True
        Me.medical.Height = 0.1968504!
        Me.medical.Left = 0.9055119!
        Me.medical.Name = "medical"
        Me.medical.Style = "font-size: 9.75pt"
        Me.medical.Text = "Medical"
        Me.medical.Top = 1.615748!
        Me.medical.Width = 4.055119!
        '
        'lb9
        '
        Me.lb9.CanShrink = True
        Me.lb9.Height = 0.1968504!
        Me.lb9.Left = 0.0!
        Me.lb9.Name = "lb9"
        Me.lb9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb9.Text = Nothing
        Me.lb9.Top = 1.615748!
        Me.lb9.Width = 0.8661417!
        '
        'lbage
        '
        Me.lbage.CanShrink = True
        Me.lbage.Height = 0.1968504!
        Me.lbage.Left = 1.732284!
        Me.lbage.Name = "lbage"
        Me.lbage.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lbage.Text = "Age"
        Me.lbage.Top = 1.0!
        Me.lbage.Width = 0.3543309!
        '
        'Age
        '
        Me.Age.CanShrink = True
        Me.Age.Height = 0.1968504!
        Me.Age.Left = 2.125984!
        Me.Age.Name = "Age"
        Me.Age.Style = "font-size: 9.75pt"
        Me.Age.Text = "Age"
        Me.Age.Top = 1.0!
        Me.Age.Width = 1.929134!
        '
        'D_Student_Details_2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.972441!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-s" & "ize: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Class_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Birthdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.medical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Age, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
