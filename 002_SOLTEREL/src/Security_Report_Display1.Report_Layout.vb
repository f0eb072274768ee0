Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports System.Drawing.Printing
Partial Public Class Security_Report_Display1
    Inherits GrapeCity.ActiveReports.SectionReport

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Security_Report_Display1))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.User_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Password = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Church_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Generated_date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Barcode43 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode4 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine7 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine9 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine10 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine11 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine12 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine13 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine14 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine15 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine16 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine17 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine18 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine19 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine21 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine22 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine23 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine24 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine25 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine26 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine27 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine28 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine29 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine30 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine31 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine32 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine33 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine34 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine35 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine36 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine37 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine38 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine39 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine40 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine41 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine42 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine43 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine44 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine45 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine46 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine47 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine48 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Barcode3 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode5 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode2 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode7 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode8 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode9 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode10 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode11 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode12 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode13 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode14 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode15 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode16 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.CrossSectionLine20 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode6 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.CrossSectionLine49 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Barcode17 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode18 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode19 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode20 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode21 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode22 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode23 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode24 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode25 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode26 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Barcode27 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode44 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode45 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode28 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode29 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode30 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode31 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode32 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode33 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode34 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode35 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode36 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode37 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode38 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode39 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox41 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode40 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox42 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode41 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox43 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode42 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.User_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Password, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Church_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Generated_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.User_Name, Me.Password, Me.Line4, Me.l1, Me.l2, Me.l3, Me.l4, Me.l5, Me.l6, Me.l7, Me.l8, Me.l9, Me.l10, Me.l11, Me.l12, Me.l13, Me.l14, Me.l15, Me.l16, Me.l17, Me.l18, Me.l19, Me.l20, Me.l21, Me.l22, Me.l23, Me.l24, Me.l25, Me.l26, Me.l27, Me.l28, Me.l29, Me.l30, Me.l31, Me.l32, Me.l33, Me.l34, Me.l35, Me.l36, Me.l37, Me.l38, Me.l39, Me.l40, Me.l41, Me.l42, Me.l43, Me.l44, Me.l45})
        Me.Detail1.Height = 0.2570538!
        Me.Detail1.Name = "Detail1"
        '
        'User_Name
        '
        Me.User_Name.Height = 0.1841372!
        Me.User_Name.Left = 0.1968504!
        Me.User_Name.Name = "User_Name"
        Me.User_Name.Style = "text-align: center"
        Me.User_Name.Text = Nothing
        Me.User_Name.Top = 0.03937008!
        Me.User_Name.Width = 1.102362!
        '
        'Password
        '
        Me.Password.Height = 0.1841372!
        Me.Password.Left = 1.377953!
        Me.Password.Name = "Password"
        Me.Password.Style = "text-align: center"
        Me.Password.Text = Nothing
        Me.Password.Top = 0.03937008!
        Me.Password.Width = 1.102363!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.1574803!
        Me.Line4.LineColor = System.Drawing.Color.LightGray
        Me.Line4.LineWeight = 3.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.2362205!
        Me.Line4.Width = 11.22047!
        Me.Line4.X1 = 0.1574803!
        Me.Line4.X2 = 11.37795!
        Me.Line4.Y1 = 0.2362205!
        Me.Line4.Y2 = 0.2362205!
        '
        'l1
        '
        Me.l1.Height = 0.184252!
        Me.l1.HyperLink = Nothing
        Me.l1.Left = 2.53937!
        Me.l1.Name = "l1"
        Me.l1.Style = "text-align: center"
        Me.l1.Text = ""
        Me.l1.Top = 0.03937008!
        Me.l1.Width = 0.1574803!
        '
        'l2
        '
        Me.l2.Height = 0.184252!
        Me.l2.HyperLink = Nothing
        Me.l2.Left = 2.73622!
        Me.l2.Name = "l2"
        Me.l2.Style = "text-align: center"
        Me.l2.Text = ""
        Me.l2.Top = 0.03937008!
        Me.l2.Width = 0.1574803!
        '
        'l3
        '
        Me.l3.Height = 0.184252!
        Me.l3.HyperLink = Nothing
        Me.l3.Left = 2.937008!
        Me.l3.Name = "l3"
        Me.l3.Style = "text-align: center"
        Me.l3.Text = ""
        Me.l3.Top = 0.03937008!
        Me.l3.Width = 0.1574803!
        '
        'l4
        '
        Me.l4.Height = 0.184252!
        Me.l4.HyperLink = Nothing
        Me.l4.Left = 3.137795!
        Me.l4.Name = "l4"
        Me.l4.Style = "text-align: center"
        Me.l4.Text = ""
        Me.l4.Top = 0.03937008!
        Me.l4.Width = 0.1574803!
        '
        'l5
        '
        Me.l5.Height = 0.184252!
        Me.l5.HyperLink = Nothing
        Me.l5.Left = 3.326772!
        Me.l5.Name = "l5"
        Me.l5.Style = "text-align: center"
        Me.l5.Text = ""
        Me.l5.Top = 0.03937008!
        Me.l5.Width = 0.1574803!
        '
        'l6
        '
        Me.l6.Height = 0.184252!
        Me.l6.HyperLink = Nothing
        Me.l6.Left = 3.515748!
        Me.l6.Name = "l6"
        Me.l6.Style = "text-align: center"
        Me.l6.Text = ""
        Me.l6.Top = 0.03937008!
        Me.l6.Width = 0.1574803!
        '
        'l7
        '
        Me.l7.Height = 0.184252!
        Me.l7.HyperLink = Nothing
        Me.l7.Left = 3.720472!
        Me.l7.Name = "l7"
        Me.l7.Style = "text-align: center"
        Me.l7.Text = ""
        Me.l7.Top = 0.03937008!
        Me.l7.Width = 0.1574803!
        '
        'l8
        '
        Me.l8.Height = 0.184252!
        Me.l8.HyperLink = Nothing
        Me.l8.Left = 3.913386!
        Me.l8.Name = "l8"
        Me.l8.Style = "text-align: center"
        Me.l8.Text = ""
        Me.l8.Top = 0.03937008!
        Me.l8.Width = 0.1574803!
        '
        'l9
        '
        Me.l9.Height = 0.184252!
        Me.l9.HyperLink = Nothing
        Me.l9.Left = 4.11811!
        Me.l9.Name = "l9"
        Me.l9.Style = "text-align: center"
        Me.l9.Text = ""
        Me.l9.Top = 0.03937008!
        Me.l9.Width = 0.1574803!
        '
        'l10
        '
        Me.l10.Height = 0.184252!
        Me.l10.HyperLink = Nothing
        Me.l10.Left = 4.311024!
        Me.l10.Name = "l10"
        Me.l10.Style = "text-align: center"
        Me.l10.Text = ""
        Me.l10.Top = 0.03937008!
        Me.l10.Width = 0.1574803!
        '
        'l11
        '
        Me.l11.Height = 0.184252!
        Me.l11.HyperLink = Nothing
        Me.l11.Left = 4.507874!
        Me.l11.Name = "l11"
        Me.l11.Style = "text-align: center"
        Me.l11.Text = ""
        Me.l11.Top = 0.03937008!
        Me.l11.Width = 0.1574803!
        '
        'l12
        '
        Me.l12.Height = 0.184252!
        Me.l12.HyperLink = Nothing
        Me.l12.Left = 4.708662!
        Me.l12.Name = "l12"
        Me.l12.Style = "text-align: center"
        Me.l12.Text = ""
        Me.l12.Top = 0.03937008!
        Me.l12.Width = 0.1574803!
        '
        'l13
        '
        Me.l13.Height = 0.184252!
        Me.l13.HyperLink = Nothing
        Me.l13.Left = 4.901575!
        Me.l13.Name = "l13"
        Me.l13.Style = "text-align: center"
        Me.l13.Text = ""
        Me.l13.Top = 0.03937008!
        Me.l13.Width = 0.1574803!
        '
        'l14
        '
        Me.l14.Height = 0.184252!
        Me.l14.HyperLink = Nothing
        Me.l14.Left = 5.098425!
        Me.l14.Name = "l14"
        Me.l14.Style = "text-align: center"
        Me.l14.Text = ""
        Me.l14.Top = 0.03937008!
        Me.l14.Width = 0.1574803!
        '
        'l15
        '
        Me.l15.Height = 0.184252!
        Me.l15.HyperLink = Nothing
        Me.l15.Left = 5.291338!
        Me.l15.Name = "l15"
        Me.l15.Style = "text-align: center"
        Me.l15.Text = ""
        Me.l15.Top = 0.03937008!
        Me.l15.Width = 0.1574803!
        '
        'l16
        '
        Me.l16.Height = 0.184252!
        Me.l16.HyperLink = Nothing
        Me.l16.Left = 5.492126!
        Me.l16.Name = "l16"
        Me.l16.Style = "text-align: center"
        Me.l16.Text = ""
        Me.l16.Top = 0.03937008!
        Me.l16.Width = 0.1574803!
        '
        'l17
        '
        Me.l17.Height = 0.184252!
        Me.l17.HyperLink = Nothing
        Me.l17.Left = 5.68504!
        Me.l17.Name = "l17"
        Me.l17.Style = "text-align: center"
        Me.l17.Text = ""
        Me.l17.Top = 0.03937008!
        Me.l17.Width = 0.1574803!
        '
        'l18
        '
        Me.l18.Height = 0.184252!
        Me.l18.HyperLink = Nothing
        Me.l18.Left = 5.88189!
        Me.l18.Name = "l18"
        Me.l18.Style = "text-align: center"
        Me.l18.Text = ""
        Me.l18.Top = 0.03937008!
        Me.l18.Width = 0.1574803!
        '
        'l19
        '
        Me.l19.Height = 0.184252!
        Me.l19.HyperLink = Nothing
        Me.l19.Left = 6.086614!
        Me.l19.Name = "l19"
        Me.l19.Style = "text-align: center"
        Me.l19.Text = ""
        Me.l19.Top = 0.03937008!
        Me.l19.Width = 0.1574803!
        '
        'l20
        '
        Me.l20.Height = 0.1842519!
        Me.l20.HyperLink = Nothing
        Me.l20.Left = 6.292914!
        Me.l20.Name = "l20"
        Me.l20.Style = "text-align: center"
        Me.l20.Text = ""
        Me.l20.Top = 0.03937015!
        Me.l20.Width = 0.1574803!
        '
        'l21
        '
        Me.l21.Height = 0.1842519!
        Me.l21.HyperLink = Nothing
        Me.l21.Left = 6.484252!
        Me.l21.Name = "l21"
        Me.l21.Style = "text-align: center"
        Me.l21.Text = ""
        Me.l21.Top = 0.03937008!
        Me.l21.Width = 0.1574803!
        '
        'l22
        '
        Me.l22.Height = 0.1842519!
        Me.l22.HyperLink = Nothing
        Me.l22.Left = 6.673229!
        Me.l22.Name = "l22"
        Me.l22.Style = "text-align: center"
        Me.l22.Text = ""
        Me.l22.Top = 0.03937008!
        Me.l22.Width = 0.1574803!
        '
        'l23
        '
        Me.l23.Height = 0.1842519!
        Me.l23.HyperLink = Nothing
        Me.l23.Left = 6.877953!
        Me.l23.Name = "l23"
        Me.l23.Style = "text-align: center"
        Me.l23.Text = ""
        Me.l23.Top = 0.03937008!
        Me.l23.Width = 0.1574803!
        '
        'l24
        '
        Me.l24.Height = 0.1842519!
        Me.l24.HyperLink = Nothing
        Me.l24.Left = 7.066929!
        Me.l24.Name = "l24"
        Me.l24.Style = "text-align: center"
        Me.l24.Text = ""
        Me.l24.Top = 0.03937008!
        Me.l24.Width = 0.1574803!
        '
        'l25
        '
        Me.l25.Height = 0.1842519!
        Me.l25.HyperLink = Nothing
        Me.l25.Left = 7.255906!
        Me.l25.Name = "l25"
        Me.l25.Style = "text-align: center"
        Me.l25.Text = ""
        Me.l25.Top = 0.03937008!
        Me.l25.Width = 0.1574803!
        '
        'l26
        '
        Me.l26.Height = 0.1842519!
        Me.l26.HyperLink = Nothing
        Me.l26.Left = 7.456693!
        Me.l26.Name = "l26"
        Me.l26.Style = "text-align: center"
        Me.l26.Text = ""
        Me.l26.Top = 0.03937008!
        Me.l26.Width = 0.1574803!
        '
        'l27
        '
        Me.l27.Height = 0.1842519!
        Me.l27.HyperLink = Nothing
        Me.l27.Left = 7.661417!
        Me.l27.Name = "l27"
        Me.l27.Style = "text-align: center"
        Me.l27.Text = ""
        Me.l27.Top = 0.03937008!
        Me.l27.Width = 0.1574803!
        '
        'l28
        '
        Me.l28.Height = 0.1842519!
        Me.l28.HyperLink = Nothing
        Me.l28.Left = 7.858267!
        Me.l28.Name = "l28"
        Me.l28.Style = "text-align: center"
        Me.l28.Text = ""
        Me.l28.Top = 0.03937008!
        Me.l28.Width = 0.1574803!
        '
        'l29
        '
        Me.l29.Height = 0.1842519!
        Me.l29.HyperLink = Nothing
        Me.l29.Left = 8.055118!
        Me.l29.Name = "l29"
        Me.l29.Style = "text-align: center"
        Me.l29.Text = ""
        Me.l29.Top = 0.03937008!
        Me.l29.Width = 0.1574803!
        '
        'l30
        '
        Me.l30.Height = 0.1842519!
        Me.l30.HyperLink = Nothing
        Me.l30.Left = 8.251968!
        Me.l30.Name = "l30"
        Me.l30.Style = "text-align: center"
        Me.l30.Text = ""
        Me.l30.Top = 0.03937008!
        Me.l30.Width = 0.1574803!
        '
        'l31
        '
        Me.l31.Height = 0.1842519!
        Me.l31.HyperLink = Nothing
        Me.l31.Left = 8.452756!
        Me.l31.Name = "l31"
        Me.l31.Style = "text-align: center"
        Me.l31.Text = ""
        Me.l31.Top = 0.03937008!
        Me.l31.Width = 0.1574803!
        '
        'l32
        '
        Me.l32.Height = 0.1842519!
        Me.l32.HyperLink = Nothing
        Me.l32.Left = 8.649606!
        Me.l32.Name = "l32"
        Me.l32.Style = "text-align: center"
        Me.l32.Text = ""
        Me.l32.Top = 0.03937008!
        Me.l32.Width = 0.1574803!
        '
        'l33
        '
        Me.l33.Height = 0.1842519!
        Me.l33.HyperLink = Nothing
        Me.l33.Left = 8.84252!
        Me.l33.Name = "l33"
        Me.l33.Style = "text-align: center"
        Me.l33.Text = ""
        Me.l33.Top = 0.03937008!
        Me.l33.Width = 0.1574803!
        '
        'l34
        '
        Me.l34.Height = 0.1842519!
        Me.l34.HyperLink = Nothing
        Me.l34.Left = 9.044884!
        Me.l34.Name = "l34"
        Me.l34.Style = "text-align: center"
        Me.l34.Text = ""
        Me.l34.Top = 0.03937014!
        Me.l34.Width = 0.1574803!
        '
        'l35
        '
        Me.l35.Height = 0.1842519!
        Me.l35.HyperLink = Nothing
        Me.l35.Left = 9.232284!
        Me.l35.Name = "l35"
        Me.l35.Style = "text-align: center"
        Me.l35.Text = ""
        Me.l35.Top = 0.03937008!
        Me.l35.Width = 0.1574803!
        '
        'l36
        '
        Me.l36.Height = 0.1842519!
        Me.l36.HyperLink = Nothing
        Me.l36.Left = 9.42126!
        Me.l36.Name = "l36"
        Me.l36.Style = "text-align: center"
        Me.l36.Text = ""
        Me.l36.Top = 0.03937008!
        Me.l36.Width = 0.1574803!
        '
        'l37
        '
        Me.l37.Height = 0.1842519!
        Me.l37.HyperLink = Nothing
        Me.l37.Left = 9.614173!
        Me.l37.Name = "l37"
        Me.l37.Style = "text-align: center"
        Me.l37.Text = ""
        Me.l37.Top = 0.03937008!
        Me.l37.Width = 0.1574803!
        '
        'l38
        '
        Me.l38.Height = 0.1842519!
        Me.l38.HyperLink = Nothing
        Me.l38.Left = 9.822835!
        Me.l38.Name = "l38"
        Me.l38.Style = "text-align: center"
        Me.l38.Text = ""
        Me.l38.Top = 0.03937008!
        Me.l38.Width = 0.1574803!
        '
        'l39
        '
        Me.l39.Height = 0.1842519!
        Me.l39.HyperLink = Nothing
        Me.l39.Left = 10.02362!
        Me.l39.Name = "l39"
        Me.l39.Style = "text-align: center"
        Me.l39.Text = ""
        Me.l39.Top = 0.03937008!
        Me.l39.Width = 0.1574803!
        '
        'l40
        '
        Me.l40.Height = 0.1842519!
        Me.l40.HyperLink = Nothing
        Me.l40.Left = 10.21654!
        Me.l40.Name = "l40"
        Me.l40.Style = "text-align: center"
        Me.l40.Text = ""
        Me.l40.Top = 0.03937008!
        Me.l40.Width = 0.1574803!
        '
        'l41
        '
        Me.l41.Height = 0.1842519!
        Me.l41.HyperLink = Nothing
        Me.l41.Left = 10.41339!
        Me.l41.Name = "l41"
        Me.l41.Style = "text-align: center"
        Me.l41.Text = ""
        Me.l41.Top = 0.03937008!
        Me.l41.Width = 0.1574803!
        '
        'l42
        '
        Me.l42.Height = 0.1842519!
        Me.l42.HyperLink = Nothing
        Me.l42.Left = 10.61024!
        Me.l42.Name = "l42"
        Me.l42.Style = "text-align: center"
        Me.l42.Text = ""
        Me.l42.Top = 0.03937008!
        Me.l42.Width = 0.1574803!
        '
        'l43
        '
        Me.l43.Height = 0.1842519!
        Me.l43.HyperLink = Nothing
        Me.l43.Left = 10.81102!
        Me.l43.Name = "l43"
        Me.l43.Style = "text-align: center"
        Me.l43.Text = ""
        Me.l43.Top = 0.03937008!
        Me.l43.Width = 0.1574803!
        '
        'l44
        '
        Me.l44.Height = 0.1842519!
        Me.l44.HyperLink = Nothing
        Me.l44.Left = 11.0!
        Me.l44.Name = "l44"
        Me.l44.Style = "text-align: center"
        Me.l44.Text = ""
        Me.l44.Top = 0.03937008!
        Me.l44.Width = 0.1574803!
        '
        'l45
        '
        Me.l45.Height = 0.1842519!
        Me.l45.HyperLink = Nothing
        Me.l45.Left = 11.19685!
        Me.l45.Name = "l45"
        Me.l45.Style = "text-align: center"
        Me.l45.Text = ""
        Me.l45.Top = 0.03937008!
        Me.l45.Width = 0.1574803!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Church_Name, Me.Report_Name, Me.Generated_date})
        Me.ReportHeader1.Height = 0.5937501!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Church_Name
        '
        Me.Church_Name.CanShrink = True
        Me.Church_Name.Height = 0.1968504!
        Me.Church_Name.Left = 0.1574803!
        Me.Church_Name.Name = "Church_Name"
        Me.Church_Name.Style = "font-size: 9.75pt; font-style: normal"
        Me.Church_Name.Text = "Church_Name"
        Me.Church_Name.Top = 0.3543307!
        Me.Church_Name.Width = 6.614174!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.1968504!
        Me.Report_Name.Left = 0.1574803!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 12pt; font-style: normal; font-weight: bold"
        Me.Report_Name.Text = "Pastoral Care Security Report"
        Me.Report_Name.Top = 0.1326772!
        Me.Report_Name.Width = 2.677166!
        '
        'Generated_date
        '
        Me.Generated_date.CanShrink = True
        Me.Generated_date.Height = 0.1968504!
        Me.Generated_date.Left = 9.6063!
        Me.Generated_date.Name = "Generated_date"
        Me.Generated_date.Style = "font-size: 9.75pt; font-style: normal; text-align: right"
        Me.Generated_date.Text = "Generated_Date"
        Me.Generated_date.Top = 0.3543307!
        Me.Generated_date.Width = 1.771654!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.3958333!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanGrow = False
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Barcode43, Me.Barcode4, Me.Barcode1, Me.TextBox10, Me.Label1, Me.Label2, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.Line1, Me.Line2, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.CrossSectionLine7, Me.CrossSectionLine8, Me.CrossSectionLine9, Me.CrossSectionLine10, Me.CrossSectionLine11, Me.Line3, Me.CrossSectionLine12, Me.CrossSectionLine13, Me.CrossSectionLine14, Me.CrossSectionLine15, Me.CrossSectionLine16, Me.CrossSectionLine17, Me.CrossSectionLine18, Me.CrossSectionLine19, Me.CrossSectionLine21, Me.CrossSectionLine22, Me.CrossSectionLine23, Me.CrossSectionLine24, Me.CrossSectionLine25, Me.CrossSectionLine26, Me.CrossSectionLine27, Me.CrossSectionLine28, Me.CrossSectionLine29, Me.CrossSectionLine30, Me.CrossSectionLine31, Me.CrossSectionLine32, Me.CrossSectionLine33, Me.CrossSectionLine34, Me.CrossSectionLine35, Me.CrossSectionLine36, Me.CrossSectionLine37, Me.CrossSectionLine38, Me.CrossSectionLine39, Me.CrossSectionLine40, Me.CrossSectionLine41, Me.CrossSectionLine42, Me.CrossSectionLine43, Me.CrossSectionLine44, Me.CrossSectionLine45, Me.CrossSectionLine46, Me.CrossSectionLine47, Me.CrossSectionLine48, Me.TextBox21, Me.Label3, Me.Label4, Me.Label5, Me.Barcode3, Me.TextBox1, Me.TextBox2, Me.Barcode5, Me.Barcode2, Me.TextBox5, Me.Barcode7, Me.TextBox6, Me.Barcode8, Me.TextBox7, Me.Barcode9, Me.TextBox8, Me.Barcode10, Me.TextBox9, Me.Barcode11, Me.TextBox11, Me.Barcode12, Me.TextBox12, Me.Barcode13, Me.TextBox13, Me.Barcode14, Me.TextBox14, Me.Barcode15, Me.TextBox15, Me.Barcode16, Me.TextBox16, Me.CrossSectionLine20, Me.TextBox3, Me.Barcode6, Me.TextBox4, Me.CrossSectionLine49, Me.Barcode17, Me.TextBox17, Me.Barcode18, Me.TextBox18, Me.Barcode19, Me.TextBox19, Me.Barcode20, Me.TextBox20, Me.Barcode21, Me.Barcode22, Me.Barcode23, Me.Barcode24, Me.Barcode25, Me.Barcode26, Me.Barcode27, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.Barcode44, Me.TextBox22, Me.Barcode45, Me.TextBox45, Me.Barcode28, Me.TextBox30, Me.Barcode29, Me.TextBox31, Me.Barcode30, Me.TextBox32, Me.Barcode31, Me.TextBox33, Me.Barcode32, Me.TextBox34, Me.Barcode33, Me.TextBox35, Me.Barcode34, Me.TextBox36, Me.Barcode35, Me.TextBox37, Me.Barcode36, Me.TextBox38, Me.Barcode37, Me.TextBox39, Me.Barcode38, Me.TextBox40, Me.Barcode39, Me.TextBox41, Me.Barcode40, Me.TextBox42, Me.Barcode41, Me.TextBox43, Me.Barcode42, Me.TextBox44})
        Me.PageHeader1.Height = 2.776739!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Barcode43
        '
        Me.Barcode43.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode43.AutoSize = False
        Me.Barcode43.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode43.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode43.Height = 2.400788!
        Me.Barcode43.Left = 6.484252!
        Me.Barcode43.Name = "Barcode43"
        Me.Barcode43.QRCode.Encoding = CType(resources.GetObject("resource.Encoding"), System.Text.Encoding)
        Me.Barcode43.QuietZoneBottom = 0!
        Me.Barcode43.QuietZoneLeft = 0!
        Me.Barcode43.QuietZoneRight = 0!
        Me.Barcode43.QuietZoneTop = 0!
        Me.Barcode43.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode43.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode43.Top = 0.3149607!
        Me.Barcode43.Width = 0.1574803!
        '
        'Barcode4
        '
        Me.Barcode4.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode4.AutoSize = False
        Me.Barcode4.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode4.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode4.Height = 2.400787!
        Me.Barcode4.Left = 2.931103!
        Me.Barcode4.Name = "Barcode4"
        Me.Barcode4.QRCode.Encoding = CType(resources.GetObject("resource.Encoding1"), System.Text.Encoding)
        Me.Barcode4.QuietZoneBottom = 0!
        Me.Barcode4.QuietZoneLeft = 0!
        Me.Barcode4.QuietZoneRight = 0!
        Me.Barcode4.QuietZoneTop = 0!
        Me.Barcode4.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode4.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode4.Text = "Read/Write Family Files"
        Me.Barcode4.Top = 0.3157481!
        Me.Barcode4.Width = 0.1574803!
        '
        'Barcode1
        '
        Me.Barcode1.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode1.AutoSize = False
        Me.Barcode1.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.Height = 2.400787!
        Me.Barcode1.Left = 2.519685!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.QRCode.Encoding = CType(resources.GetObject("resource.Encoding2"), System.Text.Encoding)
        Me.Barcode1.QuietZoneBottom = 0!
        Me.Barcode1.QuietZoneLeft = 0!
        Me.Barcode1.QuietZoneRight = 0!
        Me.Barcode1.QuietZoneTop = 0!
        Me.Barcode1.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode1.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode1.Text = "Security Setup Access"
        Me.Barcode1.Top = 0.3157481!
        Me.Barcode1.Width = 0.1574803!
        '
        'TextBox10
        '
        Me.TextBox10.Height = 2.400788!
        Me.TextBox10.Left = 2.669291!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox10.Text = Nothing
        Me.TextBox10.Top = 0.315748!
        Me.TextBox10.Width = 0.1023622!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1968504!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label1.Text = "User Name"
        Me.Label1.Top = 2.560236!
        Me.Label1.Width = 1.102362!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.377953!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label2.Text = "Password"
        Me.Label2.Top = 2.559055!
        Me.Label2.Width = 1.102362!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.0!
        Me.CrossSectionLine1.Left = 1.338583!
        Me.CrossSectionLine1.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine1.LineWeight = 3.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0.0!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.21875!
        Me.CrossSectionLine2.Left = 2.519685!
        Me.CrossSectionLine2.LineWeight = 3.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0.0!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0.2291339!
        Me.CrossSectionLine3.Left = 2.716536!
        Me.CrossSectionLine3.LineWeight = 3.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.1574803!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 11.22047!
        Me.Line1.X1 = 0.1574803!
        Me.Line1.X2 = 11.37795!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0000001043081!
        Me.Line2.Left = 0.1574803!
        Me.Line2.LineColor = System.Drawing.Color.LightGray
        Me.Line2.LineWeight = 3.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.2291338!
        Me.Line2.Width = 11.22047!
        Me.Line2.X1 = 0.1574803!
        Me.Line2.X2 = 11.37795!
        Me.Line2.Y1 = 0.2291338!
        Me.Line2.Y2 = 0.2291339!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 0.2291339!
        Me.CrossSectionLine4.Left = 0.1574803!
        Me.CrossSectionLine4.LineWeight = 3.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0.0!
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0.2291339!
        Me.CrossSectionLine5.Left = 2.913386!
        Me.CrossSectionLine5.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine5.LineWeight = 3.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 0.2291339!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0.2291339!
        Me.CrossSectionLine6.Left = 3.110236!
        Me.CrossSectionLine6.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine6.LineWeight = 3.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0.2291339!
        '
        'CrossSectionLine7
        '
        Me.CrossSectionLine7.Bottom = 0.2291339!
        Me.CrossSectionLine7.Left = 3.307087!
        Me.CrossSectionLine7.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine7.LineWeight = 3.0!
        Me.CrossSectionLine7.Name = "CrossSectionLine7"
        Me.CrossSectionLine7.Top = 0.2291339!
        '
        'CrossSectionLine8
        '
        Me.CrossSectionLine8.Bottom = 0.2291339!
        Me.CrossSectionLine8.Left = 3.503937!
        Me.CrossSectionLine8.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine8.LineWeight = 3.0!
        Me.CrossSectionLine8.Name = "CrossSectionLine8"
        Me.CrossSectionLine8.Top = 0.2291339!
        '
        'CrossSectionLine9
        '
        Me.CrossSectionLine9.Bottom = 0.2291339!
        Me.CrossSectionLine9.Left = 3.700788!
        Me.CrossSectionLine9.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine9.LineWeight = 3.0!
        Me.CrossSectionLine9.Name = "CrossSectionLine9"
        Me.CrossSectionLine9.Top = 0.2291339!
        '
        'CrossSectionLine10
        '
        Me.CrossSectionLine10.Bottom = 0.2291339!
        Me.CrossSectionLine10.Left = 3.897638!
        Me.CrossSectionLine10.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine10.LineWeight = 3.0!
        Me.CrossSectionLine10.Name = "CrossSectionLine10"
        Me.CrossSectionLine10.Top = 0.2291339!
        '
        'CrossSectionLine11
        '
        Me.CrossSectionLine11.Bottom = 0.2291339!
        Me.CrossSectionLine11.Left = 4.094489!
        Me.CrossSectionLine11.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine11.LineWeight = 3.0!
        Me.CrossSectionLine11.Name = "CrossSectionLine11"
        Me.CrossSectionLine11.Top = 0.2291339!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.1574803!
        Me.Line3.LineColor = System.Drawing.Color.LightGray
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 2.755906!
        Me.Line3.Width = 11.22047!
        Me.Line3.X1 = 0.1574803!
        Me.Line3.X2 = 11.37795!
        Me.Line3.Y1 = 2.755906!
        Me.Line3.Y2 = 2.755906!
        '
        'CrossSectionLine12
        '
        Me.CrossSectionLine12.Bottom = 0.2291339!
        Me.CrossSectionLine12.Left = 4.291339!
        Me.CrossSectionLine12.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine12.LineWeight = 3.0!
        Me.CrossSectionLine12.Name = "CrossSectionLine12"
        Me.CrossSectionLine12.Top = 0.2291339!
        '
        'CrossSectionLine13
        '
        Me.CrossSectionLine13.Bottom = 0.2291339!
        Me.CrossSectionLine13.Left = 4.488189!
        Me.CrossSectionLine13.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine13.LineWeight = 3.0!
        Me.CrossSectionLine13.Name = "CrossSectionLine13"
        Me.CrossSectionLine13.Top = 0.2291339!
        '
        'CrossSectionLine14
        '
        Me.CrossSectionLine14.Bottom = 0.2268699!
        Me.CrossSectionLine14.Left = 7.047245!
        Me.CrossSectionLine14.LineWeight = 3.0!
        Me.CrossSectionLine14.Name = "CrossSectionLine14"
        Me.CrossSectionLine14.Top = 0.0!
        '
        'CrossSectionLine15
        '
        Me.CrossSectionLine15.Bottom = 0.2291339!
        Me.CrossSectionLine15.Left = 4.88189!
        Me.CrossSectionLine15.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine15.LineWeight = 3.0!
        Me.CrossSectionLine15.Name = "CrossSectionLine15"
        Me.CrossSectionLine15.Top = 0.2291339!
        '
        'CrossSectionLine16
        '
        Me.CrossSectionLine16.Bottom = 0.2291339!
        Me.CrossSectionLine16.Left = 5.078741!
        Me.CrossSectionLine16.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine16.LineWeight = 3.0!
        Me.CrossSectionLine16.Name = "CrossSectionLine16"
        Me.CrossSectionLine16.Top = 0.2291339!
        '
        'CrossSectionLine17
        '
        Me.CrossSectionLine17.Bottom = 0.2291339!
        Me.CrossSectionLine17.Left = 5.275591!
        Me.CrossSectionLine17.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine17.LineWeight = 3.0!
        Me.CrossSectionLine17.Name = "CrossSectionLine17"
        Me.CrossSectionLine17.Top = 0.2291339!
        '
        'CrossSectionLine18
        '
        Me.CrossSectionLine18.Bottom = 0.2291339!
        Me.CrossSectionLine18.Left = 5.472441!
        Me.CrossSectionLine18.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine18.LineWeight = 3.0!
        Me.CrossSectionLine18.Name = "CrossSectionLine18"
        Me.CrossSectionLine18.Top = 0.2291339!
        '
        'CrossSectionLine19
        '
        Me.CrossSectionLine19.Bottom = 0.2291339!
        Me.CrossSectionLine19.Left = 5.669292!
        Me.CrossSectionLine19.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine19.LineWeight = 3.0!
        Me.CrossSectionLine19.Name = "CrossSectionLine19"
        Me.CrossSectionLine19.Top = 0.2291339!
        '
        'CrossSectionLine21
        '
        Me.CrossSectionLine21.Bottom = 0.2291339!
        Me.CrossSectionLine21.Left = 6.062993!
        Me.CrossSectionLine21.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine21.LineWeight = 3.0!
        Me.CrossSectionLine21.Name = "CrossSectionLine21"
        Me.CrossSectionLine21.Top = 0.2291339!
        '
        'CrossSectionLine22
        '
        Me.CrossSectionLine22.Bottom = 0.2291339!
        Me.CrossSectionLine22.Left = 6.259843!
        Me.CrossSectionLine22.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine22.LineWeight = 3.0!
        Me.CrossSectionLine22.Name = "CrossSectionLine22"
        Me.CrossSectionLine22.Top = 0.2291339!
        '
        'CrossSectionLine23
        '
        Me.CrossSectionLine23.Bottom = 0.2291339!
        Me.CrossSectionLine23.Left = 6.456693!
        Me.CrossSectionLine23.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine23.LineWeight = 3.0!
        Me.CrossSectionLine23.Name = "CrossSectionLine23"
        Me.CrossSectionLine23.Top = 0.2291339!
        '
        'CrossSectionLine24
        '
        Me.CrossSectionLine24.Bottom = 0.2291339!
        Me.CrossSectionLine24.Left = 6.653544!
        Me.CrossSectionLine24.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine24.LineWeight = 3.0!
        Me.CrossSectionLine24.Name = "CrossSectionLine24"
        Me.CrossSectionLine24.Top = 0.2291339!
        '
        'CrossSectionLine25
        '
        Me.CrossSectionLine25.Bottom = 0.2291339!
        Me.CrossSectionLine25.Left = 6.850394!
        Me.CrossSectionLine25.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine25.LineWeight = 3.0!
        Me.CrossSectionLine25.Name = "CrossSectionLine25"
        Me.CrossSectionLine25.Top = 0.2291339!
        '
        'CrossSectionLine26
        '
        Me.CrossSectionLine26.Bottom = 0.2061558!
        Me.CrossSectionLine26.Left = 9.40945!
        Me.CrossSectionLine26.LineWeight = 3.0!
        Me.CrossSectionLine26.Name = "CrossSectionLine26"
        Me.CrossSectionLine26.Top = 0.2291339!
        '
        'CrossSectionLine27
        '
        Me.CrossSectionLine27.Bottom = 0.2291339!
        Me.CrossSectionLine27.Left = 7.244095!
        Me.CrossSectionLine27.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine27.LineWeight = 3.0!
        Me.CrossSectionLine27.Name = "CrossSectionLine27"
        Me.CrossSectionLine27.Top = 0.2291339!
        '
        'CrossSectionLine28
        '
        Me.CrossSectionLine28.Bottom = 0.2291339!
        Me.CrossSectionLine28.Left = 7.440946!
        Me.CrossSectionLine28.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine28.LineWeight = 3.0!
        Me.CrossSectionLine28.Name = "CrossSectionLine28"
        Me.CrossSectionLine28.Top = 0.2291339!
        '
        'CrossSectionLine29
        '
        Me.CrossSectionLine29.Bottom = 0.2291339!
        Me.CrossSectionLine29.Left = 7.637796!
        Me.CrossSectionLine29.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine29.LineWeight = 3.0!
        Me.CrossSectionLine29.Name = "CrossSectionLine29"
        Me.CrossSectionLine29.Top = 0.2291339!
        '
        'CrossSectionLine30
        '
        Me.CrossSectionLine30.Bottom = 0.2291339!
        Me.CrossSectionLine30.Left = 7.834646!
        Me.CrossSectionLine30.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine30.LineWeight = 3.0!
        Me.CrossSectionLine30.Name = "CrossSectionLine30"
        Me.CrossSectionLine30.Top = 0.2291339!
        '
        'CrossSectionLine31
        '
        Me.CrossSectionLine31.Bottom = 0.2291339!
        Me.CrossSectionLine31.Left = 8.031497!
        Me.CrossSectionLine31.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine31.LineWeight = 3.0!
        Me.CrossSectionLine31.Name = "CrossSectionLine31"
        Me.CrossSectionLine31.Top = 0.2291339!
        '
        'CrossSectionLine32
        '
        Me.CrossSectionLine32.Bottom = 0.2291339!
        Me.CrossSectionLine32.Left = 8.228347!
        Me.CrossSectionLine32.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine32.LineWeight = 3.0!
        Me.CrossSectionLine32.Name = "CrossSectionLine32"
        Me.CrossSectionLine32.Top = 0.2291339!
        '
        'CrossSectionLine33
        '
        Me.CrossSectionLine33.Bottom = 0.2291339!
        Me.CrossSectionLine33.Left = 8.425198!
        Me.CrossSectionLine33.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine33.LineWeight = 3.0!
        Me.CrossSectionLine33.Name = "CrossSectionLine33"
        Me.CrossSectionLine33.Top = 0.2291339!
        '
        'CrossSectionLine34
        '
        Me.CrossSectionLine34.Bottom = 0.2291339!
        Me.CrossSectionLine34.Left = 8.622047!
        Me.CrossSectionLine34.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine34.LineWeight = 3.0!
        Me.CrossSectionLine34.Name = "CrossSectionLine34"
        Me.CrossSectionLine34.Top = 0.2291339!
        '
        'CrossSectionLine35
        '
        Me.CrossSectionLine35.Bottom = 0.2291339!
        Me.CrossSectionLine35.Left = 8.818898!
        Me.CrossSectionLine35.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine35.LineWeight = 3.0!
        Me.CrossSectionLine35.Name = "CrossSectionLine35"
        Me.CrossSectionLine35.Top = 0.2291339!
        '
        'CrossSectionLine36
        '
        Me.CrossSectionLine36.Bottom = 0.2291339!
        Me.CrossSectionLine36.Left = 9.015749!
        Me.CrossSectionLine36.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine36.LineWeight = 3.0!
        Me.CrossSectionLine36.Name = "CrossSectionLine36"
        Me.CrossSectionLine36.Top = 0.2291339!
        '
        'CrossSectionLine37
        '
        Me.CrossSectionLine37.Bottom = 0.2291339!
        Me.CrossSectionLine37.Left = 9.212599!
        Me.CrossSectionLine37.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine37.LineWeight = 3.0!
        Me.CrossSectionLine37.Name = "CrossSectionLine37"
        Me.CrossSectionLine37.Top = 0.2291339!
        '
        'CrossSectionLine38
        '
        Me.CrossSectionLine38.Bottom = 0.2291339!
        Me.CrossSectionLine38.Left = 9.40945!
        Me.CrossSectionLine38.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine38.LineWeight = 3.0!
        Me.CrossSectionLine38.Name = "CrossSectionLine38"
        Me.CrossSectionLine38.Top = 0.2291339!
        '
        'CrossSectionLine39
        '
        Me.CrossSectionLine39.Bottom = 0.2291339!
        Me.CrossSectionLine39.Left = 9.596064!
        Me.CrossSectionLine39.LineWeight = 3.0!
        Me.CrossSectionLine39.Name = "CrossSectionLine39"
        Me.CrossSectionLine39.Top = 0.0!
        '
        'CrossSectionLine40
        '
        Me.CrossSectionLine40.Bottom = 0.2291339!
        Me.CrossSectionLine40.Left = 9.80315!
        Me.CrossSectionLine40.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine40.LineWeight = 3.0!
        Me.CrossSectionLine40.Name = "CrossSectionLine40"
        Me.CrossSectionLine40.Top = 0.2291339!
        '
        'CrossSectionLine41
        '
        Me.CrossSectionLine41.Bottom = 0.2291339!
        Me.CrossSectionLine41.Left = 10.0!
        Me.CrossSectionLine41.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine41.LineWeight = 3.0!
        Me.CrossSectionLine41.Name = "CrossSectionLine41"
        Me.CrossSectionLine41.Top = 0.2291339!
        '
        'CrossSectionLine42
        '
        Me.CrossSectionLine42.Bottom = 0.2291339!
        Me.CrossSectionLine42.Left = 10.19685!
        Me.CrossSectionLine42.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine42.LineWeight = 3.0!
        Me.CrossSectionLine42.Name = "CrossSectionLine42"
        Me.CrossSectionLine42.Top = 0.2291339!
        '
        'CrossSectionLine43
        '
        Me.CrossSectionLine43.Bottom = 0.2291339!
        Me.CrossSectionLine43.Left = 10.3937!
        Me.CrossSectionLine43.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine43.LineWeight = 3.0!
        Me.CrossSectionLine43.Name = "CrossSectionLine43"
        Me.CrossSectionLine43.Top = 0.2291339!
        '
        'CrossSectionLine44
        '
        Me.CrossSectionLine44.Bottom = 0.2291339!
        Me.CrossSectionLine44.Left = 10.59055!
        Me.CrossSectionLine44.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine44.LineWeight = 3.0!
        Me.CrossSectionLine44.Name = "CrossSectionLine44"
        Me.CrossSectionLine44.Top = 0.2291339!
        '
        'CrossSectionLine45
        '
        Me.CrossSectionLine45.Bottom = 0.2291339!
        Me.CrossSectionLine45.Left = 10.7874!
        Me.CrossSectionLine45.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine45.LineWeight = 3.0!
        Me.CrossSectionLine45.Name = "CrossSectionLine45"
        Me.CrossSectionLine45.Top = 0.2291339!
        '
        'CrossSectionLine46
        '
        Me.CrossSectionLine46.Bottom = 0.2291339!
        Me.CrossSectionLine46.Left = 10.98425!
        Me.CrossSectionLine46.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine46.LineWeight = 3.0!
        Me.CrossSectionLine46.Name = "CrossSectionLine46"
        Me.CrossSectionLine46.Top = 0.2291339!
        '
        'CrossSectionLine47
        '
        Me.CrossSectionLine47.Bottom = 0.2291339!
        Me.CrossSectionLine47.Left = 11.1811!
        Me.CrossSectionLine47.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine47.LineWeight = 3.0!
        Me.CrossSectionLine47.Name = "CrossSectionLine47"
        Me.CrossSectionLine47.Top = 0.2291339!
        '
        'CrossSectionLine48
        '
        Me.CrossSectionLine48.Bottom = 0.2291339!
        Me.CrossSectionLine48.Left = 11.37795!
        Me.CrossSectionLine48.LineWeight = 3.0!
        Me.CrossSectionLine48.Name = "CrossSectionLine48"
        Me.CrossSectionLine48.Top = 0.0!
        '
        'TextBox21
        '
        Me.TextBox21.Height = 2.400788!
        Me.TextBox21.Left = 6.625984!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox21.Text = Nothing
        Me.TextBox21.Top = 0.3149607!
        Me.TextBox21.Width = 0.1023622!
        '
        'Label3
        '
        Me.Label3.Height = 0.15625!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.771654!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label3.Text = "Church"
        Me.Label3.Top = 0.03110236!
        Me.Label3.Width = 4.196456!
        '
        'Label4
        '
        Me.Label4.Height = 0.1980315!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 7.047245!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label4.Text = "Explore"
        Me.Label4.Top = 0.03110236!
        Me.Label4.Width = 2.519686!
        '
        'Label5
        '
        Me.Label5.Height = 0.15625!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 9.6063!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
        Me.Label5.Text = "Other"
        Me.Label5.Top = 0.03110236!
        Me.Label5.Width = 1.771654!
        '
        'Barcode3
        '
        Me.Barcode3.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode3.AutoSize = False
        Me.Barcode3.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode3.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode3.Height = 2.400787!
        Me.Barcode3.Left = 2.716536!
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.QRCode.Encoding = CType(resources.GetObject("resource.Encoding3"), System.Text.Encoding)
        Me.Barcode3.QuietZoneBottom = 0!
        Me.Barcode3.QuietZoneLeft = 0!
        Me.Barcode3.QuietZoneRight = 0!
        Me.Barcode3.QuietZoneTop = 0!
        Me.Barcode3.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode3.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode3.Text = "Add a Family"
        Me.Barcode3.Top = 0.3157481!
        Me.Barcode3.Width = 0.1574803!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 2.400787!
        Me.TextBox1.Left = 2.866142!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.3149606!
        Me.TextBox1.Width = 0.1023622!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 2.400787!
        Me.TextBox2.Left = 3.070866!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox2.Text = Nothing
        Me.TextBox2.Top = 0.3149606!
        Me.TextBox2.Width = 0.1023622!
        '
        'Barcode5
        '
        Me.Barcode5.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode5.AutoSize = False
        Me.Barcode5.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode5.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode5.Height = 2.400787!
        Me.Barcode5.Left = 3.110236!
        Me.Barcode5.Name = "Barcode5"
        Me.Barcode5.QRCode.Encoding = CType(resources.GetObject("resource.Encoding4"), System.Text.Encoding)
        Me.Barcode5.QuietZoneBottom = 0!
        Me.Barcode5.QuietZoneLeft = 0!
        Me.Barcode5.QuietZoneRight = 0!
        Me.Barcode5.QuietZoneTop = 0!
        Me.Barcode5.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode5.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode5.Text = "Read Only Family Files"
        Me.Barcode5.Top = 0.3157481!
        Me.Barcode5.Width = 0.1574803!
        '
        'Barcode2
        '
        Me.Barcode2.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode2.AutoSize = False
        Me.Barcode2.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode2.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode2.Height = 2.400787!
        Me.Barcode2.Left = 3.503937!
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.QRCode.Encoding = CType(resources.GetObject("resource.Encoding5"), System.Text.Encoding)
        Me.Barcode2.QuietZoneBottom = 0!
        Me.Barcode2.QuietZoneLeft = 0!
        Me.Barcode2.QuietZoneRight = 0!
        Me.Barcode2.QuietZoneTop = 0!
        Me.Barcode2.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode2.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode2.Text = "Notebook-Visitation Notes"
        Me.Barcode2.Top = 0.3157481!
        Me.Barcode2.Width = 0.1574803!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 2.400788!
        Me.TextBox5.Left = 3.633858!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 0.3149606!
        Me.TextBox5.Width = 0.1023622!
        '
        'Barcode7
        '
        Me.Barcode7.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode7.AutoSize = False
        Me.Barcode7.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode7.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode7.Height = 2.400787!
        Me.Barcode7.Left = 3.700788!
        Me.Barcode7.Name = "Barcode7"
        Me.Barcode7.QRCode.Encoding = CType(resources.GetObject("resource.Encoding6"), System.Text.Encoding)
        Me.Barcode7.QuietZoneBottom = 0!
        Me.Barcode7.QuietZoneLeft = 0!
        Me.Barcode7.QuietZoneRight = 0!
        Me.Barcode7.QuietZoneTop = 0!
        Me.Barcode7.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode7.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode7.Text = "NoteBook-Personal Notes"
        Me.Barcode7.Top = 0.3157481!
        Me.Barcode7.Width = 0.1574803!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 2.400788!
        Me.TextBox6.Left = 3.84252!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox6.Text = Nothing
        Me.TextBox6.Top = 0.315748!
        Me.TextBox6.Width = 0.1023622!
        '
        'Barcode8
        '
        Me.Barcode8.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode8.AutoSize = False
        Me.Barcode8.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode8.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode8.Height = 2.400787!
        Me.Barcode8.Left = 3.897638!
        Me.Barcode8.Name = "Barcode8"
        Me.Barcode8.QRCode.Encoding = CType(resources.GetObject("resource.Encoding7"), System.Text.Encoding)
        Me.Barcode8.QuietZoneBottom = 0!
        Me.Barcode8.QuietZoneLeft = 0!
        Me.Barcode8.QuietZoneRight = 0!
        Me.Barcode8.QuietZoneTop = 0!
        Me.Barcode8.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode8.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode8.Text = "Birth Date Access"
        Me.Barcode8.Top = 0.3157481!
        Me.Barcode8.Width = 0.1574803!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 2.400788!
        Me.TextBox7.Left = 4.03937!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox7.Text = Nothing
        Me.TextBox7.Top = 0.3149606!
        Me.TextBox7.Width = 0.1023622!
        '
        'Barcode9
        '
        Me.Barcode9.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode9.AutoSize = False
        Me.Barcode9.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode9.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode9.Height = 2.400788!
        Me.Barcode9.Left = 4.094489!
        Me.Barcode9.Name = "Barcode9"
        Me.Barcode9.QRCode.Encoding = CType(resources.GetObject("resource.Encoding8"), System.Text.Encoding)
        Me.Barcode9.QuietZoneBottom = 0!
        Me.Barcode9.QuietZoneLeft = 0!
        Me.Barcode9.QuietZoneRight = 0!
        Me.Barcode9.QuietZoneTop = 0!
        Me.Barcode9.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode9.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode9.Text = "Visitation Management"
        Me.Barcode9.Top = 0.3157481!
        Me.Barcode9.Width = 0.1574803!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 2.400788!
        Me.TextBox8.Left = 4.244094!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox8.Text = Nothing
        Me.TextBox8.Top = 0.3149606!
        Me.TextBox8.Width = 0.1023622!
        '
        'Barcode10
        '
        Me.Barcode10.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode10.AutoSize = False
        Me.Barcode10.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode10.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode10.Height = 2.400788!
        Me.Barcode10.Left = 4.291339!
        Me.Barcode10.Name = "Barcode10"
        Me.Barcode10.QRCode.Encoding = CType(resources.GetObject("resource.Encoding9"), System.Text.Encoding)
        Me.Barcode10.QuietZoneBottom = 0!
        Me.Barcode10.QuietZoneLeft = 0!
        Me.Barcode10.QuietZoneRight = 0!
        Me.Barcode10.QuietZoneTop = 0!
        Me.Barcode10.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode10.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode10.Text = "Roll"
        Me.Barcode10.Top = 0.3149607!
        Me.Barcode10.Width = 0.1574803!
        '
        'TextBox9
        '
        Me.TextBox9.Height = 2.400788!
        Me.TextBox9.Left = 4.437008!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox9.Text = Nothing
        Me.TextBox9.Top = 0.315748!
        Me.TextBox9.Width = 0.1023622!
        '
        'Barcode11
        '
        Me.Barcode11.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode11.AutoSize = False
        Me.Barcode11.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode11.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode11.Height = 2.400788!
        Me.Barcode11.Left = 4.488189!
        Me.Barcode11.Name = "Barcode11"
        Me.Barcode11.QRCode.Encoding = CType(resources.GetObject("resource.Encoding10"), System.Text.Encoding)
        Me.Barcode11.QuietZoneBottom = 0!
        Me.Barcode11.QuietZoneLeft = 0!
        Me.Barcode11.QuietZoneRight = 0!
        Me.Barcode11.QuietZoneTop = 0!
        Me.Barcode11.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode11.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode11.Text = "Full Financial Access"
        Me.Barcode11.Top = 0.3149607!
        Me.Barcode11.Width = 0.1574803!
        '
        'TextBox11
        '
        Me.TextBox11.Height = 2.400788!
        Me.TextBox11.Left = 4.645669!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox11.Text = Nothing
        Me.TextBox11.Top = 0.3149606!
        Me.TextBox11.Width = 0.1023622!
        '
        'Barcode12
        '
        Me.Barcode12.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode12.AutoSize = False
        Me.Barcode12.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode12.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode12.Height = 2.400788!
        Me.Barcode12.Left = 4.68504!
        Me.Barcode12.Name = "Barcode12"
        Me.Barcode12.QRCode.Encoding = CType(resources.GetObject("resource.Encoding11"), System.Text.Encoding)
        Me.Barcode12.QuietZoneBottom = 0!
        Me.Barcode12.QuietZoneLeft = 0!
        Me.Barcode12.QuietZoneRight = 0!
        Me.Barcode12.QuietZoneTop = 0!
        Me.Barcode12.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode12.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode12.Text = "P.I.N. Financial Only"
        Me.Barcode12.Top = 0.3157481!
        Me.Barcode12.Width = 0.1574803!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 2.400788!
        Me.TextBox12.Left = 4.834646!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox12.Text = Nothing
        Me.TextBox12.Top = 0.3149606!
        Me.TextBox12.Width = 0.1023622!
        '
        'Barcode13
        '
        Me.Barcode13.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode13.AutoSize = False
        Me.Barcode13.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode13.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode13.Height = 2.400788!
        Me.Barcode13.Left = 4.88189!
        Me.Barcode13.Name = "Barcode13"
        Me.Barcode13.QRCode.Encoding = CType(resources.GetObject("resource.Encoding12"), System.Text.Encoding)
        Me.Barcode13.QuietZoneBottom = 0!
        Me.Barcode13.QuietZoneLeft = 0!
        Me.Barcode13.QuietZoneRight = 0!
        Me.Barcode13.QuietZoneTop = 0!
        Me.Barcode13.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode13.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode13.Text = "Weekly Statistics"
        Me.Barcode13.Top = 0.3149607!
        Me.Barcode13.Width = 0.1574803!
        '
        'TextBox13
        '
        Me.TextBox13.Height = 2.400788!
        Me.TextBox13.Left = 5.031496!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox13.Text = Nothing
        Me.TextBox13.Top = 0.315748!
        Me.TextBox13.Width = 0.1023622!
        '
        'Barcode14
        '
        Me.Barcode14.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode14.AutoSize = False
        Me.Barcode14.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode14.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode14.Height = 2.400788!
        Me.Barcode14.Left = 5.078741!
        Me.Barcode14.Name = "Barcode14"
        Me.Barcode14.QRCode.Encoding = CType(resources.GetObject("resource.Encoding13"), System.Text.Encoding)
        Me.Barcode14.QuietZoneBottom = 0!
        Me.Barcode14.QuietZoneLeft = 0!
        Me.Barcode14.QuietZoneRight = 0!
        Me.Barcode14.QuietZoneTop = 0!
        Me.Barcode14.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode14.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode14.Text = "Rosters"
        Me.Barcode14.Top = 0.3149607!
        Me.Barcode14.Width = 0.1574803!
        '
        'TextBox14
        '
        Me.TextBox14.Height = 2.400788!
        Me.TextBox14.Left = 5.22441!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox14.Text = Nothing
        Me.TextBox14.Top = 0.315748!
        Me.TextBox14.Width = 0.1023622!
        '
        'Barcode15
        '
        Me.Barcode15.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode15.AutoSize = False
        Me.Barcode15.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode15.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode15.Height = 2.400788!
        Me.Barcode15.Left = 5.275591!
        Me.Barcode15.Name = "Barcode15"
        Me.Barcode15.QRCode.Encoding = CType(resources.GetObject("resource.Encoding14"), System.Text.Encoding)
        Me.Barcode15.QuietZoneBottom = 0!
        Me.Barcode15.QuietZoneLeft = 0!
        Me.Barcode15.QuietZoneRight = 0!
        Me.Barcode15.QuietZoneTop = 0!
        Me.Barcode15.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode15.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode15.Text = "Child Safe"
        Me.Barcode15.Top = 0.3157481!
        Me.Barcode15.Width = 0.1574803!
        '
        'TextBox15
        '
        Me.TextBox15.Height = 2.400788!
        Me.TextBox15.Left = 5.413386!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox15.Text = Nothing
        Me.TextBox15.Top = 0.3149606!
        Me.TextBox15.Width = 0.1023622!
        '
        'Barcode16
        '
        Me.Barcode16.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode16.AutoSize = False
        Me.Barcode16.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode16.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode16.Height = 2.400788!
        Me.Barcode16.Left = 5.472441!
        Me.Barcode16.Name = "Barcode16"
        Me.Barcode16.QRCode.Encoding = CType(resources.GetObject("resource.Encoding15"), System.Text.Encoding)
        Me.Barcode16.QuietZoneBottom = 0!
        Me.Barcode16.QuietZoneLeft = 0!
        Me.Barcode16.QuietZoneRight = 0!
        Me.Barcode16.QuietZoneTop = 0!
        Me.Barcode16.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode16.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode16.Text = "Library Manager"
        Me.Barcode16.Top = 0.3149607!
        Me.Barcode16.Width = 0.1574803!
        '
        'TextBox16
        '
        Me.TextBox16.Height = 2.400788!
        Me.TextBox16.Left = 5.614173!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox16.Text = Nothing
        Me.TextBox16.Top = 0.315748!
        Me.TextBox16.Width = 0.1023622!
        '
        'CrossSectionLine20
        '
        Me.CrossSectionLine20.Bottom = 0.2291339!
        Me.CrossSectionLine20.Left = 5.866142!
        Me.CrossSectionLine20.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine20.LineWeight = 3.0!
        Me.CrossSectionLine20.Name = "CrossSectionLine20"
        Me.CrossSectionLine20.Top = 0.2291339!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 2.400788!
        Me.TextBox3.Left = 3.255906!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox3.Text = Nothing
        Me.TextBox3.Top = 0.315748!
        Me.TextBox3.Width = 0.1023622!
        '
        'Barcode6
        '
        Me.Barcode6.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode6.AutoSize = False
        Me.Barcode6.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode6.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode6.Height = 2.400787!
        Me.Barcode6.Left = 3.307087!
        Me.Barcode6.Name = "Barcode6"
        Me.Barcode6.QRCode.Encoding = CType(resources.GetObject("resource.Encoding16"), System.Text.Encoding)
        Me.Barcode6.QuietZoneBottom = 0!
        Me.Barcode6.QuietZoneLeft = 0!
        Me.Barcode6.QuietZoneRight = 0!
        Me.Barcode6.QuietZoneTop = 0!
        Me.Barcode6.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode6.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode6.Text = "Notebook-Family Notes"
        Me.Barcode6.Top = 0.3157481!
        Me.Barcode6.Width = 0.1574803!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 2.400788!
        Me.TextBox4.Left = 3.444882!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox4.Text = Nothing
        Me.TextBox4.Top = 0.3149606!
        Me.TextBox4.Width = 0.1023622!
        '
        'CrossSectionLine49
        '
        Me.CrossSectionLine49.Bottom = 0.2291339!
        Me.CrossSectionLine49.Left = 4.68504!
        Me.CrossSectionLine49.LineColor = System.Drawing.Color.LightGray
        Me.CrossSectionLine49.LineWeight = 3.0!
        Me.CrossSectionLine49.Name = "CrossSectionLine49"
        Me.CrossSectionLine49.Top = 0.2291339!
        '
        'Barcode17
        '
        Me.Barcode17.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode17.AutoSize = False
        Me.Barcode17.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode17.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode17.Height = 2.400788!
        Me.Barcode17.Left = 5.669292!
        Me.Barcode17.Name = "Barcode17"
        Me.Barcode17.QRCode.Encoding = CType(resources.GetObject("resource.Encoding17"), System.Text.Encoding)
        Me.Barcode17.QuietZoneBottom = 0!
        Me.Barcode17.QuietZoneLeft = 0!
        Me.Barcode17.QuietZoneRight = 0!
        Me.Barcode17.QuietZoneTop = 0!
        Me.Barcode17.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode17.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode17.Text = "Registry - Full Access"
        Me.Barcode17.Top = 0.3157481!
        Me.Barcode17.Width = 0.1574803!
        '
        'TextBox17
        '
        Me.TextBox17.Height = 2.400788!
        Me.TextBox17.Left = 5.811024!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox17.Text = Nothing
        Me.TextBox17.Top = 0.3149606!
        Me.TextBox17.Width = 0.1023622!
        '
        'Barcode18
        '
        Me.Barcode18.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode18.AutoSize = False
        Me.Barcode18.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode18.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode18.Height = 2.400788!
        Me.Barcode18.Left = 5.866142!
        Me.Barcode18.Name = "Barcode18"
        Me.Barcode18.QRCode.Encoding = CType(resources.GetObject("resource.Encoding18"), System.Text.Encoding)
        Me.Barcode18.QuietZoneBottom = 0!
        Me.Barcode18.QuietZoneLeft = 0!
        Me.Barcode18.QuietZoneRight = 0!
        Me.Barcode18.QuietZoneTop = 0!
        Me.Barcode18.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode18.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode18.Text = "Registry - Read Only"
        Me.Barcode18.Top = 0.3149607!
        Me.Barcode18.Width = 0.1574803!
        '
        'TextBox18
        '
        Me.TextBox18.Height = 2.400788!
        Me.TextBox18.Left = 6.011811!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox18.Text = Nothing
        Me.TextBox18.Top = 0.3149606!
        Me.TextBox18.Width = 0.1023622!
        '
        'Barcode19
        '
        Me.Barcode19.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode19.AutoSize = False
        Me.Barcode19.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode19.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode19.Height = 2.400788!
        Me.Barcode19.Left = 6.062993!
        Me.Barcode19.Name = "Barcode19"
        Me.Barcode19.QRCode.Encoding = CType(resources.GetObject("resource.Encoding19"), System.Text.Encoding)
        Me.Barcode19.QuietZoneBottom = 0!
        Me.Barcode19.QuietZoneLeft = 0!
        Me.Barcode19.QuietZoneRight = 0!
        Me.Barcode19.QuietZoneTop = 0!
        Me.Barcode19.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode19.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode19.Text = "Venue Book - Full Access"
        Me.Barcode19.Top = 0.3157481!
        Me.Barcode19.Width = 0.1574803!
        '
        'TextBox19
        '
        Me.TextBox19.Height = 2.400788!
        Me.TextBox19.Left = 6.204725!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox19.Text = Nothing
        Me.TextBox19.Top = 0.315748!
        Me.TextBox19.Width = 0.1023622!
        '
        'Barcode20
        '
        Me.Barcode20.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode20.AutoSize = False
        Me.Barcode20.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode20.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode20.Height = 2.400788!
        Me.Barcode20.Left = 6.259843!
        Me.Barcode20.Name = "Barcode20"
        Me.Barcode20.QRCode.Encoding = CType(resources.GetObject("resource.Encoding20"), System.Text.Encoding)
        Me.Barcode20.QuietZoneBottom = 0!
        Me.Barcode20.QuietZoneLeft = 0!
        Me.Barcode20.QuietZoneRight = 0!
        Me.Barcode20.QuietZoneTop = 0!
        Me.Barcode20.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode20.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode20.Text = "Venue Book - Read Only"
        Me.Barcode20.Top = 0.3149607!
        Me.Barcode20.Width = 0.1574803!
        '
        'TextBox20
        '
        Me.TextBox20.Height = 2.400788!
        Me.TextBox20.Left = 6.409449!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox20.Text = Nothing
        Me.TextBox20.Top = 0.3149606!
        Me.TextBox20.Width = 0.1023622!
        '
        'Barcode21
        '
        Me.Barcode21.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode21.AutoSize = False
        Me.Barcode21.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode21.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode21.Height = 2.400788!
        Me.Barcode21.Left = 7.047245!
        Me.Barcode21.Name = "Barcode21"
        Me.Barcode21.QRCode.Encoding = CType(resources.GetObject("resource.Encoding21"), System.Text.Encoding)
        Me.Barcode21.QuietZoneBottom = 0!
        Me.Barcode21.QuietZoneLeft = 0!
        Me.Barcode21.QuietZoneRight = 0!
        Me.Barcode21.QuietZoneTop = 0!
        Me.Barcode21.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode21.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode21.Text = "Create Reports"
        Me.Barcode21.Top = 0.3157481!
        Me.Barcode21.Width = 0.1574803!
        '
        'Barcode22
        '
        Me.Barcode22.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode22.AutoSize = False
        Me.Barcode22.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode22.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode22.Height = 2.400788!
        Me.Barcode22.Left = 7.255906!
        Me.Barcode22.Name = "Barcode22"
        Me.Barcode22.QRCode.Encoding = CType(resources.GetObject("resource.Encoding22"), System.Text.Encoding)
        Me.Barcode22.QuietZoneBottom = 0!
        Me.Barcode22.QuietZoneLeft = 0!
        Me.Barcode22.QuietZoneRight = 0!
        Me.Barcode22.QuietZoneTop = 0!
        Me.Barcode22.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode22.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode22.Text = "Dashboard"
        Me.Barcode22.Top = 0.3145669!
        Me.Barcode22.Width = 0.1574803!
        '
        'Barcode23
        '
        Me.Barcode23.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode23.AutoSize = False
        Me.Barcode23.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode23.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode23.Height = 2.400788!
        Me.Barcode23.Left = 7.456694!
        Me.Barcode23.Name = "Barcode23"
        Me.Barcode23.QRCode.Encoding = CType(resources.GetObject("resource.Encoding23"), System.Text.Encoding)
        Me.Barcode23.QuietZoneBottom = 0!
        Me.Barcode23.QuietZoneLeft = 0!
        Me.Barcode23.QuietZoneRight = 0!
        Me.Barcode23.QuietZoneTop = 0!
        Me.Barcode23.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode23.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode23.Text = "SMS Manager"
        Me.Barcode23.Top = 0.3157481!
        Me.Barcode23.Width = 0.1574803!
        '
        'Barcode24
        '
        Me.Barcode24.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode24.AutoSize = False
        Me.Barcode24.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode24.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode24.Height = 2.400788!
        Me.Barcode24.Left = 7.661418!
        Me.Barcode24.Name = "Barcode24"
        Me.Barcode24.QRCode.Encoding = CType(resources.GetObject("resource.Encoding24"), System.Text.Encoding)
        Me.Barcode24.QuietZoneBottom = 0!
        Me.Barcode24.QuietZoneLeft = 0!
        Me.Barcode24.QuietZoneRight = 0!
        Me.Barcode24.QuietZoneTop = 0!
        Me.Barcode24.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode24.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode24.Text = "Email Manager"
        Me.Barcode24.Top = 0.3157481!
        Me.Barcode24.Width = 0.1574803!
        '
        'Barcode25
        '
        Me.Barcode25.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode25.AutoSize = False
        Me.Barcode25.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode25.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode25.Height = 2.400788!
        Me.Barcode25.Left = 7.858268!
        Me.Barcode25.Name = "Barcode25"
        Me.Barcode25.QRCode.Encoding = CType(resources.GetObject("resource.Encoding25"), System.Text.Encoding)
        Me.Barcode25.QuietZoneBottom = 0!
        Me.Barcode25.QuietZoneLeft = 0!
        Me.Barcode25.QuietZoneRight = 0!
        Me.Barcode25.QuietZoneTop = 0!
        Me.Barcode25.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode25.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode25.Text = "View Saved Reports"
        Me.Barcode25.Top = 0.3157481!
        Me.Barcode25.Width = 0.1574803!
        '
        'Barcode26
        '
        Me.Barcode26.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode26.AutoSize = False
        Me.Barcode26.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode26.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode26.Height = 2.400788!
        Me.Barcode26.Left = 8.055119!
        Me.Barcode26.Name = "Barcode26"
        Me.Barcode26.QRCode.Encoding = CType(resources.GetObject("resource.Encoding26"), System.Text.Encoding)
        Me.Barcode26.QuietZoneBottom = 0!
        Me.Barcode26.QuietZoneLeft = 0!
        Me.Barcode26.QuietZoneRight = 0!
        Me.Barcode26.QuietZoneTop = 0!
        Me.Barcode26.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode26.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode26.Text = "People to Group"
        Me.Barcode26.Top = 0.3145669!
        Me.Barcode26.Width = 0.1574803!
        '
        'Barcode27
        '
        Me.Barcode27.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode27.AutoSize = False
        Me.Barcode27.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode27.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode27.Height = 2.400788!
        Me.Barcode27.Left = 8.251969!
        Me.Barcode27.Name = "Barcode27"
        Me.Barcode27.QRCode.Encoding = CType(resources.GetObject("resource.Encoding27"), System.Text.Encoding)
        Me.Barcode27.QuietZoneBottom = 0!
        Me.Barcode27.QuietZoneLeft = 0!
        Me.Barcode27.QuietZoneRight = 0!
        Me.Barcode27.QuietZoneTop = 0!
        Me.Barcode27.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode27.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode27.Text = "Group to Group"
        Me.Barcode27.Top = 0.3133858!
        Me.Barcode27.Width = 0.1574803!
        '
        'TextBox23
        '
        Me.TextBox23.Height = 2.400788!
        Me.TextBox23.Left = 7.192914!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox23.Text = Nothing
        Me.TextBox23.Top = 0.3157481!
        Me.TextBox23.Width = 0.1023622!
        '
        'TextBox24
        '
        Me.TextBox24.Height = 2.400788!
        Me.TextBox24.Left = 7.405512!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox24.Text = Nothing
        Me.TextBox24.Top = 0.3149607!
        Me.TextBox24.Width = 0.1023622!
        '
        'TextBox25
        '
        Me.TextBox25.Height = 2.400788!
        Me.TextBox25.Left = 7.606299!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox25.Text = Nothing
        Me.TextBox25.Top = 0.3157481!
        Me.TextBox25.Width = 0.1023622!
        '
        'TextBox26
        '
        Me.TextBox26.Height = 2.400788!
        Me.TextBox26.Left = 7.80315!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox26.Text = Nothing
        Me.TextBox26.Top = 0.3149607!
        Me.TextBox26.Width = 0.1023622!
        '
        'TextBox27
        '
        Me.TextBox27.Height = 2.400788!
        Me.TextBox27.Left = 8.0!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox27.Text = Nothing
        Me.TextBox27.Top = 0.3149607!
        Me.TextBox27.Width = 0.1023622!
        '
        'TextBox28
        '
        Me.TextBox28.Height = 2.400788!
        Me.TextBox28.Left = 8.188976!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox28.Text = Nothing
        Me.TextBox28.Top = 0.3149607!
        Me.TextBox28.Width = 0.1023622!
        '
        'TextBox29
        '
        Me.TextBox29.Height = 2.400788!
        Me.TextBox29.Left = 8.393701!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox29.Text = Nothing
        Me.TextBox29.Top = 0.3149607!
        Me.TextBox29.Width = 0.1023622!
        '
        'Barcode44
        '
        Me.Barcode44.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode44.AutoSize = False
        Me.Barcode44.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode44.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode44.Height = 2.400788!
        Me.Barcode44.Left = 6.673229!
        Me.Barcode44.Name = "Barcode44"
        Me.Barcode44.QRCode.Encoding = CType(resources.GetObject("resource.Encoding28"), System.Text.Encoding)
        Me.Barcode44.QuietZoneBottom = 0!
        Me.Barcode44.QuietZoneLeft = 0!
        Me.Barcode44.QuietZoneRight = 0!
        Me.Barcode44.QuietZoneTop = 0!
        Me.Barcode44.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode44.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode44.Top = 0.3149607!
        Me.Barcode44.Width = 0.1574803!
        '
        'TextBox22
        '
        Me.TextBox22.Height = 2.400788!
        Me.TextBox22.Left = 6.826772!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox22.Text = Nothing
        Me.TextBox22.Top = 0.3157481!
        Me.TextBox22.Width = 0.1023622!
        '
        'Barcode45
        '
        Me.Barcode45.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode45.AutoSize = False
        Me.Barcode45.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode45.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode45.Height = 2.400788!
        Me.Barcode45.Left = 6.850394!
        Me.Barcode45.Name = "Barcode45"
        Me.Barcode45.QRCode.Encoding = CType(resources.GetObject("resource.Encoding29"), System.Text.Encoding)
        Me.Barcode45.QuietZoneBottom = 0!
        Me.Barcode45.QuietZoneLeft = 0!
        Me.Barcode45.QuietZoneRight = 0!
        Me.Barcode45.QuietZoneTop = 0!
        Me.Barcode45.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode45.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode45.Top = 0.3149607!
        Me.Barcode45.Width = 0.1574803!
        '
        'TextBox45
        '
        Me.TextBox45.Height = 2.400788!
        Me.TextBox45.Left = 6.996063!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox45.Text = Nothing
        Me.TextBox45.Top = 0.3145669!
        Me.TextBox45.Width = 0.07874019!
        '
        'Barcode28
        '
        Me.Barcode28.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode28.AutoSize = False
        Me.Barcode28.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode28.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode28.Height = 2.400788!
        Me.Barcode28.Left = 8.452757!
        Me.Barcode28.Name = "Barcode28"
        Me.Barcode28.QRCode.Encoding = CType(resources.GetObject("resource.Encoding30"), System.Text.Encoding)
        Me.Barcode28.QuietZoneBottom = 0!
        Me.Barcode28.QuietZoneLeft = 0!
        Me.Barcode28.QuietZoneRight = 0!
        Me.Barcode28.QuietZoneTop = 0!
        Me.Barcode28.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode28.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode28.Text = "Tagging"
        Me.Barcode28.Top = 0.3145669!
        Me.Barcode28.Width = 0.1574803!
        '
        'TextBox30
        '
        Me.TextBox30.Height = 2.400788!
        Me.TextBox30.Left = 8.590551!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox30.Text = Nothing
        Me.TextBox30.Top = 0.3149607!
        Me.TextBox30.Width = 0.1023622!
        '
        'Barcode29
        '
        Me.Barcode29.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode29.AutoSize = False
        Me.Barcode29.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode29.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode29.Height = 2.400788!
        Me.Barcode29.Left = 8.649607!
        Me.Barcode29.Name = "Barcode29"
        Me.Barcode29.QRCode.Encoding = CType(resources.GetObject("resource.Encoding31"), System.Text.Encoding)
        Me.Barcode29.QuietZoneBottom = 0!
        Me.Barcode29.QuietZoneLeft = 0!
        Me.Barcode29.QuietZoneRight = 0!
        Me.Barcode29.QuietZoneTop = 0!
        Me.Barcode29.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode29.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode29.Text = "School Year Manager"
        Me.Barcode29.Top = 0.3145669!
        Me.Barcode29.Width = 0.1574803!
        '
        'TextBox31
        '
        Me.TextBox31.Height = 2.400788!
        Me.TextBox31.Left = 8.787401!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox31.Text = Nothing
        Me.TextBox31.Top = 0.3149607!
        Me.TextBox31.Width = 0.1023622!
        '
        'Barcode30
        '
        Me.Barcode30.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode30.AutoSize = False
        Me.Barcode30.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode30.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode30.Height = 2.400788!
        Me.Barcode30.Left = 8.842521!
        Me.Barcode30.Name = "Barcode30"
        Me.Barcode30.QRCode.Encoding = CType(resources.GetObject("resource.Encoding32"), System.Text.Encoding)
        Me.Barcode30.QuietZoneBottom = 0!
        Me.Barcode30.QuietZoneLeft = 0!
        Me.Barcode30.QuietZoneRight = 0!
        Me.Barcode30.QuietZoneTop = 0!
        Me.Barcode30.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode30.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode30.Text = "Group History Manager"
        Me.Barcode30.Top = 0.3145669!
        Me.Barcode30.Width = 0.1574803!
        '
        'TextBox32
        '
        Me.TextBox32.Height = 2.400788!
        Me.TextBox32.Left = 8.988189!
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox32.Text = Nothing
        Me.TextBox32.Top = 0.3149607!
        Me.TextBox32.Width = 0.1023622!
        '
        'Barcode31
        '
        Me.Barcode31.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode31.AutoSize = False
        Me.Barcode31.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode31.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode31.Height = 2.400788!
        Me.Barcode31.Left = 9.044883!
        Me.Barcode31.Name = "Barcode31"
        Me.Barcode31.QRCode.Encoding = CType(resources.GetObject("resource.Encoding33"), System.Text.Encoding)
        Me.Barcode31.QuietZoneBottom = 0!
        Me.Barcode31.QuietZoneLeft = 0!
        Me.Barcode31.QuietZoneRight = 0!
        Me.Barcode31.QuietZoneTop = 0!
        Me.Barcode31.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode31.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode31.Top = 0.3149607!
        Me.Barcode31.Width = 0.1574803!
        '
        'TextBox33
        '
        Me.TextBox33.Height = 2.400788!
        Me.TextBox33.Left = 9.18504!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox33.Text = Nothing
        Me.TextBox33.Top = 0.3149607!
        Me.TextBox33.Width = 0.1023622!
        '
        'Barcode32
        '
        Me.Barcode32.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode32.AutoSize = False
        Me.Barcode32.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode32.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode32.Height = 2.400788!
        Me.Barcode32.Left = 9.232285!
        Me.Barcode32.Name = "Barcode32"
        Me.Barcode32.QRCode.Encoding = CType(resources.GetObject("resource.Encoding34"), System.Text.Encoding)
        Me.Barcode32.QuietZoneBottom = 0!
        Me.Barcode32.QuietZoneLeft = 0!
        Me.Barcode32.QuietZoneRight = 0!
        Me.Barcode32.QuietZoneTop = 0!
        Me.Barcode32.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode32.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode32.Top = 0.3133858!
        Me.Barcode32.Width = 0.1574803!
        '
        'TextBox34
        '
        Me.TextBox34.Height = 2.400788!
        Me.TextBox34.Left = 9.370079!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox34.Text = Nothing
        Me.TextBox34.Top = 0.3149607!
        Me.TextBox34.Width = 0.1023622!
        '
        'Barcode33
        '
        Me.Barcode33.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode33.AutoSize = False
        Me.Barcode33.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode33.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode33.Height = 2.400788!
        Me.Barcode33.Left = 9.421261!
        Me.Barcode33.Name = "Barcode33"
        Me.Barcode33.QRCode.Encoding = CType(resources.GetObject("resource.Encoding35"), System.Text.Encoding)
        Me.Barcode33.QuietZoneBottom = 0!
        Me.Barcode33.QuietZoneLeft = 0!
        Me.Barcode33.QuietZoneRight = 0!
        Me.Barcode33.QuietZoneTop = 0!
        Me.Barcode33.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode33.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode33.Top = 0.3149607!
        Me.Barcode33.Width = 0.1574803!
        '
        'TextBox35
        '
        Me.TextBox35.Height = 2.400788!
        Me.TextBox35.Left = 9.56693!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox35.Text = Nothing
        Me.TextBox35.Top = 0.3133858!
        Me.TextBox35.Width = 0.1023622!
        '
        'Barcode34
        '
        Me.Barcode34.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode34.AutoSize = False
        Me.Barcode34.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode34.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode34.Height = 2.400788!
        Me.Barcode34.Left = 9.614174!
        Me.Barcode34.Name = "Barcode34"
        Me.Barcode34.QRCode.Encoding = CType(resources.GetObject("resource.Encoding36"), System.Text.Encoding)
        Me.Barcode34.QuietZoneBottom = 0!
        Me.Barcode34.QuietZoneLeft = 0!
        Me.Barcode34.QuietZoneRight = 0!
        Me.Barcode34.QuietZoneTop = 0!
        Me.Barcode34.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode34.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode34.Text = "Cloud Log Information"
        Me.Barcode34.Top = 0.3149607!
        Me.Barcode34.Width = 0.1574803!
        '
        'TextBox36
        '
        Me.TextBox36.Height = 2.400788!
        Me.TextBox36.Left = 9.763781!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox36.Text = Nothing
        Me.TextBox36.Top = 0.3149607!
        Me.TextBox36.Width = 0.1023622!
        '
        'Barcode35
        '
        Me.Barcode35.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode35.AutoSize = False
        Me.Barcode35.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode35.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode35.Height = 2.400788!
        Me.Barcode35.Left = 9.822835!
        Me.Barcode35.Name = "Barcode35"
        Me.Barcode35.QRCode.Encoding = CType(resources.GetObject("resource.Encoding37"), System.Text.Encoding)
        Me.Barcode35.QuietZoneBottom = 0!
        Me.Barcode35.QuietZoneLeft = 0!
        Me.Barcode35.QuietZoneRight = 0!
        Me.Barcode35.QuietZoneTop = 0!
        Me.Barcode35.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode35.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode35.Text = "QuickDate"
        Me.Barcode35.Top = 0.3149607!
        Me.Barcode35.Width = 0.1574803!
        '
        'TextBox37
        '
        Me.TextBox37.Height = 2.400788!
        Me.TextBox37.Left = 9.968504!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox37.Text = Nothing
        Me.TextBox37.Top = 0.3149607!
        Me.TextBox37.Width = 0.1023622!
        '
        'Barcode36
        '
        Me.Barcode36.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode36.AutoSize = False
        Me.Barcode36.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode36.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode36.Height = 2.400788!
        Me.Barcode36.Left = 10.02362!
        Me.Barcode36.Name = "Barcode36"
        Me.Barcode36.QRCode.Encoding = CType(resources.GetObject("resource.Encoding38"), System.Text.Encoding)
        Me.Barcode36.QuietZoneBottom = 0!
        Me.Barcode36.QuietZoneLeft = 0!
        Me.Barcode36.QuietZoneRight = 0!
        Me.Barcode36.QuietZoneTop = 0!
        Me.Barcode36.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode36.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode36.Text = "Visit Request"
        Me.Barcode36.Top = 0.3149607!
        Me.Barcode36.Width = 0.1574803!
        '
        'TextBox38
        '
        Me.TextBox38.Height = 2.400788!
        Me.TextBox38.Left = 10.16535!
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox38.Text = Nothing
        Me.TextBox38.Top = 0.3149607!
        Me.TextBox38.Width = 0.1023622!
        '
        'Barcode37
        '
        Me.Barcode37.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode37.AutoSize = False
        Me.Barcode37.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode37.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode37.Height = 2.400788!
        Me.Barcode37.Left = 10.21654!
        Me.Barcode37.Name = "Barcode37"
        Me.Barcode37.QRCode.Encoding = CType(resources.GetObject("resource.Encoding39"), System.Text.Encoding)
        Me.Barcode37.QuietZoneBottom = 0!
        Me.Barcode37.QuietZoneLeft = 0!
        Me.Barcode37.QuietZoneRight = 0!
        Me.Barcode37.QuietZoneTop = 0!
        Me.Barcode37.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode37.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode37.Text = "Main Menu Groups Tab"
        Me.Barcode37.Top = 0.3149607!
        Me.Barcode37.Width = 0.1574803!
        '
        'TextBox39
        '
        Me.TextBox39.Height = 2.400788!
        Me.TextBox39.Left = 10.36614!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox39.Text = Nothing
        Me.TextBox39.Top = 0.3149607!
        Me.TextBox39.Width = 0.1023622!
        '
        'Barcode38
        '
        Me.Barcode38.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode38.AutoSize = False
        Me.Barcode38.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode38.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode38.Height = 2.400788!
        Me.Barcode38.Left = 10.41339!
        Me.Barcode38.Name = "Barcode38"
        Me.Barcode38.QRCode.Encoding = CType(resources.GetObject("resource.Encoding40"), System.Text.Encoding)
        Me.Barcode38.QuietZoneBottom = 0!
        Me.Barcode38.QuietZoneLeft = 0!
        Me.Barcode38.QuietZoneRight = 0!
        Me.Barcode38.QuietZoneTop = 0!
        Me.Barcode38.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode38.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode38.Text = "Main Menu Visit Tab"
        Me.Barcode38.Top = 0.3149607!
        Me.Barcode38.Width = 0.1574803!
        '
        'TextBox40
        '
        Me.TextBox40.Height = 2.400788!
        Me.TextBox40.Left = 10.56299!
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox40.Text = Nothing
        Me.TextBox40.Top = 0.3149607!
        Me.TextBox40.Width = 0.1023622!
        '
        'Barcode39
        '
        Me.Barcode39.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode39.AutoSize = False
        Me.Barcode39.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode39.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode39.Height = 2.400788!
        Me.Barcode39.Left = 10.61024!
        Me.Barcode39.Name = "Barcode39"
        Me.Barcode39.QRCode.Encoding = CType(resources.GetObject("resource.Encoding41"), System.Text.Encoding)
        Me.Barcode39.QuietZoneBottom = 0!
        Me.Barcode39.QuietZoneLeft = 0!
        Me.Barcode39.QuietZoneRight = 0!
        Me.Barcode39.QuietZoneTop = 0!
        Me.Barcode39.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode39.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode39.Text = "Main Menu SMS Tab"
        Me.Barcode39.Top = 0.3157481!
        Me.Barcode39.Width = 0.1574803!
        '
        'TextBox41
        '
        Me.TextBox41.Height = 2.400788!
        Me.TextBox41.Left = 10.76378!
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox41.Text = Nothing
        Me.TextBox41.Top = 0.3149607!
        Me.TextBox41.Width = 0.1023622!
        '
        'Barcode40
        '
        Me.Barcode40.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode40.AutoSize = False
        Me.Barcode40.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode40.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode40.Height = 2.400788!
        Me.Barcode40.Left = 10.81102!
        Me.Barcode40.Name = "Barcode40"
        Me.Barcode40.QRCode.Encoding = CType(resources.GetObject("resource.Encoding42"), System.Text.Encoding)
        Me.Barcode40.QuietZoneBottom = 0!
        Me.Barcode40.QuietZoneLeft = 0!
        Me.Barcode40.QuietZoneRight = 0!
        Me.Barcode40.QuietZoneTop = 0!
        Me.Barcode40.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode40.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode40.Text = "Main Menu Email Tab"
        Me.Barcode40.Top = 0.3157481!
        Me.Barcode40.Width = 0.1574803!
        '
        'TextBox42
        '
        Me.TextBox42.Height = 2.400788!
        Me.TextBox42.Left = 10.95669!
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox42.Text = Nothing
        Me.TextBox42.Top = 0.3149607!
        Me.TextBox42.Width = 0.1023622!
        '
        'Barcode41
        '
        Me.Barcode41.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode41.AutoSize = False
        Me.Barcode41.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode41.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode41.Height = 2.400788!
        Me.Barcode41.Left = 11.0!
        Me.Barcode41.Name = "Barcode41"
        Me.Barcode41.QRCode.Encoding = CType(resources.GetObject("resource.Encoding43"), System.Text.Encoding)
        Me.Barcode41.QuietZoneBottom = 0!
        Me.Barcode41.QuietZoneLeft = 0!
        Me.Barcode41.QuietZoneRight = 0!
        Me.Barcode41.QuietZoneTop = 0!
        Me.Barcode41.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode41.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode41.Top = 0.3149607!
        Me.Barcode41.Width = 0.1574803!
        '
        'TextBox43
        '
        Me.TextBox43.Height = 2.400788!
        Me.TextBox43.Left = 11.14173!
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox43.Text = Nothing
        Me.TextBox43.Top = 0.3149607!
        Me.TextBox43.Width = 0.1023622!
        '
        'Barcode42
        '
        Me.Barcode42.Alignment = System.Drawing.StringAlignment.Far
        Me.Barcode42.AutoSize = False
        Me.Barcode42.CaptionPosition = GrapeCity.ActiveReports.SectionReportModel.BarCodeCaptionPosition.Below
        Me.Barcode42.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.Barcode42.Height = 2.400788!
        Me.Barcode42.Left = 11.19685!
        Me.Barcode42.Name = "Barcode42"
        Me.Barcode42.QRCode.Encoding = CType(resources.GetObject("resource.Encoding44"), System.Text.Encoding)
        Me.Barcode42.QuietZoneBottom = 0!
        Me.Barcode42.QuietZoneLeft = 0!
        Me.Barcode42.QuietZoneRight = 0!
        Me.Barcode42.QuietZoneTop = 0!
        Me.Barcode42.Rotation = GrapeCity.ActiveReports.SectionReportModel.Rotation.Rotate180Degrees
        Me.Barcode42.Style = GrapeCity.ActiveReports.SectionReportModel.BarCodeStyle.Ansi39x
        Me.Barcode42.Top = 0.3149607!
        Me.Barcode42.Width = 0.1574803!
        '
        'TextBox44
        '
        Me.TextBox44.Height = 2.400788!
        Me.TextBox44.Left = 11.33858!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "background-color: White; font-family: Courier New; font-size: 9.75pt; font-weigh" &
    "t: normal; text-align: center"
        Me.TextBox44.Text = Nothing
        Me.TextBox44.Top = 0.3133858!
        Me.TextBox44.Width = 0.07244069!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line5})
        Me.PageFooter1.Height = 0.05208336!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.1574803!
        Me.Line5.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Line5.LineWeight = 3.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.03937008!
        Me.Line5.Width = 11.22047!
        Me.Line5.X1 = 0.1574803!
        Me.Line5.X2 = 11.37795!
        Me.Line5.Y1 = 0.03937008!
        Me.Line5.Y2 = 0.03937008!
        '
        'Security_Report_Display1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.41829!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" &
            "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.User_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Password, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Church_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Generated_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
