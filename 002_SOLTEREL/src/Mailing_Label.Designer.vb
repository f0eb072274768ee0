<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Mailing_Label
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReport Designer
    'It can be modified using the ActiveReport Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Mailing_Label))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.people = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.street1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Street2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.suburb = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.StateB = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.people, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.street1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Street2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.suburb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.people, Me.Alpha_Label, Me.street1, Me.Street2, Me.suburb, Me.StateB})
        Me.Detail1.Height = 1.051772!
        Me.Detail1.Name = "Detail1"
        '
        'people
        '
        Me.people.CanShrink = True
        Me.people.Height = 0.1775591!
        Me.people.Left = 0!
        Me.people.Name = "people"
        Me.people.Style = "text-align: left; vertical-align: middle"
        Me.people.Text = "People"
        Me.people.Top = 0!
        Me.people.Width = 5.681497!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.8039371!
        Me.Alpha_Label.Left = 5.973229!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "Alpha_Label is not used in this report but is here so you can get data, it is set" &
    " to be invisible"
        Me.Alpha_Label.Top = 0.111811!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.075197!
        '
        'street1
        '
        Me.street1.CanShrink = True
        Me.street1.Height = 0.1775591!
        Me.street1.Left = 0!
        Me.street1.Name = "street1"
        Me.street1.Style = "vertical-align: middle"
        Me.street1.Text = "Street1"
        Me.street1.Top = 0.1779528!
        Me.street1.Width = 5.681497!
        '
        'Street2
        '
        Me.Street2.CanShrink = True
        Me.Street2.Height = 0.1775591!
        Me.Street2.Left = 0!
        Me.Street2.Name = "Street2"
        Me.Street2.Style = "vertical-align: middle"
        Me.Street2.Text = "Street2"
        Me.Street2.Top = 0.3555118!
        Me.Street2.Width = 5.681497!
        '
        'suburb
        '
        Me.suburb.CanShrink = True
        Me.suburb.Height = 0.1775591!
        Me.suburb.Left = 0!
        Me.suburb.Name = "suburb"
        Me.suburb.Style = "vertical-align: middle"
        Me.suburb.Text = "Suburb"
        Me.suburb.Top = 0.56063!
        Me.suburb.Width = 5.681497!
        '
        'StateB
        '
        Me.StateB.CanShrink = True
        Me.StateB.Height = 0.1775591!
        Me.StateB.Left = 0!
        Me.StateB.Name = "StateB"
        Me.StateB.Style = "vertical-align: middle"
        Me.StateB.Text = "State"
        Me.StateB.Top = 0.738189!
        Me.StateB.Width = 5.681497!
        '
        'Mailing_Label
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.148032!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.people, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.street1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Street2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.suburb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents people As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents street1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Street2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents suburb As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents StateB As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
