''' <summary>
''' Unbound ActiveReports subreport that prints one line per row of ViewSV2, with a short date on
''' the left and project and duty text beside it; FetchData walks the rows using the pos cursor.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Involvment_On_Duty_Report_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Row cursor; -1 means before the first row, so the first FetchData moves to row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Involvment_On_Duty_Report_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Date_When = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Event_text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Date_When, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Date_When, Me.Event_text})
        Me.Detail1.Height = 2!
        Me.Detail1.Name = "Detail1"
        '
        'Date_When
        '
        Me.Date_When.Height = 0.1968504!
        Me.Date_When.Left = 0!
        Me.Date_When.Name = "Date_When"
        Me.Date_When.Style = "text-align: right"
        Me.Date_When.Text = Nothing
        Me.Date_When.Top = 1.396984E-09!
        Me.Date_When.Width = 0.7874016!
        '
        'Event_text
        '
        Me.Event_text.CanShrink = True
        Me.Event_text.Height = 0.1968504!
        Me.Event_text.Left = 0.8661418!
        Me.Event_text.Name = "Event_text"
        Me.Event_text.Text = Nothing
        Me.Event_text.Top = 0!
        Me.Event_text.Width = 3.818899!
        '
        'Involvment_On_Duty_Report_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.729167!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Date_When, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Date_When As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Event_text As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        pos = pos + 1
        ' MaxRowSV2 is the last valid index: with MaxRowSV2 = 2, rows 0 to 2 print and the fourth
        ' call ends the data. Resetting pos lets the subreport run again from row 0.
        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If

        If eArgs.EOF = False Then
            Date_When.Text = Date_Short_Time(CStr(ViewSV2("date1", pos)))
            ' Builds text like "project \ duty", with the duty value passed through Duty_Fix.
            Event_text.Text = CStr(ViewSV2("roster_project", pos) & " \ " & Duty_Fix(CStr(ViewSV2("duty", pos))))
        End If
    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

    End Sub
End Class
