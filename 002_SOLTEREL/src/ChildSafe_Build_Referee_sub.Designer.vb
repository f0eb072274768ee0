<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSafe_Build_Referee_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Referee_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Given_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Referee_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Application_Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Referee_Number = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.revieved_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Surname_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Phone_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Given_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Referee_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Application_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Referee_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.revieved_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Phone_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Given_Name, Me.Referee_Date, Me.Application_Notes, Me.Referee_Number, Me.revieved_label, Me.Given_label, Me.Surname_label, Me.Notes_label, Me.Surname, Me.Phone, Me.Phone_label, Me.Address, Me.Address_Label})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Given_Name
        '
        Me.Given_Name.CanShrink = True
        Me.Given_Name.Height = 0.1771654!
        Me.Given_Name.Left = 2.244095!
        Me.Given_Name.Name = "Given_Name"
        Me.Given_Name.Text = Nothing
        Me.Given_Name.Top = 0.1968504!
        Me.Given_Name.Width = 5.433071!
        '
        'Referee_Date
        '
        Me.Referee_Date.CanShrink = True
        Me.Referee_Date.Height = 0.1771654!
        Me.Referee_Date.Left = 2.244095!
        Me.Referee_Date.Name = "Referee_Date"
        Me.Referee_Date.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Referee_Date.Text = Nothing
        Me.Referee_Date.Top = 0.0!
        Me.Referee_Date.Width = 1.102362!
        '
        'Application_Notes
        '
        Me.Application_Notes.CanShrink = True
        Me.Application_Notes.Height = 0.1771654!
        Me.Application_Notes.Left = 2.244095!
        Me.Application_Notes.Name = "Application_Notes"
        Me.Application_Notes.Text = Nothing
        Me.Application_Notes.Top = 0.9925197!
        Me.Application_Notes.Width = 5.433072!
        '
        'Referee_Number
        '
        Me.Referee_Number.CanShrink = True
        Me.Referee_Number.Height = 0.1771654!
        Me.Referee_Number.Left = 0.0!
        Me.Referee_Number.Name = "Referee_Number"
        Me.Referee_Number.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Referee_Number.Text = "Referee #"
        Me.Referee_Number.Top = 0.0!
        Me.Referee_Number.Width = 1.141732!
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
        'Given_label
        '
        Me.Given_label.CanShrink = True
        Me.Given_label.Height = 0.1771654!
        Me.Given_label.Left = 0.7480316!
        Me.Given_label.Name = "Given_label"
        Me.Given_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Given_label.Text = "Given Name:"
        Me.Given_label.Top = 0.1968504!
        Me.Given_label.Width = 1.403937!
        '
        'Surname_label
        '
        Me.Surname_label.CanShrink = True
        Me.Surname_label.Height = 0.1771654!
        Me.Surname_label.Left = 0.9586615!
        Me.Surname_label.Name = "Surname_label"
        Me.Surname_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Surname_label.Text = "Surname:"
        Me.Surname_label.Top = 0.3937008!
        Me.Surname_label.Width = 1.193307!
        '
        'Notes_label
        '
        Me.Notes_label.CanShrink = True
        Me.Notes_label.Height = 0.1771654!
        Me.Notes_label.Left = 0.1968504!
        Me.Notes_label.Name = "Notes_label"
        Me.Notes_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Notes_label.Text = "Notes:"
        Me.Notes_label.Top = 0.9925197!
        Me.Notes_label.Width = 1.955119!
        '
        'Surname
        '
        Me.Surname.CanShrink = True
        Me.Surname.Height = 0.1771654!
        Me.Surname.Left = 2.244095!
        Me.Surname.Name = "Surname"
        Me.Surname.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Surname.Text = Nothing
        Me.Surname.Top = 0.3937008!
        Me.Surname.Width = 1.075197!
        '
        'Phone
        '
        Me.Phone.CanShrink = True
        Me.Phone.Height = 0.1771654!
        Me.Phone.Left = 2.244095!
        Me.Phone.Name = "Phone"
        Me.Phone.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Phone.Text = Nothing
        Me.Phone.Top = 0.5905512!
        Me.Phone.Width = 1.075197!
        '
        'Phone_label
        '
        Me.Phone_label.CanShrink = True
        Me.Phone_label.Height = 0.1771654!
        Me.Phone_label.Left = 0.5511811!
        Me.Phone_label.Name = "Phone_label"
        Me.Phone_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Phone_label.Text = "Phone:"
        Me.Phone_label.Top = 0.5905512!
        Me.Phone_label.Width = 1.600788!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1771654!
        Me.Address.Left = 2.244095!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt; font-weight: normal; text-align: left"
        Me.Address.Text = Nothing
        Me.Address.Top = 0.7874016!
        Me.Address.Width = 1.075197!
        '
        'Address_Label
        '
        Me.Address_Label.CanShrink = True
        Me.Address_Label.Height = 0.1771654!
        Me.Address_Label.Left = 0.3543307!
        Me.Address_Label.Name = "Address_Label"
        Me.Address_Label.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Address_Label.Text = "Address:"
        Me.Address_Label.Top = 0.7874016!
        Me.Address_Label.Width = 1.797638!
        '
        'ChildSafe_Build_Referee_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.834647!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" &
                    "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Given_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Referee_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Application_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Referee_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.revieved_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Phone_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Given_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Referee_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Application_Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Referee_Number As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents revieved_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Surname_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Phone_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
