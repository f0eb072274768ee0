''' <summary>
''' Builds two section reports, one for a person's comments and one for their events, each printing
''' one row per matching entry through a child report in SubReport1. At ReportStart the parent fills
''' its id and name arrays and attaches a new child report. Each FetchData call steps a position
''' counter through the ids, finds the person's row in the CR6 or CR5 table of DtsetMV0, and puts
''' the label and value into the shared PassB and PassC. The comment child report then prints those
''' two values as exactly one row per parent row.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class ChildSafe_Build_Comment
    Inherits GrapeCity.ActiveReports.SectionReport
    Private objectnumber As Integer
    Dim pos As Integer = -1
    Dim dn As Integer
    ''' <summary>
    ''' Filled in step with comment_name by Retrieve_Build_Report_Comment_Get, so index pos picks
    ''' the id and its label together; (-1) starts both arrays empty.
    ''' </summary>
    Dim comment_data(-1) As Integer
    Dim comment_name(-1) As String
    Private ReportSubReport1 As ChildSafe_Build_Comment_sub = Nothing

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">True if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

#Region "ActiveReports Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Comment))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1})
        Me.Detail1.Height = 2.0!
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
        'ChildSafe_Build_Comment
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

    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
#End Region

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub


    Private Sub CarePlus_Build_Procedure_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Hidden first, so a call that ends at EOF, or passes over ids with no row, leaves no
        ' leftover child output.
        SubReport1.Visible = False
TryAgain:
        pos = pos + 1
        ' With ids {3,5} where CR6 holds only 5 for the person: pos 0 finds nothing and jumps
        ' back, pos 1 prints 5, and the next call hits pos 2 > 1, ends the report and resets pos
        ' to -1 so it can run again.
        If pos > UBound(comment_data) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        PassB = comment_name(pos) & ":"
        eArgs.EOF = False
        ' DataTable.Select with a filter built from the first Report_person_id entry and the
        ' current id; the result is late-bound through Object, so length and indexing are resolved
        ' at run time.
        Dim V As Object = DtsetMV0.Tables("CR6").Select("person_id=" & Report_person_id(0) & " AND comment_id =" & comment_data(pos))

        ' An id with no row for this person is passed over inside the same call instead of
        ' producing an empty row.
        If V.length <= 0 Then GoTo TryAgain
        PassC = Vrow(V(0)("description"))

        SubReport1.Visible = True

    End Sub
    Private Sub CarePlus_Build_Procedure_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Must run before the first FetchData, because the arrays are empty until this call fills
        ' them.
        Retrieve_Build_Report_Comment_Get(comment_data, comment_name)

        'Get a instance of the SubReport
        ReportSubReport1 = New ChildSafe_Build_Comment_sub
        'Assign the Initialized report to subReport control
        SubReport1.Report = ReportSubReport1
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class ChildSafe_Build_Comment_sub
    Inherits GrapeCity.ActiveReports.SectionReport
    Dim pos As Integer = -1

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">True if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

#Region "ActiveReports Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Comment_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Event_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.event_title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Event_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.event_title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Event_Date, Me.event_title})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'Event_Date
        '
        Me.Event_Date.Height = 0.1771654!
        Me.Event_Date.Left = 2.244095!
        Me.Event_Date.Name = "Event_Date"
        Me.Event_Date.Text = Nothing
        Me.Event_Date.Top = 0!
        Me.Event_Date.Width = 5.433071!
        '
        'event_title
        '
        Me.event_title.Height = 0.1771654!
        Me.event_title.Left = 0!
        Me.event_title.Name = "event_title"
        Me.event_title.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.event_title.Text = Nothing
        Me.event_title.Top = 0!
        Me.event_title.Width = 2.204725!
        '
        'ChildSafe_Build_Comment_sub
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
        CType(Me.Event_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.event_title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Event_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents event_title As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        pos = pos + 1
        ' Alternates per parent row: the first call (pos 0) gives one record, the second (pos 1)
        ' ends the data, resets pos and clears both boxes so the next parent row starts again at
        ' 0.
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
            Event_Date.Text = ""
            event_title.Text = ""
            Exit Sub
        End If
        eArgs.EOF = False
        Event_Date.Text = PassC
        event_title.Text = PassB

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_PageEnd(sender As Object, e As EventArgs) Handles MyBase.PageEnd

    End Sub
    Private Sub CarePlus_Build_Procedure_sub_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Call Setup_Sub_Report(Me)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class ChildSafe_Build_Event
    Inherits GrapeCity.ActiveReports.SectionReport
    Private objectnumber As Integer
    Dim pos As Integer = -1
    Dim dn As Integer
    Dim event_data(-1) As Integer
    Dim event_name(-1) As String
    ''' <summary>
    ''' Marks which event_data entries have already been printed in ordered mode; sized and cleared
    ''' only at ReportStart.
    ''' </summary>
    Dim memory_position() As Integer

    Private ReportSubReport1 As ChildSafe_Build_Event_sub = Nothing

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">True if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

#Region "ActiveReports Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChildSafe_Build_Event))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.SubReport1})
        Me.Detail1.Height = 2.0!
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
        'ChildSafe_Build_Event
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

    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
#End Region

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub


    Private Sub CarePlus_Build_Procedure_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim event_id As Integer
        SubReport1.Visible = False
TryAgain:
        pos = pos + 1
        If pos > UBound(event_data) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False

        ' Ordered mode follows the CR5 row order instead of the event_data order. Each call takes
        ' the first person row whose event_id matches an unused entry. With ids {4,7} and rows 7
        ' then 4, the first call prints 7 and the second prints 4. The third call ends at pos 2 >
        ' 1.
        If Care_Plus_Event_Order Then
            For Each row In DtsetMV0.Tables("CR5").Select("person_id=" & Report_person_id(0))
                event_id = Mrow(row, "event_id")

                For i = 0 To UBound(event_data)
                    ' Integer elements are compared with and set to Boolean values, so a used
                    ' entry holds -1 and an unused one holds 0.
                    If memory_position(i) = False Then
                        If event_id = event_data(i) Then
                            memory_position(i) = True

                            SubReport1.Visible = True
                            PassB = event_name(i) & ":"
                            PassC = Date_Short_Time(Mrow(row, "event_date"))
                            Exit Sub
                        End If
                    End If
                Next
            Next
            ' No unused match is left, so the report ends here even when pos has not yet reached
            ' the end of event_data.
            pos = -1
            eArgs.EOF = True
            Exit Sub
        Else
            PassB = event_name(pos) & ":"
            Dim V As Object = DtsetMV0.Tables("CR5").Select("person_id=" & Report_person_id(0) & " AND event_id =" & event_data(pos))

            If V.length <= 0 Then GoTo TryAgain
            PassC = Date_Short_Time(Vrow(V(0)("event_date")))

            SubReport1.Visible = True
        End If

    End Sub
    Private Sub CarePlus_Build_Procedure_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Gives indices 0 to 1000, all starting at zero (unused); event_data has to fit inside
        ' this range for the ordered-mode lookup.
        ReDim memory_position(1000)

        Retrieve_Build_Report_Event_Get(event_data, event_name)

        'Get a instance of the SubReport
        ReportSubReport1 = New ChildSafe_Build_Event_sub
        'Assign the Initialized report to subReport control
        SubReport1.Report = ReportSubReport1
    End Sub
End Class
