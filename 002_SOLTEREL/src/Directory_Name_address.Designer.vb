<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Directory_Name_address
   Inherits GrapeCity.ActiveReports.SectionReport
Protected Overrides Sub Dispose(disposing as Boolean)
        MyBase.Dispose(disposing)
    End Sub
   Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Directory_Name_address))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.children_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Adult_name, Me.children_Name, Me.Address})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Style = "font-size: 12pt; vertical-align: top"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0!
        Me.Adult_name.Width = 2.483071!
        '
        'children_Name
        '
        Me.children_Name.CanShrink = True
        Me.children_Name.Height = 0.1968504!
        Me.children_Name.Left = 0!
        Me.children_Name.Name = "children_Name"
        Me.children_Name.Style = "vertical-align: top; ddo-font-vertical: none"
        Me.children_Name.Text = "Children Name"
        Me.children_Name.Top = 0.2070866!
        Me.children_Name.Width = 2.483071!
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.218504!
        Me.Address.Left = 0.01141732!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.4177166!
        Me.Address.Width = 2.471654!
        '
        'Directory_Name_address
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.children_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
   Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents children_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
