' Renders at most one detail record holding a subreport. ReportStart attaches a new subreport
' instance; FetchData then emits one record, showing the subreport only when table CR9 has rows
' for Report_person_id(0).
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class ChildSafe_Build_Referee
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' -1 before a fetch, 0 on the single record; reset to -1 at the end so a rerun starts over.
    ''' </summary>
    Dim pos As Integer = -1
    Private ReportSubReport1 As ChildSafe_Build_Referee_sub = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Referee))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1})
        Me.Detail1.Height = 2!
        Me.Detail1.Name = "Detail1"
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.07874016!
        Me.SubReport1.Left = 0!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0!
        Me.SubReport1.Width = 7.440946!
        '
        'ChildSafe_Build_Referee
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As Detail
    Private WithEvents SubReport1 As SubReport

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub
    Private Sub CarePlus_Build_Procedure_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        SubReport1.Visible = False
        Do
            pos += 1
            If pos > 0 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If
        Loop Until DtsetMV0.Tables("CR9").Select("person_id=" & Report_person_id(0)).length > 0
        SubReport1.Visible = True
    End Sub
    Private Sub CarePlus_Build_Procedure_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Created on every run, before FetchData needs it.
        ReportSubReport1 = New ChildSafe_Build_Referee_sub
        SubReport1.Report = ReportSubReport1
    End Sub

End Class
