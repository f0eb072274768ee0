' Two ActiveReports section reports work together to list roster participation person by person.
' ReportStart builds the project, date and duty filters and stores them in the shared PassA, PassB
' and PassD. It then loads the sorted participation rows through OpenSV. Each outer Format call
' moves pos on to the next row whose person_id changed and reloads that person's stats rows
' through OpenSV2. The embedded inner report prints one line per run of equal duty_id with its
' count. Both cursors reset to their start values when their data ends.
Imports TXTextControl
Imports GrapeCity.ActiveReports

''' <summary>
''' Summary description for Roster_Auto_build_Report_Sub.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Roster_Auto_build_Report_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Given As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Roster_Auto_build_Report_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Given = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Given, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Given, Me.SubReport1, Me.Line1})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.CanShrink = True
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0.0!
        Me.surname.Name = "surname"
        Me.surname.Style = "font-size: 9.75pt; font-weight: bold"
        Me.surname.Text = "Surname"
        Me.surname.Top = 1.396984E-09!
        Me.surname.Width = 1.535433!
        '
        'Given
        '
        Me.Given.Height = 0.1968504!
        Me.Given.Left = 1.574803!
        Me.Given.Name = "Given"
        Me.Given.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Given.Text = "Given"
        Me.Given.Top = 0.0!
        Me.Given.Width = 1.29567!
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.1968504!
        Me.SubReport1.Left = 2.913386!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 0.0!
        Me.SubReport1.Width = 4.760417!
        '
        'Line1
        '
        Me.Line1.Height = 0.00003279746!
        Me.Line1.Left = 0.02086614!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2361877!
        Me.Line1.Width = 7.739583!
        Me.Line1.X1 = 0.02086614!
        Me.Line1.X2 = 7.760449!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2361877!
        '
        'Roster_Auto_build_Report_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style" &
            ": normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" &
            "lack; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-s" &
            "ize: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Given, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Dim position As Integer
    Dim current_id As Integer
    ''' <summary>
    ''' Starts at -1 so the first increment in Format lands on row 0. FetchData puts it back to -1
    ''' when the data ends.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Jumps back to Round2 to skip rows that repeat the last person_id and people whose stats
    ''' query returns no rows (MaxRowSV2 = -1). For example, with person ids 5, 5, 7, the first call
    ''' prints row 0 and the next call skips row 1 and prints row 2.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

Round2:
        pos = pos + 1

        If pos > MaxRowSV Then
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If

        SubReport1.Visible = True

        Dim current_id_temp As Integer = ViewSV("person_id", pos)
        If Not (current_id = current_id_temp) Then
            current_id = current_id_temp
            ' PassC is set before the query so the stats rows are limited to this person, on top
            ' of the filters saved at ReportStart.
            PassC = "AND [Person_id]=" & current_id

            OpenSV2("SELECT * FROM [qry_roster_participation_sub_stats] " & "WHERE " & "(" & PassB & ")" & PassA & PassD & PassC & ";")

            If MaxRowSV2 = -1 Then GoTo Round2
        Else
            GoTo Round2
        End If

        surname.Text = Roster_Surname(pos)
        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)

    End Sub

    ''' <summary>
    ''' The inner report is created and attached before any data is read. The date range is
    ''' inclusive at both ends.
    ''' </summary>
    Sub Roster_build_Report_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'This line is id to the subreport

        ReportSubReport1 = New Roster_auto_Build_Report_Sub_Sub

        SubReport1.Report = ReportSubReport1

        'To this point

        Dim date_1 As String = roster_Report_build_date_start
        Dim date_2 As String = roster_Report_build_date_finish
        Fix_actual_Dates(date_1, date_2)
        Dim Local_PassA As String = " AND ([Date1] >=#" & date_1 & "# AND [Date1] <= #" & date_2 & "#)"

        Dim Local_PassB As String = roster_build_project

        Dim Local_PassD As String = " AND (" & roster_build_duty & ")"

        ' Saved so Format can reuse the same filters for every per-person query.
        PassA = Local_PassA
        PassB = Local_PassB
        PassD = Local_PassD

        Dim SortStatement As String = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"

        OpenSV("SELECT * FROM [qry_roster_participation] " & "WHERE " & Local_PassB & Local_PassA & Local_PassD & SortStatement & ";")

    End Sub

    ''' <summary>
    ''' Reports EOF once pos has reached the last row index. For example, with MaxRowSV = 2, pos 2
    ''' ends the report. Resetting pos to -1 lets the report run again from row 0.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If pos > MaxRowSV - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub

        End If

        eArgs.EOF = False

    End Sub

    Dim ReportSubReport1 As Roster_auto_Build_Report_Sub_Sub = Nothing
End Class


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Roster_auto_Build_Report_Sub_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Count_text As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Event_text As GrapeCity.ActiveReports.SectionReportModel.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Roster_auto_Build_Report_Sub_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Count_text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Event_text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Count_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Count_text, Me.Event_text})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Count_text
        '
        Me.Count_text.Height = 0.1968504!
        Me.Count_text.Left = 0.0!
        Me.Count_text.Name = "Count_text"
        Me.Count_text.Style = "text-align: right"
        Me.Count_text.Text = Nothing
        Me.Count_text.Top = 1.396984E-09!
        Me.Count_text.Width = 0.5118111!
        '
        'Event_text
        '
        Me.Event_text.CanShrink = True
        Me.Event_text.Height = 0.1968504!
        Me.Event_text.Left = 0.5511811!
        Me.Event_text.Name = "Event_text"
        Me.Event_text.Text = Nothing
        Me.Event_text.Top = 0.0!
        Me.Event_text.Width = 4.133859!
        '
        'Roster_auto_Build_Report_Sub_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.729167!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style" &
            ": normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" &
            "lack; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-s" &
            "ize: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Count_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Event_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Dim pos As Integer = 0

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' Each fetch emits one run of consecutive rows sharing a duty_id and leaves pos on the first
    ''' row of the next run. For example, duty ids 3, 3, 4 print count 2, then count 1. The third
    ''' fetch then finds pos 3 &gt; MaxRowSV2 = 2, ends the data and resets pos to 0.
    ''' </summary>
    Sub Roster_Build_Report_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If pos > MaxRowSV2 Then
            eArgs.EOF = True
            pos = 0

            Exit Sub
        End If

        eArgs.EOF = False

        Event_text.Text = ViewSV2("roster_project", pos) & " \ " & Duty_Fix(ViewSV2("duty", pos))

        Dim current_ID As Integer = ViewSV2("duty_id", pos)

        Dim current_count As Integer = 0

        Do While pos <= MaxRowSV2

            current_count = current_count + 1

            pos = pos + 1
            ' Keeps the lookahead from reading past the last row once pos has moved beyond it.
            If pos < MaxRowSV2 + 1 Then
                If ViewSV2("duty_id", pos) <> current_ID Then
                    Exit Do
                End If

            End If

        Loop

        Count_text.Text = current_count & " X"

    End Sub

    Sub Roster_Build_Report_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

    End Sub
End Class
