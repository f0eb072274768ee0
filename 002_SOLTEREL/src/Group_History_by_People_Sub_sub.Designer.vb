<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Group_History_By_People_sub_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Group_Name As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Date_In As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Date_Out As GrapeCity.ActiveReports.SectionReportModel.Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Group_History_By_People_sub_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Group_Name = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Date_In = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Date_Out = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Group_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_In, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = true
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Group_Name, Me.Date_In, Me.Date_Out})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Group_Name
        '
        Me.Group_Name.Height = 0.1980971!
        Me.Group_Name.HyperLink = Nothing
        Me.Group_Name.Left = 0.0!
        Me.Group_Name.Name = "Group_Name"
        Me.Group_Name.Style = ""
        Me.Group_Name.Text = "Group_Name"
        Me.Group_Name.Top = 0.0!
        Me.Group_Name.Width = 1.979528!
        '
        'Date_In
        '
        Me.Date_In.Height = 0.1980971!
        Me.Date_In.HyperLink = Nothing
        Me.Date_In.Left = 1.979528!
        Me.Date_In.Name = "Date_In"
        Me.Date_In.Style = ""
        Me.Date_In.Text = "Date_In"
        Me.Date_In.Top = 0.0!
        Me.Date_In.Width = 0.9688975!
        '
        'Date_Out
        '
        Me.Date_Out.Height = 0.1980971!
        Me.Date_Out.HyperLink = Nothing
        Me.Date_Out.Left = 3.177166!
        Me.Date_Out.Name = "Date_Out"
        Me.Date_Out.Style = ""
        Me.Date_Out.Text = "Date_Out"
        Me.Date_Out.Top = 0.0!
        Me.Date_Out.Width = 0.9271655!
        '
        'Group_History_By_People_sub_sub
        '
        Me.MasterReport = false
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.104331!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma"& _ 
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital"& _ 
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Group_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_In, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
