''' <summary>
''' Renders a subreport that prints one row for each person in the shared Report_person_id array
''' whose medical text is non-empty. FetchData moves through the array with pos, calls
''' Retrieve_medical for each person, and fills the name and medical text boxes. Each printed row
''' also adds that person's index to the email/SMS transfer list unless Manual_Report_Active is set.
''' ReportStart runs Setup_Sub_Report; in the all-data report it shows the "Medical:" label and
''' clears turn_off, so BeforePrint keeps the label on the first row only.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Medical_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Same -1 start: each fetch increments before reading index pos.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' An Integer used as a flag: 0 until the first row prints, after which True is stored as -1
    ''' and matches the comparison with True.
    ''' </summary>
    Dim turn_off As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Warning: Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Medical_sub))
		Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.medical = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Personal_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.medical, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Personal_Name, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail1
		'
		Me.Detail1.CanShrink = True
		Me.Detail1.ColumnSpacing = 0!
		Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.medical, Me.Personal_Name, Me.Label1})
		Me.Detail1.Height = 1.135417!
		Me.Detail1.Name = "Detail1"
		'
		'medical
		'
		Me.medical.CanShrink = True
		Me.medical.Height = 0.1771654!
		Me.medical.Left = 3.765354!
		Me.medical.Name = "medical"
		Me.medical.Text = "medical"
		Me.medical.Top = 0!
		Me.medical.Width = 3.962993!
		'
		'Personal_Name
		'
		Me.Personal_Name.CanShrink = True
		Me.Personal_Name.Height = 0.1771654!
		Me.Personal_Name.Left = 2.231496!
		Me.Personal_Name.Name = "Personal_Name"
		Me.Personal_Name.Text = "Personal_name"
		Me.Personal_Name.Top = 0!
		Me.Personal_Name.Width = 1.463386!
		'
		'Label1
		'
		Me.Label1.Height = 0.1771654!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0.7874016!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
		Me.Label1.Text = "Medical:"
		Me.Label1.Top = 0!
		Me.Label1.Visible = False
		Me.Label1.Width = 1.364436!
		'
		'Medical_sub
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.805511!
		Me.Sections.Add(Me.Detail1)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.medical, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Personal_Name, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents medical As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = True Then
            ' Only the first row in the all-data report keeps the label shown by ReportStart;
            ' later rows hide it.
            If turn_off = True Then
                Label1.Visible = False
                Exit Sub
            Else
                turn_off = True
            End If
            Exit Sub
        End If
        ' Outside the all-data report the label stays hidden on every row.
        Label1.Visible = False
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub medical_sub_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim medical1 As String = ""
        Dim medical2 As String = ""
        eArgs.EOF = False

        ' People whose medical text is empty are skipped; when none remain, EOF ends the
        ' subreport.
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset so the next run starts again at the first person.
                pos = -1
                Exit Sub
            End If
            Retrieve_medical(Report_person_id(pos), medical1)
        Loop Until Len(medical1) <> 0 Or Len(medical2) <> 0

        ' Only printed people are queued, and only when the report was not run manually.
        If Manual_Report_Active = False Then
            ' The index pos is passed, not the person id.
            Add_To_Email_SMS_Transfer_List(pos, True)
        End If

        ' Report_Given_Name shares the pos index with Report_person_id, so the arrays must be
        ' parallel and equally sized.
        Personal_Name.Text = Report_Given_Name(pos)
        medical.Text = medical1
    End Sub

    Private Sub Medical_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        If All_Data_Report = True Then
            Label1.Visible = True
            turn_off = 0
        End If
    End Sub

End Class
