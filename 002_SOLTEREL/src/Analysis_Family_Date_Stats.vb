''' <summary>
''' This is a single-page report with one detail record. All counting happens in ReportStart, before
''' any section is formatted.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Analysis_Family_Date_Stats
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' This starts at -1 so the first FetchData call yields one record.
    ''' </summary>
    Private pos As Int32 = -1
    ''' <summary>
    ''' ReportStart resets Group_Name, Group_ID and Group_Count to empty arrays at the start of
    ''' every run, before any other work.
    ''' </summary>
    Private Group_Name() As String
    Private Group_ID() As Int32
    Private Group_Count() As Int32
    ''' <summary>
    ''' Holds the row count of Master_Table taken right after the family query, so it counts
    ''' families returned, whether or not any of their rows are dated; it is shown in Total_done.
    ''' </summary>
    Private Total_Found As Int32
    Private Individual_Group_Active() As Int32
    Private People_without_group As Int32
    Private People_with_group As Int32
    ''' <summary>
    ''' Slot 0 is for 0 - 5 up to slot 16 for 80 +, in the order of a_label1 to a_label17. Age is
    ''' cleared at the start of ReportStart, and R_Percentage is recomputed in full on every run.
    ''' </summary>
    Private Age(16) As Int32
    Private R_Percentage(16) As Single

    ''' <summary>
    ''' VB runs the field initializers, such as pos = -1 and the two fixed-size arrays, right after
    ''' MyBase.New, so they are in place before InitializeComponent builds the controls that the
    ''' report events later fill.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to the base class; this class holds no extra disposable resources of its own.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReports Designer
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim ChartArea1 As GrapeCity.ActiveReports.Chart.ChartArea = New GrapeCity.ActiveReports.Chart.ChartArea()
        Dim Axis1 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim Axis2 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim Axis3 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim Axis4 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim Axis5 As GrapeCity.ActiveReports.Chart.Axis = New GrapeCity.ActiveReports.Chart.Axis()
        Dim Legend1 As GrapeCity.ActiveReports.Chart.Legend = New GrapeCity.ActiveReports.Chart.Legend()
        Dim Title1 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title()
        Dim Title2 As GrapeCity.ActiveReports.Chart.Title = New GrapeCity.ActiveReports.Chart.Title()
        Dim Series1 As GrapeCity.ActiveReports.Chart.Series = New GrapeCity.ActiveReports.Chart.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis_Family_Date_Stats))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.a_label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.a_label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.amount17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.percentage16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.average_adult = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.unknown_date = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Total_done = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ChartControl1 = New GrapeCity.ActiveReports.SectionReportModel.ChartControl()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.a_label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.amount17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.percentage16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average_adult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unknown_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Total_done, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.07874016!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.a_label1, Me.a_label2, Me.a_label3, Me.a_label4, Me.a_label5, Me.a_label6, Me.a_label7, Me.a_label8, Me.a_label9, Me.a_label10, Me.a_label11, Me.a_label12, Me.a_label13, Me.a_label14, Me.a_label15, Me.a_label16, Me.a_label17, Me.amount1, Me.amount2, Me.amount3, Me.amount4, Me.amount5, Me.amount6, Me.amount7, Me.amount8, Me.amount9, Me.amount10, Me.amount11, Me.amount12, Me.amount13, Me.amount14, Me.amount15, Me.amount16, Me.amount17, Me.percentage17, Me.percentage1, Me.percentage2, Me.percentage3, Me.percentage4, Me.percentage5, Me.percentage6, Me.percentage7, Me.percentage8, Me.percentage9, Me.percentage10, Me.percentage11, Me.percentage12, Me.percentage13, Me.percentage14, Me.percentage15, Me.percentage16, Me.Label1, Me.Label2, Me.Label3, Me.average_adult, Me.unknown_date, Me.Total_done, Me.Alpha_Label, Me.Label4, Me.Label5, Me.Label6, Me.Line1, Me.Line3, Me.Line4, Me.ChartControl1})
        Me.Detail1.Height = 9.200788!
        Me.Detail1.Name = "Detail1"
        '
        'Shape1
        '
        Me.Shape1.Height = 4.447917!
        Me.Shape1.Left = 0.1456693!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0.288189!
        Me.Shape1.Width = 2.239583!
        '
        'a_label1
        '
        Me.a_label1.Height = 0.1771654!
        Me.a_label1.HyperLink = Nothing
        Me.a_label1.Left = 0.1978675!
        Me.a_label1.Name = "a_label1"
        Me.a_label1.Style = "text-align: center"
        Me.a_label1.Text = "0 - 5"
        Me.a_label1.Top = 0.6290519!
        Me.a_label1.Width = 0.5937008!
        '
        'a_label2
        '
        Me.a_label2.Height = 0.1771653!
        Me.a_label2.HyperLink = Nothing
        Me.a_label2.Left = 0.1978675!
        Me.a_label2.Name = "a_label2"
        Me.a_label2.Style = "text-align: center"
        Me.a_label2.Text = "5 - 10"
        Me.a_label2.Top = 0.8688156!
        Me.a_label2.Width = 0.5937008!
        '
        'a_label3
        '
        Me.a_label3.Height = 0.1771653!
        Me.a_label3.HyperLink = Nothing
        Me.a_label3.Left = 0.1978675!
        Me.a_label3.Name = "a_label3"
        Me.a_label3.Style = "text-align: center"
        Me.a_label3.Text = "10 - 15"
        Me.a_label3.Top = 1.09795!
        Me.a_label3.Width = 0.5937008!
        '
        'a_label4
        '
        Me.a_label4.Height = 0.1771653!
        Me.a_label4.HyperLink = Nothing
        Me.a_label4.Left = 0.1978675!
        Me.a_label4.Name = "a_label4"
        Me.a_label4.Style = "text-align: center"
        Me.a_label4.Text = "15 - 20"
        Me.a_label4.Top = 1.347951!
        Me.a_label4.Width = 0.5937008!
        '
        'a_label5
        '
        Me.a_label5.Height = 0.1771653!
        Me.a_label5.HyperLink = Nothing
        Me.a_label5.Left = 0.1978675!
        Me.a_label5.Name = "a_label5"
        Me.a_label5.Style = "text-align: center"
        Me.a_label5.Text = "20 - 25"
        Me.a_label5.Top = 1.587715!
        Me.a_label5.Width = 0.5937008!
        '
        'a_label6
        '
        Me.a_label6.Height = 0.1771653!
        Me.a_label6.HyperLink = Nothing
        Me.a_label6.Left = 0.1978675!
        Me.a_label6.Name = "a_label6"
        Me.a_label6.Style = "text-align: center"
        Me.a_label6.Text = "25 - 30"
        Me.a_label6.Top = 1.827085!
        Me.a_label6.Width = 0.5937008!
        '
        'a_label7
        '
        Me.a_label7.Height = 0.1771653!
        Me.a_label7.HyperLink = Nothing
        Me.a_label7.Left = 0.1978675!
        Me.a_label7.Name = "a_label7"
        Me.a_label7.Style = "text-align: center"
        Me.a_label7.Text = "30 - 35"
        Me.a_label7.Top = 2.066849!
        Me.a_label7.Width = 0.5937008!
        '
        'a_label8
        '
        Me.a_label8.Height = 0.1771653!
        Me.a_label8.HyperLink = Nothing
        Me.a_label8.Left = 0.1978675!
        Me.a_label8.Name = "a_label8"
        Me.a_label8.Style = "text-align: center"
        Me.a_label8.Text = "35 - 40"
        Me.a_label8.Top = 2.295982!
        Me.a_label8.Width = 0.5937008!
        '
        'a_label9
        '
        Me.a_label9.Height = 0.1771653!
        Me.a_label9.HyperLink = Nothing
        Me.a_label9.Left = 0.1978675!
        Me.a_label9.Name = "a_label9"
        Me.a_label9.Style = "text-align: center"
        Me.a_label9.Text = "40 - 45"
        Me.a_label9.Top = 2.545982!
        Me.a_label9.Width = 0.5937008!
        '
        'a_label10
        '
        Me.a_label10.Height = 0.1771653!
        Me.a_label10.HyperLink = Nothing
        Me.a_label10.Left = 0.1978675!
        Me.a_label10.Name = "a_label10"
        Me.a_label10.Style = "text-align: center"
        Me.a_label10.Text = "45 - 50"
        Me.a_label10.Top = 2.785746!
        Me.a_label10.Width = 0.5937008!
        '
        'a_label11
        '
        Me.a_label11.Height = 0.1771653!
        Me.a_label11.HyperLink = Nothing
        Me.a_label11.Left = 0.1978675!
        Me.a_label11.Name = "a_label11"
        Me.a_label11.Style = "text-align: center"
        Me.a_label11.Text = "50 - 55"
        Me.a_label11.Top = 3.025116!
        Me.a_label11.Width = 0.5937008!
        '
        'a_label12
        '
        Me.a_label12.Height = 0.1771653!
        Me.a_label12.HyperLink = Nothing
        Me.a_label12.Left = 0.1978675!
        Me.a_label12.Name = "a_label12"
        Me.a_label12.Style = "text-align: center"
        Me.a_label12.Text = "55 - 60"
        Me.a_label12.Top = 3.26488!
        Me.a_label12.Width = 0.5937008!
        '
        'a_label13
        '
        Me.a_label13.Height = 0.1771653!
        Me.a_label13.HyperLink = Nothing
        Me.a_label13.Left = 0.1978675!
        Me.a_label13.Name = "a_label13"
        Me.a_label13.Style = "text-align: center"
        Me.a_label13.Text = "60 - 65"
        Me.a_label13.Top = 3.494013!
        Me.a_label13.Width = 0.5937008!
        '
        'a_label14
        '
        Me.a_label14.Height = 0.1771653!
        Me.a_label14.HyperLink = Nothing
        Me.a_label14.Left = 0.1978675!
        Me.a_label14.Name = "a_label14"
        Me.a_label14.Style = "text-align: center"
        Me.a_label14.Text = "65 - 70"
        Me.a_label14.Top = 3.744013!
        Me.a_label14.Width = 0.5937008!
        '
        'a_label15
        '
        Me.a_label15.Height = 0.1771653!
        Me.a_label15.HyperLink = Nothing
        Me.a_label15.Left = 0.1978675!
        Me.a_label15.Name = "a_label15"
        Me.a_label15.Style = "text-align: center"
        Me.a_label15.Text = "70 - 75"
        Me.a_label15.Top = 3.983777!
        Me.a_label15.Width = 0.5937008!
        '
        'a_label16
        '
        Me.a_label16.Height = 0.1771653!
        Me.a_label16.HyperLink = Nothing
        Me.a_label16.Left = 0.1978675!
        Me.a_label16.Name = "a_label16"
        Me.a_label16.Style = "text-align: center"
        Me.a_label16.Text = "75 - 80"
        Me.a_label16.Top = 4.223147!
        Me.a_label16.Width = 0.5937008!
        '
        'a_label17
        '
        Me.a_label17.Height = 0.1771653!
        Me.a_label17.HyperLink = Nothing
        Me.a_label17.Left = 0.1978675!
        Me.a_label17.Name = "a_label17"
        Me.a_label17.Style = "text-align: center"
        Me.a_label17.Text = "80 +"
        Me.a_label17.Top = 4.462913!
        Me.a_label17.Width = 0.5937008!
        '
        'amount1
        '
        Me.amount1.Height = 0.1771653!
        Me.amount1.HyperLink = Nothing
        Me.amount1.Left = 0.9270014!
        Me.amount1.Name = "amount1"
        Me.amount1.Style = "text-align: center"
        Me.amount1.Text = ""
        Me.amount1.Top = 0.6290519!
        Me.amount1.Width = 0.5937008!
        '
        'amount2
        '
        Me.amount2.Height = 0.1771653!
        Me.amount2.HyperLink = Nothing
        Me.amount2.Left = 0.9270014!
        Me.amount2.Name = "amount2"
        Me.amount2.Style = "text-align: center"
        Me.amount2.Text = ""
        Me.amount2.Top = 0.8688156!
        Me.amount2.Width = 0.5937008!
        '
        'amount3
        '
        Me.amount3.Height = 0.1771653!
        Me.amount3.HyperLink = Nothing
        Me.amount3.Left = 0.9270014!
        Me.amount3.Name = "amount3"
        Me.amount3.Style = "text-align: center"
        Me.amount3.Text = ""
        Me.amount3.Top = 1.097949!
        Me.amount3.Width = 0.5937008!
        '
        'amount4
        '
        Me.amount4.Height = 0.1771653!
        Me.amount4.HyperLink = Nothing
        Me.amount4.Left = 0.9270014!
        Me.amount4.Name = "amount4"
        Me.amount4.Style = "text-align: center"
        Me.amount4.Text = ""
        Me.amount4.Top = 1.34795!
        Me.amount4.Width = 0.5937008!
        '
        'amount5
        '
        Me.amount5.Height = 0.1771653!
        Me.amount5.HyperLink = Nothing
        Me.amount5.Left = 0.9270014!
        Me.amount5.Name = "amount5"
        Me.amount5.Style = "text-align: center"
        Me.amount5.Text = ""
        Me.amount5.Top = 1.587714!
        Me.amount5.Width = 0.5937008!
        '
        'amount6
        '
        Me.amount6.Height = 0.1771653!
        Me.amount6.HyperLink = Nothing
        Me.amount6.Left = 0.9270014!
        Me.amount6.Name = "amount6"
        Me.amount6.Style = "text-align: center"
        Me.amount6.Text = ""
        Me.amount6.Top = 1.827084!
        Me.amount6.Width = 0.5937008!
        '
        'amount7
        '
        Me.amount7.Height = 0.1771653!
        Me.amount7.HyperLink = Nothing
        Me.amount7.Left = 0.9270014!
        Me.amount7.Name = "amount7"
        Me.amount7.Style = "text-align: center"
        Me.amount7.Text = ""
        Me.amount7.Top = 2.066848!
        Me.amount7.Width = 0.5937008!
        '
        'amount8
        '
        Me.amount8.Height = 0.1771653!
        Me.amount8.HyperLink = Nothing
        Me.amount8.Left = 0.9270014!
        Me.amount8.Name = "amount8"
        Me.amount8.Style = "text-align: center"
        Me.amount8.Text = ""
        Me.amount8.Top = 2.295981!
        Me.amount8.Width = 0.5937008!
        '
        'amount9
        '
        Me.amount9.Height = 0.1771653!
        Me.amount9.HyperLink = Nothing
        Me.amount9.Left = 0.9270014!
        Me.amount9.Name = "amount9"
        Me.amount9.Style = "text-align: center"
        Me.amount9.Text = ""
        Me.amount9.Top = 2.545981!
        Me.amount9.Width = 0.5937008!
        '
        'amount10
        '
        Me.amount10.Height = 0.1771653!
        Me.amount10.HyperLink = Nothing
        Me.amount10.Left = 0.9270014!
        Me.amount10.Name = "amount10"
        Me.amount10.Style = "text-align: center"
        Me.amount10.Text = ""
        Me.amount10.Top = 2.785745!
        Me.amount10.Width = 0.5937008!
        '
        'amount11
        '
        Me.amount11.Height = 0.1771653!
        Me.amount11.HyperLink = Nothing
        Me.amount11.Left = 0.9270014!
        Me.amount11.Name = "amount11"
        Me.amount11.Style = "text-align: center"
        Me.amount11.Text = ""
        Me.amount11.Top = 3.025116!
        Me.amount11.Width = 0.5937008!
        '
        'amount12
        '
        Me.amount12.Height = 0.1771653!
        Me.amount12.HyperLink = Nothing
        Me.amount12.Left = 0.9270014!
        Me.amount12.Name = "amount12"
        Me.amount12.Style = "text-align: center"
        Me.amount12.Text = ""
        Me.amount12.Top = 3.26488!
        Me.amount12.Width = 0.5937008!
        '
        'amount13
        '
        Me.amount13.Height = 0.1771653!
        Me.amount13.HyperLink = Nothing
        Me.amount13.Left = 0.9270014!
        Me.amount13.Name = "amount13"
        Me.amount13.Style = "text-align: center"
        Me.amount13.Text = ""
        Me.amount13.Top = 3.494013!
        Me.amount13.Width = 0.5937008!
        '
        'amount14
        '
        Me.amount14.Height = 0.1771653!
        Me.amount14.HyperLink = Nothing
        Me.amount14.Left = 0.9270014!
        Me.amount14.Name = "amount14"
        Me.amount14.Style = "text-align: center"
        Me.amount14.Text = ""
        Me.amount14.Top = 3.744013!
        Me.amount14.Width = 0.5937008!
        '
        'amount15
        '
        Me.amount15.Height = 0.1771653!
        Me.amount15.HyperLink = Nothing
        Me.amount15.Left = 0.9270014!
        Me.amount15.Name = "amount15"
        Me.amount15.Style = "text-align: center"
        Me.amount15.Text = ""
        Me.amount15.Top = 3.983777!
        Me.amount15.Width = 0.5937008!
        '
        'amount16
        '
        Me.amount16.Height = 0.1771653!
        Me.amount16.HyperLink = Nothing
        Me.amount16.Left = 0.9270014!
        Me.amount16.Name = "amount16"
        Me.amount16.Style = "text-align: center"
        Me.amount16.Text = ""
        Me.amount16.Top = 4.223147!
        Me.amount16.Width = 0.5937008!
        '
        'amount17
        '
        Me.amount17.Height = 0.1771653!
        Me.amount17.HyperLink = Nothing
        Me.amount17.Left = 0.9270014!
        Me.amount17.Name = "amount17"
        Me.amount17.Style = "text-align: center"
        Me.amount17.Text = ""
        Me.amount17.Top = 4.462913!
        Me.amount17.Width = 0.5937008!
        '
        'percentage17
        '
        Me.percentage17.Height = 0.1771653!
        Me.percentage17.HyperLink = Nothing
        Me.percentage17.Left = 1.687631!
        Me.percentage17.Name = "percentage17"
        Me.percentage17.Style = "text-align: center"
        Me.percentage17.Text = ""
        Me.percentage17.Top = 4.462913!
        Me.percentage17.Width = 0.5937008!
        '
        'percentage1
        '
        Me.percentage1.Height = 0.1771653!
        Me.percentage1.HyperLink = Nothing
        Me.percentage1.Left = 1.687631!
        Me.percentage1.Name = "percentage1"
        Me.percentage1.Style = "text-align: center"
        Me.percentage1.Text = ""
        Me.percentage1.Top = 0.6290519!
        Me.percentage1.Width = 0.5937008!
        '
        'percentage2
        '
        Me.percentage2.Height = 0.1771653!
        Me.percentage2.HyperLink = Nothing
        Me.percentage2.Left = 1.687631!
        Me.percentage2.Name = "percentage2"
        Me.percentage2.Style = "text-align: center"
        Me.percentage2.Text = ""
        Me.percentage2.Top = 0.8688156!
        Me.percentage2.Width = 0.5937008!
        '
        'percentage3
        '
        Me.percentage3.Height = 0.1771653!
        Me.percentage3.HyperLink = Nothing
        Me.percentage3.Left = 1.687631!
        Me.percentage3.Name = "percentage3"
        Me.percentage3.Style = "text-align: center"
        Me.percentage3.Text = ""
        Me.percentage3.Top = 1.097949!
        Me.percentage3.Width = 0.5937008!
        '
        'percentage4
        '
        Me.percentage4.Height = 0.1771653!
        Me.percentage4.HyperLink = Nothing
        Me.percentage4.Left = 1.687631!
        Me.percentage4.Name = "percentage4"
        Me.percentage4.Style = "text-align: center"
        Me.percentage4.Text = ""
        Me.percentage4.Top = 1.34795!
        Me.percentage4.Width = 0.5937008!
        '
        'percentage5
        '
        Me.percentage5.Height = 0.1771653!
        Me.percentage5.HyperLink = Nothing
        Me.percentage5.Left = 1.687631!
        Me.percentage5.Name = "percentage5"
        Me.percentage5.Style = "text-align: center"
        Me.percentage5.Text = ""
        Me.percentage5.Top = 1.587714!
        Me.percentage5.Width = 0.5937008!
        '
        'percentage6
        '
        Me.percentage6.Height = 0.1771653!
        Me.percentage6.HyperLink = Nothing
        Me.percentage6.Left = 1.687631!
        Me.percentage6.Name = "percentage6"
        Me.percentage6.Style = "text-align: center"
        Me.percentage6.Text = ""
        Me.percentage6.Top = 1.827084!
        Me.percentage6.Width = 0.5937008!
        '
        'percentage7
        '
        Me.percentage7.Height = 0.1771653!
        Me.percentage7.HyperLink = Nothing
        Me.percentage7.Left = 1.687631!
        Me.percentage7.Name = "percentage7"
        Me.percentage7.Style = "text-align: center"
        Me.percentage7.Text = ""
        Me.percentage7.Top = 2.066848!
        Me.percentage7.Width = 0.5937008!
        '
        'percentage8
        '
        Me.percentage8.Height = 0.1771653!
        Me.percentage8.HyperLink = Nothing
        Me.percentage8.Left = 1.687631!
        Me.percentage8.Name = "percentage8"
        Me.percentage8.Style = "text-align: center"
        Me.percentage8.Text = ""
        Me.percentage8.Top = 2.295981!
        Me.percentage8.Width = 0.5937008!
        '
        'percentage9
        '
        Me.percentage9.Height = 0.1771653!
        Me.percentage9.HyperLink = Nothing
        Me.percentage9.Left = 1.687631!
        Me.percentage9.Name = "percentage9"
        Me.percentage9.Style = "text-align: center"
        Me.percentage9.Text = ""
        Me.percentage9.Top = 2.545981!
        Me.percentage9.Width = 0.5937008!
        '
        'percentage10
        '
        Me.percentage10.Height = 0.1771653!
        Me.percentage10.HyperLink = Nothing
        Me.percentage10.Left = 1.687631!
        Me.percentage10.Name = "percentage10"
        Me.percentage10.Style = "text-align: center"
        Me.percentage10.Text = ""
        Me.percentage10.Top = 2.785745!
        Me.percentage10.Width = 0.5937008!
        '
        'percentage11
        '
        Me.percentage11.Height = 0.1771653!
        Me.percentage11.HyperLink = Nothing
        Me.percentage11.Left = 1.687631!
        Me.percentage11.Name = "percentage11"
        Me.percentage11.Style = "text-align: center"
        Me.percentage11.Text = ""
        Me.percentage11.Top = 3.025116!
        Me.percentage11.Width = 0.5937008!
        '
        'percentage12
        '
        Me.percentage12.Height = 0.1771653!
        Me.percentage12.HyperLink = Nothing
        Me.percentage12.Left = 1.687631!
        Me.percentage12.Name = "percentage12"
        Me.percentage12.Style = "text-align: center"
        Me.percentage12.Text = ""
        Me.percentage12.Top = 3.26488!
        Me.percentage12.Width = 0.5937008!
        '
        'percentage13
        '
        Me.percentage13.Height = 0.1771653!
        Me.percentage13.HyperLink = Nothing
        Me.percentage13.Left = 1.687631!
        Me.percentage13.Name = "percentage13"
        Me.percentage13.Style = "text-align: center"
        Me.percentage13.Text = ""
        Me.percentage13.Top = 3.494012!
        Me.percentage13.Width = 0.5937008!
        '
        'percentage14
        '
        Me.percentage14.Height = 0.1771653!
        Me.percentage14.HyperLink = Nothing
        Me.percentage14.Left = 1.687631!
        Me.percentage14.Name = "percentage14"
        Me.percentage14.Style = "text-align: center"
        Me.percentage14.Text = ""
        Me.percentage14.Top = 3.744012!
        Me.percentage14.Width = 0.5937008!
        '
        'percentage15
        '
        Me.percentage15.Height = 0.1771653!
        Me.percentage15.HyperLink = Nothing
        Me.percentage15.Left = 1.687631!
        Me.percentage15.Name = "percentage15"
        Me.percentage15.Style = "text-align: center"
        Me.percentage15.Text = ""
        Me.percentage15.Top = 3.983777!
        Me.percentage15.Width = 0.5937008!
        '
        'percentage16
        '
        Me.percentage16.Height = 0.1771653!
        Me.percentage16.HyperLink = Nothing
        Me.percentage16.Left = 1.687631!
        Me.percentage16.Name = "percentage16"
        Me.percentage16.Style = "text-align: center"
        Me.percentage16.Text = ""
        Me.percentage16.Top = 4.223147!
        Me.percentage16.Width = 0.5937008!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771653!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1144028!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Average (years) ="
        Me.Label1.Top = 4.962913!
        Me.Label1.Width = 1.489764!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.1144028!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "Unknown Dates ="
        Me.Label2.Top = 5.202282!
        Me.Label2.Width = 1.489764!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771653!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.1144028!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "Total People Found ="
        Me.Label3.Top = 5.452282!
        Me.Label3.Width = 1.489764!
        '
        'average_adult
        '
        Me.average_adult.Height = 0.1771653!
        Me.average_adult.HyperLink = Nothing
        Me.average_adult.Left = 1.687631!
        Me.average_adult.Name = "average_adult"
        Me.average_adult.Style = "text-align: left"
        Me.average_adult.Text = ""
        Me.average_adult.Top = 4.962913!
        Me.average_adult.Width = 0.5937008!
        '
        'unknown_date
        '
        Me.unknown_date.Height = 0.1771653!
        Me.unknown_date.HyperLink = Nothing
        Me.unknown_date.Left = 1.687631!
        Me.unknown_date.Name = "unknown_date"
        Me.unknown_date.Style = "text-align: left"
        Me.unknown_date.Text = ""
        Me.unknown_date.Top = 5.202282!
        Me.unknown_date.Width = 0.5937008!
        '
        'Total_done
        '
        Me.Total_done.Height = 0.1771653!
        Me.Total_done.HyperLink = Nothing
        Me.Total_done.Left = 1.687631!
        Me.Total_done.Name = "Total_done"
        Me.Total_done.Style = "text-align: left"
        Me.Total_done.Text = ""
        Me.Total_done.Top = 5.452282!
        Me.Total_done.Width = 0.5937008!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0.07896986!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = "Alpha_Label_hidden"
        Me.Alpha_Label.Top = 5.819211!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.202363!
        '
        'Label4
        '
        Me.Label4.Height = 0.1771653!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.1978675!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: center"
        Me.Label4.Text = "Period"
        Me.Label4.Top = 0.3495243!
        Me.Label4.Width = 0.5937008!
        '
        'Label5
        '
        Me.Label5.Height = 0.1771653!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.9270014!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center"
        Me.Label5.Text = "Amount"
        Me.Label5.Top = 0.3495243!
        Me.Label5.Width = 0.5937008!
        '
        'Label6
        '
        Me.Label6.Height = 0.1771653!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.687631!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "%"
        Me.Label6.Top = 0.3495243!
        Me.Label6.Width = 0.5937008!
        '
        'Line1
        '
        Me.Line1.Height = 0.0003936291!
        Me.Line1.Left = 0.1455053!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.5585794!
        Me.Line1.Width = 2.239764!
        Me.Line1.X1 = 0.1455053!
        Me.Line1.X2 = 2.385269!
        Me.Line1.Y1 = 0.5585794!
        Me.Line1.Y2 = 0.558973!
        '
        'Line3
        '
        Me.Line3.Height = 4.177084!
        Me.Line3.Left = 0.8541667!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.558973!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 0.8541667!
        Me.Line3.X2 = 0.8541667!
        Me.Line3.Y1 = 0.558973!
        Me.Line3.Y2 = 4.736057!
        '
        'Line4
        '
        Me.Line4.Height = 4.177086!
        Me.Line4.Left = 1.596687!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.5633038!
        Me.Line4.Width = 0.0!
        Me.Line4.X1 = 1.596687!
        Me.Line4.X2 = 1.596687!
        Me.Line4.Y1 = 0.5633038!
        Me.Line4.Y2 = 4.74039!
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoRefresh = True
        Me.ChartControl1.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Color.White, System.Drawing.Color.SteelBlue)
        ChartArea1.AntiAliasMode = GrapeCity.ActiveReports.Chart.Graphics.AntiAliasMode.Graphics
        Axis1.AxisType = GrapeCity.ActiveReports.Chart.AxisType.Categorical
        Axis1.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis1.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 1.0R, 0.0!, False)
        Axis1.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis1.SmartLabels = False
        Axis1.Title = "Axis X"
        Axis1.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis2.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis2.LabelsGap = 0
        Axis2.LabelsVisible = False
        Axis2.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis2.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis2.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis2.Position = 0.0R
        Axis2.TickOffset = 0.0R
        Axis2.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis2.Visible = False
        Axis3.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis3.LabelsVisible = False
        Axis3.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis3.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis3.Position = 0.0R
        Axis3.Title = "Axis Y"
        Axis3.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!), -90.0!)
        Axis4.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis4.LabelsVisible = False
        Axis4.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis4.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis4.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis4.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis4.Visible = False
        Axis5.LabelFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis5.LabelsGap = 0
        Axis5.LabelsVisible = False
        Axis5.Line = New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None)
        Axis5.MajorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis5.MinorTick = New GrapeCity.ActiveReports.Chart.Tick(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0.0R, 0.0!, False)
        Axis5.Position = 0.0R
        Axis5.TickOffset = 0.0R
        Axis5.TitleFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Axis5.Visible = False
        ChartArea1.Axes.AddRange(New GrapeCity.ActiveReports.Chart.AxisBase() {Axis1, Axis2, Axis3, Axis4, Axis5})
        ChartArea1.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        ChartArea1.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        ChartArea1.Light = New GrapeCity.ActiveReports.Chart.Light(New GrapeCity.ActiveReports.Chart.Graphics.Point3d(10.0!, 40.0!, 20.0!), GrapeCity.ActiveReports.Chart.LightType.InfiniteDirectional, 0.3!)
        ChartArea1.Name = "defaultArea"
        ChartArea1.Projection = New GrapeCity.ActiveReports.Chart.Projection(GrapeCity.ActiveReports.Chart.Graphics.ProjectionType.Orthogonal, 0.1!, 0.1!)
        Me.ChartControl1.ChartAreas.AddRange(New GrapeCity.ActiveReports.Chart.ChartArea() {ChartArea1})
        Me.ChartControl1.ChartBorder = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Me.ChartControl1.Height = 5.873622!
        Me.ChartControl1.Left = 2.614567!
        Legend1.Alignment = CType(3, GrapeCity.ActiveReports.Chart.Alignment)
        Legend1.Backdrop = New GrapeCity.ActiveReports.Chart.BackdropItem(System.Drawing.Color.White, CType(128, Byte))
        Legend1.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(), 0, System.Drawing.Color.Black)
        Legend1.DockArea = ChartArea1
        Title1.Backdrop = New GrapeCity.ActiveReports.Chart.Graphics.Backdrop(GrapeCity.ActiveReports.Chart.Graphics.BackdropStyle.Transparent, System.Drawing.Color.White, System.Drawing.Color.White, GrapeCity.ActiveReports.Chart.Graphics.GradientType.Vertical, System.Drawing.Drawing2D.HatchStyle.DottedGrid, Nothing, GrapeCity.ActiveReports.Chart.Graphics.PicturePutStyle.Stretched)
        Title1.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.Transparent, 0, GrapeCity.ActiveReports.Chart.Graphics.LineStyle.None), 0, System.Drawing.Color.Black)
        Title1.DockArea = Nothing
        Title1.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title1.Name = ""
        Title1.Text = ""
        Legend1.Footer = Title1
        Legend1.GridLayout = New GrapeCity.ActiveReports.Chart.GridLayout(1, 5)
        Title2.Border = New GrapeCity.ActiveReports.Chart.Border(New GrapeCity.ActiveReports.Chart.Graphics.Line(System.Drawing.Color.White, 2), 0, System.Drawing.Color.Black)
        Title2.DockArea = Nothing
        Title2.Font = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Title2.Name = ""
        Title2.Text = "Legend"
        Title2.Visible = False
        Legend1.Header = Title2
        Legend1.LabelsFont = New GrapeCity.ActiveReports.Chart.FontInfo(System.Drawing.Color.Black, New System.Drawing.Font("Microsoft Sans Serif", 8.0!))
        Legend1.Name = "defaultLegend"
        Me.ChartControl1.Legends.AddRange(New GrapeCity.ActiveReports.Chart.Legend() {Legend1})
        Me.ChartControl1.Name = "ChartControl1"
        Series1.AxisX = Axis1
        Series1.AxisY = Axis3
        Series1.ChartArea = ChartArea1
        Series1.Legend = Legend1
        Series1.LegendItemsMode = CType(2, GrapeCity.ActiveReports.Chart.LegendMode)
        Series1.LegendText = ""
        Series1.Name = "Series1"
        Series1.Type = CType(24, GrapeCity.ActiveReports.Chart.ChartType)
        Series1.ValueMembersY = Nothing
        Series1.ValueMemberX = Nothing
        Me.ChartControl1.Series.AddRange(New GrapeCity.ActiveReports.Chart.Series() {Series1})
        Me.ChartControl1.Top = 0.06929135!
        Me.ChartControl1.Width = 5.041733!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 0.6562497!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.150394!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Family Date Analysis"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.150394!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.214567!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Label7, Me.Line2})
        Me.PageFooter1.Height = 1.020948!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.214174!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.4692914!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.4708662!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.4708662!
        Me.thin_line.Y2 = 0.4708662!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.5102363!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.5102363!
        Me.thick_line.Y2 = 0.5102363!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.5421259!
        Me.Footer_vision.Width = 7.214174!
        '
        'Label7
        '
        Me.Label7.Height = 0.3334646!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: left"
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.Top = 0.04094487!
        Me.Label7.Width = 7.718896!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 0.0!
        Me.Line2.Y2 = 0.0!
        '
        'Analysis_Family_Date_Stats
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795278!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
                "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.a_label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.amount17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.percentage16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average_adult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unknown_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Total_done, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' WithEvents on these fields is what lets the Handles clauses at the end of the class bind to
    ''' ReportHeader1, PageFooter1 and Detail1.
    ''' </summary>
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each table row is the trio a_labelN, amountN and percentageN, which share one Top value in
    ''' InitializeComponent. Suffix N matches slot N-1 of Age and R_Percentage.
    ''' </summary>
    Private WithEvents a_label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents a_label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents amount17 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Declaration order does not matter here. percentage17 is placed like the rest, at the Top of
    ''' a_label17.
    ''' </summary>
    Private WithEvents percentage17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents percentage16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These three labels start empty in the designer. ReportStart gives them the average, the
    ''' count of undated families and Total_Found.
    ''' </summary>
    Private WithEvents average_adult As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents unknown_date As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Total_done As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Hidden in the layout and passed to Report_Setup.Setup_Report with the header and footer
    ''' controls.
    ''' </summary>
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents ChartControl1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Does all the work of the report. It clears the per-run state, runs the family query, and
    ''' walks each family's date rows. Each usable date goes into one of 17 age slots and adds to a
    ''' year total. It then writes the totals, the average and the percentages to labels, and draws
    ''' the chart from the same counts. FetchData then releases the single detail record.
    ''' </summary>
    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim Count As Int32
        Dim Pass1 As Int32
        Dim SQL() As String
        Dim Arr() As String
        Dim Date1 As Date
        Dim Date2 As Date
        Dim Contact_Table_Row As Object
        Dim Date_Text As String
        Dim Day_Check As Int32
        Dim days As Int32
        Dim Person_Age As Int32
        ' Despite its name, this sums whole years per dated row, because days already holds years.
        ' Two rows of 11 and 30 years give 41 here. average_calc then receives 41 and 2.
        Dim Total_Days As Int32
        Dim Not_known_date As Int32
        ' Being locals, Total_Days, Not_known_date and Dated_Rows start at zero on every run. Age
        ' is a field, so it needs the explicit clear below.
        Dim Dated_Rows As Int32

        ' ReDim with an upper bound of -1 leaves each array allocated but with zero elements.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        ' Without this, a second run of the same instance would add its counts on top of the first
        ' run's.
        Array.Clear(Age, 0, Age.Length)


        'change the next call to have the report required
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' This replaces the designer text of Report_Name, which the Setup_Report call above may
        ' also have set.
        Report_Name.Text = Startup_Shutdown.PassC & " (Family Date Analysis)"

        ' SQL and Arr are parallel one-element arrays handed together to Report_DB. The loop below
        ' reads Master_Table immediately after that call.
        ReDim SQL(0)
        ReDim Arr(0)

        ' Every age and day count in the loop below is measured against this one date.
        Date2 = Startup_Shutdown.PassB
        ' Val turns pass3 into a number, so only a number reaches the SQL text; non-numeric input
        ' becomes 0.
        SQL(0) = "SELECT * FROM [tbl_family_date] WHERE [family_date_id]=" & Val(Startup_Shutdown.pass3) & ";"
        ' The same "XX" value is passed again as the first argument of Family_Table_Data inside
        ' the loop.
        Arr(0) = "XX"
        DB_Access.Report_DB(SQL, Arr)

        ' This is taken before the loop, so it counts every family row returned, dated or not.
        Total_Found = Master_Table.Rows.Count

        ' If the query returns no rows, this loop is skipped. Every counter stays 0, and the
        ' report shows zeros with Dated_Rows of 0 as the divisor.
        For Count = 0 To Master_Table.Rows.Count - 1
            ' This is called once per family row with that row's index, before any of its date
            ' rows are read.
            Add_To_Email_SMS_Transfer_List(500, Count)

            ' Column 2 of the family row supplies the surname_id used to fetch its date rows.
            Pass1 = Master_Table.Rows(Count)(2)

            ' This is reset for each family and turns -1 once any row of that family has a usable
            ' date.
            Day_Check = 0

            ' Pass1 is an Int32, so the filter text holds only a whole number after "surname_id=".
            For Each Contact_Table_Row In Family_Data_Reports.Family_Table_Data("XX", "surname_id=" & Pass1)
                ' The family_date column is formatted by Date_Short_Time before any checks. The
                ' empty and 1800 tests below work on this formatted text.
                Date_Text = Common_Dates.Date_Short_Time(DataRow_Retrieve_Data.Mrow(Contact_Table_Row, "family_date"))
                ' An empty date skips this row only; the remaining rows of this family are still
                ' read.
                If Len(Date_Text) = 0 Then Continue For
                ' Any date text that holds 1800 anywhere is treated like an empty one and that row
                ' is skipped.
                If InStr(Date_Text, "1800") > 0 Then Continue For 'date is not valid ignore it now
                ' Plain assignment converts the text as a Date under the current culture, and text
                ' that does not convert throws here.
                Date1 = Date_Text
                ' This marks the family as dated. It is set before the age is computed, so a
                ' family counts as known as soon as one row converts.
                Day_Check = -1
                ' This counts rows, not families. A family with three dated rows adds 3, and this
                ' total is the divisor for both the average and every percentage.
                Dated_Rows = Dated_Rows + 1


                ' The division is floating, and storing the result in an Int32 rounds to the
                ' nearest whole year. For example, 4000 days / 365 = 10.96 gives 11, so this value
                ' can differ from Person_Age.
                days = DateDiff("d", Date1, Date2) / 365


                'Add to totals
                Total_Days = Total_Days + days

                'work out age
                Person_Age = Common_Dates.Workout_Age(Date1, Date2)

                ' Upper bounds are inclusive, so age 5 lands in 0 - 5 and age 6 in 5 - 10. A
                ' negative age, from a date after Date2, also lands in this first bracket.
                If Person_Age <= 5 Then
                    Me.Age(0) = Me.Age(0) + 1
                End If
                ' Each If is tested on its own, but the ranges do not overlap, so exactly one slot
                ' rises per dated row. For example, age 47 passes > 45 and <= 50 and lands in
                ' Age(9), shown as 45 - 50.
                If Person_Age > 5 And Person_Age <= 10 Then
                    Me.Age(1) = Me.Age(1) + 1
                End If
                If Person_Age > 10 And Person_Age <= 15 Then
                    Me.Age(2) = Me.Age(2) + 1
                End If
                If Person_Age > 15 And Person_Age <= 20 Then
                    Me.Age(3) = Me.Age(3) + 1
                End If
                If Person_Age > 20 And Person_Age <= 25 Then
                    Me.Age(4) = Me.Age(4) + 1
                End If
                If Person_Age > 25 And Person_Age <= 30 Then
                    Me.Age(5) = Me.Age(5) + 1
                End If
                If Person_Age > 30 And Person_Age <= 35 Then
                    Me.Age(6) = Me.Age(6) + 1
                End If
                If Person_Age > 35 And Person_Age <= 40 Then
                    Me.Age(7) = Me.Age(7) + 1
                End If
                If Person_Age > 40 And Person_Age <= 45 Then
                    Me.Age(8) = Me.Age(8) + 1
                End If
                If Person_Age > 45 And Person_Age <= 50 Then
                    Me.Age(9) = Me.Age(9) + 1
                End If
                If Person_Age > 50 And Person_Age <= 55 Then
                    Me.Age(10) = Me.Age(10) + 1
                End If
                If Person_Age > 55 And Person_Age <= 60 Then
                    Me.Age(11) = Me.Age(11) + 1
                End If
                If Person_Age > 60 And Person_Age <= 65 Then
                    Me.Age(12) = Me.Age(12) + 1
                End If
                If Person_Age > 65 And Person_Age <= 70 Then
                    Me.Age(13) = Me.Age(13) + 1
                End If
                If Person_Age > 70 And Person_Age <= 75 Then
                    Me.Age(14) = Me.Age(14) + 1
                End If
                If Person_Age > 75 And Person_Age <= 80 Then
                    Me.Age(15) = Me.Age(15) + 1
                End If
                ' Age 80 stays in Age(15), the 75 - 80 slot. Only 81 and above reach this last
                ' slot.
                If Person_Age > 80 Then
                    Me.Age(16) = Me.Age(16) + 1
                End If

            Next
' This is reached when the inner loop finishes. A family with no usable row counts as unknown.
cont1:

            ' This counts families, not rows. With 10 families, of which 3 have no usable date,
            ' unknown_date shows 3 while Total_done shows 10.
            If Day_Check = 0 Then
                Not_known_date = Not_known_date + 1

            End If
        Next
        People_without_group = Total_Found - People_with_group

        ' The divisor counts dated rows, the same rows summed into Total_Days. It is 0
        ' when every family is unknown.
        average_adult.Text = average_calc(Total_Days, Dated_Rows)

        ' The Int32 is converted to text implicitly when assigned to the label.
        Total_done.Text = Total_Found
        unknown_date.Text = Not_known_date

        ' The bounds 0 to 16 match Age(16) and R_Percentage(16), one pass per age slot. Slot 0 is
        ' 0 - 5 and slot 16 is 80 +.
        For Count = 0 To 16

            ' This uses the same divisor as the average. Age and the divisor both count dated
            ' rows.
            R_Percentage(Count) = Percentage_Calc(Age(Count), Dated_Rows)

        Next

        ' Both arrays are passed whole, so this runs only after all 17 percentages are computed.
        Place_Report_Variable_integer(Me, "AMOUNT", Age)
        Place_Report_Variable_single(Me, "PERCENTAGE", R_Percentage)

        'place data on chart and display it
        Dim Xtitle As String = "People"
        ' Xtitle and YTitle are the second and third arguments of Chart_manage, in that order.
        Dim YTitle As String = "Age Range"
        Dim Y As Int32 = 1 ' column tha has the amount in it
        Dim X As Int32 = 5 'column that has the label in it
        Dim Average_Values As Int32 = -1     'change to -1 if you need to calculate a average based upon the data given for Y

        ' The index order must match Age, since Chart_manage receives both arrays. These labels
        ' repeat a_label1 to a_label17 without spaces.
        Dim Group_Points(16) As String
        Group_Points(0) = "0-5"
        Group_Points(1) = "5-10"
        Group_Points(2) = "10-15"
        Group_Points(3) = "15-20"
        Group_Points(4) = "20-25"
        Group_Points(5) = "25-30"
        Group_Points(6) = "30-35"
        Group_Points(7) = "35-40"
        Group_Points(8) = "40-45"
        Group_Points(9) = "45-50"
        Group_Points(10) = "50-55"
        Group_Points(11) = "55-60"
        Group_Points(12) = "60-65"
        Group_Points(13) = "65-70"
        Group_Points(14) = "70-75"
        Group_Points(15) = "75-80"
        Group_Points(16) = "80+"

        ' The chart receives the raw Age counts, not R_Percentage, so its bar heights match the
        ' Amount column rather than the % column.
        Chart_manage(ChartControl1, Xtitle, YTitle, Age, Group_Points, Y, X, Average_Values)

    End Sub

    ''' <summary>
    ''' This hands the engine exactly one detail record per run. The first call sets pos to 0 with
    ''' EOF False. The second call ends the data and resets pos to -1, so a rerun again prints one
    ''' detail section.
    ''' </summary>
    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' The first call raises pos from -1 to 0 and yields a record. The second raises it to 1,
        ' ends the data, and puts pos back to -1.
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    ''' <summary>
    ''' This runs each time the page footer is formatted, so Page_Number is refreshed for every
    ''' page.
    ''' </summary>
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    ''' <summary>
    ''' Title, Logo and Header_line were also passed to Setup_Report in ReportStart. This call runs
    ''' later, just before the header prints.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' Nothing needs doing at detail time, because every label and the chart were filled in
    ''' ReportStart.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub


End Class
