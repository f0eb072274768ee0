Partial Class Analysis_Map_Distance
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Analysis_Map_Distance))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Search_Details = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p17 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p18 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p19 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child20 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p21 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p25 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Range26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Adult26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.a_p26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Child26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.C_p26 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.longest_l = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.shortest_l = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.average_l = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.R_Total = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.r_With = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.R_Without = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.age_description = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Search_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Range26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a_p26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Child26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C_p26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.longest_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shortest_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.average_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.age_description, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.07874016!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.Alpha_Label, Me.Search_Details, Me.Range1, Me.Adult1, Me.a_p1, Me.Child1, Me.C_p1, Me.Range14, Me.Adult14, Me.a_p14, Me.Child14, Me.C_p14, Me.Range2, Me.Adult2, Me.a_p2, Me.Child2, Me.C_p2, Me.Range15, Me.Adult15, Me.a_p15, Me.Child15, Me.C_p15, Me.Range3, Me.Adult3, Me.a_p3, Me.Child3, Me.C_p3, Me.Range16, Me.Adult16, Me.a_p16, Me.Child16, Me.C_p16, Me.Label37, Me.Range4, Me.Adult4, Me.a_p4, Me.Child4, Me.C_p4, Me.Range17, Me.Adult17, Me.a_p17, Me.Child17, Me.C_p17, Me.Range5, Me.Adult5, Me.a_p5, Me.Child5, Me.C_p5, Me.Range18, Me.Adult18, Me.a_p18, Me.Child18, Me.C_p18, Me.C_p20, Me.Range6, Me.Adult6, Me.a_p6, Me.Child6, Me.C_p6, Me.Range19, Me.Adult19, Me.a_p19, Me.Child19, Me.C_p19, Me.Range7, Me.Adult7, Me.a_p7, Me.Child7, Me.C_p7, Me.Range20, Me.Adult20, Me.a_p20, Me.Child20, Me.Range8, Me.Adult8, Me.a_p8, Me.Child8, Me.C_p8, Me.Range21, Me.Adult21, Me.a_p21, Me.Child21, Me.C_p21, Me.Range9, Me.Adult9, Me.a_p9, Me.Child9, Me.C_p9, Me.Range22, Me.Adult22, Me.a_p22, Me.Child22, Me.C_p22, Me.Range10, Me.Adult10, Me.a_p10, Me.Child10, Me.C_p10, Me.Range23, Me.Adult23, Me.a_p23, Me.Child23, Me.C_p23, Me.Range11, Me.Adult11, Me.a_p11, Me.Child11, Me.C_p11, Me.Range24, Me.Adult24, Me.a_p24, Me.Child24, Me.C_p24, Me.Range12, Me.Adult12, Me.a_p12, Me.Child12, Me.C_p12, Me.Range25, Me.Adult25, Me.a_p25, Me.Child25, Me.C_p25, Me.Range13, Me.Adult13, Me.a_p13, Me.Child13, Me.C_p13, Me.Range26, Me.Adult26, Me.a_p26, Me.Child26, Me.C_p26, Me.longest_l, Me.shortest_l, Me.average_l, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label13, Me.Label14, Me.Label15, Me.Label16})
        Me.Detail1.Height = 9.406496!
        Me.Detail1.Name = "Detail1"
        '
        'Shape1
        '
        Me.Shape1.Height = 3.832185!
        Me.Shape1.Left = 0.3443251!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0.2917328!
        Me.Shape1.Width = 7.15625!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 5.373229!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = "Alpha_Label_hidden"
        Me.Alpha_Label.Top = 6.083465!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.202363!
        '
        'Search_Details
        '
        Me.Search_Details.Height = 0.2291339!
        Me.Search_Details.HyperLink = Nothing
        Me.Search_Details.Left = 0.3543307!
        Me.Search_Details.Name = "Search_Details"
        Me.Search_Details.Style = "text-align: left"
        Me.Search_Details.Text = ""
        Me.Search_Details.Top = 0.02047244!
        Me.Search_Details.Width = 7.607874!
        '
        'Range1
        '
        Me.Range1.Height = 0.1968504!
        Me.Range1.HyperLink = Nothing
        Me.Range1.Left = 0.4527559!
        Me.Range1.Name = "Range1"
        Me.Range1.Style = "text-align: center"
        Me.Range1.Text = ""
        Me.Range1.Top = 0.6551182!
        Me.Range1.Width = 0.6974738!
        '
        'Adult1
        '
        Me.Adult1.Height = 0.1968504!
        Me.Adult1.HyperLink = Nothing
        Me.Adult1.Left = 1.340945!
        Me.Adult1.Name = "Adult1"
        Me.Adult1.Style = "text-align: right"
        Me.Adult1.Text = ""
        Me.Adult1.Top = 0.6551182!
        Me.Adult1.Width = 0.580315!
        '
        'a_p1
        '
        Me.a_p1.Height = 0.1968504!
        Me.a_p1.HyperLink = Nothing
        Me.a_p1.Left = 2.08937!
        Me.a_p1.Name = "a_p1"
        Me.a_p1.Style = "text-align: right"
        Me.a_p1.Text = ""
        Me.a_p1.Top = 0.6551182!
        Me.a_p1.Width = 0.3948819!
        '
        'Child1
        '
        Me.Child1.Height = 0.1968504!
        Me.Child1.HyperLink = Nothing
        Me.Child1.Left = 2.668504!
        Me.Child1.Name = "Child1"
        Me.Child1.Style = "text-align: right"
        Me.Child1.Text = ""
        Me.Child1.Top = 0.6551182!
        Me.Child1.Width = 0.6661417!
        '
        'C_p1
        '
        Me.C_p1.Height = 0.1968504!
        Me.C_p1.HyperLink = Nothing
        Me.C_p1.Left = 3.435433!
        Me.C_p1.Name = "C_p1"
        Me.C_p1.Style = "text-align: right"
        Me.C_p1.Text = ""
        Me.C_p1.Top = 0.6551182!
        Me.C_p1.Width = 0.3948821!
        '
        'Range14
        '
        Me.Range14.Height = 0.1968504!
        Me.Range14.HyperLink = Nothing
        Me.Range14.Left = 4.040716!
        Me.Range14.Name = "Range14"
        Me.Range14.Style = "text-align: center"
        Me.Range14.Text = ""
        Me.Range14.Top = 0.6551181!
        Me.Range14.Width = 0.697473!
        '
        'Adult14
        '
        Me.Adult14.Height = 0.1968504!
        Me.Adult14.HyperLink = Nothing
        Me.Adult14.Left = 4.933071!
        Me.Adult14.Name = "Adult14"
        Me.Adult14.Style = "text-align: right"
        Me.Adult14.Text = ""
        Me.Adult14.Top = 0.6551182!
        Me.Adult14.Width = 0.5803156!
        '
        'a_p14
        '
        Me.a_p14.Height = 0.1968504!
        Me.a_p14.HyperLink = Nothing
        Me.a_p14.Left = 5.677165!
        Me.a_p14.Name = "a_p14"
        Me.a_p14.Style = "text-align: right"
        Me.a_p14.Text = ""
        Me.a_p14.Top = 0.6551182!
        Me.a_p14.Width = 0.3948821!
        '
        'Child14
        '
        Me.Child14.Height = 0.1968504!
        Me.Child14.HyperLink = Nothing
        Me.Child14.Left = 6.253543!
        Me.Child14.Name = "Child14"
        Me.Child14.Style = "text-align: right"
        Me.Child14.Text = ""
        Me.Child14.Top = 0.6551182!
        Me.Child14.Width = 0.6688976!
        '
        'C_p14
        '
        Me.C_p14.Height = 0.1968504!
        Me.C_p14.HyperLink = Nothing
        Me.C_p14.Left = 7.023228!
        Me.C_p14.Name = "C_p14"
        Me.C_p14.Style = "text-align: right"
        Me.C_p14.Text = ""
        Me.C_p14.Top = 0.6551182!
        Me.C_p14.Width = 0.3948817!
        '
        'Range2
        '
        Me.Range2.Height = 0.1968504!
        Me.Range2.HyperLink = Nothing
        Me.Range2.Left = 0.4529196!
        Me.Range2.Name = "Range2"
        Me.Range2.Style = "text-align: center"
        Me.Range2.Text = ""
        Me.Range2.Top = 0.9157481!
        Me.Range2.Width = 0.6974741!
        '
        'Adult2
        '
        Me.Adult2.Height = 0.1968504!
        Me.Adult2.HyperLink = Nothing
        Me.Adult2.Left = 1.340944!
        Me.Adult2.Name = "Adult2"
        Me.Adult2.Style = "text-align: right"
        Me.Adult2.Text = ""
        Me.Adult2.Top = 0.9157482!
        Me.Adult2.Width = 0.5803159!
        '
        'a_p2
        '
        Me.a_p2.Height = 0.1968504!
        Me.a_p2.HyperLink = Nothing
        Me.a_p2.Left = 2.089206!
        Me.a_p2.Name = "a_p2"
        Me.a_p2.Style = "text-align: right"
        Me.a_p2.Text = ""
        Me.a_p2.Top = 0.9157482!
        Me.a_p2.Width = 0.3948819!
        '
        'Child2
        '
        Me.Child2.Height = 0.1968504!
        Me.Child2.HyperLink = Nothing
        Me.Child2.Left = 2.668503!
        Me.Child2.Name = "Child2"
        Me.Child2.Style = "text-align: right"
        Me.Child2.Text = ""
        Me.Child2.Top = 0.9157482!
        Me.Child2.Width = 0.6661417!
        '
        'C_p2
        '
        Me.C_p2.Height = 0.1968504!
        Me.C_p2.HyperLink = Nothing
        Me.C_p2.Left = 3.435432!
        Me.C_p2.Name = "C_p2"
        Me.C_p2.Style = "text-align: right"
        Me.C_p2.Text = ""
        Me.C_p2.Top = 0.9157482!
        Me.C_p2.Width = 0.3948822!
        '
        'Range15
        '
        Me.Range15.Height = 0.1968504!
        Me.Range15.HyperLink = Nothing
        Me.Range15.Left = 4.040716!
        Me.Range15.Name = "Range15"
        Me.Range15.Style = "text-align: center"
        Me.Range15.Text = ""
        Me.Range15.Top = 0.9157481!
        Me.Range15.Width = 0.6974733!
        '
        'Adult15
        '
        Me.Adult15.Height = 0.1968504!
        Me.Adult15.HyperLink = Nothing
        Me.Adult15.Left = 4.933071!
        Me.Adult15.Name = "Adult15"
        Me.Adult15.Style = "text-align: right"
        Me.Adult15.Text = ""
        Me.Adult15.Top = 0.9157482!
        Me.Adult15.Width = 0.5803156!
        '
        'a_p15
        '
        Me.a_p15.Height = 0.1968504!
        Me.a_p15.HyperLink = Nothing
        Me.a_p15.Left = 5.677165!
        Me.a_p15.Name = "a_p15"
        Me.a_p15.Style = "text-align: right"
        Me.a_p15.Text = ""
        Me.a_p15.Top = 0.9157482!
        Me.a_p15.Width = 0.3948822!
        '
        'Child15
        '
        Me.Child15.Height = 0.1968504!
        Me.Child15.HyperLink = Nothing
        Me.Child15.Left = 6.253543!
        Me.Child15.Name = "Child15"
        Me.Child15.Style = "text-align: right"
        Me.Child15.Text = ""
        Me.Child15.Top = 0.9157482!
        Me.Child15.Width = 0.6688976!
        '
        'C_p15
        '
        Me.C_p15.Height = 0.1968504!
        Me.C_p15.HyperLink = Nothing
        Me.C_p15.Left = 7.023226!
        Me.C_p15.Name = "C_p15"
        Me.C_p15.Style = "text-align: right"
        Me.C_p15.Text = ""
        Me.C_p15.Top = 0.9157482!
        Me.C_p15.Width = 0.3948817!
        '
        'Range3
        '
        Me.Range3.Height = 0.1968504!
        Me.Range3.HyperLink = Nothing
        Me.Range3.Left = 0.452756!
        Me.Range3.Name = "Range3"
        Me.Range3.Style = "text-align: center"
        Me.Range3.Text = ""
        Me.Range3.Top = 1.186614!
        Me.Range3.Width = 0.6976378!
        '
        'Adult3
        '
        Me.Adult3.Height = 0.1968504!
        Me.Adult3.HyperLink = Nothing
        Me.Adult3.Left = 1.340781!
        Me.Adult3.Name = "Adult3"
        Me.Adult3.Style = "text-align: right"
        Me.Adult3.Text = ""
        Me.Adult3.Top = 1.186614!
        Me.Adult3.Width = 0.580479!
        '
        'a_p3
        '
        Me.a_p3.Height = 0.1968504!
        Me.a_p3.HyperLink = Nothing
        Me.a_p3.Left = 2.089206!
        Me.a_p3.Name = "a_p3"
        Me.a_p3.Style = "text-align: right"
        Me.a_p3.Text = ""
        Me.a_p3.Top = 1.186614!
        Me.a_p3.Width = 0.3948819!
        '
        'Child3
        '
        Me.Child3.Height = 0.1968504!
        Me.Child3.HyperLink = Nothing
        Me.Child3.Left = 2.668506!
        Me.Child3.Name = "Child3"
        Me.Child3.Style = "text-align: right"
        Me.Child3.Text = ""
        Me.Child3.Top = 1.186615!
        Me.Child3.Width = 0.6661417!
        '
        'C_p3
        '
        Me.C_p3.Height = 0.1968504!
        Me.C_p3.HyperLink = Nothing
        Me.C_p3.Left = 3.435435!
        Me.C_p3.Name = "C_p3"
        Me.C_p3.Style = "text-align: right"
        Me.C_p3.Text = ""
        Me.C_p3.Top = 1.186615!
        Me.C_p3.Width = 0.3948822!
        '
        'Range16
        '
        Me.Range16.Height = 0.1968504!
        Me.Range16.HyperLink = Nothing
        Me.Range16.Left = 4.040719!
        Me.Range16.Name = "Range16"
        Me.Range16.Style = "text-align: center"
        Me.Range16.Text = ""
        Me.Range16.Top = 1.186615!
        Me.Range16.Width = 0.6974704!
        '
        'Adult16
        '
        Me.Adult16.Height = 0.1968504!
        Me.Adult16.HyperLink = Nothing
        Me.Adult16.Left = 4.933074!
        Me.Adult16.Name = "Adult16"
        Me.Adult16.Style = "text-align: right"
        Me.Adult16.Text = ""
        Me.Adult16.Top = 1.186615!
        Me.Adult16.Width = 0.5803127!
        '
        'a_p16
        '
        Me.a_p16.Height = 0.1968504!
        Me.a_p16.HyperLink = Nothing
        Me.a_p16.Left = 5.677168!
        Me.a_p16.Name = "a_p16"
        Me.a_p16.Style = "text-align: right"
        Me.a_p16.Text = ""
        Me.a_p16.Top = 1.186615!
        Me.a_p16.Width = 0.3948822!
        '
        'Child16
        '
        Me.Child16.Height = 0.1968504!
        Me.Child16.HyperLink = Nothing
        Me.Child16.Left = 6.253546!
        Me.Child16.Name = "Child16"
        Me.Child16.Style = "text-align: right"
        Me.Child16.Text = ""
        Me.Child16.Top = 1.186615!
        Me.Child16.Width = 0.6688976!
        '
        'C_p16
        '
        Me.C_p16.Height = 0.1968504!
        Me.C_p16.HyperLink = Nothing
        Me.C_p16.Left = 7.023228!
        Me.C_p16.Name = "C_p16"
        Me.C_p16.Style = "text-align: right"
        Me.C_p16.Text = ""
        Me.C_p16.Top = 1.186615!
        Me.C_p16.Width = 0.3948817!
        '
        'Label37
        '
        Me.Label37.Height = 0.1968504!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 0.4527555!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = ""
        Me.Label37.Text = ""
        Me.Label37.Top = 1.447243!
        Me.Label37.Width = 0.7913389!
        '
        'Range4
        '
        Me.Range4.Height = 0.1968504!
        Me.Range4.HyperLink = Nothing
        Me.Range4.Left = 0.4527534!
        Me.Range4.Name = "Range4"
        Me.Range4.Style = "text-align: center"
        Me.Range4.Text = ""
        Me.Range4.Top = 1.447243!
        Me.Range4.Width = 0.6976403!
        '
        'Adult4
        '
        Me.Adult4.Height = 0.1968504!
        Me.Adult4.HyperLink = Nothing
        Me.Adult4.Left = 1.340945!
        Me.Adult4.Name = "Adult4"
        Me.Adult4.Style = "text-align: right"
        Me.Adult4.Text = ""
        Me.Adult4.Top = 1.447244!
        Me.Adult4.Width = 0.580315!
        '
        'a_p4
        '
        Me.a_p4.Height = 0.1968504!
        Me.a_p4.HyperLink = Nothing
        Me.a_p4.Left = 2.08937!
        Me.a_p4.Name = "a_p4"
        Me.a_p4.Style = "text-align: right"
        Me.a_p4.Text = ""
        Me.a_p4.Top = 1.447244!
        Me.a_p4.Width = 0.3948819!
        '
        'Child4
        '
        Me.Child4.Height = 0.1968504!
        Me.Child4.HyperLink = Nothing
        Me.Child4.Left = 2.668504!
        Me.Child4.Name = "Child4"
        Me.Child4.Style = "text-align: right"
        Me.Child4.Text = ""
        Me.Child4.Top = 1.447244!
        Me.Child4.Width = 0.6661417!
        '
        'C_p4
        '
        Me.C_p4.Height = 0.1968504!
        Me.C_p4.HyperLink = Nothing
        Me.C_p4.Left = 3.435433!
        Me.C_p4.Name = "C_p4"
        Me.C_p4.Style = "text-align: right"
        Me.C_p4.Text = ""
        Me.C_p4.Top = 1.447244!
        Me.C_p4.Width = 0.3948822!
        '
        'Range17
        '
        Me.Range17.Height = 0.1968504!
        Me.Range17.HyperLink = Nothing
        Me.Range17.Left = 4.040552!
        Me.Range17.Name = "Range17"
        Me.Range17.Style = "text-align: center"
        Me.Range17.Text = ""
        Me.Range17.Top = 1.447244!
        Me.Range17.Width = 0.6974733!
        '
        'Adult17
        '
        Me.Adult17.Height = 0.1968504!
        Me.Adult17.HyperLink = Nothing
        Me.Adult17.Left = 4.933071!
        Me.Adult17.Name = "Adult17"
        Me.Adult17.Style = "text-align: right"
        Me.Adult17.Text = ""
        Me.Adult17.Top = 1.447244!
        Me.Adult17.Width = 0.5803151!
        '
        'a_p17
        '
        Me.a_p17.Height = 0.1968504!
        Me.a_p17.HyperLink = Nothing
        Me.a_p17.Left = 5.677166!
        Me.a_p17.Name = "a_p17"
        Me.a_p17.Style = "text-align: right"
        Me.a_p17.Text = ""
        Me.a_p17.Top = 1.447244!
        Me.a_p17.Width = 0.3948822!
        '
        'Child17
        '
        Me.Child17.Height = 0.1968504!
        Me.Child17.HyperLink = Nothing
        Me.Child17.Left = 6.253544!
        Me.Child17.Name = "Child17"
        Me.Child17.Style = "text-align: right"
        Me.Child17.Text = ""
        Me.Child17.Top = 1.447244!
        Me.Child17.Width = 0.6688976!
        '
        'C_p17
        '
        Me.C_p17.Height = 0.1968504!
        Me.C_p17.HyperLink = Nothing
        Me.C_p17.Left = 7.023229!
        Me.C_p17.Name = "C_p17"
        Me.C_p17.Style = "text-align: right"
        Me.C_p17.Text = ""
        Me.C_p17.Top = 1.447244!
        Me.C_p17.Width = 0.3948817!
        '
        'Range5
        '
        Me.Range5.Height = 0.1968504!
        Me.Range5.HyperLink = Nothing
        Me.Range5.Left = 0.4527557!
        Me.Range5.Name = "Range5"
        Me.Range5.Style = "text-align: center"
        Me.Range5.Text = ""
        Me.Range5.Top = 1.707874!
        Me.Range5.Width = 0.697638!
        '
        'Adult5
        '
        Me.Adult5.Height = 0.1968504!
        Me.Adult5.HyperLink = Nothing
        Me.Adult5.Left = 1.340781!
        Me.Adult5.Name = "Adult5"
        Me.Adult5.Style = "text-align: right"
        Me.Adult5.Text = ""
        Me.Adult5.Top = 1.707874!
        Me.Adult5.Width = 0.580479!
        '
        'a_p5
        '
        Me.a_p5.Height = 0.1968504!
        Me.a_p5.HyperLink = Nothing
        Me.a_p5.Left = 2.089206!
        Me.a_p5.Name = "a_p5"
        Me.a_p5.Style = "text-align: right"
        Me.a_p5.Text = ""
        Me.a_p5.Top = 1.707874!
        Me.a_p5.Width = 0.3948819!
        '
        'Child5
        '
        Me.Child5.Height = 0.1968504!
        Me.Child5.HyperLink = Nothing
        Me.Child5.Left = 2.668503!
        Me.Child5.Name = "Child5"
        Me.Child5.Style = "text-align: right"
        Me.Child5.Text = ""
        Me.Child5.Top = 1.707874!
        Me.Child5.Width = 0.6661417!
        '
        'C_p5
        '
        Me.C_p5.Height = 0.1968504!
        Me.C_p5.HyperLink = Nothing
        Me.C_p5.Left = 3.435432!
        Me.C_p5.Name = "C_p5"
        Me.C_p5.Style = "text-align: right"
        Me.C_p5.Text = ""
        Me.C_p5.Top = 1.707874!
        Me.C_p5.Width = 0.3948822!
        '
        'Range18
        '
        Me.Range18.Height = 0.1968504!
        Me.Range18.HyperLink = Nothing
        Me.Range18.Left = 4.040716!
        Me.Range18.Name = "Range18"
        Me.Range18.Style = "text-align: center"
        Me.Range18.Text = ""
        Me.Range18.Top = 1.707874!
        Me.Range18.Width = 0.6974733!
        '
        'Adult18
        '
        Me.Adult18.Height = 0.1968504!
        Me.Adult18.HyperLink = Nothing
        Me.Adult18.Left = 4.933071!
        Me.Adult18.Name = "Adult18"
        Me.Adult18.Style = "text-align: right"
        Me.Adult18.Text = ""
        Me.Adult18.Top = 1.707874!
        Me.Adult18.Width = 0.5803156!
        '
        'a_p18
        '
        Me.a_p18.Height = 0.1968504!
        Me.a_p18.HyperLink = Nothing
        Me.a_p18.Left = 5.677165!
        Me.a_p18.Name = "a_p18"
        Me.a_p18.Style = "text-align: right"
        Me.a_p18.Text = ""
        Me.a_p18.Top = 1.707874!
        Me.a_p18.Width = 0.3948822!
        '
        'Child18
        '
        Me.Child18.Height = 0.1968504!
        Me.Child18.HyperLink = Nothing
        Me.Child18.Left = 6.253541!
        Me.Child18.Name = "Child18"
        Me.Child18.Style = "text-align: right"
        Me.Child18.Text = ""
        Me.Child18.Top = 1.707874!
        Me.Child18.Width = 0.6688976!
        '
        'C_p18
        '
        Me.C_p18.Height = 0.1968504!
        Me.C_p18.HyperLink = Nothing
        Me.C_p18.Left = 7.023226!
        Me.C_p18.Name = "C_p18"
        Me.C_p18.Style = "text-align: right"
        Me.C_p18.Text = ""
        Me.C_p18.Top = 1.707874!
        Me.C_p18.Width = 0.3948817!
        '
        'C_p20
        '
        Me.C_p20.Height = 0.1968504!
        Me.C_p20.HyperLink = Nothing
        Me.C_p20.Left = 7.023226!
        Me.C_p20.Name = "C_p20"
        Me.C_p20.Style = "text-align: right"
        Me.C_p20.Text = ""
        Me.C_p20.Top = 2.239371!
        Me.C_p20.Width = 0.3948817!
        '
        'Range6
        '
        Me.Range6.Height = 0.1968504!
        Me.Range6.HyperLink = Nothing
        Me.Range6.Left = 0.4527585!
        Me.Range6.Name = "Range6"
        Me.Range6.Style = "text-align: center"
        Me.Range6.Text = ""
        Me.Range6.Top = 1.97874!
        Me.Range6.Width = 0.6976352!
        '
        'Adult6
        '
        Me.Adult6.Height = 0.1968504!
        Me.Adult6.HyperLink = Nothing
        Me.Adult6.Left = 1.340783!
        Me.Adult6.Name = "Adult6"
        Me.Adult6.Style = "text-align: right"
        Me.Adult6.Text = ""
        Me.Adult6.Top = 1.97874!
        Me.Adult6.Width = 0.5804771!
        '
        'a_p6
        '
        Me.a_p6.Height = 0.1968504!
        Me.a_p6.HyperLink = Nothing
        Me.a_p6.Left = 2.089208!
        Me.a_p6.Name = "a_p6"
        Me.a_p6.Style = "text-align: right"
        Me.a_p6.Text = ""
        Me.a_p6.Top = 1.97874!
        Me.a_p6.Width = 0.3948819!
        '
        'Child6
        '
        Me.Child6.Height = 0.1968504!
        Me.Child6.HyperLink = Nothing
        Me.Child6.Left = 2.668505!
        Me.Child6.Name = "Child6"
        Me.Child6.Style = "text-align: right"
        Me.Child6.Text = ""
        Me.Child6.Top = 1.97874!
        Me.Child6.Width = 0.6661417!
        '
        'C_p6
        '
        Me.C_p6.Height = 0.1968504!
        Me.C_p6.HyperLink = Nothing
        Me.C_p6.Left = 3.435434!
        Me.C_p6.Name = "C_p6"
        Me.C_p6.Style = "text-align: right"
        Me.C_p6.Text = ""
        Me.C_p6.Top = 1.97874!
        Me.C_p6.Width = 0.3948822!
        '
        'Range19
        '
        Me.Range19.Height = 0.1968504!
        Me.Range19.HyperLink = Nothing
        Me.Range19.Left = 4.040718!
        Me.Range19.Name = "Range19"
        Me.Range19.Style = "text-align: center"
        Me.Range19.Text = ""
        Me.Range19.Top = 1.97874!
        Me.Range19.Width = 0.6974714!
        '
        'Adult19
        '
        Me.Adult19.Height = 0.1968504!
        Me.Adult19.HyperLink = Nothing
        Me.Adult19.Left = 4.933073!
        Me.Adult19.Name = "Adult19"
        Me.Adult19.Style = "text-align: right"
        Me.Adult19.Text = ""
        Me.Adult19.Top = 1.97874!
        Me.Adult19.Width = 0.5803137!
        '
        'a_p19
        '
        Me.a_p19.Height = 0.1968504!
        Me.a_p19.HyperLink = Nothing
        Me.a_p19.Left = 5.677166!
        Me.a_p19.Name = "a_p19"
        Me.a_p19.Style = "text-align: right"
        Me.a_p19.Text = ""
        Me.a_p19.Top = 1.97874!
        Me.a_p19.Width = 0.3948822!
        '
        'Child19
        '
        Me.Child19.Height = 0.1968504!
        Me.Child19.HyperLink = Nothing
        Me.Child19.Left = 6.253545!
        Me.Child19.Name = "Child19"
        Me.Child19.Style = "text-align: right"
        Me.Child19.Text = ""
        Me.Child19.Top = 1.97874!
        Me.Child19.Width = 0.6688976!
        '
        'C_p19
        '
        Me.C_p19.Height = 0.1968504!
        Me.C_p19.HyperLink = Nothing
        Me.C_p19.Left = 7.023226!
        Me.C_p19.Name = "C_p19"
        Me.C_p19.Style = "text-align: right"
        Me.C_p19.Text = ""
        Me.C_p19.Top = 1.97874!
        Me.C_p19.Width = 0.3948817!
        '
        'Range7
        '
        Me.Range7.Height = 0.1968504!
        Me.Range7.HyperLink = Nothing
        Me.Range7.Left = 0.4529212!
        Me.Range7.Name = "Range7"
        Me.Range7.Style = "text-align: center"
        Me.Range7.Text = ""
        Me.Range7.Top = 2.239371!
        Me.Range7.Width = 0.6974726!
        '
        'Adult7
        '
        Me.Adult7.Height = 0.1968504!
        Me.Adult7.HyperLink = Nothing
        Me.Adult7.Left = 1.340946!
        Me.Adult7.Name = "Adult7"
        Me.Adult7.Style = "text-align: right"
        Me.Adult7.Text = ""
        Me.Adult7.Top = 2.239371!
        Me.Adult7.Width = 0.580314!
        '
        'a_p7
        '
        Me.a_p7.Height = 0.1968504!
        Me.a_p7.HyperLink = Nothing
        Me.a_p7.Left = 2.089371!
        Me.a_p7.Name = "a_p7"
        Me.a_p7.Style = "text-align: right"
        Me.a_p7.Text = ""
        Me.a_p7.Top = 2.239371!
        Me.a_p7.Width = 0.3948819!
        '
        'Child7
        '
        Me.Child7.Height = 0.1968504!
        Me.Child7.HyperLink = Nothing
        Me.Child7.Left = 2.668505!
        Me.Child7.Name = "Child7"
        Me.Child7.Style = "text-align: right"
        Me.Child7.Text = ""
        Me.Child7.Top = 2.239371!
        Me.Child7.Width = 0.6661417!
        '
        'C_p7
        '
        Me.C_p7.Height = 0.1968504!
        Me.C_p7.HyperLink = Nothing
        Me.C_p7.Left = 3.435434!
        Me.C_p7.Name = "C_p7"
        Me.C_p7.Style = "text-align: right"
        Me.C_p7.Text = ""
        Me.C_p7.Top = 2.239371!
        Me.C_p7.Width = 0.3948822!
        '
        'Range20
        '
        Me.Range20.Height = 0.1968504!
        Me.Range20.HyperLink = Nothing
        Me.Range20.Left = 4.040718!
        Me.Range20.Name = "Range20"
        Me.Range20.Style = "text-align: center"
        Me.Range20.Text = ""
        Me.Range20.Top = 2.239371!
        Me.Range20.Width = 0.6974714!
        '
        'Adult20
        '
        Me.Adult20.Height = 0.1968504!
        Me.Adult20.HyperLink = Nothing
        Me.Adult20.Left = 4.933073!
        Me.Adult20.Name = "Adult20"
        Me.Adult20.Style = "text-align: right"
        Me.Adult20.Text = ""
        Me.Adult20.Top = 2.239371!
        Me.Adult20.Width = 0.5803137!
        '
        'a_p20
        '
        Me.a_p20.Height = 0.1968504!
        Me.a_p20.HyperLink = Nothing
        Me.a_p20.Left = 5.677166!
        Me.a_p20.Name = "a_p20"
        Me.a_p20.Style = "text-align: right"
        Me.a_p20.Text = ""
        Me.a_p20.Top = 2.239371!
        Me.a_p20.Width = 0.3948822!
        '
        'Child20
        '
        Me.Child20.Height = 0.1968504!
        Me.Child20.HyperLink = Nothing
        Me.Child20.Left = 6.253544!
        Me.Child20.Name = "Child20"
        Me.Child20.Style = "text-align: right"
        Me.Child20.Text = ""
        Me.Child20.Top = 2.239371!
        Me.Child20.Width = 0.6688976!
        '
        'Range8
        '
        Me.Range8.Height = 0.1968504!
        Me.Range8.HyperLink = Nothing
        Me.Range8.Left = 0.4529171!
        Me.Range8.Name = "Range8"
        Me.Range8.Style = "text-align: center"
        Me.Range8.Text = ""
        Me.Range8.Top = 2.498819!
        Me.Range8.Width = 0.6974766!
        '
        'Adult8
        '
        Me.Adult8.Height = 0.1968504!
        Me.Adult8.HyperLink = Nothing
        Me.Adult8.Left = 1.340942!
        Me.Adult8.Name = "Adult8"
        Me.Adult8.Style = "text-align: right"
        Me.Adult8.Text = ""
        Me.Adult8.Top = 2.498819!
        Me.Adult8.Width = 0.5803179!
        '
        'a_p8
        '
        Me.a_p8.Height = 0.1968504!
        Me.a_p8.HyperLink = Nothing
        Me.a_p8.Left = 2.089367!
        Me.a_p8.Name = "a_p8"
        Me.a_p8.Style = "text-align: right"
        Me.a_p8.Text = ""
        Me.a_p8.Top = 2.498819!
        Me.a_p8.Width = 0.3948819!
        '
        'Child8
        '
        Me.Child8.Height = 0.1968504!
        Me.Child8.HyperLink = Nothing
        Me.Child8.Left = 2.668501!
        Me.Child8.Name = "Child8"
        Me.Child8.Style = "text-align: right"
        Me.Child8.Text = ""
        Me.Child8.Top = 2.498819!
        Me.Child8.Width = 0.6661417!
        '
        'C_p8
        '
        Me.C_p8.Height = 0.1968504!
        Me.C_p8.HyperLink = Nothing
        Me.C_p8.Left = 3.43543!
        Me.C_p8.Name = "C_p8"
        Me.C_p8.Style = "text-align: right"
        Me.C_p8.Text = ""
        Me.C_p8.Top = 2.498819!
        Me.C_p8.Width = 0.3948822!
        '
        'Range21
        '
        Me.Range21.Height = 0.1968504!
        Me.Range21.HyperLink = Nothing
        Me.Range21.Left = 4.040713!
        Me.Range21.Name = "Range21"
        Me.Range21.Style = "text-align: center"
        Me.Range21.Text = ""
        Me.Range21.Top = 2.498819!
        Me.Range21.Width = 0.6974761!
        '
        'Adult21
        '
        Me.Adult21.Height = 0.1968504!
        Me.Adult21.HyperLink = Nothing
        Me.Adult21.Left = 4.933069!
        Me.Adult21.Name = "Adult21"
        Me.Adult21.Style = "text-align: right"
        Me.Adult21.Text = ""
        Me.Adult21.Top = 2.498819!
        Me.Adult21.Width = 0.5803175!
        '
        'a_p21
        '
        Me.a_p21.Height = 0.1968504!
        Me.a_p21.HyperLink = Nothing
        Me.a_p21.Left = 5.677163!
        Me.a_p21.Name = "a_p21"
        Me.a_p21.Style = "text-align: right"
        Me.a_p21.Text = ""
        Me.a_p21.Top = 2.498819!
        Me.a_p21.Width = 0.3948822!
        '
        'Child21
        '
        Me.Child21.Height = 0.1968504!
        Me.Child21.HyperLink = Nothing
        Me.Child21.Left = 6.25354!
        Me.Child21.Name = "Child21"
        Me.Child21.Style = "text-align: right"
        Me.Child21.Text = ""
        Me.Child21.Top = 2.498819!
        Me.Child21.Width = 0.6688976!
        '
        'C_p21
        '
        Me.C_p21.Height = 0.1968504!
        Me.C_p21.HyperLink = Nothing
        Me.C_p21.Left = 7.023222!
        Me.C_p21.Name = "C_p21"
        Me.C_p21.Style = "text-align: right"
        Me.C_p21.Text = ""
        Me.C_p21.Top = 2.498819!
        Me.C_p21.Width = 0.3948817!
        '
        'Range9
        '
        Me.Range9.Height = 0.1968504!
        Me.Range9.HyperLink = Nothing
        Me.Range9.Left = 0.4529166!
        Me.Range9.Name = "Range9"
        Me.Range9.Style = "text-align: center"
        Me.Range9.Text = ""
        Me.Range9.Top = 2.759449!
        Me.Range9.Width = 0.6974771!
        '
        'Adult9
        '
        Me.Adult9.Height = 0.1968504!
        Me.Adult9.HyperLink = Nothing
        Me.Adult9.Left = 1.340941!
        Me.Adult9.Name = "Adult9"
        Me.Adult9.Style = "text-align: right"
        Me.Adult9.Text = ""
        Me.Adult9.Top = 2.759449!
        Me.Adult9.Width = 0.5803188!
        '
        'a_p9
        '
        Me.a_p9.Height = 0.1968504!
        Me.a_p9.HyperLink = Nothing
        Me.a_p9.Left = 2.089366!
        Me.a_p9.Name = "a_p9"
        Me.a_p9.Style = "text-align: right"
        Me.a_p9.Text = ""
        Me.a_p9.Top = 2.759449!
        Me.a_p9.Width = 0.3948819!
        '
        'Child9
        '
        Me.Child9.Height = 0.1968504!
        Me.Child9.HyperLink = Nothing
        Me.Child9.Left = 2.6685!
        Me.Child9.Name = "Child9"
        Me.Child9.Style = "text-align: right"
        Me.Child9.Text = ""
        Me.Child9.Top = 2.759449!
        Me.Child9.Width = 0.6661417!
        '
        'C_p9
        '
        Me.C_p9.Height = 0.1968504!
        Me.C_p9.HyperLink = Nothing
        Me.C_p9.Left = 3.435429!
        Me.C_p9.Name = "C_p9"
        Me.C_p9.Style = "text-align: right"
        Me.C_p9.Text = ""
        Me.C_p9.Top = 2.759449!
        Me.C_p9.Width = 0.3948822!
        '
        'Range22
        '
        Me.Range22.Height = 0.1968504!
        Me.Range22.HyperLink = Nothing
        Me.Range22.Left = 4.040552!
        Me.Range22.Name = "Range22"
        Me.Range22.Style = "text-align: center"
        Me.Range22.Text = ""
        Me.Range22.Top = 2.759449!
        Me.Range22.Width = 0.6976378!
        '
        'Adult22
        '
        Me.Adult22.Height = 0.1968504!
        Me.Adult22.HyperLink = Nothing
        Me.Adult22.Left = 4.933069!
        Me.Adult22.Name = "Adult22"
        Me.Adult22.Style = "text-align: right"
        Me.Adult22.Text = ""
        Me.Adult22.Top = 2.759449!
        Me.Adult22.Width = 0.5803175!
        '
        'a_p22
        '
        Me.a_p22.Height = 0.1968504!
        Me.a_p22.HyperLink = Nothing
        Me.a_p22.Left = 5.677163!
        Me.a_p22.Name = "a_p22"
        Me.a_p22.Style = "text-align: right"
        Me.a_p22.Text = ""
        Me.a_p22.Top = 2.759449!
        Me.a_p22.Width = 0.3948822!
        '
        'Child22
        '
        Me.Child22.Height = 0.1968504!
        Me.Child22.HyperLink = Nothing
        Me.Child22.Left = 6.253539!
        Me.Child22.Name = "Child22"
        Me.Child22.Style = "text-align: right"
        Me.Child22.Text = ""
        Me.Child22.Top = 2.759449!
        Me.Child22.Width = 0.6688976!
        '
        'C_p22
        '
        Me.C_p22.Height = 0.1968504!
        Me.C_p22.HyperLink = Nothing
        Me.C_p22.Left = 7.023222!
        Me.C_p22.Name = "C_p22"
        Me.C_p22.Style = "text-align: right"
        Me.C_p22.Text = ""
        Me.C_p22.Top = 2.759449!
        Me.C_p22.Width = 0.3948817!
        '
        'Range10
        '
        Me.Range10.Height = 0.1968504!
        Me.Range10.HyperLink = Nothing
        Me.Range10.Left = 0.4529193!
        Me.Range10.Name = "Range10"
        Me.Range10.Style = "text-align: center"
        Me.Range10.Text = ""
        Me.Range10.Top = 3.030316!
        Me.Range10.Width = 0.6974745!
        '
        'Adult10
        '
        Me.Adult10.Height = 0.1968504!
        Me.Adult10.HyperLink = Nothing
        Me.Adult10.Left = 1.340944!
        Me.Adult10.Name = "Adult10"
        Me.Adult10.Style = "text-align: right"
        Me.Adult10.Text = ""
        Me.Adult10.Top = 3.030316!
        Me.Adult10.Width = 0.5803159!
        '
        'a_p10
        '
        Me.a_p10.Height = 0.1968504!
        Me.a_p10.HyperLink = Nothing
        Me.a_p10.Left = 2.089369!
        Me.a_p10.Name = "a_p10"
        Me.a_p10.Style = "text-align: right"
        Me.a_p10.Text = ""
        Me.a_p10.Top = 3.030316!
        Me.a_p10.Width = 0.3948819!
        '
        'Child10
        '
        Me.Child10.Height = 0.1968504!
        Me.Child10.HyperLink = Nothing
        Me.Child10.Left = 2.668503!
        Me.Child10.Name = "Child10"
        Me.Child10.Style = "text-align: right"
        Me.Child10.Text = ""
        Me.Child10.Top = 3.030316!
        Me.Child10.Width = 0.6661417!
        '
        'C_p10
        '
        Me.C_p10.Height = 0.1968504!
        Me.C_p10.HyperLink = Nothing
        Me.C_p10.Left = 3.435432!
        Me.C_p10.Name = "C_p10"
        Me.C_p10.Style = "text-align: right"
        Me.C_p10.Text = ""
        Me.C_p10.Top = 3.030316!
        Me.C_p10.Width = 0.3948822!
        '
        'Range23
        '
        Me.Range23.Height = 0.1968504!
        Me.Range23.HyperLink = Nothing
        Me.Range23.Left = 4.040715!
        Me.Range23.Name = "Range23"
        Me.Range23.Style = "text-align: center"
        Me.Range23.Text = ""
        Me.Range23.Top = 3.030316!
        Me.Range23.Width = 0.6974742!
        '
        'Adult23
        '
        Me.Adult23.Height = 0.1968504!
        Me.Adult23.HyperLink = Nothing
        Me.Adult23.Left = 4.933071!
        Me.Adult23.Name = "Adult23"
        Me.Adult23.Style = "text-align: right"
        Me.Adult23.Text = ""
        Me.Adult23.Top = 3.030316!
        Me.Adult23.Width = 0.5803156!
        '
        'a_p23
        '
        Me.a_p23.Height = 0.1968504!
        Me.a_p23.HyperLink = Nothing
        Me.a_p23.Left = 5.677165!
        Me.a_p23.Name = "a_p23"
        Me.a_p23.Style = "text-align: right"
        Me.a_p23.Text = ""
        Me.a_p23.Top = 3.030316!
        Me.a_p23.Width = 0.3948822!
        '
        'Child23
        '
        Me.Child23.Height = 0.1968504!
        Me.Child23.HyperLink = Nothing
        Me.Child23.Left = 6.253543!
        Me.Child23.Name = "Child23"
        Me.Child23.Style = "text-align: right"
        Me.Child23.Text = ""
        Me.Child23.Top = 3.030316!
        Me.Child23.Width = 0.6688976!
        '
        'C_p23
        '
        Me.C_p23.Height = 0.1968504!
        Me.C_p23.HyperLink = Nothing
        Me.C_p23.Left = 7.023222!
        Me.C_p23.Name = "C_p23"
        Me.C_p23.Style = "text-align: right"
        Me.C_p23.Text = ""
        Me.C_p23.Top = 3.030316!
        Me.C_p23.Width = 0.3948817!
        '
        'Range11
        '
        Me.Range11.Height = 0.1968504!
        Me.Range11.HyperLink = Nothing
        Me.Range11.Left = 0.4527559!
        Me.Range11.Name = "Range11"
        Me.Range11.Style = "text-align: center"
        Me.Range11.Text = ""
        Me.Range11.Top = 3.290945!
        Me.Range11.Width = 0.697477!
        '
        'Adult11
        '
        Me.Adult11.Height = 0.1968504!
        Me.Adult11.HyperLink = Nothing
        Me.Adult11.Left = 1.340945!
        Me.Adult11.Name = "Adult11"
        Me.Adult11.Style = "text-align: right"
        Me.Adult11.Text = ""
        Me.Adult11.Top = 3.290945!
        Me.Adult11.Width = 0.580315!
        '
        'a_p11
        '
        Me.a_p11.Height = 0.1968504!
        Me.a_p11.HyperLink = Nothing
        Me.a_p11.Left = 2.08937!
        Me.a_p11.Name = "a_p11"
        Me.a_p11.Style = "text-align: right"
        Me.a_p11.Text = ""
        Me.a_p11.Top = 3.290945!
        Me.a_p11.Width = 0.3948819!
        '
        'Child11
        '
        Me.Child11.Height = 0.1968504!
        Me.Child11.HyperLink = Nothing
        Me.Child11.Left = 2.668504!
        Me.Child11.Name = "Child11"
        Me.Child11.Style = "text-align: right"
        Me.Child11.Text = ""
        Me.Child11.Top = 3.290945!
        Me.Child11.Width = 0.6661417!
        '
        'C_p11
        '
        Me.C_p11.Height = 0.1968504!
        Me.C_p11.HyperLink = Nothing
        Me.C_p11.Left = 3.435433!
        Me.C_p11.Name = "C_p11"
        Me.C_p11.Style = "text-align: right"
        Me.C_p11.Text = ""
        Me.C_p11.Top = 3.290945!
        Me.C_p11.Width = 0.3948822!
        '
        'Range24
        '
        Me.Range24.Height = 0.1968504!
        Me.Range24.HyperLink = Nothing
        Me.Range24.Left = 4.040552!
        Me.Range24.Name = "Range24"
        Me.Range24.Style = "text-align: center"
        Me.Range24.Text = ""
        Me.Range24.Top = 3.290945!
        Me.Range24.Width = 0.6976373!
        '
        'Adult24
        '
        Me.Adult24.Height = 0.1968504!
        Me.Adult24.HyperLink = Nothing
        Me.Adult24.Left = 4.933071!
        Me.Adult24.Name = "Adult24"
        Me.Adult24.Style = "text-align: right"
        Me.Adult24.Text = ""
        Me.Adult24.Top = 3.290945!
        Me.Adult24.Width = 0.5803151!
        '
        'a_p24
        '
        Me.a_p24.Height = 0.1968504!
        Me.a_p24.HyperLink = Nothing
        Me.a_p24.Left = 5.677166!
        Me.a_p24.Name = "a_p24"
        Me.a_p24.Style = "text-align: right"
        Me.a_p24.Text = ""
        Me.a_p24.Top = 3.290945!
        Me.a_p24.Width = 0.3948822!
        '
        'Child24
        '
        Me.Child24.Height = 0.1968504!
        Me.Child24.HyperLink = Nothing
        Me.Child24.Left = 6.253544!
        Me.Child24.Name = "Child24"
        Me.Child24.Style = "text-align: right"
        Me.Child24.Text = ""
        Me.Child24.Top = 3.290945!
        Me.Child24.Width = 0.6688976!
        '
        'C_p24
        '
        Me.C_p24.Height = 0.1968504!
        Me.C_p24.HyperLink = Nothing
        Me.C_p24.Left = 7.023229!
        Me.C_p24.Name = "C_p24"
        Me.C_p24.Style = "text-align: right"
        Me.C_p24.Text = ""
        Me.C_p24.Top = 3.290945!
        Me.C_p24.Width = 0.3948817!
        '
        'Range12
        '
        Me.Range12.Height = 0.1968504!
        Me.Range12.HyperLink = Nothing
        Me.Range12.Left = 0.4529162!
        Me.Range12.Name = "Range12"
        Me.Range12.Style = "text-align: center"
        Me.Range12.Text = ""
        Me.Range12.Top = 3.551574!
        Me.Range12.Width = 0.6974776!
        '
        'Adult12
        '
        Me.Adult12.Height = 0.1968504!
        Me.Adult12.HyperLink = Nothing
        Me.Adult12.Left = 1.340941!
        Me.Adult12.Name = "Adult12"
        Me.Adult12.Style = "text-align: right"
        Me.Adult12.Text = ""
        Me.Adult12.Top = 3.551574!
        Me.Adult12.Width = 0.5803188!
        '
        'a_p12
        '
        Me.a_p12.Height = 0.1968504!
        Me.a_p12.HyperLink = Nothing
        Me.a_p12.Left = 2.089366!
        Me.a_p12.Name = "a_p12"
        Me.a_p12.Style = "text-align: right"
        Me.a_p12.Text = ""
        Me.a_p12.Top = 3.551574!
        Me.a_p12.Width = 0.3948819!
        '
        'Child12
        '
        Me.Child12.Height = 0.1968504!
        Me.Child12.HyperLink = Nothing
        Me.Child12.Left = 2.6685!
        Me.Child12.Name = "Child12"
        Me.Child12.Style = "text-align: right"
        Me.Child12.Text = ""
        Me.Child12.Top = 3.551574!
        Me.Child12.Width = 0.6661417!
        '
        'C_p12
        '
        Me.C_p12.Height = 0.1968504!
        Me.C_p12.HyperLink = Nothing
        Me.C_p12.Left = 3.435429!
        Me.C_p12.Name = "C_p12"
        Me.C_p12.Style = "text-align: right"
        Me.C_p12.Text = ""
        Me.C_p12.Top = 3.551574!
        Me.C_p12.Width = 0.3948822!
        '
        'Range25
        '
        Me.Range25.Height = 0.1968504!
        Me.Range25.HyperLink = Nothing
        Me.Range25.Left = 4.040713!
        Me.Range25.Name = "Range25"
        Me.Range25.Style = "text-align: center"
        Me.Range25.Text = ""
        Me.Range25.Top = 3.551574!
        Me.Range25.Width = 0.6974761!
        '
        'Adult25
        '
        Me.Adult25.Height = 0.1968504!
        Me.Adult25.HyperLink = Nothing
        Me.Adult25.Left = 4.933069!
        Me.Adult25.Name = "Adult25"
        Me.Adult25.Style = "text-align: right"
        Me.Adult25.Text = ""
        Me.Adult25.Top = 3.551574!
        Me.Adult25.Width = 0.5803175!
        '
        'a_p25
        '
        Me.a_p25.Height = 0.1968504!
        Me.a_p25.HyperLink = Nothing
        Me.a_p25.Left = 5.677163!
        Me.a_p25.Name = "a_p25"
        Me.a_p25.Style = "text-align: right"
        Me.a_p25.Text = ""
        Me.a_p25.Top = 3.551574!
        Me.a_p25.Width = 0.3948822!
        '
        'Child25
        '
        Me.Child25.Height = 0.1968504!
        Me.Child25.HyperLink = Nothing
        Me.Child25.Left = 6.253539!
        Me.Child25.Name = "Child25"
        Me.Child25.Style = "text-align: right"
        Me.Child25.Text = ""
        Me.Child25.Top = 3.551574!
        Me.Child25.Width = 0.6688976!
        '
        'C_p25
        '
        Me.C_p25.Height = 0.1968504!
        Me.C_p25.HyperLink = Nothing
        Me.C_p25.Left = 7.023229!
        Me.C_p25.Name = "C_p25"
        Me.C_p25.Style = "text-align: right"
        Me.C_p25.Text = ""
        Me.C_p25.Top = 3.551575!
        Me.C_p25.Width = 0.3948817!
        '
        'Range13
        '
        Me.Range13.Height = 0.1968504!
        Me.Range13.HyperLink = Nothing
        Me.Range13.Left = 0.4529189!
        Me.Range13.Name = "Range13"
        Me.Range13.Style = "text-align: center"
        Me.Range13.Text = ""
        Me.Range13.Top = 3.822442!
        Me.Range13.Width = 0.6974748!
        '
        'Adult13
        '
        Me.Adult13.Height = 0.1968504!
        Me.Adult13.HyperLink = Nothing
        Me.Adult13.Left = 1.340945!
        Me.Adult13.Name = "Adult13"
        Me.Adult13.Style = "text-align: right"
        Me.Adult13.Text = ""
        Me.Adult13.Top = 3.822441!
        Me.Adult13.Width = 0.5803159!
        '
        'a_p13
        '
        Me.a_p13.Height = 0.1968504!
        Me.a_p13.HyperLink = Nothing
        Me.a_p13.Left = 2.089369!
        Me.a_p13.Name = "a_p13"
        Me.a_p13.Style = "text-align: right"
        Me.a_p13.Text = ""
        Me.a_p13.Top = 3.822442!
        Me.a_p13.Width = 0.3948819!
        '
        'Child13
        '
        Me.Child13.Height = 0.1968504!
        Me.Child13.HyperLink = Nothing
        Me.Child13.Left = 2.668502!
        Me.Child13.Name = "Child13"
        Me.Child13.Style = "text-align: right"
        Me.Child13.Text = ""
        Me.Child13.Top = 3.822442!
        Me.Child13.Width = 0.6661417!
        '
        'C_p13
        '
        Me.C_p13.Height = 0.1968504!
        Me.C_p13.HyperLink = Nothing
        Me.C_p13.Left = 3.435431!
        Me.C_p13.Name = "C_p13"
        Me.C_p13.Style = "text-align: right"
        Me.C_p13.Text = ""
        Me.C_p13.Top = 3.822442!
        Me.C_p13.Width = 0.3948822!
        '
        'Range26
        '
        Me.Range26.Height = 0.1968504!
        Me.Range26.HyperLink = Nothing
        Me.Range26.Left = 4.040715!
        Me.Range26.Name = "Range26"
        Me.Range26.Style = "text-align: center"
        Me.Range26.Text = ""
        Me.Range26.Top = 3.822442!
        Me.Range26.Width = 0.6974742!
        '
        'Adult26
        '
        Me.Adult26.Height = 0.1968504!
        Me.Adult26.HyperLink = Nothing
        Me.Adult26.Left = 4.93307!
        Me.Adult26.Name = "Adult26"
        Me.Adult26.Style = "text-align: right"
        Me.Adult26.Text = ""
        Me.Adult26.Top = 3.822442!
        Me.Adult26.Width = 0.5803165!
        '
        'a_p26
        '
        Me.a_p26.Height = 0.1968504!
        Me.a_p26.HyperLink = Nothing
        Me.a_p26.Left = 5.677164!
        Me.a_p26.Name = "a_p26"
        Me.a_p26.Style = "text-align: right"
        Me.a_p26.Text = ""
        Me.a_p26.Top = 3.822442!
        Me.a_p26.Width = 0.3948822!
        '
        'Child26
        '
        Me.Child26.Height = 0.1968504!
        Me.Child26.HyperLink = Nothing
        Me.Child26.Left = 6.253541!
        Me.Child26.Name = "Child26"
        Me.Child26.Style = "text-align: right"
        Me.Child26.Text = ""
        Me.Child26.Top = 3.822442!
        Me.Child26.Width = 0.6688976!
        '
        'C_p26
        '
        Me.C_p26.Height = 0.1968504!
        Me.C_p26.HyperLink = Nothing
        Me.C_p26.Left = 7.023222!
        Me.C_p26.Name = "C_p26"
        Me.C_p26.Style = "text-align: right"
        Me.C_p26.Text = ""
        Me.C_p26.Top = 3.822442!
        Me.C_p26.Width = 0.3948817!
        '
        'longest_l
        '
        Me.longest_l.Height = 0.1771654!
        Me.longest_l.HyperLink = Nothing
        Me.longest_l.Left = 1.641339!
        Me.longest_l.Name = "longest_l"
        Me.longest_l.Style = ""
        Me.longest_l.Text = ""
        Me.longest_l.Top = 4.280315!
        Me.longest_l.Width = 0.748425!
        '
        'shortest_l
        '
        Me.shortest_l.Height = 0.1771654!
        Me.shortest_l.HyperLink = Nothing
        Me.shortest_l.Left = 4.102756!
        Me.shortest_l.Name = "shortest_l"
        Me.shortest_l.Style = ""
        Me.shortest_l.Text = ""
        Me.shortest_l.Top = 4.280315!
        Me.shortest_l.Width = 0.7913389!
        '
        'average_l
        '
        Me.average_l.Height = 0.1771654!
        Me.average_l.HyperLink = Nothing
        Me.average_l.Left = 6.709055!
        Me.average_l.Name = "average_l"
        Me.average_l.Style = ""
        Me.average_l.Text = ""
        Me.average_l.Top = 4.280315!
        Me.average_l.Width = 0.7913389!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.3543307!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5834646!
        Me.Line3.Width = 7.135417!
        Me.Line3.X1 = 0.3543307!
        Me.Line3.X2 = 7.489747!
        Me.Line3.Y1 = 0.5834646!
        Me.Line3.Y2 = 0.5834646!
        '
        'Line4
        '
        Me.Line4.Height = 3.54055!
        Me.Line4.Left = 1.244095!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.5834646!
        Me.Line4.Width = 1.072884E-06!
        Me.Line4.X1 = 1.244095!
        Me.Line4.X2 = 1.244096!
        Me.Line4.Y1 = 0.5834646!
        Me.Line4.Y2 = 4.124015!
        '
        'Line5
        '
        Me.Line5.Height = 3.540551!
        Me.Line5.Left = 3.874803!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.5834646!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 3.874803!
        Me.Line5.X2 = 3.874803!
        Me.Line5.Y1 = 0.5834646!
        Me.Line5.Y2 = 4.124016!
        '
        'Line6
        '
        Me.Line6.Height = 3.540551!
        Me.Line6.Left = 3.927166!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.5834646!
        Me.Line6.Width = 0!
        Me.Line6.X1 = 3.927166!
        Me.Line6.X2 = 3.927166!
        Me.Line6.Y1 = 0.5834646!
        Me.Line6.Y2 = 4.124016!
        '
        'Line7
        '
        Me.Line7.Height = 3.540551!
        Me.Line7.Left = 4.863386!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.5834646!
        Me.Line7.Width = 0!
        Me.Line7.X1 = 4.863386!
        Me.Line7.X2 = 4.863386!
        Me.Line7.Y1 = 0.5834646!
        Me.Line7.Y2 = 4.124016!
        '
        'Label4
        '
        Me.Label4.Height = 0.1771654!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.56063!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "Adult"
        Me.Label4.Top = 0.3751969!
        Me.Label4.Width = 0.4211779!
        '
        'Label5
        '
        Me.Label5.Height = 0.1771653!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.154331!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Adult"
        Me.Label5.Top = 0.3751969!
        Me.Label5.Width = 0.4211778!
        '
        'Label6
        '
        Me.Label6.Height = 0.1771653!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.604725!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "Child"
        Me.Label6.Top = 0.3751969!
        Me.Label6.Width = 0.4211778!
        '
        'Label7
        '
        Me.Label7.Height = 0.1771653!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 2.996063!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "Child"
        Me.Label7.Top = 0.3751969!
        Me.Label7.Width = 0.4211778!
        '
        'Label8
        '
        Me.Label8.Height = 0.1771653!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.920079!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "%"
        Me.Label8.Top = 0.3751969!
        Me.Label8.Width = 0.2440948!
        '
        'Label9
        '
        Me.Label9.Height = 0.1771653!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.332284!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "%"
        Me.Label9.Top = 0.3751969!
        Me.Label9.Width = 0.2440949!
        '
        'Label10
        '
        Me.Label10.Height = 0.1771653!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 3.678347!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "%"
        Me.Label10.Top = 0.3751969!
        Me.Label10.Width = 0.2440949!
        '
        'Label13
        '
        Me.Label13.Height = 0.1771653!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 7.247638!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = "%"
        Me.Label13.Top = 0.3751969!
        Me.Label13.Width = 0.2440949!
        '
        'Label14
        '
        Me.Label14.Height = 0.1771653!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0.3543307!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = ""
        Me.Label14.Text = "Longest Distance ="
        Me.Label14.Top = 4.280315!
        Me.Label14.Width = 1.287008!
        '
        'Label15
        '
        Me.Label15.Height = 0.1771653!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 2.770866!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = ""
        Me.Label15.Text = "Shortest Distance ="
        Me.Label15.Top = 4.280315!
        Me.Label15.Width = 1.287008!
        '
        'Label16
        '
        Me.Label16.Height = 0.1771653!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.373229!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = ""
        Me.Label16.Text = "Average Distance ="
        Me.Label16.Top = 4.280315!
        Me.Label16.Width = 1.287008!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label1, Me.Label2, Me.Label3, Me.R_Total, Me.r_With, Me.R_Without, Me.Line2, Me.age_description})
        Me.ReportHeader1.Height = 1.302083!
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
        Me.Report_Name.Text = "Map Distance Denisity Analysis"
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
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Total People Found:"
        Me.Label1.Top = 0.8385828!
        Me.Label1.Width = 1.301968!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.962599!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "People attachecd to a map:"
        Me.Label2.Top = 0.8385827!
        Me.Label2.Width = 1.761417!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771653!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.747244!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "People not attached to a map:"
        Me.Label3.Top = 0.8385827!
        Me.Label3.Width = 1.940158!
        '
        'R_Total
        '
        Me.R_Total.Height = 0.1771653!
        Me.R_Total.HyperLink = Nothing
        Me.R_Total.Left = 1.371653!
        Me.R_Total.Name = "R_Total"
        Me.R_Total.Style = ""
        Me.R_Total.Text = "Total"
        Me.R_Total.Top = 0.8385828!
        Me.R_Total.Width = 0.549607!
        '
        'r_With
        '
        Me.r_With.Height = 0.1771653!
        Me.r_With.HyperLink = Nothing
        Me.r_With.Left = 3.791339!
        Me.r_With.Name = "r_With"
        Me.r_With.Style = ""
        Me.r_With.Text = "Total"
        Me.r_With.Top = 0.8385827!
        Me.r_With.Width = 0.8933072!
        '
        'R_Without
        '
        Me.R_Without.Height = 0.1771653!
        Me.R_Without.HyperLink = Nothing
        Me.R_Without.Left = 6.759843!
        Me.R_Without.Name = "R_Without"
        Me.R_Without.Style = ""
        Me.R_Without.Text = "Total"
        Me.R_Without.Top = 0.8385827!
        Me.R_Without.Width = 0.9417324!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.046457!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 1.046457!
        Me.Line2.Y2 = 1.046457!
        '
        'age_description
        '
        Me.age_description.Height = 0.1771653!
        Me.age_description.HyperLink = Nothing
        Me.age_description.Left = 0!
        Me.age_description.Name = "age_description"
        Me.age_description.Style = "text-align: left"
        Me.age_description.Text = "Adult Age"
        Me.age_description.Top = 0.6031497!
        Me.age_description.Width = 7.701575!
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
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Label11, Me.Label12, Me.Line1})
        Me.PageFooter1.Height = 2.333333!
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
        Me.Page_Number.Top = 0.96063!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.9212599!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.9212599!
        Me.thin_line.Y2 = 0.9212599!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.96063!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.96063!
        Me.thick_line.Y2 = 0.96063!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.03070866!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 1.02441!
        Me.Footer_vision.Width = 7.214174!
        '
        'Label11
        '
        Me.Label11.Height = 0.5208662!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.04251969!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.Top = 0!
        Me.Label11.Width = 7.607825!
        '
        'Label12
        '
        Me.Label12.Height = 0.364567!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.03070866!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "The percentage figures are worked out by dividing the total amount of people foun" & _
            "d attached to a map by the amount of people found in each category."
        Me.Label12.Top = 0.5208662!
        Me.Label12.Width = 7.607826!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Analysis_Map_Distance
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Search_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Range26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a_p26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Child26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C_p26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.longest_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shortest_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.average_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.age_description, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
