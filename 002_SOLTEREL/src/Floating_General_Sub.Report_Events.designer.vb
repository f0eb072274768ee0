Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel

Partial Public Class Floating_General_Sub
    Inherits GrapeCity.ActiveReports.SectionReport
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Floating_General_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Objects2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects47 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects48 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects51 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects41 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects42 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects43 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects46 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects53 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects55 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects61 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects63 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects62 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects64 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects65 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Objects30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects59 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects58 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects57 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Header1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.Objects2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Objects2, Me.Objects3, Me.Objects31, Me.Objects47, Me.Objects48, Me.Objects49, Me.Objects50, Me.Objects51, Me.Objects32, Me.Objects33, Me.Objects34, Me.Objects35, Me.Objects36, Me.Objects37, Me.Objects38, Me.Objects39, Me.Objects40, Me.Objects41, Me.Objects42, Me.Objects43, Me.Objects44, Me.Objects45, Me.Objects46, Me.Objects52, Me.Objects53, Me.Objects54, Me.Objects55, Me.Objects66, Me.Objects67, Me.Objects68, Me.Objects69, Me.Objects70, Me.Objects71, Me.Objects72, Me.Objects74, Me.Objects75, Me.Objects76, Me.Objects77, Me.Objects78, Me.Objects79, Me.Objects80, Me.Objects73, Me.Objects81, Me.Objects61, Me.Objects63, Me.Objects62, Me.Objects64, Me.Objects65, Me.Objects4, Me.Objects5, Me.Objects7, Me.Objects6, Me.Objects9, Me.Objects8, Me.Objects11, Me.Objects10, Me.Objects13, Me.Objects12, Me.Objects15, Me.Objects14, Me.Objects17, Me.Objects16, Me.Objects19, Me.Objects18, Me.Objects21, Me.Objects20, Me.Objects23, Me.Objects22, Me.Objects25, Me.Objects24, Me.Barcode1, Me.Objects30, Me.Objects29, Me.Objects28, Me.Objects27, Me.Objects26, Me.Objects60, Me.Objects59, Me.Objects58, Me.Objects57, Me.Objects56})
        Me.Detail1.Height = 4.629708!
        Me.Detail1.Name = "Detail1"
        '
        'Objects2
        '
        Me.Objects2.Height = 0.1968504!
        Me.Objects2.Left = 0.26063!
        Me.Objects2.Name = "Objects2"
        Me.Objects2.Text = "Name"
        Me.Objects2.Top = 0.01889764!
        Me.Objects2.Visible = False
        Me.Objects2.Width = 1.306693!
        '
        'Objects3
        '
        Me.Objects3.CanShrink = True
        Me.Objects3.Height = 0.1968504!
        Me.Objects3.Left = 0.2606299!
        Me.Objects3.Name = "Objects3"
        Me.Objects3.Text = "Status"
        Me.Objects3.Top = 0.3437008!
        Me.Objects3.Visible = False
        Me.Objects3.Width = 1.420865!
        '
        'Objects31
        '
        Me.Objects31.CanGrow = False
        Me.Objects31.CanShrink = True
        Me.Objects31.Height = 0.1968504!
        Me.Objects31.Left = 6.656303!
        Me.Objects31.Name = "Objects31"
        Me.Objects31.Text = "Label"
        Me.Objects31.Top = 0.0!
        Me.Objects31.Visible = False
        Me.Objects31.Width = 1.306693!
        '
        'Objects47
        '
        Me.Objects47.CanGrow = False
        Me.Objects47.CanShrink = True
        Me.Objects47.Height = 0.1968504!
        Me.Objects47.Left = 8.687009!
        Me.Objects47.Name = "Objects47"
        Me.Objects47.Text = "Label"
        Me.Objects47.Top = 0.01889753!
        Me.Objects47.Visible = False
        Me.Objects47.Width = 1.306693!
        '
        'Objects48
        '
        Me.Objects48.CanGrow = False
        Me.Objects48.CanShrink = True
        Me.Objects48.Height = 0.1968504!
        Me.Objects48.Left = 8.687009!
        Me.Objects48.Name = "Objects48"
        Me.Objects48.Text = "Label"
        Me.Objects48.Top = 0.2905512!
        Me.Objects48.Visible = False
        Me.Objects48.Width = 1.306693!
        '
        'Objects49
        '
        Me.Objects49.CanGrow = False
        Me.Objects49.CanShrink = True
        Me.Objects49.Height = 0.1968504!
        Me.Objects49.Left = 8.687009!
        Me.Objects49.Name = "Objects49"
        Me.Objects49.Text = "Label"
        Me.Objects49.Top = 0.5405512!
        Me.Objects49.Visible = False
        Me.Objects49.Width = 1.306693!
        '
        'Objects50
        '
        Me.Objects50.CanGrow = False
        Me.Objects50.CanShrink = True
        Me.Objects50.Height = 0.1968504!
        Me.Objects50.Left = 8.687009!
        Me.Objects50.Name = "Objects50"
        Me.Objects50.Text = "Label"
        Me.Objects50.Top = 0.7877951!
        Me.Objects50.Visible = False
        Me.Objects50.Width = 1.306693!
        '
        'Objects51
        '
        Me.Objects51.CanGrow = False
        Me.Objects51.CanShrink = True
        Me.Objects51.Height = 0.1968504!
        Me.Objects51.Left = 8.687009!
        Me.Objects51.Name = "Objects51"
        Me.Objects51.Text = "Label"
        Me.Objects51.Top = 1.047244!
        Me.Objects51.Visible = False
        Me.Objects51.Width = 1.306693!
        '
        'Objects32
        '
        Me.Objects32.CanGrow = False
        Me.Objects32.CanShrink = True
        Me.Objects32.Height = 0.1968504!
        Me.Objects32.Left = 6.6563!
        Me.Objects32.Name = "Objects32"
        Me.Objects32.Text = "Label"
        Me.Objects32.Top = 0.2661418!
        Me.Objects32.Visible = False
        Me.Objects32.Width = 1.306693!
        '
        'Objects33
        '
        Me.Objects33.CanGrow = False
        Me.Objects33.CanShrink = True
        Me.Objects33.Height = 0.1968504!
        Me.Objects33.Left = 6.6563!
        Me.Objects33.Name = "Objects33"
        Me.Objects33.Text = "Label"
        Me.Objects33.Top = 0.5377958!
        Me.Objects33.Visible = False
        Me.Objects33.Width = 1.306693!
        '
        'Objects34
        '
        Me.Objects34.CanGrow = False
        Me.Objects34.CanShrink = True
        Me.Objects34.Height = 0.1968504!
        Me.Objects34.Left = 6.6563!
        Me.Objects34.Name = "Objects34"
        Me.Objects34.Text = "Label"
        Me.Objects34.Top = 0.7877958!
        Me.Objects34.Visible = False
        Me.Objects34.Width = 1.306693!
        '
        'Objects35
        '
        Me.Objects35.CanGrow = False
        Me.Objects35.CanShrink = True
        Me.Objects35.Height = 0.1968504!
        Me.Objects35.Left = 6.6563!
        Me.Objects35.Name = "Objects35"
        Me.Objects35.Text = "Label"
        Me.Objects35.Top = 1.03504!
        Me.Objects35.Visible = False
        Me.Objects35.Width = 1.306693!
        '
        'Objects36
        '
        Me.Objects36.CanGrow = False
        Me.Objects36.CanShrink = True
        Me.Objects36.Height = 0.1968504!
        Me.Objects36.Left = 6.6563!
        Me.Objects36.Name = "Objects36"
        Me.Objects36.Text = "Label"
        Me.Objects36.Top = 1.294489!
        Me.Objects36.Visible = False
        Me.Objects36.Width = 1.306693!
        '
        'Objects37
        '
        Me.Objects37.CanGrow = False
        Me.Objects37.CanShrink = True
        Me.Objects37.Height = 0.1968504!
        Me.Objects37.Left = 6.6563!
        Me.Objects37.Name = "Objects37"
        Me.Objects37.Text = "Label"
        Me.Objects37.Top = 1.616536!
        Me.Objects37.Visible = False
        Me.Objects37.Width = 1.306693!
        '
        'Objects38
        '
        Me.Objects38.CanGrow = False
        Me.Objects38.CanShrink = True
        Me.Objects38.Height = 0.1968504!
        Me.Objects38.Left = 6.6563!
        Me.Objects38.Name = "Objects38"
        Me.Objects38.Text = "Label"
        Me.Objects38.Top = 1.888189!
        Me.Objects38.Visible = False
        Me.Objects38.Width = 1.306693!
        '
        'Objects39
        '
        Me.Objects39.CanGrow = False
        Me.Objects39.CanShrink = True
        Me.Objects39.Height = 0.1968504!
        Me.Objects39.Left = 6.6563!
        Me.Objects39.Name = "Objects39"
        Me.Objects39.Text = "Label"
        Me.Objects39.Top = 2.138189!
        Me.Objects39.Visible = False
        Me.Objects39.Width = 1.306693!
        '
        'Objects40
        '
        Me.Objects40.CanGrow = False
        Me.Objects40.CanShrink = True
        Me.Objects40.Height = 0.1968504!
        Me.Objects40.Left = 6.6563!
        Me.Objects40.Name = "Objects40"
        Me.Objects40.Text = "Label"
        Me.Objects40.Top = 2.385433!
        Me.Objects40.Visible = False
        Me.Objects40.Width = 1.306693!
        '
        'Objects41
        '
        Me.Objects41.CanGrow = False
        Me.Objects41.CanShrink = True
        Me.Objects41.Height = 0.1968504!
        Me.Objects41.Left = 6.6563!
        Me.Objects41.Name = "Objects41"
        Me.Objects41.Text = "Label"
        Me.Objects41.Top = 2.644883!
        Me.Objects41.Visible = False
        Me.Objects41.Width = 1.306693!
        '
        'Objects42
        '
        Me.Objects42.CanGrow = False
        Me.Objects42.CanShrink = True
        Me.Objects42.Height = 0.1968504!
        Me.Objects42.Left = 6.6563!
        Me.Objects42.Name = "Objects42"
        Me.Objects42.Text = "Label"
        Me.Objects42.Top = 2.894095!
        Me.Objects42.Visible = False
        Me.Objects42.Width = 1.306693!
        '
        'Objects43
        '
        Me.Objects43.CanGrow = False
        Me.Objects43.CanShrink = True
        Me.Objects43.Height = 0.1968504!
        Me.Objects43.Left = 6.6563!
        Me.Objects43.Name = "Objects43"
        Me.Objects43.Text = "Label"
        Me.Objects43.Top = 3.165749!
        Me.Objects43.Visible = False
        Me.Objects43.Width = 1.306693!
        '
        'Objects44
        '
        Me.Objects44.CanGrow = False
        Me.Objects44.CanShrink = True
        Me.Objects44.Height = 0.1968504!
        Me.Objects44.Left = 6.6563!
        Me.Objects44.Name = "Objects44"
        Me.Objects44.Text = "Label"
        Me.Objects44.Top = 3.415749!
        Me.Objects44.Visible = False
        Me.Objects44.Width = 1.306693!
        '
        'Objects45
        '
        Me.Objects45.CanGrow = False
        Me.Objects45.CanShrink = True
        Me.Objects45.Height = 0.1968504!
        Me.Objects45.Left = 6.6563!
        Me.Objects45.Name = "Objects45"
        Me.Objects45.Text = "Label"
        Me.Objects45.Top = 3.662992!
        Me.Objects45.Visible = False
        Me.Objects45.Width = 1.306693!
        '
        'Objects46
        '
        Me.Objects46.CanGrow = False
        Me.Objects46.CanShrink = True
        Me.Objects46.Height = 0.1968504!
        Me.Objects46.Left = 6.6563!
        Me.Objects46.Name = "Objects46"
        Me.Objects46.Text = "Label"
        Me.Objects46.Top = 3.922441!
        Me.Objects46.Visible = False
        Me.Objects46.Width = 1.306693!
        '
        'Objects52
        '
        Me.Objects52.CanGrow = False
        Me.Objects52.CanShrink = True
        Me.Objects52.Height = 0.1968504!
        Me.Objects52.Left = 8.687009!
        Me.Objects52.Name = "Objects52"
        Me.Objects52.Text = "Label"
        Me.Objects52.Top = 1.369291!
        Me.Objects52.Visible = False
        Me.Objects52.Width = 1.306693!
        '
        'Objects53
        '
        Me.Objects53.CanGrow = False
        Me.Objects53.CanShrink = True
        Me.Objects53.Height = 0.1968504!
        Me.Objects53.Left = 8.687013!
        Me.Objects53.Name = "Objects53"
        Me.Objects53.Text = "Label"
        Me.Objects53.Top = 1.616536!
        Me.Objects53.Visible = False
        Me.Objects53.Width = 1.306693!
        '
        'Objects54
        '
        Me.Objects54.CanGrow = False
        Me.Objects54.CanShrink = True
        Me.Objects54.Height = 0.1968504!
        Me.Objects54.Left = 8.687013!
        Me.Objects54.Name = "Objects54"
        Me.Objects54.Text = "Label"
        Me.Objects54.Top = 1.866536!
        Me.Objects54.Visible = False
        Me.Objects54.Width = 1.306693!
        '
        'Objects55
        '
        Me.Objects55.CanGrow = False
        Me.Objects55.CanShrink = True
        Me.Objects55.Height = 0.1968504!
        Me.Objects55.Left = 8.687013!
        Me.Objects55.Name = "Objects55"
        Me.Objects55.Text = "Label"
        Me.Objects55.Top = 2.113779!
        Me.Objects55.Visible = False
        Me.Objects55.Width = 1.306693!
        '
        'Objects66
        '
        Me.Objects66.Height = 0.0!
        Me.Objects66.Left = 4.270866!
        Me.Objects66.LineWeight = 1.0!
        Me.Objects66.Name = "Objects66"
        Me.Objects66.Top = 0.1968504!
        Me.Objects66.Visible = False
        Me.Objects66.Width = 1.322834!
        Me.Objects66.X1 = 4.270866!
        Me.Objects66.X2 = 5.5937!
        Me.Objects66.Y1 = 0.1968504!
        Me.Objects66.Y2 = 0.1968504!
        '
        'Objects67
        '
        Me.Objects67.Height = 0.0!
        Me.Objects67.Left = 4.270866!
        Me.Objects67.LineWeight = 1.0!
        Me.Objects67.Name = "Objects67"
        Me.Objects67.Top = 0.3228358!
        Me.Objects67.Visible = False
        Me.Objects67.Width = 1.322834!
        Me.Objects67.X1 = 4.270866!
        Me.Objects67.X2 = 5.5937!
        Me.Objects67.Y1 = 0.3228358!
        Me.Objects67.Y2 = 0.3228358!
        '
        'Objects68
        '
        Me.Objects68.Height = 0.0!
        Me.Objects68.Left = 4.270866!
        Me.Objects68.LineWeight = 1.0!
        Me.Objects68.Name = "Objects68"
        Me.Objects68.Top = 0.4122051!
        Me.Objects68.Visible = False
        Me.Objects68.Width = 1.322834!
        Me.Objects68.X1 = 4.270866!
        Me.Objects68.X2 = 5.5937!
        Me.Objects68.Y1 = 0.4122051!
        Me.Objects68.Y2 = 0.4122051!
        '
        'Objects69
        '
        Me.Objects69.Height = 0.0!
        Me.Objects69.Left = 4.270866!
        Me.Objects69.LineWeight = 1.0!
        Me.Objects69.Name = "Objects69"
        Me.Objects69.Top = 0.5196849!
        Me.Objects69.Visible = False
        Me.Objects69.Width = 1.322834!
        Me.Objects69.X1 = 4.270866!
        Me.Objects69.X2 = 5.5937!
        Me.Objects69.Y1 = 0.5196849!
        Me.Objects69.Y2 = 0.5196849!
        '
        'Objects70
        '
        Me.Objects70.Height = 0.0!
        Me.Objects70.Left = 4.270866!
        Me.Objects70.LineWeight = 1.0!
        Me.Objects70.Name = "Objects70"
        Me.Objects70.Top = 0.6854337!
        Me.Objects70.Visible = False
        Me.Objects70.Width = 1.322834!
        Me.Objects70.X1 = 4.270866!
        Me.Objects70.X2 = 5.5937!
        Me.Objects70.Y1 = 0.6854337!
        Me.Objects70.Y2 = 0.6854337!
        '
        'Objects71
        '
        Me.Objects71.Height = 0.9066934!
        Me.Objects71.Left = 4.270865!
        Me.Objects71.LineWeight = 1.0!
        Me.Objects71.Name = "Objects71"
        Me.Objects71.Top = 0.9598426!
        Me.Objects71.Visible = False
        Me.Objects71.Width = 9.536743E-07!
        Me.Objects71.X1 = 4.270866!
        Me.Objects71.X2 = 4.270865!
        Me.Objects71.Y1 = 0.9598426!
        Me.Objects71.Y2 = 1.866536!
        '
        'Objects72
        '
        Me.Objects72.Height = 0.9066934!
        Me.Objects72.Left = 4.437793!
        Me.Objects72.LineWeight = 1.0!
        Me.Objects72.Name = "Objects72"
        Me.Objects72.Top = 0.9598426!
        Me.Objects72.Visible = False
        Me.Objects72.Width = 1.430511E-06!
        Me.Objects72.X1 = 4.437794!
        Me.Objects72.X2 = 4.437793!
        Me.Objects72.Y1 = 0.9598426!
        Me.Objects72.Y2 = 1.866536!
        '
        'Objects74
        '
        Me.Objects74.Height = 0.9066934!
        Me.Objects74.Left = 4.781497!
        Me.Objects74.LineWeight = 1.0!
        Me.Objects74.Name = "Objects74"
        Me.Objects74.Top = 0.9598426!
        Me.Objects74.Visible = False
        Me.Objects74.Width = 0.0!
        Me.Objects74.X1 = 4.781497!
        Me.Objects74.X2 = 4.781497!
        Me.Objects74.Y1 = 0.9598426!
        Me.Objects74.Y2 = 1.866536!
        '
        'Objects75
        '
        Me.Objects75.Height = 0.9066934!
        Me.Objects75.Left = 4.885827!
        Me.Objects75.LineWeight = 1.0!
        Me.Objects75.Name = "Objects75"
        Me.Objects75.Top = 0.9598426!
        Me.Objects75.Visible = False
        Me.Objects75.Width = 0.0!
        Me.Objects75.X1 = 4.885827!
        Me.Objects75.X2 = 4.885827!
        Me.Objects75.Y1 = 0.9598426!
        Me.Objects75.Y2 = 1.866536!
        '
        'Objects76
        '
        Me.Objects76.Height = 0.9066934!
        Me.Objects76.Left = 4.989764!
        Me.Objects76.LineWeight = 1.0!
        Me.Objects76.Name = "Objects76"
        Me.Objects76.Top = 0.9598426!
        Me.Objects76.Visible = False
        Me.Objects76.Width = 0.0!
        Me.Objects76.X1 = 4.989764!
        Me.Objects76.X2 = 4.989764!
        Me.Objects76.Y1 = 0.9598426!
        Me.Objects76.Y2 = 1.866536!
        '
        'Objects77
        '
        Me.Objects77.Height = 0.9066934!
        Me.Objects77.Left = 5.104331!
        Me.Objects77.LineWeight = 1.0!
        Me.Objects77.Name = "Objects77"
        Me.Objects77.Top = 0.9598426!
        Me.Objects77.Visible = False
        Me.Objects77.Width = 0.0!
        Me.Objects77.X1 = 5.104331!
        Me.Objects77.X2 = 5.104331!
        Me.Objects77.Y1 = 0.9598426!
        Me.Objects77.Y2 = 1.866536!
        '
        'Objects78
        '
        Me.Objects78.Height = 0.9066934!
        Me.Objects78.Left = 5.271259!
        Me.Objects78.LineWeight = 1.0!
        Me.Objects78.Name = "Objects78"
        Me.Objects78.Top = 0.9598426!
        Me.Objects78.Visible = False
        Me.Objects78.Width = 2.384186E-06!
        Me.Objects78.X1 = 5.271261!
        Me.Objects78.X2 = 5.271259!
        Me.Objects78.Y1 = 0.9598426!
        Me.Objects78.Y2 = 1.866536!
        '
        'Objects79
        '
        Me.Objects79.Height = 0.9066934!
        Me.Objects79.Left = 5.396063!
        Me.Objects79.LineWeight = 1.0!
        Me.Objects79.Name = "Objects79"
        Me.Objects79.Top = 0.9598426!
        Me.Objects79.Visible = False
        Me.Objects79.Width = 0.0!
        Me.Objects79.X1 = 5.396063!
        Me.Objects79.X2 = 5.396063!
        Me.Objects79.Y1 = 0.9598426!
        Me.Objects79.Y2 = 1.866536!
        '
        'Objects80
        '
        Me.Objects80.Height = 0.9066934!
        Me.Objects80.Left = 5.531496!
        Me.Objects80.LineWeight = 1.0!
        Me.Objects80.Name = "Objects80"
        Me.Objects80.Top = 0.9598426!
        Me.Objects80.Visible = False
        Me.Objects80.Width = 9.536743E-07!
        Me.Objects80.X1 = 5.531497!
        Me.Objects80.X2 = 5.531496!
        Me.Objects80.Y1 = 0.9598426!
        Me.Objects80.Y2 = 1.866536!
        '
        'Objects73
        '
        Me.Objects73.Height = 0.9066934!
        Me.Objects73.Left = 4.625196!
        Me.Objects73.LineWeight = 1.0!
        Me.Objects73.Name = "Objects73"
        Me.Objects73.Top = 0.9598426!
        Me.Objects73.Visible = False
        Me.Objects73.Width = 9.536743E-07!
        Me.Objects73.X1 = 4.625197!
        Me.Objects73.X2 = 4.625196!
        Me.Objects73.Y1 = 0.9598426!
        Me.Objects73.Y2 = 1.866536!
        '
        'Objects81
        '
        Me.Objects81.Height = 0.9066934!
        Me.Objects81.Left = 5.687401!
        Me.Objects81.LineWeight = 1.0!
        Me.Objects81.Name = "Objects81"
        Me.Objects81.Top = 0.9598426!
        Me.Objects81.Visible = False
        Me.Objects81.Width = 9.536743E-07!
        Me.Objects81.X1 = 5.687402!
        Me.Objects81.X2 = 5.687401!
        Me.Objects81.Y1 = 0.9598426!
        Me.Objects81.Y2 = 1.866536!
        '
        'Objects61
        '
        Me.Objects61.Height = 0.468898!
        Me.Objects61.Left = 8.687009!
        Me.Objects61.Name = "Objects61"
        Me.Objects61.RoundingRadius = 9.999999!
        Me.Objects61.Top = 2.61378!
        Me.Objects61.Visible = False
        Me.Objects61.Width = 0.8019687!
        '
        'Objects63
        '
        Me.Objects63.Height = 0.468898!
        Me.Objects63.Left = 9.613781!
        Me.Objects63.Name = "Objects63"
        Me.Objects63.RoundingRadius = 9.999999!
        Me.Objects63.Top = 2.644882!
        Me.Objects63.Visible = False
        Me.Objects63.Width = 0.8019687!
        '
        'Objects62
        '
        Me.Objects62.Height = 0.468898!
        Me.Objects62.Left = 8.687009!
        Me.Objects62.Name = "Objects62"
        Me.Objects62.RoundingRadius = 9.999999!
        Me.Objects62.Top = 3.218111!
        Me.Objects62.Visible = False
        Me.Objects62.Width = 0.8019687!
        '
        'Objects64
        '
        Me.Objects64.Height = 0.468898!
        Me.Objects64.Left = 9.613781!
        Me.Objects64.Name = "Objects64"
        Me.Objects64.RoundingRadius = 9.999999!
        Me.Objects64.Top = 3.218111!
        Me.Objects64.Visible = False
        Me.Objects64.Width = 0.8019687!
        '
        'Objects65
        '
        Me.Objects65.Height = 0.468898!
        Me.Objects65.Left = 10.53425!
        Me.Objects65.Name = "Objects65"
        Me.Objects65.RoundingRadius = 9.999999!
        Me.Objects65.Top = 3.218111!
        Me.Objects65.Visible = False
        Me.Objects65.Width = 0.8019687!
        '
        'Objects4
        '
        Me.Objects4.CanShrink = True
        Me.Objects4.Height = 0.1968504!
        Me.Objects4.Left = 0.26063!
        Me.Objects4.Name = "Objects4"
        Me.Objects4.Text = Nothing
        Me.Objects4.Top = 0.6854331!
        Me.Objects4.Visible = False
        Me.Objects4.Width = 1.420865!
        '
        'Objects5
        '
        Me.Objects5.CanShrink = True
        Me.Objects5.Height = 0.1968504!
        Me.Objects5.Left = 0.26063!
        Me.Objects5.Name = "Objects5"
        Me.Objects5.Text = Nothing
        Me.Objects5.Top = 0.9846457!
        Me.Objects5.Visible = False
        Me.Objects5.Width = 1.420865!
        '
        'Objects7
        '
        Me.Objects7.CanShrink = True
        Me.Objects7.Height = 0.1968504!
        Me.Objects7.Left = 0.26063!
        Me.Objects7.Name = "Objects7"
        Me.Objects7.Text = Nothing
        Me.Objects7.Top = 1.616536!
        Me.Objects7.Visible = False
        Me.Objects7.Width = 1.420865!
        '
        'Objects6
        '
        Me.Objects6.CanShrink = True
        Me.Objects6.Height = 0.1968504!
        Me.Objects6.Left = 0.26063!
        Me.Objects6.Name = "Objects6"
        Me.Objects6.Text = Nothing
        Me.Objects6.Top = 1.317323!
        Me.Objects6.Visible = False
        Me.Objects6.Width = 1.420865!
        '
        'Objects9
        '
        Me.Objects9.CanShrink = True
        Me.Objects9.Height = 0.1968504!
        Me.Objects9.Left = 0.26063!
        Me.Objects9.Name = "Objects9"
        Me.Objects9.Text = Nothing
        Me.Objects9.Top = 2.216142!
        Me.Objects9.Visible = False
        Me.Objects9.Width = 1.420865!
        '
        'Objects8
        '
        Me.Objects8.CanShrink = True
        Me.Objects8.Height = 0.1968504!
        Me.Objects8.Left = 0.26063!
        Me.Objects8.Name = "Objects8"
        Me.Objects8.Text = Nothing
        Me.Objects8.Top = 1.916929!
        Me.Objects8.Visible = False
        Me.Objects8.Width = 1.420865!
        '
        'Objects11
        '
        Me.Objects11.CanShrink = True
        Me.Objects11.Height = 0.1968504!
        Me.Objects11.Left = 0.26063!
        Me.Objects11.Name = "Objects11"
        Me.Objects11.Text = Nothing
        Me.Objects11.Top = 2.761811!
        Me.Objects11.Visible = False
        Me.Objects11.Width = 1.420865!
        '
        'Objects10
        '
        Me.Objects10.CanShrink = True
        Me.Objects10.Height = 0.1968504!
        Me.Objects10.Left = 0.26063!
        Me.Objects10.Name = "Objects10"
        Me.Objects10.Text = Nothing
        Me.Objects10.Top = 2.462599!
        Me.Objects10.Visible = False
        Me.Objects10.Width = 1.420865!
        '
        'Objects13
        '
        Me.Objects13.CanShrink = True
        Me.Objects13.Height = 0.1968504!
        Me.Objects13.Left = 0.3125984!
        Me.Objects13.Name = "Objects13"
        Me.Objects13.Text = Nothing
        Me.Objects13.Top = 3.362599!
        Me.Objects13.Visible = False
        Me.Objects13.Width = 1.420865!
        '
        'Objects12
        '
        Me.Objects12.CanShrink = True
        Me.Objects12.Height = 0.1968504!
        Me.Objects12.Left = 0.3125984!
        Me.Objects12.Name = "Objects12"
        Me.Objects12.Text = Nothing
        Me.Objects12.Top = 3.063386!
        Me.Objects12.Visible = False
        Me.Objects12.Width = 1.420865!
        '
        'Objects15
        '
        Me.Objects15.CanShrink = True
        Me.Objects15.Height = 0.1968504!
        Me.Objects15.Left = 0.26063!
        Me.Objects15.Name = "Objects15"
        Me.Objects15.Text = Nothing
        Me.Objects15.Top = 3.962205!
        Me.Objects15.Visible = False
        Me.Objects15.Width = 1.420865!
        '
        'Objects14
        '
        Me.Objects14.CanShrink = True
        Me.Objects14.Height = 0.1968504!
        Me.Objects14.Left = 0.26063!
        Me.Objects14.Name = "Objects14"
        Me.Objects14.Text = Nothing
        Me.Objects14.Top = 3.662992!
        Me.Objects14.Visible = False
        Me.Objects14.Width = 1.420865!
        '
        'Objects17
        '
        Me.Objects17.CanShrink = True
        Me.Objects17.Height = 0.1968504!
        Me.Objects17.Left = 2.072835!
        Me.Objects17.Name = "Objects17"
        Me.Objects17.Text = Nothing
        Me.Objects17.Top = 0.2992126!
        Me.Objects17.Visible = False
        Me.Objects17.Width = 1.420865!
        '
        'Objects16
        '
        Me.Objects16.CanShrink = True
        Me.Objects16.Height = 0.1968504!
        Me.Objects16.Left = 2.072835!
        Me.Objects16.Name = "Objects16"
        Me.Objects16.Text = Nothing
        Me.Objects16.Top = 0.0!
        Me.Objects16.Visible = False
        Me.Objects16.Width = 1.420865!
        '
        'Objects19
        '
        Me.Objects19.CanShrink = True
        Me.Objects19.Height = 0.1968504!
        Me.Objects19.Left = 2.072835!
        Me.Objects19.Name = "Objects19"
        Me.Objects19.Text = Nothing
        Me.Objects19.Top = 0.8988189!
        Me.Objects19.Visible = False
        Me.Objects19.Width = 1.420865!
        '
        'Objects18
        '
        Me.Objects18.CanShrink = True
        Me.Objects18.Height = 0.1968504!
        Me.Objects18.Left = 2.072835!
        Me.Objects18.Name = "Objects18"
        Me.Objects18.Text = Nothing
        Me.Objects18.Top = 0.5996063!
        Me.Objects18.Visible = False
        Me.Objects18.Width = 1.420865!
        '
        'Objects21
        '
        Me.Objects21.CanShrink = True
        Me.Objects21.Height = 0.1968504!
        Me.Objects21.Left = 2.072835!
        Me.Objects21.Name = "Objects21"
        Me.Objects21.Text = Nothing
        Me.Objects21.Top = 1.444488!
        Me.Objects21.Visible = False
        Me.Objects21.Width = 1.420865!
        '
        'Objects20
        '
        Me.Objects20.CanShrink = True
        Me.Objects20.Height = 0.1968504!
        Me.Objects20.Left = 2.072835!
        Me.Objects20.Name = "Objects20"
        Me.Objects20.Text = Nothing
        Me.Objects20.Top = 1.145276!
        Me.Objects20.Visible = False
        Me.Objects20.Width = 1.420865!
        '
        'Objects23
        '
        Me.Objects23.CanShrink = True
        Me.Objects23.Height = 0.1968504!
        Me.Objects23.Left = 2.124803!
        Me.Objects23.Name = "Objects23"
        Me.Objects23.Text = Nothing
        Me.Objects23.Top = 2.045276!
        Me.Objects23.Visible = False
        Me.Objects23.Width = 1.420865!
        '
        'Objects22
        '
        Me.Objects22.CanShrink = True
        Me.Objects22.Height = 0.1968504!
        Me.Objects22.Left = 2.124803!
        Me.Objects22.Name = "Objects22"
        Me.Objects22.Text = Nothing
        Me.Objects22.Top = 1.746063!
        Me.Objects22.Visible = False
        Me.Objects22.Width = 1.420865!
        '
        'Objects25
        '
        Me.Objects25.CanShrink = True
        Me.Objects25.Height = 0.1968504!
        Me.Objects25.Left = 2.072835!
        Me.Objects25.Name = "Objects25"
        Me.Objects25.Text = Nothing
        Me.Objects25.Top = 2.644883!
        Me.Objects25.Visible = False
        Me.Objects25.Width = 1.420865!
        '
        'Objects24
        '
        Me.Objects24.CanShrink = True
        Me.Objects24.Height = 0.1968504!
        Me.Objects24.Left = 2.072835!
        Me.Objects24.Name = "Objects24"
        Me.Objects24.Text = Nothing
        Me.Objects24.Top = 2.345669!
        Me.Objects24.Visible = False
        Me.Objects24.Width = 1.420865!
        '
        'Barcode1
        '
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode1.Height = 0.5416667!
        Me.Barcode1.Left = 4.270866!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.QuietZoneBottom = 0.0!
        Me.Barcode1.QuietZoneLeft = 0.0!
        Me.Barcode1.QuietZoneRight = 0.0!
        Me.Barcode1.QuietZoneTop = 0.0!
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 2.572047!
        Me.Barcode1.Visible = False
        Me.Barcode1.Width = 1.802083!
        '
        'Objects30
        '
        Me.Objects30.CanShrink = True
        Me.Objects30.Height = 0.1968504!
        Me.Objects30.Left = 2.177166!
        Me.Objects30.Name = "Objects30"
        Me.Objects30.Text = Nothing
        Me.Objects30.Top = 4.169292!
        Me.Objects30.Visible = False
        Me.Objects30.Width = 1.420865!
        '
        'Objects29
        '
        Me.Objects29.CanShrink = True
        Me.Objects29.Height = 0.1968504!
        Me.Objects29.Left = 2.177166!
        Me.Objects29.Name = "Objects29"
        Me.Objects29.Text = Nothing
        Me.Objects29.Top = 3.870079!
        Me.Objects29.Visible = False
        Me.Objects29.Width = 1.420865!
        '
        'Objects28
        '
        Me.Objects28.CanShrink = True
        Me.Objects28.Height = 0.1968504!
        Me.Objects28.Left = 2.229134!
        Me.Objects28.Name = "Objects28"
        Me.Objects28.Text = Nothing
        Me.Objects28.Top = 3.569685!
        Me.Objects28.Visible = False
        Me.Objects28.Width = 1.420865!
        '
        'Objects27
        '
        Me.Objects27.CanShrink = True
        Me.Objects27.Height = 0.1968504!
        Me.Objects27.Left = 2.229134!
        Me.Objects27.Name = "Objects27"
        Me.Objects27.Text = Nothing
        Me.Objects27.Top = 3.270473!
        Me.Objects27.Visible = False
        Me.Objects27.Width = 1.420865!
        '
        'Objects26
        '
        Me.Objects26.CanShrink = True
        Me.Objects26.Height = 0.1968504!
        Me.Objects26.Left = 2.177166!
        Me.Objects26.Name = "Objects26"
        Me.Objects26.Text = Nothing
        Me.Objects26.Top = 2.968898!
        Me.Objects26.Visible = False
        Me.Objects26.Width = 1.420865!
        '
        'Objects60
        '
        Me.Objects60.CanGrow = False
        Me.Objects60.CanShrink = True
        Me.Objects60.Height = 0.1968504!
        Me.Objects60.Left = 10.08898!
        Me.Objects60.Name = "Objects60"
        Me.Objects60.Text = "Label"
        Me.Objects60.Top = 1.066536!
        Me.Objects60.Visible = False
        Me.Objects60.Width = 1.306693!
        '
        'Objects59
        '
        Me.Objects59.CanGrow = False
        Me.Objects59.CanShrink = True
        Me.Objects59.Height = 0.1968504!
        Me.Objects59.Left = 10.08898!
        Me.Objects59.Name = "Objects59"
        Me.Objects59.Text = "Label"
        Me.Objects59.Top = 0.8192924!
        Me.Objects59.Visible = False
        Me.Objects59.Width = 1.306693!
        '
        'Objects58
        '
        Me.Objects58.CanGrow = False
        Me.Objects58.CanShrink = True
        Me.Objects58.Height = 0.1968504!
        Me.Objects58.Left = 10.08898!
        Me.Objects58.Name = "Objects58"
        Me.Objects58.Text = "Label"
        Me.Objects58.Top = 0.5692924!
        Me.Objects58.Visible = False
        Me.Objects58.Width = 1.306693!
        '
        'Objects57
        '
        Me.Objects57.CanGrow = False
        Me.Objects57.CanShrink = True
        Me.Objects57.Height = 0.1968504!
        Me.Objects57.Left = 10.08898!
        Me.Objects57.Name = "Objects57"
        Me.Objects57.Text = "Label"
        Me.Objects57.Top = 0.3220474!
        Me.Objects57.Visible = False
        Me.Objects57.Width = 1.306693!
        '
        'Objects56
        '
        Me.Objects56.CanGrow = False
        Me.Objects56.CanShrink = True
        Me.Objects56.Height = 0.1968504!
        Me.Objects56.Left = 10.08898!
        Me.Objects56.Name = "Objects56"
        Me.Objects56.Text = "Label"
        Me.Objects56.Top = 0.0!
        Me.Objects56.Visible = False
        Me.Objects56.Width = 1.306693!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Header1, Me.Header2, Me.Header3, Me.Header4, Me.Header5, Me.Header11, Me.Header12, Me.Header13, Me.Header14, Me.Header15, Me.Header6, Me.Header8, Me.Header7, Me.Header9, Me.Header10, Me.Header16, Me.Header17, Me.Header19, Me.Header20, Me.Header18, Me.Header21, Me.Header22, Me.Header24, Me.Header25, Me.Header23})
        Me.GroupHeader1.Height = 1.552083!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Header1
        '
        Me.Header1.CanGrow = False
        Me.Header1.CanShrink = True
        Me.Header1.Height = 0.1968504!
        Me.Header1.Left = 0.3748032!
        Me.Header1.Name = "Header1"
        Me.Header1.Text = "Label"
        Me.Header1.Top = 0.0937008!
        Me.Header1.Visible = False
        Me.Header1.Width = 1.306693!
        '
        'Header2
        '
        Me.Header2.CanGrow = False
        Me.Header2.CanShrink = True
        Me.Header2.Height = 0.1968504!
        Me.Header2.Left = 0.3748003!
        Me.Header2.Name = "Header2"
        Me.Header2.Text = "Label"
        Me.Header2.Top = 0.3598426!
        Me.Header2.Visible = False
        Me.Header2.Width = 1.306693!
        '
        'Header3
        '
        Me.Header3.CanGrow = False
        Me.Header3.CanShrink = True
        Me.Header3.Height = 0.1968504!
        Me.Header3.Left = 0.3748003!
        Me.Header3.Name = "Header3"
        Me.Header3.Text = "Label"
        Me.Header3.Top = 0.6314965!
        Me.Header3.Visible = False
        Me.Header3.Width = 1.306693!
        '
        'Header4
        '
        Me.Header4.CanGrow = False
        Me.Header4.CanShrink = True
        Me.Header4.Height = 0.1968504!
        Me.Header4.Left = 0.3748003!
        Me.Header4.Name = "Header4"
        Me.Header4.Text = "Label"
        Me.Header4.Top = 0.8814967!
        Me.Header4.Visible = False
        Me.Header4.Width = 1.306693!
        '
        'Header5
        '
        Me.Header5.CanGrow = False
        Me.Header5.CanShrink = True
        Me.Header5.Height = 0.1968504!
        Me.Header5.Left = 0.3748003!
        Me.Header5.Name = "Header5"
        Me.Header5.Text = "Label"
        Me.Header5.Top = 1.128741!
        Me.Header5.Visible = False
        Me.Header5.Width = 1.306693!
        '
        'Header11
        '
        Me.Header11.Height = 0.0!
        Me.Header11.Left = 5.802362!
        Me.Header11.LineWeight = 1.0!
        Me.Header11.Name = "Header11"
        Me.Header11.Top = 0.6!
        Me.Header11.Visible = False
        Me.Header11.Width = 1.322834!
        Me.Header11.X1 = 5.802362!
        Me.Header11.X2 = 7.125196!
        Me.Header11.Y1 = 0.6!
        Me.Header11.Y2 = 0.6!
        '
        'Header12
        '
        Me.Header12.Height = 0.0!
        Me.Header12.Left = 5.802362!
        Me.Header12.LineWeight = 1.0!
        Me.Header12.Name = "Header12"
        Me.Header12.Top = 0.7374027!
        Me.Header12.Visible = False
        Me.Header12.Width = 1.322834!
        Me.Header12.X1 = 5.802362!
        Me.Header12.X2 = 7.125196!
        Me.Header12.Y1 = 0.7374027!
        Me.Header12.Y2 = 0.7374027!
        '
        'Header13
        '
        Me.Header13.Height = 0.0!
        Me.Header13.Left = 5.802362!
        Me.Header13.LineWeight = 1.0!
        Me.Header13.Name = "Header13"
        Me.Header13.Top = 0.826772!
        Me.Header13.Visible = False
        Me.Header13.Width = 1.322834!
        Me.Header13.X1 = 5.802362!
        Me.Header13.X2 = 7.125196!
        Me.Header13.Y1 = 0.826772!
        Me.Header13.Y2 = 0.826772!
        '
        'Header14
        '
        Me.Header14.Height = 0.0!
        Me.Header14.Left = 5.802362!
        Me.Header14.LineWeight = 1.0!
        Me.Header14.Name = "Header14"
        Me.Header14.Top = 0.9342518!
        Me.Header14.Visible = False
        Me.Header14.Width = 1.322834!
        Me.Header14.X1 = 5.802362!
        Me.Header14.X2 = 7.125196!
        Me.Header14.Y1 = 0.9342518!
        Me.Header14.Y2 = 0.9342518!
        '
        'Header15
        '
        Me.Header15.Height = 0.0!
        Me.Header15.Left = 5.802362!
        Me.Header15.LineWeight = 1.0!
        Me.Header15.Name = "Header15"
        Me.Header15.Top = 1.100001!
        Me.Header15.Visible = False
        Me.Header15.Width = 1.322834!
        Me.Header15.X1 = 5.802362!
        Me.Header15.X2 = 7.125196!
        Me.Header15.Y1 = 1.100001!
        Me.Header15.Y2 = 1.100001!
        '
        'Header6
        '
        Me.Header6.Height = 0.468898!
        Me.Header6.Left = 2.340552!
        Me.Header6.Name = "Header6"
        Me.Header6.RoundingRadius = 9.999999!
        Me.Header6.Top = 0.1330708!
        Me.Header6.Visible = False
        Me.Header6.Width = 0.8019687!
        '
        'Header8
        '
        Me.Header8.Height = 0.468898!
        Me.Header8.Left = 3.267323!
        Me.Header8.Name = "Header8"
        Me.Header8.RoundingRadius = 9.999999!
        Me.Header8.Top = 0.1641737!
        Me.Header8.Visible = False
        Me.Header8.Width = 0.8019687!
        '
        'Header7
        '
        Me.Header7.Height = 0.468898!
        Me.Header7.Left = 2.340552!
        Me.Header7.Name = "Header7"
        Me.Header7.RoundingRadius = 9.999999!
        Me.Header7.Top = 0.7374016!
        Me.Header7.Visible = False
        Me.Header7.Width = 0.8019687!
        '
        'Header9
        '
        Me.Header9.Height = 0.468898!
        Me.Header9.Left = 3.267323!
        Me.Header9.Name = "Header9"
        Me.Header9.RoundingRadius = 9.999999!
        Me.Header9.Top = 0.7374016!
        Me.Header9.Visible = False
        Me.Header9.Width = 0.8019687!
        '
        'Header10
        '
        Me.Header10.Height = 0.468898!
        Me.Header10.Left = 4.187796!
        Me.Header10.Name = "Header10"
        Me.Header10.RoundingRadius = 9.999999!
        Me.Header10.Top = 0.7374016!
        Me.Header10.Visible = False
        Me.Header10.Width = 0.8019687!
        '
        'Header16
        '
        Me.Header16.Height = 0.9066935!
        Me.Header16.Left = 7.452362!
        Me.Header16.LineWeight = 1.0!
        Me.Header16.Name = "Header16"
        Me.Header16.Top = 0.3598425!
        Me.Header16.Visible = False
        Me.Header16.Width = 9.536743E-07!
        Me.Header16.X1 = 7.452363!
        Me.Header16.X2 = 7.452362!
        Me.Header16.Y1 = 0.3598425!
        Me.Header16.Y2 = 1.266536!
        '
        'Header17
        '
        Me.Header17.Height = 0.9066935!
        Me.Header17.Left = 7.61929!
        Me.Header17.LineWeight = 1.0!
        Me.Header17.Name = "Header17"
        Me.Header17.Top = 0.3598425!
        Me.Header17.Visible = False
        Me.Header17.Width = 1.907349E-06!
        Me.Header17.X1 = 7.619292!
        Me.Header17.X2 = 7.61929!
        Me.Header17.Y1 = 0.3598425!
        Me.Header17.Y2 = 1.266536!
        '
        'Header19
        '
        Me.Header19.Height = 0.9066935!
        Me.Header19.Left = 7.962994!
        Me.Header19.LineWeight = 1.0!
        Me.Header19.Name = "Header19"
        Me.Header19.Top = 0.3598425!
        Me.Header19.Visible = False
        Me.Header19.Width = 0.0!
        Me.Header19.X1 = 7.962994!
        Me.Header19.X2 = 7.962994!
        Me.Header19.Y1 = 0.3598425!
        Me.Header19.Y2 = 1.266536!
        '
        'Header20
        '
        Me.Header20.Height = 0.9066935!
        Me.Header20.Left = 8.067325!
        Me.Header20.LineWeight = 1.0!
        Me.Header20.Name = "Header20"
        Me.Header20.Top = 0.3598425!
        Me.Header20.Visible = False
        Me.Header20.Width = 0.0!
        Me.Header20.X1 = 8.067325!
        Me.Header20.X2 = 8.067325!
        Me.Header20.Y1 = 0.3598425!
        Me.Header20.Y2 = 1.266536!
        '
        'Header18
        '
        Me.Header18.Height = 0.9066935!
        Me.Header18.Left = 7.806694!
        Me.Header18.LineWeight = 1.0!
        Me.Header18.Name = "Header18"
        Me.Header18.Top = 0.3598425!
        Me.Header18.Visible = False
        Me.Header18.Width = 9.536743E-07!
        Me.Header18.X1 = 7.806695!
        Me.Header18.X2 = 7.806694!
        Me.Header18.Y1 = 0.3598425!
        Me.Header18.Y2 = 1.266536!
        '
        'Header21
        '
        Me.Header21.Height = 0.9066935!
        Me.Header21.Left = 8.176378!
        Me.Header21.LineWeight = 1.0!
        Me.Header21.Name = "Header21"
        Me.Header21.Top = 0.3598425!
        Me.Header21.Visible = False
        Me.Header21.Width = 1.907349E-06!
        Me.Header21.X1 = 8.17638!
        Me.Header21.X2 = 8.176378!
        Me.Header21.Y1 = 0.3598425!
        Me.Header21.Y2 = 1.266536!
        '
        'Header22
        '
        Me.Header22.Height = 0.9066935!
        Me.Header22.Left = 8.343306!
        Me.Header22.LineWeight = 1.0!
        Me.Header22.Name = "Header22"
        Me.Header22.Top = 0.3598425!
        Me.Header22.Visible = False
        Me.Header22.Width = 9.536743E-07!
        Me.Header22.X1 = 8.343307!
        Me.Header22.X2 = 8.343306!
        Me.Header22.Y1 = 0.3598425!
        Me.Header22.Y2 = 1.266536!
        '
        'Header24
        '
        Me.Header24.Height = 0.9066935!
        Me.Header24.Left = 8.68701!
        Me.Header24.LineWeight = 1.0!
        Me.Header24.Name = "Header24"
        Me.Header24.Top = 0.3598425!
        Me.Header24.Visible = False
        Me.Header24.Width = 0.0!
        Me.Header24.X1 = 8.68701!
        Me.Header24.X2 = 8.68701!
        Me.Header24.Y1 = 0.3598425!
        Me.Header24.Y2 = 1.266536!
        '
        'Header25
        '
        Me.Header25.Height = 0.9066935!
        Me.Header25.Left = 8.791341!
        Me.Header25.LineWeight = 1.0!
        Me.Header25.Name = "Header25"
        Me.Header25.Top = 0.3598425!
        Me.Header25.Visible = False
        Me.Header25.Width = 0.0!
        Me.Header25.X1 = 8.791341!
        Me.Header25.X2 = 8.791341!
        Me.Header25.Y1 = 0.3598425!
        Me.Header25.Y2 = 1.266536!
        '
        'Header23
        '
        Me.Header23.Height = 0.9066935!
        Me.Header23.Left = 8.53071!
        Me.Header23.LineWeight = 1.0!
        Me.Header23.Name = "Header23"
        Me.Header23.Top = 0.3598425!
        Me.Header23.Visible = False
        Me.Header23.Width = 9.536743E-07!
        Me.Header23.X1 = 8.530711!
        Me.Header23.X2 = 8.53071!
        Me.Header23.Y1 = 0.3598425!
        Me.Header23.Y2 = 1.266536!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Floating_General_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.39583!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Objects2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
