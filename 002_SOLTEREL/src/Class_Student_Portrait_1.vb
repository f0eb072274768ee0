Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing
''' <summary>
''' Lists the class's students five to a detail record, each record drawn through Portrait_Common_1.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Class_Student_Portrait_1
    Inherits SectionReport

    Dim pos As Integer = -1
    Dim lb_pos As Integer
    Dim Current_Port_Position As Integer

    Dim Student_portrait_subReport As Portrait_Common_1 = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Class_Student_Portrait_1))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport_Portrait = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.SubReport_Portrait})
        Me.Detail1.Height = 2.083333!
        Me.Detail1.Name = "Detail1"
        '
        'Label1
        '
        Me.Label1.CanShrink = True
        Me.Label1.Height = 0.1980315!
        Me.Label1.Left = 0.1181102!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label1.Text = "Students"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.7086616!
        '
        'SubReport_Portrait
        '
        Me.SubReport_Portrait.CloseBorder = False
        Me.SubReport_Portrait.Height = 0.1968504!
        Me.SubReport_Portrait.Left = 0.0!
        Me.SubReport_Portrait.Name = "SubReport_Portrait"
        Me.SubReport_Portrait.Report = Nothing
        Me.SubReport_Portrait.ReportName = "SubReport1"
        Me.SubReport_Portrait.Top = 0.2007874!
        Me.SubReport_Portrait.Width = 7.742126!
        '
        'Class_Student_Portrait_1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.742126!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents SubReport_Portrait As GrapeCity.ActiveReports.SectionReportModel.SubReport

    ''' <summary>
    ''' Setting lb_pos to 0 here makes the heading show on the first record only.
    ''' </summary>
    Private Sub Directory_family_details_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Call C_Class_Report_Details.Load_Students_For_Class_Report()
        lb_pos = 0
        Student_portrait_subReport = New Portrait_Common_1
        SubReport_Portrait.Report = Student_portrait_subReport

        Current_Port_Position = 0

        If pass24 = 0 Then
            Label1.Text = ""
        End If

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_family_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim Student_Id As Integer
        Dim Lastname As String
        Dim Surname As String
        Dim Picture_path As String

        If lb_pos = -1 Then
            Label1.Visible = False
        Else
            lb_pos = -1
            Label1.Visible = True
        End If

        ' Every fetch that returns a record leaves the counter at 0, so each record starts with an
        ' empty Master_Table2.
        If Current_Port_Position = 0 Then
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()
            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))
        End If

LookAhead:
        If Current_Port_Position = 5 Then
            eArgs.EOF = False
            Current_Port_Position = 0
            Exit Sub
        End If

        pos = pos + 1

        ' A partly filled last row is still returned, and EOF comes on the next call. Example: 12
        ' shown students give rows of 5, 5 and 2, then EOF.
        If pos > Master_Table.Rows.Count - 1 Then
            If Current_Port_Position > 0 Then
                eArgs.EOF = False
                Current_Port_Position = 0
                Exit Sub
            Else
                eArgs.EOF = True
                ' ReportStart does not reset pos, so this lets a later run start again at the
                ' first row.
                pos = -1
                Exit Sub
            End If
        Else
            eArgs.EOF = False
        End If

        Picture_path = ""
        Student_Id = CInt(Master_Table.Rows(pos).Item("Student_Id"))

        ' A filter result of 0 skips the student without using a slot.
        Dim filter As Integer = Class_Room_Tagging_filter_find(Student_Id)

        If filter = 0 Then
            GoTo LookAhead
        End If

        ' On-line students (Mode 1) have their photo under their person id, off-line ones under
        ' "SnS_" and their student id, as Students_Portrait_1 finds them.
        If CInt(Master_Table.Rows(pos).Item("Mode")) = 1 Then
            If System.IO.File.Exists(Portrait_Path & Master_Table.Rows(pos).Item("Person_Id") & ".jpg") Then
                Picture_path = Portrait_Path & Master_Table.Rows(pos).Item("Person_Id") & ".jpg"
            End If
        ElseIf System.IO.File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") Then
            Picture_path = Portrait_Path & "SnS_" & Student_Id & ".jpg"
        End If

        Lastname = Master_Table.Rows(pos).Item("Name")
        Surname = Master_Table.Rows(pos).Item("Surname")

        If pass25 = -1 Then
            If Len(Picture_path) = 0 Then
                GoTo LookAhead
            End If
        End If

        Current_Port_Position = Current_Port_Position + 1

        Master_Table2.Rows.Add(Lastname, Surname, Picture_path)

        GoTo LookAhead

    End Sub

End Class
