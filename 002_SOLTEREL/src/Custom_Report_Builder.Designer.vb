Partial Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Custom_Report_Builder))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Page_Header10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Page_Header6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Page_Header7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Page_Header8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Page_Header9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Page_Header20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Page_Header3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Page_Header15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Header14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Objects1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail_Line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects86 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects87 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects88 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects89 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects91 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects92 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects93 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects94 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects95 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects96 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects98 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects99 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects97 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects100 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects82 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects83 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects84 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects85 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Personal_Details_in_one_object = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Objects9 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Objects106 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects107 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects108 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects64 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects65 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects55 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects56 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Objects10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects17 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Objects22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Objects31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.SubFloating = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Personal = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Status = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_In_Group = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Ministry = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Relationship = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Medical = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_In_Date = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Flexi = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Sms = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Email = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Contacts = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Groups = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Events = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Dates = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Visitation = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Memo = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubSection_Family_Notes = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Page_Numbering = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Footer_Header6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Footer_Header7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Footer_Header8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Footer_Header9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Footer_Header20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_Header1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Footer_Header3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Header10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Header20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Header1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Header3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.Page_Header10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Header14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects98, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Objects31, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Page_Numbering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_Header3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Header3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Header10, Me.Page_Header11, Me.Page_Header12, Me.Page_Header13, Me.Page_Header5, Me.Page_Header6, Me.Page_Header7, Me.Page_Header8, Me.Page_Header9, Me.Page_Header20, Me.Page_Header21, Me.Page_Header22, Me.Page_Header23, Me.Page_Header24, Me.Page_Header25, Me.Page_Header26, Me.Page_Header27, Me.Page_Header28, Me.Page_Header29, Me.Page_Header16, Me.Page_Header17, Me.Page_Header18, Me.Page_Header19, Me.Page_Header1, Me.Page_Header2, Me.Page_Header4, Me.Page_Header3, Me.Page_Header15, Me.Page_Header14})
        Me.PageHeader1.Height = 1.489583!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Page_Header10
        '
        Me.Page_Header10.CanGrow = False
        Me.Page_Header10.CanShrink = True
        Me.Page_Header10.Height = 0.1968504!
        Me.Page_Header10.Left = 6.383859!
        Me.Page_Header10.Name = "Page_Header10"
        Me.Page_Header10.Text = "Label"
        Me.Page_Header10.Top = 0.1043308!
        Me.Page_Header10.Visible = False
        Me.Page_Header10.Width = 1.306693!
        '
        'Page_Header11
        '
        Me.Page_Header11.CanGrow = False
        Me.Page_Header11.CanShrink = True
        Me.Page_Header11.Height = 0.1968504!
        Me.Page_Header11.Left = 6.383859!
        Me.Page_Header11.Name = "Page_Header11"
        Me.Page_Header11.Text = "Label"
        Me.Page_Header11.Top = 0.3866143!
        Me.Page_Header11.Visible = False
        Me.Page_Header11.Width = 1.306693!
        '
        'Page_Header12
        '
        Me.Page_Header12.CanGrow = False
        Me.Page_Header12.CanShrink = True
        Me.Page_Header12.Height = 0.1968504!
        Me.Page_Header12.Left = 6.383859!
        Me.Page_Header12.Name = "Page_Header12"
        Me.Page_Header12.Text = "Label"
        Me.Page_Header12.Top = 0.646063!
        Me.Page_Header12.Visible = False
        Me.Page_Header12.Width = 1.306693!
        '
        'Page_Header13
        '
        Me.Page_Header13.CanGrow = False
        Me.Page_Header13.CanShrink = True
        Me.Page_Header13.Height = 0.1968504!
        Me.Page_Header13.Left = 6.383859!
        Me.Page_Header13.Name = "Page_Header13"
        Me.Page_Header13.Text = "Label"
        Me.Page_Header13.Top = 0.9157483!
        Me.Page_Header13.Visible = False
        Me.Page_Header13.Width = 1.306693!
        '
        'Page_Header5
        '
        Me.Page_Header5.Height = 0.468898!
        Me.Page_Header5.Left = 0.1461601!
        Me.Page_Header5.Name = "Page_Header5"
        Me.Page_Header5.RoundingRadius = 9.999999!
        Me.Page_Header5.Top = 0.1447507!
        Me.Page_Header5.Visible = False
        Me.Page_Header5.Width = 0.8019687!
        '
        'Page_Header6
        '
        Me.Page_Header6.Height = 0.468898!
        Me.Page_Header6.Left = 1.072932!
        Me.Page_Header6.Name = "Page_Header6"
        Me.Page_Header6.RoundingRadius = 9.999999!
        Me.Page_Header6.Top = 0.1758531!
        Me.Page_Header6.Visible = False
        Me.Page_Header6.Width = 0.8019687!
        '
        'Page_Header7
        '
        Me.Page_Header7.Height = 0.468898!
        Me.Page_Header7.Left = 0.1461601!
        Me.Page_Header7.Name = "Page_Header7"
        Me.Page_Header7.RoundingRadius = 9.999999!
        Me.Page_Header7.Top = 0.7490814!
        Me.Page_Header7.Visible = False
        Me.Page_Header7.Width = 0.8019687!
        '
        'Page_Header8
        '
        Me.Page_Header8.Height = 0.468898!
        Me.Page_Header8.Left = 1.072932!
        Me.Page_Header8.Name = "Page_Header8"
        Me.Page_Header8.RoundingRadius = 9.999999!
        Me.Page_Header8.Top = 0.7490814!
        Me.Page_Header8.Visible = False
        Me.Page_Header8.Width = 0.8019687!
        '
        'Page_Header9
        '
        Me.Page_Header9.Height = 0.468898!
        Me.Page_Header9.Left = 1.993404!
        Me.Page_Header9.Name = "Page_Header9"
        Me.Page_Header9.RoundingRadius = 9.999999!
        Me.Page_Header9.Top = 0.7490814!
        Me.Page_Header9.Visible = False
        Me.Page_Header9.Width = 0.8019687!
        '
        'Page_Header20
        '
        Me.Page_Header20.Height = 0.9066926!
        Me.Page_Header20.Left = 3.093699!
        Me.Page_Header20.LineWeight = 1.0!
        Me.Page_Header20.Name = "Page_Header20"
        Me.Page_Header20.Top = 0.1574804!
        Me.Page_Header20.Visible = False
        Me.Page_Header20.Width = 1.907349E-06!
        Me.Page_Header20.X1 = 3.093701!
        Me.Page_Header20.X2 = 3.093699!
        Me.Page_Header20.Y1 = 0.1574804!
        Me.Page_Header20.Y2 = 1.064173!
        '
        'Page_Header21
        '
        Me.Page_Header21.Height = 0.9066926!
        Me.Page_Header21.Left = 3.260627!
        Me.Page_Header21.LineWeight = 1.0!
        Me.Page_Header21.Name = "Page_Header21"
        Me.Page_Header21.Top = 0.1574804!
        Me.Page_Header21.Visible = False
        Me.Page_Header21.Width = 9.536743E-07!
        Me.Page_Header21.X1 = 3.260628!
        Me.Page_Header21.X2 = 3.260627!
        Me.Page_Header21.Y1 = 0.1574804!
        Me.Page_Header21.Y2 = 1.064173!
        '
        'Page_Header22
        '
        Me.Page_Header22.Height = 0.9066926!
        Me.Page_Header22.Left = 3.385431!
        Me.Page_Header22.LineWeight = 1.0!
        Me.Page_Header22.Name = "Page_Header22"
        Me.Page_Header22.Top = 0.1574804!
        Me.Page_Header22.Visible = False
        Me.Page_Header22.Width = 0!
        Me.Page_Header22.X1 = 3.385431!
        Me.Page_Header22.X2 = 3.385431!
        Me.Page_Header22.Y1 = 0.1574804!
        Me.Page_Header22.Y2 = 1.064173!
        '
        'Page_Header23
        '
        Me.Page_Header23.Height = 0.9066926!
        Me.Page_Header23.Left = 3.489762!
        Me.Page_Header23.LineWeight = 1.0!
        Me.Page_Header23.Name = "Page_Header23"
        Me.Page_Header23.Top = 0.1574804!
        Me.Page_Header23.Visible = False
        Me.Page_Header23.Width = 0!
        Me.Page_Header23.X1 = 3.489762!
        Me.Page_Header23.X2 = 3.489762!
        Me.Page_Header23.Y1 = 0.1574804!
        Me.Page_Header23.Y2 = 1.064173!
        '
        'Page_Header24
        '
        Me.Page_Header24.Height = 0.9066926!
        Me.Page_Header24.Left = 3.635431!
        Me.Page_Header24.LineWeight = 1.0!
        Me.Page_Header24.Name = "Page_Header24"
        Me.Page_Header24.Top = 0.1574804!
        Me.Page_Header24.Visible = False
        Me.Page_Header24.Width = 0!
        Me.Page_Header24.X1 = 3.635431!
        Me.Page_Header24.X2 = 3.635431!
        Me.Page_Header24.Y1 = 0.1574804!
        Me.Page_Header24.Y2 = 1.064173!
        '
        'Page_Header25
        '
        Me.Page_Header25.Height = 0.9066926!
        Me.Page_Header25.Left = 3.749998!
        Me.Page_Header25.LineWeight = 1.0!
        Me.Page_Header25.Name = "Page_Header25"
        Me.Page_Header25.Top = 0.1574804!
        Me.Page_Header25.Visible = False
        Me.Page_Header25.Width = 0!
        Me.Page_Header25.X1 = 3.749998!
        Me.Page_Header25.X2 = 3.749998!
        Me.Page_Header25.Y1 = 0.1574804!
        Me.Page_Header25.Y2 = 1.064173!
        '
        'Page_Header26
        '
        Me.Page_Header26.Height = 0.9066926!
        Me.Page_Header26.Left = 3.916927!
        Me.Page_Header26.LineWeight = 1.0!
        Me.Page_Header26.Name = "Page_Header26"
        Me.Page_Header26.Top = 0.1574804!
        Me.Page_Header26.Visible = False
        Me.Page_Header26.Width = 9.536743E-07!
        Me.Page_Header26.X1 = 3.916928!
        Me.Page_Header26.X2 = 3.916927!
        Me.Page_Header26.Y1 = 0.1574804!
        Me.Page_Header26.Y2 = 1.064173!
        '
        'Page_Header27
        '
        Me.Page_Header27.Height = 0.9066926!
        Me.Page_Header27.Left = 4.041731!
        Me.Page_Header27.LineWeight = 1.0!
        Me.Page_Header27.Name = "Page_Header27"
        Me.Page_Header27.Top = 0.1574804!
        Me.Page_Header27.Visible = False
        Me.Page_Header27.Width = 0!
        Me.Page_Header27.X1 = 4.041731!
        Me.Page_Header27.X2 = 4.041731!
        Me.Page_Header27.Y1 = 0.1574804!
        Me.Page_Header27.Y2 = 1.064173!
        '
        'Page_Header28
        '
        Me.Page_Header28.Height = 0.9066927!
        Me.Page_Header28.Left = 4.177165!
        Me.Page_Header28.LineWeight = 1.0!
        Me.Page_Header28.Name = "Page_Header28"
        Me.Page_Header28.Top = 0.1759843!
        Me.Page_Header28.Visible = False
        Me.Page_Header28.Width = 9.536743E-07!
        Me.Page_Header28.X1 = 4.177166!
        Me.Page_Header28.X2 = 4.177165!
        Me.Page_Header28.Y1 = 0.1759843!
        Me.Page_Header28.Y2 = 1.082677!
        '
        'Page_Header29
        '
        Me.Page_Header29.Height = 0.9066926!
        Me.Page_Header29.Left = 4.335826!
        Me.Page_Header29.LineWeight = 1.0!
        Me.Page_Header29.Name = "Page_Header29"
        Me.Page_Header29.Top = 0.1574804!
        Me.Page_Header29.Visible = False
        Me.Page_Header29.Width = 0!
        Me.Page_Header29.X1 = 4.335826!
        Me.Page_Header29.X2 = 4.335826!
        Me.Page_Header29.Y1 = 0.1574804!
        Me.Page_Header29.Y2 = 1.064173!
        '
        'Page_Header16
        '
        Me.Page_Header16.Height = 0!
        Me.Page_Header16.Left = 4.680019!
        Me.Page_Header16.LineWeight = 1.0!
        Me.Page_Header16.Name = "Page_Header16"
        Me.Page_Header16.Top = 0.30105!
        Me.Page_Header16.Visible = False
        Me.Page_Header16.Width = 1.322833!
        Me.Page_Header16.X1 = 4.680019!
        Me.Page_Header16.X2 = 6.002852!
        Me.Page_Header16.Y1 = 0.30105!
        Me.Page_Header16.Y2 = 0.30105!
        '
        'Page_Header17
        '
        Me.Page_Header17.Height = 0!
        Me.Page_Header17.Left = 4.679921!
        Me.Page_Header17.LineWeight = 1.0!
        Me.Page_Header17.Name = "Page_Header17"
        Me.Page_Header17.Top = 0.3728344!
        Me.Page_Header17.Visible = False
        Me.Page_Header17.Width = 1.322834!
        Me.Page_Header17.X1 = 4.679921!
        Me.Page_Header17.X2 = 6.002755!
        Me.Page_Header17.Y1 = 0.3728344!
        Me.Page_Header17.Y2 = 0.3728344!
        '
        'Page_Header18
        '
        Me.Page_Header18.Height = 0!
        Me.Page_Header18.Left = 4.679921!
        Me.Page_Header18.LineWeight = 1.0!
        Me.Page_Header18.Name = "Page_Header18"
        Me.Page_Header18.Top = 0.4803143!
        Me.Page_Header18.Visible = False
        Me.Page_Header18.Width = 1.322834!
        Me.Page_Header18.X1 = 4.679921!
        Me.Page_Header18.X2 = 6.002755!
        Me.Page_Header18.Y1 = 0.4803143!
        Me.Page_Header18.Y2 = 0.4803143!
        '
        'Page_Header19
        '
        Me.Page_Header19.Height = 0!
        Me.Page_Header19.Left = 4.679921!
        Me.Page_Header19.LineWeight = 1.0!
        Me.Page_Header19.Name = "Page_Header19"
        Me.Page_Header19.Top = 0.6460631!
        Me.Page_Header19.Visible = False
        Me.Page_Header19.Width = 1.322834!
        Me.Page_Header19.X1 = 4.679921!
        Me.Page_Header19.X2 = 6.002755!
        Me.Page_Header19.Y1 = 0.6460631!
        Me.Page_Header19.Y2 = 0.6460631!
        '
        'Page_Header1
        '
        Me.Page_Header1.Height = 0.1968504!
        Me.Page_Header1.Left = 8.53425!
        Me.Page_Header1.Name = "Page_Header1"
        Me.Page_Header1.Text = "church Name"
        Me.Page_Header1.Top = 0.1759844!
        Me.Page_Header1.Visible = False
        Me.Page_Header1.Width = 1.306693!
        '
        'Page_Header2
        '
        Me.Page_Header2.Height = 0.1968504!
        Me.Page_Header2.Left = 8.53425!
        Me.Page_Header2.Name = "Page_Header2"
        Me.Page_Header2.Text = "Vision"
        Me.Page_Header2.Top = 0.4803151!
        Me.Page_Header2.Visible = False
        Me.Page_Header2.Width = 1.306693!
        '
        'Page_Header4
        '
        Me.Page_Header4.Height = 0.1968504!
        Me.Page_Header4.Left = 8.53425!
        Me.Page_Header4.Name = "Page_Header4"
        Me.Page_Header4.Text = "Title"
        Me.Page_Header4.Top = 0.8208663!
        Me.Page_Header4.Visible = False
        Me.Page_Header4.Width = 1.306693!
        '
        'Page_Header3
        '
        Me.Page_Header3.Height = 0.8541667!
        Me.Page_Header3.HyperLink = Nothing
        Me.Page_Header3.ImageData = Nothing
        Me.Page_Header3.Left = 10.18002!
        Me.Page_Header3.Name = "Page_Header3"
        Me.Page_Header3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Page_Header3.Top = 0.1656169!
        Me.Page_Header3.Visible = False
        Me.Page_Header3.Width = 1.25!
        '
        'Page_Header15
        '
        Me.Page_Header15.Height = 0!
        Me.Page_Header15.Left = 4.679922!
        Me.Page_Header15.LineWeight = 1.0!
        Me.Page_Header15.Name = "Page_Header15"
        Me.Page_Header15.Top = 0.1448819!
        Me.Page_Header15.Visible = False
        Me.Page_Header15.Width = 1.322833!
        Me.Page_Header15.X1 = 4.679922!
        Me.Page_Header15.X2 = 6.002755!
        Me.Page_Header15.Y1 = 0.1448819!
        Me.Page_Header15.Y2 = 0.1448819!
        '
        'Page_Header14
        '
        Me.Page_Header14.CanGrow = False
        Me.Page_Header14.CanShrink = True
        Me.Page_Header14.Height = 0.1968504!
        Me.Page_Header14.Left = 6.383859!
        Me.Page_Header14.Name = "Page_Header14"
        Me.Page_Header14.Text = "Label"
        Me.Page_Header14.Top = 1.21811!
        Me.Page_Header14.Visible = False
        Me.Page_Header14.Width = 1.306693!
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Objects1, Me.Objects2, Me.Objects5, Me.Alpha_Label, Me.Detail_Line, Me.Objects3, Me.Objects4, Me.Objects86, Me.Objects87, Me.Objects88, Me.Objects89, Me.Objects90, Me.Objects91, Me.Objects92, Me.Objects93, Me.Objects94, Me.Objects95, Me.Objects96, Me.Objects98, Me.Objects99, Me.Objects97, Me.Objects100, Me.Objects82, Me.Objects83, Me.Objects84, Me.Objects85, Me.Objects6, Me.Objects7, Me.Personal_Details_in_one_object, Me.Objects9, Me.Objects106, Me.Objects107, Me.Objects108, Me.Objects62, Me.Objects42, Me.Objects63, Me.Objects64, Me.Objects65, Me.Objects66, Me.Objects67, Me.Objects68, Me.Objects69, Me.Objects70, Me.Objects71, Me.Objects72, Me.Objects73, Me.Objects74, Me.Objects75, Me.Objects76, Me.Objects77, Me.Objects78, Me.Objects79, Me.Objects80, Me.Objects81, Me.Objects43, Me.Objects44, Me.Objects45, Me.Objects46, Me.Objects47, Me.Objects48, Me.Objects49, Me.Objects50, Me.Objects51, Me.Objects52, Me.Objects53, Me.Objects54, Me.Objects55, Me.Objects56, Me.Objects57, Me.Objects58, Me.Objects59, Me.Objects60, Me.Objects61, Me.Objects10, Me.Objects11, Me.Objects12, Me.Objects13, Me.Objects14, Me.Objects15, Me.Objects16, Me.Objects17, Me.Objects18, Me.Objects19, Me.Objects20, Me.Objects21, Me.Objects22, Me.Objects23, Me.Objects24, Me.Objects25, Me.Objects26, Me.Objects27, Me.Objects28, Me.Objects29, Me.Objects30, Me.Objects31, Me.Objects32, Me.Objects33, Me.Objects34, Me.Objects35, Me.Objects36, Me.Objects37, Me.Objects38, Me.Objects39, Me.Objects40, Me.Objects41, Me.SubFloating, Me.SubSection_Personal, Me.SubSection_Status, Me.SubSection_In_Group, Me.SubSection_Ministry, Me.SubSection_Relationship, Me.SubSection_Medical, Me.SubSection_In_Date, Me.SubSection_Flexi, Me.SubSection_Sms, Me.SubSection_Email, Me.SubSection_Family_Contacts, Me.SubSection_Family_Groups, Me.SubSection_Family_Events, Me.SubSection_Family_Dates, Me.SubSection_Family_Visitation, Me.SubSection_Family_Memo, Me.SubSection_Family_Notes})
        Me.Detail1.Height = 4.902221!
        Me.Detail1.Name = "Detail1"
        '
        'Objects1
        '
        Me.Objects1.Height = 0.1968504!
        Me.Objects1.Left = 0.6244095!
        Me.Objects1.Name = "Objects1"
        Me.Objects1.Text = "Surname"
        Me.Objects1.Top = 0.1822835!
        Me.Objects1.Visible = False
        Me.Objects1.Width = 1.306693!
        '
        'Objects2
        '
        Me.Objects2.CanShrink = True
        Me.Objects2.Height = 0.1968504!
        Me.Objects2.Left = 0.6244095!
        Me.Objects2.Name = "Objects2"
        Me.Objects2.Text = "Adult Names Combined"
        Me.Objects2.Top = 0.4322835!
        Me.Objects2.Visible = False
        Me.Objects2.Width = 1.420865!
        '
        'Objects5
        '
        Me.Objects5.CanShrink = True
        Me.Objects5.Height = 0.1968504!
        Me.Objects5.Left = 0.6519685!
        Me.Objects5.Name = "Objects5"
        Me.Objects5.Text = "Children"
        Me.Objects5.Top = 0.6291339!
        Me.Objects5.Visible = False
        Me.Objects5.Width = 1.466141!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0.07283465!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0.0!
        Me.Alpha_Label.Width = 6.273229!
        '
        'Detail_Line
        '
        Me.Detail_Line.Height = 0!
        Me.Detail_Line.Left = 0!
        Me.Detail_Line.LineWeight = 1.0!
        Me.Detail_Line.Name = "Detail_Line"
        Me.Detail_Line.Top = 4.895276!
        Me.Detail_Line.Visible = False
        Me.Detail_Line.Width = 7.885437!
        Me.Detail_Line.X1 = 0.0!
        Me.Detail_Line.X2 = 7.885437!
        Me.Detail_Line.Y1 = 4.895276!
        Me.Detail_Line.Y2 = 4.895276!
        '
        'Objects3
        '
        Me.Objects3.CanShrink = True
        Me.Objects3.Height = 0.1968504!
        Me.Objects3.Left = 0.6972442!
        Me.Objects3.Name = "Objects3"
        Me.Objects3.Text = "Primary Name"
        Me.Objects3.Top = 0.876378!
        Me.Objects3.Visible = False
        Me.Objects3.Width = 1.420865!
        '
        'Objects4
        '
        Me.Objects4.CanShrink = True
        Me.Objects4.Height = 0.1968504!
        Me.Objects4.Left = 0.6972442!
        Me.Objects4.Name = "Objects4"
        Me.Objects4.Text = "Secondary Name"
        Me.Objects4.Top = 1.135827!
        Me.Objects4.Visible = False
        Me.Objects4.Width = 1.420865!
        '
        'Objects86
        '
        Me.Objects86.CanShrink = True
        Me.Objects86.Height = 0.1968504!
        Me.Objects86.Left = 2.51063!
        Me.Objects86.Name = "Objects86"
        Me.Objects86.Text = "Res_Address1"
        Me.Objects86.Top = 0.03858268!
        Me.Objects86.Visible = False
        Me.Objects86.Width = 1.306299!
        '
        'Objects87
        '
        Me.Objects87.CanShrink = True
        Me.Objects87.Height = 0.1968504!
        Me.Objects87.Left = 2.51063!
        Me.Objects87.Name = "Objects87"
        Me.Objects87.Text = "Res_Address2"
        Me.Objects87.Top = 0.3043308!
        Me.Objects87.Visible = False
        Me.Objects87.Width = 1.306299!
        '
        'Objects88
        '
        Me.Objects88.CanShrink = True
        Me.Objects88.Height = 0.1968504!
        Me.Objects88.Left = 2.51063!
        Me.Objects88.Name = "Objects88"
        Me.Objects88.Text = "Res_Suburb"
        Me.Objects88.Top = 0.5751969!
        Me.Objects88.Visible = False
        Me.Objects88.Width = 1.306299!
        '
        'Objects89
        '
        Me.Objects89.CanShrink = True
        Me.Objects89.Height = 0.1968504!
        Me.Objects89.Left = 2.51063!
        Me.Objects89.Name = "Objects89"
        Me.Objects89.Text = "Res_postcode"
        Me.Objects89.Top = 0.8763781!
        Me.Objects89.Visible = False
        Me.Objects89.Width = 1.306299!
        '
        'Objects90
        '
        Me.Objects90.CanShrink = True
        Me.Objects90.Height = 0.1968504!
        Me.Objects90.Left = 2.51063!
        Me.Objects90.Name = "Objects90"
        Me.Objects90.Text = "Res_State"
        Me.Objects90.Top = 1.135827!
        Me.Objects90.Visible = False
        Me.Objects90.Width = 1.306299!
        '
        'Objects91
        '
        Me.Objects91.CanShrink = True
        Me.Objects91.Height = 0.1968504!
        Me.Objects91.Left = 2.51063!
        Me.Objects91.Name = "Objects91"
        Me.Objects91.Text = "Res_country"
        Me.Objects91.Top = 1.439764!
        Me.Objects91.Visible = False
        Me.Objects91.Width = 1.306299!
        '
        'Objects92
        '
        Me.Objects92.CanShrink = True
        Me.Objects92.Height = 0.1968504!
        Me.Objects92.Left = 2.51063!
        Me.Objects92.Name = "Objects92"
        Me.Objects92.Text = "Res_map"
        Me.Objects92.Top = 1.741732!
        Me.Objects92.Visible = False
        Me.Objects92.Width = 1.306299!
        '
        'Objects93
        '
        Me.Objects93.CanShrink = True
        Me.Objects93.Height = 0.1968504!
        Me.Objects93.Left = 2.51063!
        Me.Objects93.Name = "Objects93"
        Me.Objects93.Text = "Res_Ref"
        Me.Objects93.Top = 1.991732!
        Me.Objects93.Visible = False
        Me.Objects93.Width = 1.306299!
        '
        'Objects94
        '
        Me.Objects94.CanShrink = True
        Me.Objects94.Height = 0.1968504!
        Me.Objects94.Left = 2.51063!
        Me.Objects94.Name = "Objects94"
        Me.Objects94.Text = "Post_address1"
        Me.Objects94.Top = 2.294095!
        Me.Objects94.Visible = False
        Me.Objects94.Width = 1.306299!
        '
        'Objects95
        '
        Me.Objects95.CanShrink = True
        Me.Objects95.Height = 0.1968504!
        Me.Objects95.Left = 2.51063!
        Me.Objects95.Name = "Objects95"
        Me.Objects95.Text = "Post_address2"
        Me.Objects95.Top = 2.606299!
        Me.Objects95.Visible = False
        Me.Objects95.Width = 1.306299!
        '
        'Objects96
        '
        Me.Objects96.CanShrink = True
        Me.Objects96.Height = 0.1968504!
        Me.Objects96.Left = 2.514174!
        Me.Objects96.Name = "Objects96"
        Me.Objects96.Text = "Post_suburb"
        Me.Objects96.Top = 2.856299!
        Me.Objects96.Visible = False
        Me.Objects96.Width = 1.306299!
        '
        'Objects98
        '
        Me.Objects98.CanShrink = True
        Me.Objects98.Height = 0.1968504!
        Me.Objects98.Left = 2.628347!
        Me.Objects98.Name = "Objects98"
        Me.Objects98.Text = "Post_State"
        Me.Objects98.Top = 3.356693!
        Me.Objects98.Visible = False
        Me.Objects98.Width = 1.306299!
        '
        'Objects99
        '
        Me.Objects99.CanShrink = True
        Me.Objects99.Height = 0.1968504!
        Me.Objects99.Left = 2.628347!
        Me.Objects99.Name = "Objects99"
        Me.Objects99.Text = "Post_country"
        Me.Objects99.Top = 3.606693!
        Me.Objects99.Visible = False
        Me.Objects99.Width = 1.306299!
        '
        'Objects97
        '
        Me.Objects97.CanShrink = True
        Me.Objects97.Height = 0.1968504!
        Me.Objects97.Left = 2.514174!
        Me.Objects97.Name = "Objects97"
        Me.Objects97.Text = "Post_postcode"
        Me.Objects97.Top = 3.11063!
        Me.Objects97.Visible = False
        Me.Objects97.Width = 1.306299!
        '
        'Objects100
        '
        Me.Objects100.CanShrink = True
        Me.Objects100.Height = 0.1968504!
        Me.Objects100.Left = 0.0!
        Me.Objects100.Name = "Objects100"
        Me.Objects100.Text = "Family Condition"
        Me.Objects100.Top = 1.563386!
        Me.Objects100.Visible = False
        Me.Objects100.Width = 2.316535!
        '
        'Objects82
        '
        Me.Objects82.CanShrink = True
        Me.Objects82.Height = 0.1968504!
        Me.Objects82.Left = 5.645669!
        Me.Objects82.Name = "Objects82"
        Me.Objects82.Text = "Family Phone"
        Me.Objects82.Top = 0.0!
        Me.Objects82.Visible = False
        Me.Objects82.Width = 2.316535!
        '
        'Objects83
        '
        Me.Objects83.CanShrink = True
        Me.Objects83.Height = 0.1968504!
        Me.Objects83.Left = 5.645669!
        Me.Objects83.Name = "Objects83"
        Me.Objects83.Text = "Family mobile"
        Me.Objects83.Top = 0.253937!
        Me.Objects83.Visible = False
        Me.Objects83.Width = 2.316535!
        '
        'Objects84
        '
        Me.Objects84.CanShrink = True
        Me.Objects84.Height = 0.1968504!
        Me.Objects84.Left = 5.645669!
        Me.Objects84.Name = "Objects84"
        Me.Objects84.Text = "Family email"
        Me.Objects84.Top = 0.5011811!
        Me.Objects84.Visible = False
        Me.Objects84.Width = 2.316535!
        '
        'Objects85
        '
        Me.Objects85.CanShrink = True
        Me.Objects85.Height = 0.1968504!
        Me.Objects85.Left = 5.645669!
        Me.Objects85.Name = "Objects85"
        Me.Objects85.Text = "Family fax"
        Me.Objects85.Top = 0.76063!
        Me.Objects85.Visible = False
        Me.Objects85.Width = 2.316535!
        '
        'Objects6
        '
        Me.Objects6.CanShrink = True
        Me.Objects6.Height = 0.1968504!
        Me.Objects6.Left = 0.07283465!
        Me.Objects6.Name = "Objects6"
        Me.Objects6.Text = "Address in one object"
        Me.Objects6.Top = 1.957087!
        Me.Objects6.Visible = False
        Me.Objects6.Width = 2.316535!
        '
        'Objects7
        '
        Me.Objects7.CanShrink = True
        Me.Objects7.Height = 0.1968504!
        Me.Objects7.Left = 0.07283465!
        Me.Objects7.Name = "Objects7"
        Me.Objects7.Text = "Contacts in one object"
        Me.Objects7.Top = 2.207087!
        Me.Objects7.Visible = False
        Me.Objects7.Width = 2.316535!
        '
        'Personal_Details_in_one_object
        '
        Me.Personal_Details_in_one_object.CloseBorder = False
        Me.Personal_Details_in_one_object.Height = 0.1944883!
        Me.Personal_Details_in_one_object.Left = 0.07283465!
        Me.Personal_Details_in_one_object.Name = "Personal_Details_in_one_object"
        Me.Personal_Details_in_one_object.Report = Nothing
        Me.Personal_Details_in_one_object.ReportName = "Personal_Details_in_one_object"
        Me.Personal_Details_in_one_object.Top = 2.403937!
        Me.Personal_Details_in_one_object.Visible = False
        Me.Personal_Details_in_one_object.Width = 2.177083!
        '
        'Objects9
        '
        Me.Objects9.Height = 0.7842519!
        Me.Objects9.ImageData = Nothing
        Me.Objects9.Left = 6.281103!
        Me.Objects9.Name = "Objects9"
        Me.Objects9.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Objects9.Top = 0.9574804!
        Me.Objects9.Visible = False
        Me.Objects9.Width = 1.604167!
        '
        'Objects106
        '
        Me.Objects106.CanShrink = True
        Me.Objects106.Height = 0.1968504!
        Me.Objects106.Left = 0.07283465!
        Me.Objects106.Name = "Objects106"
        Me.Objects106.Text = "Receipt amount"
        Me.Objects106.Top = 2.716929!
        Me.Objects106.Visible = False
        Me.Objects106.Width = 2.316535!
        '
        'Objects107
        '
        Me.Objects107.CanShrink = True
        Me.Objects107.Height = 0.1968504!
        Me.Objects107.Left = 0.07283465!
        Me.Objects107.Name = "Objects107"
        Me.Objects107.Text = "Start Date"
        Me.Objects107.Top = 2.91378!
        Me.Objects107.Visible = False
        Me.Objects107.Width = 2.316535!
        '
        'Objects108
        '
        Me.Objects108.CanShrink = True
        Me.Objects108.Height = 0.1968504!
        Me.Objects108.Left = 0.07283465!
        Me.Objects108.Name = "Objects108"
        Me.Objects108.Text = "End Date"
        Me.Objects108.Top = 3.187008!
        Me.Objects108.Visible = False
        Me.Objects108.Width = 2.316535!
        '
        'Objects62
        '
        Me.Objects62.Height = 0.906693!
        Me.Objects62.Left = 5.103937!
        Me.Objects62.LineWeight = 1.0!
        Me.Objects62.Name = "Objects62"
        Me.Objects62.Top = 1.810236!
        Me.Objects62.Visible = False
        Me.Objects62.Width = 9.536743E-07!
        Me.Objects62.X1 = 5.103938!
        Me.Objects62.X2 = 5.103937!
        Me.Objects62.Y1 = 1.810236!
        Me.Objects62.Y2 = 2.716929!
        '
        'Objects42
        '
        Me.Objects42.Height = 0!
        Me.Objects42.Left = 4.177166!
        Me.Objects42.LineWeight = 1.0!
        Me.Objects42.Name = "Objects42"
        Me.Objects42.Top = 3.136614!
        Me.Objects42.Visible = False
        Me.Objects42.Width = 1.322834!
        Me.Objects42.X1 = 4.177166!
        Me.Objects42.X2 = 5.5!
        Me.Objects42.Y1 = 3.136614!
        Me.Objects42.Y2 = 3.136614!
        '
        'Objects63
        '
        Me.Objects63.Height = 0.906693!
        Me.Objects63.Left = 5.270865!
        Me.Objects63.LineWeight = 1.0!
        Me.Objects63.Name = "Objects63"
        Me.Objects63.Top = 1.810236!
        Me.Objects63.Visible = False
        Me.Objects63.Width = 9.536743E-07!
        Me.Objects63.X1 = 5.270866!
        Me.Objects63.X2 = 5.270865!
        Me.Objects63.Y1 = 1.810236!
        Me.Objects63.Y2 = 2.716929!
        '
        'Objects64
        '
        Me.Objects64.Height = 0.906693!
        Me.Objects64.Left = 5.395669!
        Me.Objects64.LineWeight = 1.0!
        Me.Objects64.Name = "Objects64"
        Me.Objects64.Top = 1.810236!
        Me.Objects64.Visible = False
        Me.Objects64.Width = 0!
        Me.Objects64.X1 = 5.395669!
        Me.Objects64.X2 = 5.395669!
        Me.Objects64.Y1 = 1.810236!
        Me.Objects64.Y2 = 2.716929!
        '
        'Objects65
        '
        Me.Objects65.Height = 0.906693!
        Me.Objects65.Left = 5.5!
        Me.Objects65.LineWeight = 1.0!
        Me.Objects65.Name = "Objects65"
        Me.Objects65.Top = 1.810236!
        Me.Objects65.Visible = False
        Me.Objects65.Width = 0!
        Me.Objects65.X1 = 5.5!
        Me.Objects65.X2 = 5.5!
        Me.Objects65.Y1 = 1.810236!
        Me.Objects65.Y2 = 2.716929!
        '
        'Objects66
        '
        Me.Objects66.Height = 0.906693!
        Me.Objects66.Left = 5.645669!
        Me.Objects66.LineWeight = 1.0!
        Me.Objects66.Name = "Objects66"
        Me.Objects66.Top = 1.810236!
        Me.Objects66.Visible = False
        Me.Objects66.Width = 0!
        Me.Objects66.X1 = 5.645669!
        Me.Objects66.X2 = 5.645669!
        Me.Objects66.Y1 = 1.810236!
        Me.Objects66.Y2 = 2.716929!
        '
        'Objects67
        '
        Me.Objects67.Height = 0.906693!
        Me.Objects67.Left = 5.760236!
        Me.Objects67.LineWeight = 1.0!
        Me.Objects67.Name = "Objects67"
        Me.Objects67.Top = 1.810236!
        Me.Objects67.Visible = False
        Me.Objects67.Width = 1.430511E-06!
        Me.Objects67.X1 = 5.760237!
        Me.Objects67.X2 = 5.760236!
        Me.Objects67.Y1 = 1.810236!
        Me.Objects67.Y2 = 2.716929!
        '
        'Objects68
        '
        Me.Objects68.Height = 0.906693!
        Me.Objects68.Left = 5.927165!
        Me.Objects68.LineWeight = 1.0!
        Me.Objects68.Name = "Objects68"
        Me.Objects68.Top = 1.810236!
        Me.Objects68.Visible = False
        Me.Objects68.Width = 9.536743E-07!
        Me.Objects68.X1 = 5.927166!
        Me.Objects68.X2 = 5.927165!
        Me.Objects68.Y1 = 1.810236!
        Me.Objects68.Y2 = 2.716929!
        '
        'Objects69
        '
        Me.Objects69.Height = 0.906693!
        Me.Objects69.Left = 6.051968!
        Me.Objects69.LineWeight = 1.0!
        Me.Objects69.Name = "Objects69"
        Me.Objects69.Top = 1.810236!
        Me.Objects69.Visible = False
        Me.Objects69.Width = 9.536743E-07!
        Me.Objects69.X1 = 6.051969!
        Me.Objects69.X2 = 6.051968!
        Me.Objects69.Y1 = 1.810236!
        Me.Objects69.Y2 = 2.716929!
        '
        'Objects70
        '
        Me.Objects70.Height = 0.906693!
        Me.Objects70.Left = 6.187401!
        Me.Objects70.LineWeight = 1.0!
        Me.Objects70.Name = "Objects70"
        Me.Objects70.Top = 1.810236!
        Me.Objects70.Visible = False
        Me.Objects70.Width = 9.536743E-07!
        Me.Objects70.X1 = 6.187402!
        Me.Objects70.X2 = 6.187401!
        Me.Objects70.Y1 = 1.810236!
        Me.Objects70.Y2 = 2.716929!
        '
        'Objects71
        '
        Me.Objects71.Height = 0.906693!
        Me.Objects71.Left = 6.346063!
        Me.Objects71.LineWeight = 1.0!
        Me.Objects71.Name = "Objects71"
        Me.Objects71.Top = 1.810236!
        Me.Objects71.Visible = False
        Me.Objects71.Width = 9.536743E-07!
        Me.Objects71.X1 = 6.346064!
        Me.Objects71.X2 = 6.346063!
        Me.Objects71.Y1 = 1.810236!
        Me.Objects71.Y2 = 2.716929!
        '
        'Objects72
        '
        Me.Objects72.Height = 0.906693!
        Me.Objects72.Left = 6.5!
        Me.Objects72.LineWeight = 1.0!
        Me.Objects72.Name = "Objects72"
        Me.Objects72.Top = 1.810236!
        Me.Objects72.Visible = False
        Me.Objects72.Width = 9.536743E-07!
        Me.Objects72.X1 = 6.500001!
        Me.Objects72.X2 = 6.5!
        Me.Objects72.Y1 = 1.810236!
        Me.Objects72.Y2 = 2.716929!
        '
        'Objects73
        '
        Me.Objects73.Height = 0.906693!
        Me.Objects73.Left = 6.666929!
        Me.Objects73.LineWeight = 1.0!
        Me.Objects73.Name = "Objects73"
        Me.Objects73.Top = 1.810236!
        Me.Objects73.Visible = False
        Me.Objects73.Width = 1.430511E-06!
        Me.Objects73.X1 = 6.66693!
        Me.Objects73.X2 = 6.666929!
        Me.Objects73.Y1 = 1.810236!
        Me.Objects73.Y2 = 2.716929!
        '
        'Objects74
        '
        Me.Objects74.Height = 0.906693!
        Me.Objects74.Left = 6.791732!
        Me.Objects74.LineWeight = 1.0!
        Me.Objects74.Name = "Objects74"
        Me.Objects74.Top = 1.810236!
        Me.Objects74.Visible = False
        Me.Objects74.Width = 9.536743E-07!
        Me.Objects74.X1 = 6.791733!
        Me.Objects74.X2 = 6.791732!
        Me.Objects74.Y1 = 1.810236!
        Me.Objects74.Y2 = 2.716929!
        '
        'Objects75
        '
        Me.Objects75.Height = 0.906693!
        Me.Objects75.Left = 6.896063!
        Me.Objects75.LineWeight = 1.0!
        Me.Objects75.Name = "Objects75"
        Me.Objects75.Top = 1.810236!
        Me.Objects75.Visible = False
        Me.Objects75.Width = 0!
        Me.Objects75.X1 = 6.896063!
        Me.Objects75.X2 = 6.896063!
        Me.Objects75.Y1 = 1.810236!
        Me.Objects75.Y2 = 2.716929!
        '
        'Objects76
        '
        Me.Objects76.Height = 0.906693!
        Me.Objects76.Left = 7.041732!
        Me.Objects76.LineWeight = 1.0!
        Me.Objects76.Name = "Objects76"
        Me.Objects76.Top = 1.810236!
        Me.Objects76.Visible = False
        Me.Objects76.Width = 9.536743E-07!
        Me.Objects76.X1 = 7.041733!
        Me.Objects76.X2 = 7.041732!
        Me.Objects76.Y1 = 1.810236!
        Me.Objects76.Y2 = 2.716929!
        '
        'Objects77
        '
        Me.Objects77.Height = 0.906693!
        Me.Objects77.Left = 7.156299!
        Me.Objects77.LineWeight = 1.0!
        Me.Objects77.Name = "Objects77"
        Me.Objects77.Top = 1.810236!
        Me.Objects77.Visible = False
        Me.Objects77.Width = 9.536743E-07!
        Me.Objects77.X1 = 7.1563!
        Me.Objects77.X2 = 7.156299!
        Me.Objects77.Y1 = 1.810236!
        Me.Objects77.Y2 = 2.716929!
        '
        'Objects78
        '
        Me.Objects78.Height = 0.906693!
        Me.Objects78.Left = 7.323228!
        Me.Objects78.LineWeight = 1.0!
        Me.Objects78.Name = "Objects78"
        Me.Objects78.Top = 1.810236!
        Me.Objects78.Visible = False
        Me.Objects78.Width = 9.536743E-07!
        Me.Objects78.X1 = 7.323229!
        Me.Objects78.X2 = 7.323228!
        Me.Objects78.Y1 = 1.810236!
        Me.Objects78.Y2 = 2.716929!
        '
        'Objects79
        '
        Me.Objects79.Height = 0.906693!
        Me.Objects79.Left = 7.448031!
        Me.Objects79.LineWeight = 1.0!
        Me.Objects79.Name = "Objects79"
        Me.Objects79.Top = 1.810236!
        Me.Objects79.Visible = False
        Me.Objects79.Width = 9.536743E-07!
        Me.Objects79.X1 = 7.448032!
        Me.Objects79.X2 = 7.448031!
        Me.Objects79.Y1 = 1.810236!
        Me.Objects79.Y2 = 2.716929!
        '
        'Objects80
        '
        Me.Objects80.Height = 0.906693!
        Me.Objects80.Left = 7.583464!
        Me.Objects80.LineWeight = 1.0!
        Me.Objects80.Name = "Objects80"
        Me.Objects80.Top = 1.810236!
        Me.Objects80.Visible = False
        Me.Objects80.Width = 9.536743E-07!
        Me.Objects80.X1 = 7.583465!
        Me.Objects80.X2 = 7.583464!
        Me.Objects80.Y1 = 1.810236!
        Me.Objects80.Y2 = 2.716929!
        '
        'Objects81
        '
        Me.Objects81.Height = 0.906693!
        Me.Objects81.Left = 7.742126!
        Me.Objects81.LineWeight = 1.0!
        Me.Objects81.Name = "Objects81"
        Me.Objects81.Top = 1.810236!
        Me.Objects81.Visible = False
        Me.Objects81.Width = 9.536743E-07!
        Me.Objects81.X1 = 7.742127!
        Me.Objects81.X2 = 7.742126!
        Me.Objects81.Y1 = 1.810236!
        Me.Objects81.Y2 = 2.716929!
        '
        'Objects43
        '
        Me.Objects43.Height = 0!
        Me.Objects43.Left = 4.177166!
        Me.Objects43.LineWeight = 1.0!
        Me.Objects43.Name = "Objects43"
        Me.Objects43.Top = 3.262599!
        Me.Objects43.Visible = False
        Me.Objects43.Width = 1.322834!
        Me.Objects43.X1 = 4.177166!
        Me.Objects43.X2 = 5.5!
        Me.Objects43.Y1 = 3.262599!
        Me.Objects43.Y2 = 3.262599!
        '
        'Objects44
        '
        Me.Objects44.Height = 0!
        Me.Objects44.Left = 4.177166!
        Me.Objects44.LineWeight = 1.0!
        Me.Objects44.Name = "Objects44"
        Me.Objects44.Top = 3.351969!
        Me.Objects44.Visible = False
        Me.Objects44.Width = 1.322834!
        Me.Objects44.X1 = 4.177166!
        Me.Objects44.X2 = 5.5!
        Me.Objects44.Y1 = 3.351969!
        Me.Objects44.Y2 = 3.351969!
        '
        'Objects45
        '
        Me.Objects45.Height = 0!
        Me.Objects45.Left = 4.177166!
        Me.Objects45.LineWeight = 1.0!
        Me.Objects45.Name = "Objects45"
        Me.Objects45.Top = 3.459449!
        Me.Objects45.Visible = False
        Me.Objects45.Width = 1.322834!
        Me.Objects45.X1 = 4.177166!
        Me.Objects45.X2 = 5.5!
        Me.Objects45.Y1 = 3.459449!
        Me.Objects45.Y2 = 3.459449!
        '
        'Objects46
        '
        Me.Objects46.Height = 0!
        Me.Objects46.Left = 4.177166!
        Me.Objects46.LineWeight = 1.0!
        Me.Objects46.Name = "Objects46"
        Me.Objects46.Top = 3.625197!
        Me.Objects46.Visible = False
        Me.Objects46.Width = 1.322834!
        Me.Objects46.X1 = 4.177166!
        Me.Objects46.X2 = 5.5!
        Me.Objects46.Y1 = 3.625197!
        Me.Objects46.Y2 = 3.625197!
        '
        'Objects47
        '
        Me.Objects47.Height = 0!
        Me.Objects47.Left = 4.177166!
        Me.Objects47.LineWeight = 1.0!
        Me.Objects47.Name = "Objects47"
        Me.Objects47.Top = 3.729134!
        Me.Objects47.Visible = False
        Me.Objects47.Width = 1.322834!
        Me.Objects47.X1 = 4.177166!
        Me.Objects47.X2 = 5.5!
        Me.Objects47.Y1 = 3.729134!
        Me.Objects47.Y2 = 3.729134!
        '
        'Objects48
        '
        Me.Objects48.Height = 0!
        Me.Objects48.Left = 4.177166!
        Me.Objects48.LineWeight = 1.0!
        Me.Objects48.Name = "Objects48"
        Me.Objects48.Top = 3.864567!
        Me.Objects48.Visible = False
        Me.Objects48.Width = 1.322834!
        Me.Objects48.X1 = 4.177166!
        Me.Objects48.X2 = 5.5!
        Me.Objects48.Y1 = 3.864567!
        Me.Objects48.Y2 = 3.864567!
        '
        'Objects49
        '
        Me.Objects49.Height = 0!
        Me.Objects49.Left = 4.177166!
        Me.Objects49.LineWeight = 1.0!
        Me.Objects49.Name = "Objects49"
        Me.Objects49.Top = 3.989764!
        Me.Objects49.Visible = False
        Me.Objects49.Width = 1.322834!
        Me.Objects49.X1 = 4.177166!
        Me.Objects49.X2 = 5.5!
        Me.Objects49.Y1 = 3.989764!
        Me.Objects49.Y2 = 3.989764!
        '
        'Objects50
        '
        Me.Objects50.Height = 0!
        Me.Objects50.Left = 4.177166!
        Me.Objects50.LineWeight = 1.0!
        Me.Objects50.Name = "Objects50"
        Me.Objects50.Top = 4.126378!
        Me.Objects50.Visible = False
        Me.Objects50.Width = 1.322834!
        Me.Objects50.X1 = 4.177166!
        Me.Objects50.X2 = 5.5!
        Me.Objects50.Y1 = 4.126378!
        Me.Objects50.Y2 = 4.126378!
        '
        'Objects51
        '
        Me.Objects51.Height = 0!
        Me.Objects51.Left = 4.177166!
        Me.Objects51.LineWeight = 1.0!
        Me.Objects51.Name = "Objects51"
        Me.Objects51.Top = 4.198032!
        Me.Objects51.Visible = False
        Me.Objects51.Width = 1.322834!
        Me.Objects51.X1 = 4.177166!
        Me.Objects51.X2 = 5.5!
        Me.Objects51.Y1 = 4.198032!
        Me.Objects51.Y2 = 4.198032!
        '
        'Objects52
        '
        Me.Objects52.Height = 0!
        Me.Objects52.Left = 5.718898!
        Me.Objects52.LineWeight = 1.0!
        Me.Objects52.Name = "Objects52"
        Me.Objects52.Top = 3.136615!
        Me.Objects52.Visible = False
        Me.Objects52.Width = 1.322834!
        Me.Objects52.X1 = 5.718898!
        Me.Objects52.X2 = 7.041732!
        Me.Objects52.Y1 = 3.136615!
        Me.Objects52.Y2 = 3.136615!
        '
        'Objects53
        '
        Me.Objects53.Height = 0!
        Me.Objects53.Left = 5.718898!
        Me.Objects53.LineWeight = 1.0!
        Me.Objects53.Name = "Objects53"
        Me.Objects53.Top = 3.262599!
        Me.Objects53.Visible = False
        Me.Objects53.Width = 1.322834!
        Me.Objects53.X1 = 5.718898!
        Me.Objects53.X2 = 7.041732!
        Me.Objects53.Y1 = 3.262599!
        Me.Objects53.Y2 = 3.262599!
        '
        'Objects54
        '
        Me.Objects54.Height = 0!
        Me.Objects54.Left = 5.718898!
        Me.Objects54.LineWeight = 1.0!
        Me.Objects54.Name = "Objects54"
        Me.Objects54.Top = 3.351969!
        Me.Objects54.Visible = False
        Me.Objects54.Width = 1.322834!
        Me.Objects54.X1 = 5.718898!
        Me.Objects54.X2 = 7.041732!
        Me.Objects54.Y1 = 3.351969!
        Me.Objects54.Y2 = 3.351969!
        '
        'Objects55
        '
        Me.Objects55.Height = 0!
        Me.Objects55.Left = 5.718898!
        Me.Objects55.LineWeight = 1.0!
        Me.Objects55.Name = "Objects55"
        Me.Objects55.Top = 3.459449!
        Me.Objects55.Visible = False
        Me.Objects55.Width = 1.322834!
        Me.Objects55.X1 = 5.718898!
        Me.Objects55.X2 = 7.041732!
        Me.Objects55.Y1 = 3.459449!
        Me.Objects55.Y2 = 3.459449!
        '
        'Objects56
        '
        Me.Objects56.Height = 0!
        Me.Objects56.Left = 5.718898!
        Me.Objects56.LineWeight = 1.0!
        Me.Objects56.Name = "Objects56"
        Me.Objects56.Top = 3.625197!
        Me.Objects56.Visible = False
        Me.Objects56.Width = 1.322834!
        Me.Objects56.X1 = 5.718898!
        Me.Objects56.X2 = 7.041732!
        Me.Objects56.Y1 = 3.625197!
        Me.Objects56.Y2 = 3.625197!
        '
        'Objects57
        '
        Me.Objects57.Height = 0!
        Me.Objects57.Left = 5.718898!
        Me.Objects57.LineWeight = 1.0!
        Me.Objects57.Name = "Objects57"
        Me.Objects57.Top = 3.729134!
        Me.Objects57.Visible = False
        Me.Objects57.Width = 1.322834!
        Me.Objects57.X1 = 5.718898!
        Me.Objects57.X2 = 7.041732!
        Me.Objects57.Y1 = 3.729134!
        Me.Objects57.Y2 = 3.729134!
        '
        'Objects58
        '
        Me.Objects58.Height = 0!
        Me.Objects58.Left = 5.718898!
        Me.Objects58.LineWeight = 1.0!
        Me.Objects58.Name = "Objects58"
        Me.Objects58.Top = 3.864567!
        Me.Objects58.Visible = False
        Me.Objects58.Width = 1.322834!
        Me.Objects58.X1 = 5.718898!
        Me.Objects58.X2 = 7.041732!
        Me.Objects58.Y1 = 3.864567!
        Me.Objects58.Y2 = 3.864567!
        '
        'Objects59
        '
        Me.Objects59.Height = 0!
        Me.Objects59.Left = 5.718898!
        Me.Objects59.LineWeight = 1.0!
        Me.Objects59.Name = "Objects59"
        Me.Objects59.Top = 3.989764!
        Me.Objects59.Visible = False
        Me.Objects59.Width = 1.322834!
        Me.Objects59.X1 = 5.718898!
        Me.Objects59.X2 = 7.041732!
        Me.Objects59.Y1 = 3.989764!
        Me.Objects59.Y2 = 3.989764!
        '
        'Objects60
        '
        Me.Objects60.Height = 0!
        Me.Objects60.Left = 5.718898!
        Me.Objects60.LineWeight = 1.0!
        Me.Objects60.Name = "Objects60"
        Me.Objects60.Top = 4.126378!
        Me.Objects60.Visible = False
        Me.Objects60.Width = 1.322834!
        Me.Objects60.X1 = 5.718898!
        Me.Objects60.X2 = 7.041732!
        Me.Objects60.Y1 = 4.126378!
        Me.Objects60.Y2 = 4.126378!
        '
        'Objects61
        '
        Me.Objects61.Height = 0!
        Me.Objects61.Left = 5.718898!
        Me.Objects61.LineWeight = 1.0!
        Me.Objects61.Name = "Objects61"
        Me.Objects61.Top = 4.198032!
        Me.Objects61.Visible = False
        Me.Objects61.Width = 1.322834!
        Me.Objects61.X1 = 5.718898!
        Me.Objects61.X2 = 7.041732!
        Me.Objects61.Y1 = 4.198032!
        Me.Objects61.Y2 = 4.198032!
        '
        'Objects10
        '
        Me.Objects10.Height = 0.468898!
        Me.Objects10.Left = 0.07283465!
        Me.Objects10.Name = "Objects10"
        Me.Objects10.RoundingRadius = 9.999999!
        Me.Objects10.Top = 3.46063!
        Me.Objects10.Visible = False
        Me.Objects10.Width = 0.8019686!
        '
        'Objects11
        '
        Me.Objects11.Height = 0.468898!
        Me.Objects11.Left = 0.2708662!
        Me.Objects11.Name = "Objects11"
        Me.Objects11.RoundingRadius = 9.999999!
        Me.Objects11.Top = 3.606693!
        Me.Objects11.Visible = False
        Me.Objects11.Width = 0.8019687!
        '
        'Objects12
        '
        Me.Objects12.Height = 0.468898!
        Me.Objects12.Left = 0.3854331!
        Me.Objects12.Name = "Objects12"
        Me.Objects12.RoundingRadius = 9.999999!
        Me.Objects12.Top = 3.729134!
        Me.Objects12.Visible = False
        Me.Objects12.Width = 0.8019687!
        '
        'Objects13
        '
        Me.Objects13.Height = 0.468898!
        Me.Objects13.Left = 0.5102363!
        Me.Objects13.Name = "Objects13"
        Me.Objects13.RoundingRadius = 9.999999!
        Me.Objects13.Top = 3.864567!
        Me.Objects13.Visible = False
        Me.Objects13.Width = 0.8019687!
        '
        'Objects14
        '
        Me.Objects14.Height = 0.468898!
        Me.Objects14.Left = 0.6244095!
        Me.Objects14.Name = "Objects14"
        Me.Objects14.RoundingRadius = 9.999999!
        Me.Objects14.Top = 3.989764!
        Me.Objects14.Visible = False
        Me.Objects14.Width = 0.8019687!
        '
        'Objects15
        '
        Me.Objects15.Height = 0.468898!
        Me.Objects15.Left = 1.274803!
        Me.Objects15.Name = "Objects15"
        Me.Objects15.RoundingRadius = 9.999999!
        Me.Objects15.Top = 3.356693!
        Me.Objects15.Visible = False
        Me.Objects15.Width = 0.8019687!
        '
        'Objects16
        '
        Me.Objects16.Height = 0.468898!
        Me.Objects16.Left = 1.472835!
        Me.Objects16.Name = "Objects16"
        Me.Objects16.RoundingRadius = 9.999999!
        Me.Objects16.Top = 3.502756!
        Me.Objects16.Visible = False
        Me.Objects16.Width = 0.8019687!
        '
        'Objects17
        '
        Me.Objects17.Height = 0.468898!
        Me.Objects17.Left = 1.587402!
        Me.Objects17.Name = "Objects17"
        Me.Objects17.RoundingRadius = 9.999999!
        Me.Objects17.Top = 3.625197!
        Me.Objects17.Visible = False
        Me.Objects17.Width = 0.8019687!
        '
        'Objects18
        '
        Me.Objects18.Height = 0.468898!
        Me.Objects18.Left = 1.712205!
        Me.Objects18.Name = "Objects18"
        Me.Objects18.RoundingRadius = 9.999999!
        Me.Objects18.Top = 3.76063!
        Me.Objects18.Visible = False
        Me.Objects18.Width = 0.8019687!
        '
        'Objects19
        '
        Me.Objects19.Height = 0.468898!
        Me.Objects19.Left = 1.826378!
        Me.Objects19.Name = "Objects19"
        Me.Objects19.RoundingRadius = 9.999999!
        Me.Objects19.Top = 3.885826!
        Me.Objects19.Visible = False
        Me.Objects19.Width = 0.8019687!
        '
        'Objects20
        '
        Me.Objects20.Height = 0.468898!
        Me.Objects20.Left = 1.826378!
        Me.Objects20.Name = "Objects20"
        Me.Objects20.RoundingRadius = 9.999999!
        Me.Objects20.Top = 4.333465!
        Me.Objects20.Visible = False
        Me.Objects20.Width = 0.8019687!
        '
        'Objects21
        '
        Me.Objects21.Height = 0.468898!
        Me.Objects21.Left = 1.931103!
        Me.Objects21.Name = "Objects21"
        Me.Objects21.RoundingRadius = 9.999999!
        Me.Objects21.Top = 4.426378!
        Me.Objects21.Visible = False
        Me.Objects21.Width = 0.8019688!
        '
        'Objects22
        '
        Me.Objects22.CanGrow = False
        Me.Objects22.CanShrink = True
        Me.Objects22.Height = 0.1968504!
        Me.Objects22.Left = 8.495276!
        Me.Objects22.Name = "Objects22"
        Me.Objects22.Text = "Label"
        Me.Objects22.Top = 0.1074803!
        Me.Objects22.Visible = False
        Me.Objects22.Width = 1.306693!
        '
        'Objects23
        '
        Me.Objects23.CanGrow = False
        Me.Objects23.CanShrink = True
        Me.Objects23.Height = 0.1968504!
        Me.Objects23.Left = 8.495276!
        Me.Objects23.Name = "Objects23"
        Me.Objects23.Text = "Label"
        Me.Objects23.Top = 0.3791339!
        Me.Objects23.Visible = False
        Me.Objects23.Width = 1.306693!
        '
        'Objects24
        '
        Me.Objects24.CanGrow = False
        Me.Objects24.CanShrink = True
        Me.Objects24.Height = 0.1968504!
        Me.Objects24.Left = 8.495276!
        Me.Objects24.Name = "Objects24"
        Me.Objects24.Text = "Label"
        Me.Objects24.Top = 0.6291339!
        Me.Objects24.Visible = False
        Me.Objects24.Width = 1.306693!
        '
        'Objects25
        '
        Me.Objects25.CanGrow = False
        Me.Objects25.CanShrink = True
        Me.Objects25.Height = 0.1968504!
        Me.Objects25.Left = 8.495276!
        Me.Objects25.Name = "Objects25"
        Me.Objects25.Text = "Label"
        Me.Objects25.Top = 0.876378!
        Me.Objects25.Visible = False
        Me.Objects25.Width = 1.306693!
        '
        'Objects26
        '
        Me.Objects26.CanGrow = False
        Me.Objects26.CanShrink = True
        Me.Objects26.Height = 0.1968504!
        Me.Objects26.Left = 8.495276!
        Me.Objects26.Name = "Objects26"
        Me.Objects26.Text = "Label"
        Me.Objects26.Top = 1.135827!
        Me.Objects26.Visible = False
        Me.Objects26.Width = 1.306693!
        '
        'Objects27
        '
        Me.Objects27.CanGrow = False
        Me.Objects27.CanShrink = True
        Me.Objects27.Height = 0.1968504!
        Me.Objects27.Left = 8.495276!
        Me.Objects27.Name = "Objects27"
        Me.Objects27.Text = "Label"
        Me.Objects27.Top = 1.385039!
        Me.Objects27.Visible = False
        Me.Objects27.Width = 1.306693!
        '
        'Objects28
        '
        Me.Objects28.CanGrow = False
        Me.Objects28.CanShrink = True
        Me.Objects28.Height = 0.1968504!
        Me.Objects28.Left = 8.495276!
        Me.Objects28.Name = "Objects28"
        Me.Objects28.Text = "Label"
        Me.Objects28.Top = 1.656693!
        Me.Objects28.Visible = False
        Me.Objects28.Width = 1.306693!
        '
        'Objects29
        '
        Me.Objects29.CanGrow = False
        Me.Objects29.CanShrink = True
        Me.Objects29.Height = 0.1968504!
        Me.Objects29.Left = 8.495276!
        Me.Objects29.Name = "Objects29"
        Me.Objects29.Text = "Label"
        Me.Objects29.Top = 1.906693!
        Me.Objects29.Visible = False
        Me.Objects29.Width = 1.306693!
        '
        'Objects30
        '
        Me.Objects30.CanGrow = False
        Me.Objects30.CanShrink = True
        Me.Objects30.Height = 0.1968504!
        Me.Objects30.Left = 8.495276!
        Me.Objects30.Name = "Objects30"
        Me.Objects30.Text = "Label"
        Me.Objects30.Top = 2.153937!
        Me.Objects30.Visible = False
        Me.Objects30.Width = 1.306693!
        '
        'Objects31
        '
        Me.Objects31.CanGrow = False
        Me.Objects31.CanShrink = True
        Me.Objects31.Height = 0.1968504!
        Me.Objects31.Left = 8.495276!
        Me.Objects31.Name = "Objects31"
        Me.Objects31.Text = "Label"
        Me.Objects31.Top = 2.413386!
        Me.Objects31.Visible = False
        Me.Objects31.Width = 1.306693!
        '
        'Objects32
        '
        Me.Objects32.CanGrow = False
        Me.Objects32.CanShrink = True
        Me.Objects32.Height = 0.1968504!
        Me.Objects32.Left = 9.968899!
        Me.Objects32.Name = "Objects32"
        Me.Objects32.Text = "Label"
        Me.Objects32.Top = 0.1035433!
        Me.Objects32.Visible = False
        Me.Objects32.Width = 1.306693!
        '
        'Objects33
        '
        Me.Objects33.CanGrow = False
        Me.Objects33.CanShrink = True
        Me.Objects33.Height = 0.1968504!
        Me.Objects33.Left = 9.968899!
        Me.Objects33.Name = "Objects33"
        Me.Objects33.Text = "Label"
        Me.Objects33.Top = 0.3751969!
        Me.Objects33.Visible = False
        Me.Objects33.Width = 1.306693!
        '
        'Objects34
        '
        Me.Objects34.CanGrow = False
        Me.Objects34.CanShrink = True
        Me.Objects34.Height = 0.1968504!
        Me.Objects34.Left = 9.968899!
        Me.Objects34.Name = "Objects34"
        Me.Objects34.Text = "Label"
        Me.Objects34.Top = 0.6251968!
        Me.Objects34.Visible = False
        Me.Objects34.Width = 1.306693!
        '
        'Objects35
        '
        Me.Objects35.CanGrow = False
        Me.Objects35.CanShrink = True
        Me.Objects35.Height = 0.1968504!
        Me.Objects35.Left = 9.968899!
        Me.Objects35.Name = "Objects35"
        Me.Objects35.Text = "Label"
        Me.Objects35.Top = 0.8724407!
        Me.Objects35.Visible = False
        Me.Objects35.Width = 1.306693!
        '
        'Objects36
        '
        Me.Objects36.CanGrow = False
        Me.Objects36.CanShrink = True
        Me.Objects36.Height = 0.1968504!
        Me.Objects36.Left = 9.968899!
        Me.Objects36.Name = "Objects36"
        Me.Objects36.Text = "Label"
        Me.Objects36.Top = 1.13189!
        Me.Objects36.Visible = False
        Me.Objects36.Width = 1.306693!
        '
        'Objects37
        '
        Me.Objects37.CanGrow = False
        Me.Objects37.CanShrink = True
        Me.Objects37.Height = 0.1968504!
        Me.Objects37.Left = 9.968899!
        Me.Objects37.Name = "Objects37"
        Me.Objects37.Text = "Label"
        Me.Objects37.Top = 1.381103!
        Me.Objects37.Visible = False
        Me.Objects37.Width = 1.306693!
        '
        'Objects38
        '
        Me.Objects38.CanGrow = False
        Me.Objects38.CanShrink = True
        Me.Objects38.Height = 0.1968504!
        Me.Objects38.Left = 9.968899!
        Me.Objects38.Name = "Objects38"
        Me.Objects38.Text = "Label"
        Me.Objects38.Top = 1.652756!
        Me.Objects38.Visible = False
        Me.Objects38.Width = 1.306693!
        '
        'Objects39
        '
        Me.Objects39.CanGrow = False
        Me.Objects39.CanShrink = True
        Me.Objects39.Height = 0.1968504!
        Me.Objects39.Left = 9.968899!
        Me.Objects39.Name = "Objects39"
        Me.Objects39.Text = "Label"
        Me.Objects39.Top = 1.902756!
        Me.Objects39.Visible = False
        Me.Objects39.Width = 1.306693!
        '
        'Objects40
        '
        Me.Objects40.CanGrow = False
        Me.Objects40.CanShrink = True
        Me.Objects40.Height = 0.1968504!
        Me.Objects40.Left = 9.968899!
        Me.Objects40.Name = "Objects40"
        Me.Objects40.Text = "Label"
        Me.Objects40.Top = 2.15!
        Me.Objects40.Visible = False
        Me.Objects40.Width = 1.306693!
        '
        'Objects41
        '
        Me.Objects41.CanGrow = False
        Me.Objects41.CanShrink = True
        Me.Objects41.Height = 0.1968504!
        Me.Objects41.Left = 9.968899!
        Me.Objects41.Name = "Objects41"
        Me.Objects41.Text = "Label"
        Me.Objects41.Top = 2.409449!
        Me.Objects41.Visible = False
        Me.Objects41.Width = 1.306693!
        '
        'SubFloating
        '
        Me.SubFloating.CloseBorder = False
        Me.SubFloating.Height = 0.1771654!
        Me.SubFloating.Left = 7.323229!
        Me.SubFloating.Name = "SubFloating"
        Me.SubFloating.Report = Nothing
        Me.SubFloating.ReportName = "SubReportFloating"
        Me.SubFloating.Top = 2.959449!
        Me.SubFloating.Visible = False
        Me.SubFloating.Width = 1.427165!
        '
        'SubSection_Personal
        '
        Me.SubSection_Personal.CloseBorder = False
        Me.SubSection_Personal.Height = 0.1770833!
        Me.SubSection_Personal.Left = 7.323229!
        Me.SubSection_Personal.Name = "SubSection_Personal"
        Me.SubSection_Personal.Report = Nothing
        Me.SubSection_Personal.ReportName = "SubSection_Personal"
        Me.SubSection_Personal.Top = 3.206693!
        Me.SubSection_Personal.Visible = False
        Me.SubSection_Personal.Width = 1.427165!
        '
        'SubSection_Status
        '
        Me.SubSection_Status.CloseBorder = False
        Me.SubSection_Status.Height = 0.1770833!
        Me.SubSection_Status.Left = 7.323229!
        Me.SubSection_Status.Name = "SubSection_Status"
        Me.SubSection_Status.Report = Nothing
        Me.SubSection_Status.ReportName = "SubSection_Status"
        Me.SubSection_Status.Top = 3.448032!
        Me.SubSection_Status.Visible = False
        Me.SubSection_Status.Width = 1.427165!
        '
        'SubSection_In_Group
        '
        Me.SubSection_In_Group.CloseBorder = False
        Me.SubSection_In_Group.Height = 0.1770833!
        Me.SubSection_In_Group.Left = 7.323229!
        Me.SubSection_In_Group.Name = "SubSection_In_Group"
        Me.SubSection_In_Group.Report = Nothing
        Me.SubSection_In_Group.ReportName = "SubSection_In_Group"
        Me.SubSection_In_Group.Top = 3.687402!
        Me.SubSection_In_Group.Visible = False
        Me.SubSection_In_Group.Width = 1.427165!
        '
        'SubSection_Ministry
        '
        Me.SubSection_Ministry.CloseBorder = False
        Me.SubSection_Ministry.Height = 0.1770833!
        Me.SubSection_Ministry.Left = 7.323229!
        Me.SubSection_Ministry.Name = "SubSection_Ministry"
        Me.SubSection_Ministry.Report = Nothing
        Me.SubSection_Ministry.ReportName = "SubSection_Ministry"
        Me.SubSection_Ministry.Top = 3.949213!
        Me.SubSection_Ministry.Visible = False
        Me.SubSection_Ministry.Width = 1.427165!
        '
        'SubSection_Relationship
        '
        Me.SubSection_Relationship.CloseBorder = False
        Me.SubSection_Relationship.Height = 0.1770833!
        Me.SubSection_Relationship.Left = 7.323229!
        Me.SubSection_Relationship.Name = "SubSection_Relationship"
        Me.SubSection_Relationship.Report = Nothing
        Me.SubSection_Relationship.ReportName = "SubSection_Relationship"
        Me.SubSection_Relationship.Top = 4.458662!
        Me.SubSection_Relationship.Visible = False
        Me.SubSection_Relationship.Width = 1.427165!
        '
        'SubSection_Medical
        '
        Me.SubSection_Medical.CloseBorder = False
        Me.SubSection_Medical.Height = 0.1770833!
        Me.SubSection_Medical.Left = 7.323229!
        Me.SubSection_Medical.Name = "SubSection_Medical"
        Me.SubSection_Medical.Report = Nothing
        Me.SubSection_Medical.ReportName = "SubSection_Medical"
        Me.SubSection_Medical.Top = 4.177559!
        Me.SubSection_Medical.Visible = False
        Me.SubSection_Medical.Width = 1.427165!
        '
        'SubSection_In_Date
        '
        Me.SubSection_In_Date.CloseBorder = False
        Me.SubSection_In_Date.Height = 0.1770833!
        Me.SubSection_In_Date.Left = 8.804725!
        Me.SubSection_In_Date.Name = "SubSection_In_Date"
        Me.SubSection_In_Date.Report = Nothing
        Me.SubSection_In_Date.ReportName = "SubSection_In_Date"
        Me.SubSection_In_Date.Top = 2.959449!
        Me.SubSection_In_Date.Visible = False
        Me.SubSection_In_Date.Width = 1.427165!
        '
        'SubSection_Flexi
        '
        Me.SubSection_Flexi.CloseBorder = False
        Me.SubSection_Flexi.Height = 0.1770833!
        Me.SubSection_Flexi.Left = 8.885434!
        Me.SubSection_Flexi.Name = "SubSection_Flexi"
        Me.SubSection_Flexi.Report = Nothing
        Me.SubSection_Flexi.ReportName = "SubSection_Flexi"
        Me.SubSection_Flexi.Top = 3.206693!
        Me.SubSection_Flexi.Visible = False
        Me.SubSection_Flexi.Width = 1.427165!
        '
        'SubSection_Sms
        '
        Me.SubSection_Sms.CloseBorder = False
        Me.SubSection_Sms.Height = 0.1770833!
        Me.SubSection_Sms.Left = 8.885434!
        Me.SubSection_Sms.Name = "SubSection_Sms"
        Me.SubSection_Sms.Report = Nothing
        Me.SubSection_Sms.ReportName = "SubSection_Sms"
        Me.SubSection_Sms.Top = 3.429528!
        Me.SubSection_Sms.Visible = False
        Me.SubSection_Sms.Width = 1.427165!
        '
        'SubSection_Email
        '
        Me.SubSection_Email.CloseBorder = False
        Me.SubSection_Email.Height = 0.1770833!
        Me.SubSection_Email.Left = 8.885434!
        Me.SubSection_Email.Name = "SubSection_Email"
        Me.SubSection_Email.Report = Nothing
        Me.SubSection_Email.ReportName = "SubSection_Email"
        Me.SubSection_Email.Top = 3.687402!
        Me.SubSection_Email.Visible = False
        Me.SubSection_Email.Width = 1.427165!
        '
        'SubSection_Family_Contacts
        '
        Me.SubSection_Family_Contacts.CloseBorder = False
        Me.SubSection_Family_Contacts.Height = 0.1770833!
        Me.SubSection_Family_Contacts.Left = 8.885434!
        Me.SubSection_Family_Contacts.Name = "SubSection_Family_Contacts"
        Me.SubSection_Family_Contacts.Report = Nothing
        Me.SubSection_Family_Contacts.ReportName = "SubSection_Family_Contacts"
        Me.SubSection_Family_Contacts.Top = 3.971654!
        Me.SubSection_Family_Contacts.Visible = False
        Me.SubSection_Family_Contacts.Width = 1.762992!
        '
        'SubSection_Family_Groups
        '
        Me.SubSection_Family_Groups.CloseBorder = False
        Me.SubSection_Family_Groups.Height = 0.1770833!
        Me.SubSection_Family_Groups.Left = 8.804725!
        Me.SubSection_Family_Groups.Name = "SubSection_Family_Groups"
        Me.SubSection_Family_Groups.Report = Nothing
        Me.SubSection_Family_Groups.ReportName = "SubSection_Family_Groups"
        Me.SubSection_Family_Groups.Top = 4.198032!
        Me.SubSection_Family_Groups.Visible = False
        Me.SubSection_Family_Groups.Width = 1.843702!
        '
        'SubSection_Family_Events
        '
        Me.SubSection_Family_Events.CloseBorder = False
        Me.SubSection_Family_Events.Height = 0.1770833!
        Me.SubSection_Family_Events.Left = 8.885434!
        Me.SubSection_Family_Events.Name = "SubSection_Family_Events"
        Me.SubSection_Family_Events.Report = Nothing
        Me.SubSection_Family_Events.ReportName = "SubSection_Family_Events"
        Me.SubSection_Family_Events.Top = 4.426378!
        Me.SubSection_Family_Events.Visible = False
        Me.SubSection_Family_Events.Width = 1.843702!
        '
        'SubSection_Family_Dates
        '
        Me.SubSection_Family_Dates.CloseBorder = False
        Me.SubSection_Family_Dates.Height = 0.1770833!
        Me.SubSection_Family_Dates.Left = 10.5937!
        Me.SubSection_Family_Dates.Name = "SubSection_Family_Dates"
        Me.SubSection_Family_Dates.Report = Nothing
        Me.SubSection_Family_Dates.ReportName = "SubSection_Family_Dates"
        Me.SubSection_Family_Dates.Top = 2.959449!
        Me.SubSection_Family_Dates.Visible = False
        Me.SubSection_Family_Dates.Width = 1.843702!
        '
        'SubSection_Family_Visitation
        '
        Me.SubSection_Family_Visitation.CloseBorder = False
        Me.SubSection_Family_Visitation.Height = 0.1770833!
        Me.SubSection_Family_Visitation.Left = 10.5937!
        Me.SubSection_Family_Visitation.Name = "SubSection_Family_Visitation"
        Me.SubSection_Family_Visitation.Report = Nothing
        Me.SubSection_Family_Visitation.ReportName = "SubSection_Family_Visitation"
        Me.SubSection_Family_Visitation.Top = 3.206693!
        Me.SubSection_Family_Visitation.Visible = False
        Me.SubSection_Family_Visitation.Width = 1.843702!
        '
        'SubSection_Family_Memo
        '
        Me.SubSection_Family_Memo.CloseBorder = False
        Me.SubSection_Family_Memo.Height = 0.1770833!
        Me.SubSection_Family_Memo.Left = 10.5937!
        Me.SubSection_Family_Memo.Name = "SubSection_Family_Memo"
        Me.SubSection_Family_Memo.Report = Nothing
        Me.SubSection_Family_Memo.ReportName = "SubSection_Family_Memo"
        Me.SubSection_Family_Memo.Top = 3.429528!
        Me.SubSection_Family_Memo.Visible = False
        Me.SubSection_Family_Memo.Width = 1.843702!
        '
        'SubSection_Family_Notes
        '
        Me.SubSection_Family_Notes.CloseBorder = False
        Me.SubSection_Family_Notes.Height = 0.1770833!
        Me.SubSection_Family_Notes.Left = 10.5937!
        Me.SubSection_Family_Notes.Name = "SubSection_Family_Notes"
        Me.SubSection_Family_Notes.Report = Nothing
        Me.SubSection_Family_Notes.ReportName = "SubSection_Family_Notes"
        Me.SubSection_Family_Notes.Top = 3.687402!
        Me.SubSection_Family_Notes.Visible = False
        Me.SubSection_Family_Notes.Width = 1.843702!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Line, Me.Page_Numbering, Me.Footer_Header10, Me.Footer_Header11, Me.Footer_Header12, Me.Footer_Header13, Me.Footer_Header14, Me.Footer_Header5, Me.Footer_Header6, Me.Footer_Header7, Me.Footer_Header8, Me.Footer_Header9, Me.Footer_Header20, Me.Footer_Header21, Me.Footer_Header22, Me.Footer_Header23, Me.Footer_Header24, Me.Footer_Header25, Me.Footer_Header26, Me.Footer_Header27, Me.Footer_Header28, Me.Footer_Header29, Me.Footer_Header15, Me.Footer_Header16, Me.Footer_Header17, Me.Footer_Header18, Me.Footer_Header19, Me.Footer_Header1, Me.Footer_Header2, Me.Footer_Header4, Me.Footer_Header3})
        Me.PageFooter1.Height = 2.302083!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Line
        '
        Me.Page_Line.Height = 0!
        Me.Page_Line.Left = 0!
        Me.Page_Line.LineWeight = 1.0!
        Me.Page_Line.Name = "Page_Line"
        Me.Page_Line.Top = 0!
        Me.Page_Line.Width = 7.885434!
        Me.Page_Line.X1 = 0.0!
        Me.Page_Line.X2 = 7.885434!
        Me.Page_Line.Y1 = 0.0!
        Me.Page_Line.Y2 = 0.0!
        '
        'Page_Numbering
        '
        Me.Page_Numbering.CanShrink = True
        Me.Page_Numbering.Height = 0.1563813!
        Me.Page_Numbering.Left = 0.1291339!
        Me.Page_Numbering.Name = "Page_Numbering"
        Me.Page_Numbering.Style = "font-size: 8.25pt"
        Me.Page_Numbering.Text = "Page_Number"
        Me.Page_Numbering.Top = 2.062205!
        Me.Page_Numbering.Visible = False
        Me.Page_Numbering.Width = 7.833071!
        '
        'Footer_Header10
        '
        Me.Footer_Header10.CanGrow = False
        Me.Footer_Header10.CanShrink = True
        Me.Footer_Header10.Height = 0.1968504!
        Me.Footer_Header10.Left = 6.43573!
        Me.Footer_Header10.Name = "Footer_Header10"
        Me.Footer_Header10.Text = "Label"
        Me.Footer_Header10.Top = 0.3958006!
        Me.Footer_Header10.Visible = False
        Me.Footer_Header10.Width = 1.306693!
        '
        'Footer_Header11
        '
        Me.Footer_Header11.CanGrow = False
        Me.Footer_Header11.CanShrink = True
        Me.Footer_Header11.Height = 0.1968504!
        Me.Footer_Header11.Left = 6.43573!
        Me.Footer_Header11.Name = "Footer_Header11"
        Me.Footer_Header11.Text = "Label"
        Me.Footer_Header11.Top = 0.6780841!
        Me.Footer_Header11.Visible = False
        Me.Footer_Header11.Width = 1.306693!
        '
        'Footer_Header12
        '
        Me.Footer_Header12.CanGrow = False
        Me.Footer_Header12.CanShrink = True
        Me.Footer_Header12.Height = 0.1968504!
        Me.Footer_Header12.Left = 6.43573!
        Me.Footer_Header12.Name = "Footer_Header12"
        Me.Footer_Header12.Text = "Label"
        Me.Footer_Header12.Top = 0.9375328!
        Me.Footer_Header12.Visible = False
        Me.Footer_Header12.Width = 1.306693!
        '
        'Footer_Header13
        '
        Me.Footer_Header13.CanGrow = False
        Me.Footer_Header13.CanShrink = True
        Me.Footer_Header13.Height = 0.1968504!
        Me.Footer_Header13.Left = 6.43573!
        Me.Footer_Header13.Name = "Footer_Header13"
        Me.Footer_Header13.Text = "Label"
        Me.Footer_Header13.Top = 1.207218!
        Me.Footer_Header13.Visible = False
        Me.Footer_Header13.Width = 1.306693!
        '
        'Footer_Header14
        '
        Me.Footer_Header14.CanGrow = False
        Me.Footer_Header14.CanShrink = True
        Me.Footer_Header14.Height = 0.1968504!
        Me.Footer_Header14.Left = 6.398033!
        Me.Footer_Header14.Name = "Footer_Header14"
        Me.Footer_Header14.Text = "Label"
        Me.Footer_Header14.Top = 1.509449!
        Me.Footer_Header14.Visible = False
        Me.Footer_Header14.Width = 1.306693!
        '
        'Footer_Header5
        '
        Me.Footer_Header5.Height = 0.468898!
        Me.Footer_Header5.Left = 0.1980314!
        Me.Footer_Header5.Name = "Footer_Header5"
        Me.Footer_Header5.RoundingRadius = 9.999999!
        Me.Footer_Header5.Top = 0.4362206!
        Me.Footer_Header5.Visible = False
        Me.Footer_Header5.Width = 0.8019687!
        '
        'Footer_Header6
        '
        Me.Footer_Header6.Height = 0.468898!
        Me.Footer_Header6.Left = 1.124803!
        Me.Footer_Header6.Name = "Footer_Header6"
        Me.Footer_Header6.RoundingRadius = 9.999999!
        Me.Footer_Header6.Top = 0.4673229!
        Me.Footer_Header6.Visible = False
        Me.Footer_Header6.Width = 0.8019687!
        '
        'Footer_Header7
        '
        Me.Footer_Header7.Height = 0.468898!
        Me.Footer_Header7.Left = 0.1980314!
        Me.Footer_Header7.Name = "Footer_Header7"
        Me.Footer_Header7.RoundingRadius = 9.999999!
        Me.Footer_Header7.Top = 1.040551!
        Me.Footer_Header7.Visible = False
        Me.Footer_Header7.Width = 0.8019687!
        '
        'Footer_Header8
        '
        Me.Footer_Header8.Height = 0.468898!
        Me.Footer_Header8.Left = 1.124803!
        Me.Footer_Header8.Name = "Footer_Header8"
        Me.Footer_Header8.RoundingRadius = 9.999999!
        Me.Footer_Header8.Top = 1.040551!
        Me.Footer_Header8.Visible = False
        Me.Footer_Header8.Width = 0.8019687!
        '
        'Footer_Header9
        '
        Me.Footer_Header9.Height = 0.468898!
        Me.Footer_Header9.Left = 2.045275!
        Me.Footer_Header9.Name = "Footer_Header9"
        Me.Footer_Header9.RoundingRadius = 9.999999!
        Me.Footer_Header9.Top = 1.040551!
        Me.Footer_Header9.Visible = False
        Me.Footer_Header9.Width = 0.8019687!
        '
        'Footer_Header20
        '
        Me.Footer_Header20.Height = 0.9066929!
        Me.Footer_Header20.Left = 3.145571!
        Me.Footer_Header20.LineWeight = 1.0!
        Me.Footer_Header20.Name = "Footer_Header20"
        Me.Footer_Header20.Top = 0.4489502!
        Me.Footer_Header20.Visible = False
        Me.Footer_Header20.Width = 9.536743E-07!
        Me.Footer_Header20.X1 = 3.145572!
        Me.Footer_Header20.X2 = 3.145571!
        Me.Footer_Header20.Y1 = 0.4489502!
        Me.Footer_Header20.Y2 = 1.355643!
        '
        'Footer_Header21
        '
        Me.Footer_Header21.Height = 0.9066929!
        Me.Footer_Header21.Left = 3.312498!
        Me.Footer_Header21.LineWeight = 1.0!
        Me.Footer_Header21.Name = "Footer_Header21"
        Me.Footer_Header21.Top = 0.4489502!
        Me.Footer_Header21.Visible = False
        Me.Footer_Header21.Width = 1.907349E-06!
        Me.Footer_Header21.X1 = 3.3125!
        Me.Footer_Header21.X2 = 3.312498!
        Me.Footer_Header21.Y1 = 0.4489502!
        Me.Footer_Header21.Y2 = 1.355643!
        '
        'Footer_Header22
        '
        Me.Footer_Header22.Height = 0.9066929!
        Me.Footer_Header22.Left = 3.437302!
        Me.Footer_Header22.LineWeight = 1.0!
        Me.Footer_Header22.Name = "Footer_Header22"
        Me.Footer_Header22.Top = 0.4489502!
        Me.Footer_Header22.Visible = False
        Me.Footer_Header22.Width = 0!
        Me.Footer_Header22.X1 = 3.437302!
        Me.Footer_Header22.X2 = 3.437302!
        Me.Footer_Header22.Y1 = 0.4489502!
        Me.Footer_Header22.Y2 = 1.355643!
        '
        'Footer_Header23
        '
        Me.Footer_Header23.Height = 0.9066929!
        Me.Footer_Header23.Left = 3.541634!
        Me.Footer_Header23.LineWeight = 1.0!
        Me.Footer_Header23.Name = "Footer_Header23"
        Me.Footer_Header23.Top = 0.4489502!
        Me.Footer_Header23.Visible = False
        Me.Footer_Header23.Width = 0!
        Me.Footer_Header23.X1 = 3.541634!
        Me.Footer_Header23.X2 = 3.541634!
        Me.Footer_Header23.Y1 = 0.4489502!
        Me.Footer_Header23.Y2 = 1.355643!
        '
        'Footer_Header24
        '
        Me.Footer_Header24.Height = 0.9066929!
        Me.Footer_Header24.Left = 3.687302!
        Me.Footer_Header24.LineWeight = 1.0!
        Me.Footer_Header24.Name = "Footer_Header24"
        Me.Footer_Header24.Top = 0.4489502!
        Me.Footer_Header24.Visible = False
        Me.Footer_Header24.Width = 0!
        Me.Footer_Header24.X1 = 3.687302!
        Me.Footer_Header24.X2 = 3.687302!
        Me.Footer_Header24.Y1 = 0.4489502!
        Me.Footer_Header24.Y2 = 1.355643!
        '
        'Footer_Header25
        '
        Me.Footer_Header25.Height = 0.9066929!
        Me.Footer_Header25.Left = 3.801869!
        Me.Footer_Header25.LineWeight = 1.0!
        Me.Footer_Header25.Name = "Footer_Header25"
        Me.Footer_Header25.Top = 0.4489502!
        Me.Footer_Header25.Visible = False
        Me.Footer_Header25.Width = 1.192093E-06!
        Me.Footer_Header25.X1 = 3.80187!
        Me.Footer_Header25.X2 = 3.801869!
        Me.Footer_Header25.Y1 = 0.4489502!
        Me.Footer_Header25.Y2 = 1.355643!
        '
        'Footer_Header26
        '
        Me.Footer_Header26.Height = 0.9066929!
        Me.Footer_Header26.Left = 3.968798!
        Me.Footer_Header26.LineWeight = 1.0!
        Me.Footer_Header26.Name = "Footer_Header26"
        Me.Footer_Header26.Top = 0.4489502!
        Me.Footer_Header26.Visible = False
        Me.Footer_Header26.Width = 1.192093E-06!
        Me.Footer_Header26.X1 = 3.968799!
        Me.Footer_Header26.X2 = 3.968798!
        Me.Footer_Header26.Y1 = 0.4489502!
        Me.Footer_Header26.Y2 = 1.355643!
        '
        'Footer_Header27
        '
        Me.Footer_Header27.Height = 0.9066929!
        Me.Footer_Header27.Left = 4.093602!
        Me.Footer_Header27.LineWeight = 1.0!
        Me.Footer_Header27.Name = "Footer_Header27"
        Me.Footer_Header27.Top = 0.4489502!
        Me.Footer_Header27.Visible = False
        Me.Footer_Header27.Width = 0!
        Me.Footer_Header27.X1 = 4.093602!
        Me.Footer_Header27.X2 = 4.093602!
        Me.Footer_Header27.Y1 = 0.4489502!
        Me.Footer_Header27.Y2 = 1.355643!
        '
        'Footer_Header28
        '
        Me.Footer_Header28.Height = 0.9066929!
        Me.Footer_Header28.Left = 4.229034!
        Me.Footer_Header28.LineWeight = 1.0!
        Me.Footer_Header28.Name = "Footer_Header28"
        Me.Footer_Header28.Top = 0.4489502!
        Me.Footer_Header28.Visible = False
        Me.Footer_Header28.Width = 9.536743E-07!
        Me.Footer_Header28.X1 = 4.229035!
        Me.Footer_Header28.X2 = 4.229034!
        Me.Footer_Header28.Y1 = 0.4489502!
        Me.Footer_Header28.Y2 = 1.355643!
        '
        'Footer_Header29
        '
        Me.Footer_Header29.Height = 0.9066929!
        Me.Footer_Header29.Left = 4.387698!
        Me.Footer_Header29.LineWeight = 1.0!
        Me.Footer_Header29.Name = "Footer_Header29"
        Me.Footer_Header29.Top = 0.4489502!
        Me.Footer_Header29.Visible = False
        Me.Footer_Header29.Width = 0!
        Me.Footer_Header29.X1 = 4.387698!
        Me.Footer_Header29.X2 = 4.387698!
        Me.Footer_Header29.Y1 = 0.4489502!
        Me.Footer_Header29.Y2 = 1.355643!
        '
        'Footer_Header15
        '
        Me.Footer_Header15.Height = 0!
        Me.Footer_Header15.Left = 4.781103!
        Me.Footer_Header15.LineWeight = 1.0!
        Me.Footer_Header15.Name = "Footer_Header15"
        Me.Footer_Header15.Top = 0.5204725!
        Me.Footer_Header15.Visible = False
        Me.Footer_Header15.Width = 1.322834!
        Me.Footer_Header15.X1 = 4.781103!
        Me.Footer_Header15.X2 = 6.103937!
        Me.Footer_Header15.Y1 = 0.5204725!
        Me.Footer_Header15.Y2 = 0.5204725!
        '
        'Footer_Header16
        '
        Me.Footer_Header16.Height = 0!
        Me.Footer_Header16.Left = 4.731891!
        Me.Footer_Header16.LineWeight = 1.0!
        Me.Footer_Header16.Name = "Footer_Header16"
        Me.Footer_Header16.Top = 0.5925198!
        Me.Footer_Header16.Visible = False
        Me.Footer_Header16.Width = 1.322834!
        Me.Footer_Header16.X1 = 4.731891!
        Me.Footer_Header16.X2 = 6.054725!
        Me.Footer_Header16.Y1 = 0.5925198!
        Me.Footer_Header16.Y2 = 0.5925198!
        '
        'Footer_Header17
        '
        Me.Footer_Header17.Height = 0!
        Me.Footer_Header17.Left = 4.731792!
        Me.Footer_Header17.LineWeight = 1.0!
        Me.Footer_Header17.Name = "Footer_Header17"
        Me.Footer_Header17.Top = 0.6643042!
        Me.Footer_Header17.Visible = False
        Me.Footer_Header17.Width = 1.322834!
        Me.Footer_Header17.X1 = 4.731792!
        Me.Footer_Header17.X2 = 6.054626!
        Me.Footer_Header17.Y1 = 0.6643042!
        Me.Footer_Header17.Y2 = 0.6643042!
        '
        'Footer_Header18
        '
        Me.Footer_Header18.Height = 0!
        Me.Footer_Header18.Left = 4.731792!
        Me.Footer_Header18.LineWeight = 1.0!
        Me.Footer_Header18.Name = "Footer_Header18"
        Me.Footer_Header18.Top = 0.7717841!
        Me.Footer_Header18.Visible = False
        Me.Footer_Header18.Width = 1.322834!
        Me.Footer_Header18.X1 = 4.731792!
        Me.Footer_Header18.X2 = 6.054626!
        Me.Footer_Header18.Y1 = 0.7717841!
        Me.Footer_Header18.Y2 = 0.7717841!
        '
        'Footer_Header19
        '
        Me.Footer_Header19.Height = 0!
        Me.Footer_Header19.Left = 4.731792!
        Me.Footer_Header19.LineWeight = 1.0!
        Me.Footer_Header19.Name = "Footer_Header19"
        Me.Footer_Header19.Top = 0.9375328!
        Me.Footer_Header19.Visible = False
        Me.Footer_Header19.Width = 1.322834!
        Me.Footer_Header19.X1 = 4.731792!
        Me.Footer_Header19.X2 = 6.054626!
        Me.Footer_Header19.Y1 = 0.9375328!
        Me.Footer_Header19.Y2 = 0.9375328!
        '
        'Footer_Header1
        '
        Me.Footer_Header1.Height = 0.1968504!
        Me.Footer_Header1.Left = 8.586122!
        Me.Footer_Header1.Name = "Footer_Header1"
        Me.Footer_Header1.Text = "church Name"
        Me.Footer_Header1.Top = 0.4674542!
        Me.Footer_Header1.Visible = False
        Me.Footer_Header1.Width = 1.306693!
        '
        'Footer_Header2
        '
        Me.Footer_Header2.Height = 0.1968504!
        Me.Footer_Header2.Left = 8.586122!
        Me.Footer_Header2.Name = "Footer_Header2"
        Me.Footer_Header2.Text = "Vision"
        Me.Footer_Header2.Top = 0.771785!
        Me.Footer_Header2.Visible = False
        Me.Footer_Header2.Width = 1.306693!
        '
        'Footer_Header4
        '
        Me.Footer_Header4.Height = 0.1968504!
        Me.Footer_Header4.Left = 8.586122!
        Me.Footer_Header4.Name = "Footer_Header4"
        Me.Footer_Header4.Text = "Title"
        Me.Footer_Header4.Top = 1.112336!
        Me.Footer_Header4.Visible = False
        Me.Footer_Header4.Width = 1.306693!
        '
        'Footer_Header3
        '
        Me.Footer_Header3.Height = 0.8541667!
        Me.Footer_Header3.HyperLink = Nothing
        Me.Footer_Header3.ImageData = Nothing
        Me.Footer_Header3.Left = 10.23188!
        Me.Footer_Header3.Name = "Footer_Header3"
        Me.Footer_Header3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Footer_Header3.Top = 0.4570867!
        Me.Footer_Header3.Visible = False
        Me.Footer_Header3.Width = 1.25!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Header10, Me.Header11, Me.Header12, Me.Header13, Me.Header14, Me.Header5, Me.Header6, Me.Header7, Me.Header8, Me.Header9, Me.Header20, Me.Header21, Me.Header22, Me.Header23, Me.Header24, Me.Header25, Me.Header26, Me.Header27, Me.Header28, Me.Header29, Me.Header15, Me.Header16, Me.Header17, Me.Header18, Me.Header19, Me.Header1, Me.Header2, Me.Header4, Me.Header3})
        Me.ReportHeader1.Height = 1.719013!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Header10
        '
        Me.Header10.CanGrow = False
        Me.Header10.CanShrink = True
        Me.Header10.Height = 0.1968504!
        Me.Header10.Left = 6.383761!
        Me.Header10.Name = "Header10"
        Me.Header10.Text = "Label"
        Me.Header10.Top = 0.0347769!
        Me.Header10.Visible = False
        Me.Header10.Width = 1.306693!
        '
        'Header11
        '
        Me.Header11.CanGrow = False
        Me.Header11.CanShrink = True
        Me.Header11.Height = 0.1968504!
        Me.Header11.Left = 6.383761!
        Me.Header11.Name = "Header11"
        Me.Header11.Text = "Label"
        Me.Header11.Top = 0.3170604!
        Me.Header11.Visible = False
        Me.Header11.Width = 1.306693!
        '
        'Header12
        '
        Me.Header12.CanGrow = False
        Me.Header12.CanShrink = True
        Me.Header12.Height = 0.1968504!
        Me.Header12.Left = 6.383761!
        Me.Header12.Name = "Header12"
        Me.Header12.Text = "Label"
        Me.Header12.Top = 0.5765091!
        Me.Header12.Visible = False
        Me.Header12.Width = 1.306693!
        '
        'Header13
        '
        Me.Header13.CanGrow = False
        Me.Header13.CanShrink = True
        Me.Header13.Height = 0.1968504!
        Me.Header13.Left = 6.383761!
        Me.Header13.Name = "Header13"
        Me.Header13.Text = "Label"
        Me.Header13.Top = 0.8461943!
        Me.Header13.Visible = False
        Me.Header13.Width = 1.306693!
        '
        'Header14
        '
        Me.Header14.CanGrow = False
        Me.Header14.CanShrink = True
        Me.Header14.Height = 0.1968504!
        Me.Header14.Left = 6.346064!
        Me.Header14.Name = "Header14"
        Me.Header14.Text = "Label"
        Me.Header14.Top = 1.148425!
        Me.Header14.Visible = False
        Me.Header14.Width = 1.306693!
        '
        'Header5
        '
        Me.Header5.Height = 0.468898!
        Me.Header5.Left = 0.146063!
        Me.Header5.Name = "Header5"
        Me.Header5.RoundingRadius = 9.999999!
        Me.Header5.Top = 0.07519685!
        Me.Header5.Visible = False
        Me.Header5.Width = 0.8019687!
        '
        'Header6
        '
        Me.Header6.Height = 0.468898!
        Me.Header6.Left = 1.072835!
        Me.Header6.Name = "Header6"
        Me.Header6.RoundingRadius = 9.999999!
        Me.Header6.Top = 0.1062992!
        Me.Header6.Visible = False
        Me.Header6.Width = 0.8019687!
        '
        'Header7
        '
        Me.Header7.Height = 0.468898!
        Me.Header7.Left = 0.146063!
        Me.Header7.Name = "Header7"
        Me.Header7.RoundingRadius = 9.999999!
        Me.Header7.Top = 0.6795276!
        Me.Header7.Visible = False
        Me.Header7.Width = 0.8019687!
        '
        'Header8
        '
        Me.Header8.Height = 0.468898!
        Me.Header8.Left = 1.072835!
        Me.Header8.Name = "Header8"
        Me.Header8.RoundingRadius = 9.999999!
        Me.Header8.Top = 0.6795276!
        Me.Header8.Visible = False
        Me.Header8.Width = 0.8019687!
        '
        'Header9
        '
        Me.Header9.Height = 0.468898!
        Me.Header9.Left = 1.993307!
        Me.Header9.Name = "Header9"
        Me.Header9.RoundingRadius = 9.999999!
        Me.Header9.Top = 0.6795276!
        Me.Header9.Visible = False
        Me.Header9.Width = 0.8019687!
        '
        'Header20
        '
        Me.Header20.Height = 0.9066932!
        Me.Header20.Left = 3.093602!
        Me.Header20.LineWeight = 1.0!
        Me.Header20.Name = "Header20"
        Me.Header20.Top = 0.08792651!
        Me.Header20.Visible = False
        Me.Header20.Width = 2.145767E-06!
        Me.Header20.X1 = 3.093604!
        Me.Header20.X2 = 3.093602!
        Me.Header20.Y1 = 0.08792651!
        Me.Header20.Y2 = 0.9946197!
        '
        'Header21
        '
        Me.Header21.Height = 0.9066932!
        Me.Header21.Left = 3.26053!
        Me.Header21.LineWeight = 1.0!
        Me.Header21.Name = "Header21"
        Me.Header21.Top = 0.08792651!
        Me.Header21.Visible = False
        Me.Header21.Width = 9.536743E-07!
        Me.Header21.X1 = 3.260531!
        Me.Header21.X2 = 3.26053!
        Me.Header21.Y1 = 0.08792651!
        Me.Header21.Y2 = 0.9946197!
        '
        'Header22
        '
        Me.Header22.Height = 0.9066932!
        Me.Header22.Left = 3.385334!
        Me.Header22.LineWeight = 1.0!
        Me.Header22.Name = "Header22"
        Me.Header22.Top = 0.08792651!
        Me.Header22.Visible = False
        Me.Header22.Width = 0!
        Me.Header22.X1 = 3.385334!
        Me.Header22.X2 = 3.385334!
        Me.Header22.Y1 = 0.08792651!
        Me.Header22.Y2 = 0.9946197!
        '
        'Header23
        '
        Me.Header23.Height = 0.9066932!
        Me.Header23.Left = 3.489665!
        Me.Header23.LineWeight = 1.0!
        Me.Header23.Name = "Header23"
        Me.Header23.Top = 0.08792651!
        Me.Header23.Visible = False
        Me.Header23.Width = 0!
        Me.Header23.X1 = 3.489665!
        Me.Header23.X2 = 3.489665!
        Me.Header23.Y1 = 0.08792651!
        Me.Header23.Y2 = 0.9946197!
        '
        'Header24
        '
        Me.Header24.Height = 0.9066932!
        Me.Header24.Left = 3.635334!
        Me.Header24.LineWeight = 1.0!
        Me.Header24.Name = "Header24"
        Me.Header24.Top = 0.08792651!
        Me.Header24.Visible = False
        Me.Header24.Width = 0!
        Me.Header24.X1 = 3.635334!
        Me.Header24.X2 = 3.635334!
        Me.Header24.Y1 = 0.08792651!
        Me.Header24.Y2 = 0.9946197!
        '
        'Header25
        '
        Me.Header25.Height = 0.9066932!
        Me.Header25.Left = 3.749901!
        Me.Header25.LineWeight = 1.0!
        Me.Header25.Name = "Header25"
        Me.Header25.Top = 0.08792651!
        Me.Header25.Visible = False
        Me.Header25.Width = 9.536743E-07!
        Me.Header25.X1 = 3.749902!
        Me.Header25.X2 = 3.749901!
        Me.Header25.Y1 = 0.08792651!
        Me.Header25.Y2 = 0.9946197!
        '
        'Header26
        '
        Me.Header26.Height = 0.9066932!
        Me.Header26.Left = 3.91683!
        Me.Header26.LineWeight = 1.0!
        Me.Header26.Name = "Header26"
        Me.Header26.Top = 0.08792651!
        Me.Header26.Visible = False
        Me.Header26.Width = 9.536743E-07!
        Me.Header26.X1 = 3.916831!
        Me.Header26.X2 = 3.91683!
        Me.Header26.Y1 = 0.08792651!
        Me.Header26.Y2 = 0.9946197!
        '
        'Header27
        '
        Me.Header27.Height = 0.9066932!
        Me.Header27.Left = 4.041634!
        Me.Header27.LineWeight = 1.0!
        Me.Header27.Name = "Header27"
        Me.Header27.Top = 0.08792651!
        Me.Header27.Visible = False
        Me.Header27.Width = 0!
        Me.Header27.X1 = 4.041634!
        Me.Header27.X2 = 4.041634!
        Me.Header27.Y1 = 0.08792651!
        Me.Header27.Y2 = 0.9946197!
        '
        'Header28
        '
        Me.Header28.Height = 0.9066932!
        Me.Header28.Left = 4.177066!
        Me.Header28.LineWeight = 1.0!
        Me.Header28.Name = "Header28"
        Me.Header28.Top = 0.08792651!
        Me.Header28.Visible = False
        Me.Header28.Width = 9.536743E-07!
        Me.Header28.X1 = 4.177067!
        Me.Header28.X2 = 4.177066!
        Me.Header28.Y1 = 0.08792651!
        Me.Header28.Y2 = 0.9946197!
        '
        'Header29
        '
        Me.Header29.Height = 0.9066932!
        Me.Header29.Left = 4.335729!
        Me.Header29.LineWeight = 1.0!
        Me.Header29.Name = "Header29"
        Me.Header29.Top = 0.08792651!
        Me.Header29.Visible = False
        Me.Header29.Width = 0!
        Me.Header29.X1 = 4.335729!
        Me.Header29.X2 = 4.335729!
        Me.Header29.Y1 = 0.08792651!
        Me.Header29.Y2 = 0.9946197!
        '
        'Header15
        '
        Me.Header15.Height = 0!
        Me.Header15.Left = 4.729134!
        Me.Header15.LineWeight = 1.0!
        Me.Header15.Name = "Header15"
        Me.Header15.Top = 0.1594488!
        Me.Header15.Visible = False
        Me.Header15.Width = 1.322834!
        Me.Header15.X1 = 4.729134!
        Me.Header15.X2 = 6.051968!
        Me.Header15.Y1 = 0.1594488!
        Me.Header15.Y2 = 0.1594488!
        '
        'Header16
        '
        Me.Header16.Height = 0!
        Me.Header16.Left = 4.679922!
        Me.Header16.LineWeight = 1.0!
        Me.Header16.Name = "Header16"
        Me.Header16.Top = 0.2314961!
        Me.Header16.Visible = False
        Me.Header16.Width = 1.322834!
        Me.Header16.X1 = 4.679922!
        Me.Header16.X2 = 6.002756!
        Me.Header16.Y1 = 0.2314961!
        Me.Header16.Y2 = 0.2314961!
        '
        'Header17
        '
        Me.Header17.Height = 0!
        Me.Header17.Left = 4.679824!
        Me.Header17.LineWeight = 1.0!
        Me.Header17.Name = "Header17"
        Me.Header17.Top = 0.3032805!
        Me.Header17.Visible = False
        Me.Header17.Width = 1.322834!
        Me.Header17.X1 = 4.679824!
        Me.Header17.X2 = 6.002658!
        Me.Header17.Y1 = 0.3032805!
        Me.Header17.Y2 = 0.3032805!
        '
        'Header18
        '
        Me.Header18.Height = 0!
        Me.Header18.Left = 4.679824!
        Me.Header18.LineWeight = 1.0!
        Me.Header18.Name = "Header18"
        Me.Header18.Top = 0.4107604!
        Me.Header18.Visible = False
        Me.Header18.Width = 1.322834!
        Me.Header18.X1 = 4.679824!
        Me.Header18.X2 = 6.002658!
        Me.Header18.Y1 = 0.4107604!
        Me.Header18.Y2 = 0.4107604!
        '
        'Header19
        '
        Me.Header19.Height = 0!
        Me.Header19.Left = 4.679824!
        Me.Header19.LineWeight = 1.0!
        Me.Header19.Name = "Header19"
        Me.Header19.Top = 0.5765092!
        Me.Header19.Visible = False
        Me.Header19.Width = 1.322834!
        Me.Header19.X1 = 4.679824!
        Me.Header19.X2 = 6.002658!
        Me.Header19.Y1 = 0.5765092!
        Me.Header19.Y2 = 0.5765092!
        '
        'Header1
        '
        Me.Header1.Height = 0.1968504!
        Me.Header1.Left = 8.534155!
        Me.Header1.Name = "Header1"
        Me.Header1.Text = "church Name"
        Me.Header1.Top = 0.1064305!
        Me.Header1.Visible = False
        Me.Header1.Width = 1.306693!
        '
        'Header2
        '
        Me.Header2.Height = 0.1968504!
        Me.Header2.Left = 8.534155!
        Me.Header2.Name = "Header2"
        Me.Header2.Text = "Vision"
        Me.Header2.Top = 0.4107612!
        Me.Header2.Visible = False
        Me.Header2.Width = 1.306693!
        '
        'Header4
        '
        Me.Header4.Height = 0.1968504!
        Me.Header4.Left = 8.534155!
        Me.Header4.Name = "Header4"
        Me.Header4.Text = "Title"
        Me.Header4.Top = 0.7513124!
        Me.Header4.Visible = False
        Me.Header4.Width = 1.306693!
        '
        'Header3
        '
        Me.Header3.Height = 0.8541667!
        Me.Header3.ImageData = Nothing
        Me.Header3.Left = 10.17992!
        Me.Header3.Name = "Header3"
        Me.Header3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Header3.Top = 0.096063!
        Me.Header3.Visible = False
        Me.Header3.Width = 1.25!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Custom_Report_Builder
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 12.63545!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Page_Header10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Header14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects98, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Objects31, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Page_Numbering, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_Header3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Header3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
