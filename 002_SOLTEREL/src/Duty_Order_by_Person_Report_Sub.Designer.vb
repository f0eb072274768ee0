<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Duty_Order_By_Person_Report_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReport Designer generated code"

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Duty_Order_By_Person_Report_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Display = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Event_text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Frequency = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.subs = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Display, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.subs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Display, Me.Event_text, Me.Frequency, Me.subs})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Display
        '
        Me.Display.CanShrink = True
        Me.Display.Height = 0.1968504!
        Me.Display.Left = 0.8267717!
        Me.Display.Name = "Display"
        Me.Display.Style = "text-align: left"
        Me.Display.Text = Nothing
        Me.Display.Top = 0.2047244!
        Me.Display.Width = 3.858268!
        '
        'Event_text
        '
        Me.Event_text.CanShrink = True
        Me.Event_text.Height = 0.1968504!
        Me.Event_text.Left = 0.07874018!
        Me.Event_text.Name = "Event_text"
        Me.Event_text.Text = Nothing
        Me.Event_text.Top = 0.0!
        Me.Event_text.Width = 4.6063!
        '
        'Frequency
        '
        Me.Frequency.CanShrink = True
        Me.Frequency.Height = 0.1968504!
        Me.Frequency.Left = 0.8267717!
        Me.Frequency.Name = "Frequency"
        Me.Frequency.Style = "text-align: left"
        Me.Frequency.Text = Nothing
        Me.Frequency.Top = 0.4125984!
        Me.Frequency.Width = 3.858268!
        '
        'subs
        '
        Me.subs.CanShrink = True
        Me.subs.Height = 0.1968504!
        Me.subs.Left = 0.8267717!
        Me.subs.Name = "subs"
        Me.subs.Style = "text-align: left"
        Me.subs.Text = Nothing
        Me.subs.Top = 0.6299213!
        Me.subs.Width = 3.858268!
        '
        'Duty_Order_By_Person_Report_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.729167!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: no" &
            "rmal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" &
            "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.subs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Display As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Event_text As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Frequency As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subs As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region
End Class
