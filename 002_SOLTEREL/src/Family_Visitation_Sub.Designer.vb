<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Family_Visitation_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Family_Visitation_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.R_date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Assigned = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Requested = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Pre_Note = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Post_Note = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.R_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Assigned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Requested, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pre_Note, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Post_Note, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.R_date, Me.R_Assigned, Me.R_Requested, Me.Pre_Note, Me.Post_Note, Me.Line1, Me.Label4})
        Me.Detail1.Name = "Detail1"
        '
        'R_date
        '
        Me.R_date.Height = 0.2082185!
        Me.R_date.Left = 2.231496!
        Me.R_date.Name = "R_date"
        Me.R_date.Style = "text-align: left"
        Me.R_date.Text = "Date"
        Me.R_date.Top = 0.0!
        Me.R_date.Width = 0.898819!
        '
        'R_Assigned
        '
        Me.R_Assigned.Height = 0.2082185!
        Me.R_Assigned.Left = 5.57441!
        Me.R_Assigned.Name = "R_Assigned"
        Me.R_Assigned.Text = "Date Description"
        Me.R_Assigned.Top = 0.0!
        Me.R_Assigned.Width = 2.125197!
        '
        'R_Requested
        '
        Me.R_Requested.Height = 0.2082185!
        Me.R_Requested.Left = 3.220866!
        Me.R_Requested.Name = "R_Requested"
        Me.R_Requested.Style = "font-size: 9.75pt; font-weight: normal"
        Me.R_Requested.Text = "Requested by"
        Me.R_Requested.Top = 0.0!
        Me.R_Requested.Width = 2.198032!
        '
        'Pre_Note
        '
        Me.Pre_Note.CanShrink = True
        Me.Pre_Note.Height = 0.1771982!
        Me.Pre_Note.Left = 2.231496!
        Me.Pre_Note.Name = "Pre_Note"
        Me.Pre_Note.Text = "Pre_Note"
        Me.Pre_Note.Top = 0.218504!
        Me.Pre_Note.Width = 5.467996!
        '
        'Post_Note
        '
        Me.Post_Note.CanShrink = True
        Me.Post_Note.Height = 0.1771982!
        Me.Post_Note.Left = 2.231496!
        Me.Post_Note.Name = "Post_Note"
        Me.Post_Note.Text = "Post_Note"
        Me.Post_Note.Top = 0.4070866!
        Me.Post_Note.Width = 5.464058!
        '
        'Line1
        '
        Me.Line1.Height = 0.0003936887!
        Me.Line1.Left = 2.247638!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.5940945!
        Me.Line1.Width = 5.451969!
        Me.Line1.X1 = 2.247638!
        Me.Line1.X2 = 7.699607!
        Me.Line1.Y1 = 0.5944882!
        Me.Line1.Y2 = 0.5940945!
        '
        'Label4
        '
        Me.Label4.Height = 0.1771654!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.5905512!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Visitation Completed:"
        Me.Label4.Top = 0.0!
        Me.Label4.Visible = False
        Me.Label4.Width = 1.561286!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Line2})
        Me.GroupHeader1.Height = 0.3542651!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.57441!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Assigned To..."
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 2.125197!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.231496!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label2.Text = "Date"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.7913387!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.220866!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Requested By..."
        Me.Label3.Top = 0.0!
        Me.Label3.Width = 2.291733!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 2.247638!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1874016!
        Me.Line2.Visible = False
        Me.Line2.Width = 5.448031!
        Me.Line2.X1 = 2.247638!
        Me.Line2.X2 = 7.69567!
        Me.Line2.Y1 = 0.1874016!
        Me.Line2.Y2 = 0.1874016!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanShrink = True
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Family_Visitation_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.799722!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: no" &
            "rmal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; " &
            "ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; fon" &
            "t-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.R_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Assigned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Requested, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pre_Note, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Post_Note, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents R_date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Assigned As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Requested As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Pre_Note As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Post_Note As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
