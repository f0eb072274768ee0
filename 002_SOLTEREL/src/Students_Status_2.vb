' Builds a section report that prints the Output_Name of each Master_Table row whose Activity is
' 2, one name per detail line. The title, the total label and an underline sit in the report
' header. ReportStart fills the total before any row is fetched. Each FetchData call then moves
' pos forward to the next matching row, or sets EOF once the rows run out.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Data
Imports GrapeCity.ActiveReports.SectionReportModel
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Students_Status_2
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Students As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Its placeholder text "Total = " is replaced at ReportStart with the count of matching rows.
    ''' </summary>
    Private WithEvents Label_Total As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Index of the last row handed to the report; -1 so the first fetch reads row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Students_Status_2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Students = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Label_Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Students})
        Me.Detail1.Name = "Detail1"
        '
        'Students
        '
        Me.Students.CanShrink = True
        Me.Students.Height = 0.1979167!
        Me.Students.Left = 0.0!
        Me.Students.Name = "Students"
        Me.Students.Style = "font-size: 9.75pt"
        Me.Students.Text = "Students"
        Me.Students.Top = 0.0!
        Me.Students.Width = 7.559056!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label_Total, Me.Line1})
        Me.ReportHeader1.Height = 0.2291667!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Students Only Signed In"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 3.089764!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1968504!
        Me.Line1.Width = 7.795275!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.795275!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1968504!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Label_Total
        '
        Me.Label_Total.Height = 0.1968504!
        Me.Label_Total.HyperLink = Nothing
        Me.Label_Total.Left = 6.417323!
        Me.Label_Total.Name = "Label_Total"
        Me.Label_Total.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label_Total.Text = "Total = "
        Me.Label_Total.Top = 0.0!
        Me.Label_Total.Width = 1.097638!
        '
        'Students_Status_2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: no" &
            "rmal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; " &
            "ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; fo" &
            "nt-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Students, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub


    ''' <summary>
    ''' Uses the same Activity = 2 test as the fetch, so the header total matches the printed lines;
    ''' an empty table shows "Total = 0".
    ''' </summary>
    Private Sub Directory_family_details_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The count starts at 0: for Activity values 2, 2, 1 only the first two rows count, and
        ' the header reads "Total = 2".
        Dim total As Integer
        For N = 0 To Master_Table.Rows.Count - 1
            If Master_Table.Rows(N).Item("Activity") = 2 Then total = total + 1
        Next
        Label_Total.Text = "Total = " & total
    End Sub


    ''' <summary>
    ''' Each call skips rows whose Activity isn't 2, then prints one name.
    ''' </summary>
    Private Sub Directory_family_details_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Do
            ' Cleared on every pass, so the text box never keeps a name from a row that was
            ' skipped.
            Students.Text = ""
            pos = pos + 1
            ' Past the last row, EOF ends the report; this also covers an empty table.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                Exit Sub
            End If

            ' Set on each pass that stays within the table, so the engine keeps asking for rows.
            eArgs.EOF = False

        Loop Until Master_Table.Rows(pos).Item("Activity") = 2
        ' Here pos indexes the matching row: for Activity values 1, 1, 2 a single call skips rows
        ' 0 and 1 and prints row 2's name.
        Students.Text = Master_Table.Rows(pos).Item("Output_Name")

    End Sub
End Class
