Partial Public Class Roll_Attendance_Record_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Roll_Attendance_Record_2_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Children_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.output1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.output39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.roll_date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Away1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.date1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Date_Range = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Away2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Away3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Away4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.divider1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider7 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider9 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider10 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider12 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider11 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider13 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider14 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider16 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider15 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider17 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider18 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider20 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider19 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider21 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider22 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider24 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider23 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider25 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider26 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider27 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider29 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider28 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider30 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider31 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider33 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider32 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider34 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider35 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider37 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider36 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.date37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.date41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.divider38 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider39 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider40 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider42 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.divider41 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Out_Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.output39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.roll_date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Away1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Away2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Away3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Away4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Out_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Children_name, Me.Alpha_Label, Me.output1, Me.output2, Me.output3, Me.output4, Me.output5, Me.output6, Me.output7, Me.output8, Me.output9, Me.output10, Me.output11, Me.output12, Me.output13, Me.output14, Me.output15, Me.output16, Me.output17, Me.output18, Me.output19, Me.output20, Me.output21, Me.output22, Me.output23, Me.output26, Me.output25, Me.output24, Me.output29, Me.output28, Me.output27, Me.output32, Me.output31, Me.output30, Me.output35, Me.output34, Me.output33, Me.output38, Me.output37, Me.output36, Me.output41, Me.output40, Me.output39, Me.Out_Total})
        Me.Detail1.Height = 0.2215225!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.1968504!
        Me.surname.Left = 0!
        Me.surname.Name = "surname"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.003937008!
        Me.surname.Width = 1.417323!
        '
        'Adult_name
        '
        Me.Adult_name.CanShrink = True
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 1.456693!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0!
        Me.Adult_name.Width = 1.259843!
        '
        'Children_name
        '
        Me.Children_name.CanShrink = True
        Me.Children_name.Height = 0.1968504!
        Me.Children_name.Left = 0.005118117!
        Me.Children_name.Name = "Children_name"
        Me.Children_name.Text = "Children"
        Me.Children_name.Top = 0.6913387!
        Me.Children_name.Visible = False
        Me.Children_name.Width = 4.837402!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.003937008!
        Me.Alpha_Label.Left = 0!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = Nothing
        Me.Alpha_Label.Top = 0!
        Me.Alpha_Label.Width = 7.283465!
        '
        'output1
        '
        Me.output1.Height = 0.1929134!
        Me.output1.HyperLink = Nothing
        Me.output1.Left = 3.188977!
        Me.output1.Name = "output1"
        Me.output1.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output1.Text = ""
        Me.output1.Top = 0!
        Me.output1.Visible = False
        Me.output1.Width = 0.1358271!
        '
        'output2
        '
        Me.output2.Height = 0.1929134!
        Me.output2.HyperLink = Nothing
        Me.output2.Left = 3.385827!
        Me.output2.Name = "output2"
        Me.output2.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output2.Text = ""
        Me.output2.Top = 0!
        Me.output2.Visible = False
        Me.output2.Width = 0.1358271!
        '
        'output3
        '
        Me.output3.Height = 0.1929134!
        Me.output3.HyperLink = Nothing
        Me.output3.Left = 3.582677!
        Me.output3.Name = "output3"
        Me.output3.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output3.Text = ""
        Me.output3.Top = 0!
        Me.output3.Visible = False
        Me.output3.Width = 0.1358271!
        '
        'output4
        '
        Me.output4.Height = 0.1929134!
        Me.output4.HyperLink = Nothing
        Me.output4.Left = 3.784646!
        Me.output4.Name = "output4"
        Me.output4.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output4.Text = ""
        Me.output4.Top = 0!
        Me.output4.Visible = False
        Me.output4.Width = 0.1358271!
        '
        'output5
        '
        Me.output5.Height = 0.1929134!
        Me.output5.HyperLink = Nothing
        Me.output5.Left = 3.976378!
        Me.output5.Name = "output5"
        Me.output5.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output5.Text = ""
        Me.output5.Top = 0!
        Me.output5.Visible = False
        Me.output5.Width = 0.1358271!
        '
        'output6
        '
        Me.output6.Height = 0.1929134!
        Me.output6.HyperLink = Nothing
        Me.output6.Left = 4.16811!
        Me.output6.Name = "output6"
        Me.output6.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output6.Text = ""
        Me.output6.Top = 0!
        Me.output6.Visible = False
        Me.output6.Width = 0.1358271!
        '
        'output7
        '
        Me.output7.Height = 0.1929134!
        Me.output7.HyperLink = Nothing
        Me.output7.Left = 4.364961!
        Me.output7.Name = "output7"
        Me.output7.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output7.Text = ""
        Me.output7.Top = 0!
        Me.output7.Visible = False
        Me.output7.Width = 0.1358271!
        '
        'output8
        '
        Me.output8.Height = 0.1929134!
        Me.output8.HyperLink = Nothing
        Me.output8.Left = 4.566929!
        Me.output8.Name = "output8"
        Me.output8.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output8.Text = ""
        Me.output8.Top = 0!
        Me.output8.Visible = False
        Me.output8.Width = 0.1358271!
        '
        'output9
        '
        Me.output9.Height = 0.1929134!
        Me.output9.HyperLink = Nothing
        Me.output9.Left = 4.734646!
        Me.output9.Name = "output9"
        Me.output9.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output9.Text = ""
        Me.output9.Top = 0!
        Me.output9.Visible = False
        Me.output9.Width = 0.1358271!
        '
        'output10
        '
        Me.output10.Height = 0.1929134!
        Me.output10.HyperLink = Nothing
        Me.output10.Left = 4.931497!
        Me.output10.Name = "output10"
        Me.output10.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output10.Text = ""
        Me.output10.Top = 0!
        Me.output10.Visible = False
        Me.output10.Width = 0.1358271!
        '
        'output11
        '
        Me.output11.Height = 0.1929134!
        Me.output11.HyperLink = Nothing
        Me.output11.Left = 5.128347!
        Me.output11.Name = "output11"
        Me.output11.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output11.Text = ""
        Me.output11.Top = 0!
        Me.output11.Visible = False
        Me.output11.Width = 0.1358271!
        '
        'output12
        '
        Me.output12.Height = 0.1929134!
        Me.output12.HyperLink = Nothing
        Me.output12.Left = 5.330315!
        Me.output12.Name = "output12"
        Me.output12.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output12.Text = ""
        Me.output12.Top = 0!
        Me.output12.Visible = False
        Me.output12.Width = 0.1358271!
        '
        'output13
        '
        Me.output13.Height = 0.1929134!
        Me.output13.HyperLink = Nothing
        Me.output13.Left = 5.522048!
        Me.output13.Name = "output13"
        Me.output13.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output13.Text = ""
        Me.output13.Top = 0!
        Me.output13.Visible = False
        Me.output13.Width = 0.1358271!
        '
        'output14
        '
        Me.output14.Height = 0.1929134!
        Me.output14.HyperLink = Nothing
        Me.output14.Left = 5.71378!
        Me.output14.Name = "output14"
        Me.output14.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output14.Text = ""
        Me.output14.Top = 0!
        Me.output14.Visible = False
        Me.output14.Width = 0.1358271!
        '
        'output15
        '
        Me.output15.Height = 0.1929134!
        Me.output15.HyperLink = Nothing
        Me.output15.Left = 5.91063!
        Me.output15.Name = "output15"
        Me.output15.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output15.Text = ""
        Me.output15.Top = 0!
        Me.output15.Visible = False
        Me.output15.Width = 0.1358271!
        '
        'output16
        '
        Me.output16.Height = 0.1929134!
        Me.output16.HyperLink = Nothing
        Me.output16.Left = 6.107481!
        Me.output16.Name = "output16"
        Me.output16.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output16.Text = ""
        Me.output16.Top = 0!
        Me.output16.Visible = False
        Me.output16.Width = 0.1358271!
        '
        'output17
        '
        Me.output17.Height = 0.1929134!
        Me.output17.HyperLink = Nothing
        Me.output17.Left = 6.315749!
        Me.output17.Name = "output17"
        Me.output17.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output17.Text = ""
        Me.output17.Top = 0!
        Me.output17.Visible = False
        Me.output17.Width = 0.1358271!
        '
        'output18
        '
        Me.output18.Height = 0.1929134!
        Me.output18.HyperLink = Nothing
        Me.output18.Left = 6.512599!
        Me.output18.Name = "output18"
        Me.output18.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output18.Text = ""
        Me.output18.Top = 0!
        Me.output18.Visible = False
        Me.output18.Width = 0.1358271!
        '
        'output19
        '
        Me.output19.Height = 0.1929134!
        Me.output19.HyperLink = Nothing
        Me.output19.Left = 6.709449!
        Me.output19.Name = "output19"
        Me.output19.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output19.Text = ""
        Me.output19.Top = 0!
        Me.output19.Visible = False
        Me.output19.Width = 0.1358271!
        '
        'output20
        '
        Me.output20.Height = 0.1929134!
        Me.output20.HyperLink = Nothing
        Me.output20.Left = 6.911418!
        Me.output20.Name = "output20"
        Me.output20.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output20.Text = ""
        Me.output20.Top = 0!
        Me.output20.Visible = False
        Me.output20.Width = 0.1358271!
        '
        'output21
        '
        Me.output21.Height = 0.1929134!
        Me.output21.HyperLink = Nothing
        Me.output21.Left = 7.10315!
        Me.output21.Name = "output21"
        Me.output21.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output21.Text = ""
        Me.output21.Top = 0!
        Me.output21.Visible = False
        Me.output21.Width = 0.1358271!
        '
        'output22
        '
        Me.output22.Height = 0.1929134!
        Me.output22.HyperLink = Nothing
        Me.output22.Left = 7.294882!
        Me.output22.Name = "output22"
        Me.output22.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output22.Text = ""
        Me.output22.Top = 0!
        Me.output22.Visible = False
        Me.output22.Width = 0.1358271!
        '
        'output23
        '
        Me.output23.Height = 0.1929134!
        Me.output23.HyperLink = Nothing
        Me.output23.Left = 7.491733!
        Me.output23.Name = "output23"
        Me.output23.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output23.Text = ""
        Me.output23.Top = 0!
        Me.output23.Visible = False
        Me.output23.Width = 0.1358271!
        '
        'output26
        '
        Me.output26.Height = 0.1929134!
        Me.output26.HyperLink = Nothing
        Me.output26.Left = 8.077166!
        Me.output26.Name = "output26"
        Me.output26.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output26.Text = ""
        Me.output26.Top = 0!
        Me.output26.Visible = False
        Me.output26.Width = 0.1358271!
        '
        'output25
        '
        Me.output25.Height = 0.1929134!
        Me.output25.HyperLink = Nothing
        Me.output25.Left = 7.880311!
        Me.output25.Name = "output25"
        Me.output25.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output25.Text = ""
        Me.output25.Top = 0!
        Me.output25.Visible = False
        Me.output25.Width = 0.1358271!
        '
        'output24
        '
        Me.output24.Height = 0.1929134!
        Me.output24.HyperLink = Nothing
        Me.output24.Left = 7.688582!
        Me.output24.Name = "output24"
        Me.output24.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output24.Text = ""
        Me.output24.Top = 0!
        Me.output24.Visible = False
        Me.output24.Width = 0.1358271!
        '
        'output29
        '
        Me.output29.Height = 0.1929134!
        Me.output29.HyperLink = Nothing
        Me.output29.Left = 8.662599!
        Me.output29.Name = "output29"
        Me.output29.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output29.Text = ""
        Me.output29.Top = 0!
        Me.output29.Visible = False
        Me.output29.Width = 0.1358271!
        '
        'output28
        '
        Me.output28.Height = 0.1929134!
        Me.output28.HyperLink = Nothing
        Me.output28.Left = 8.465744!
        Me.output28.Name = "output28"
        Me.output28.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output28.Text = ""
        Me.output28.Top = 0!
        Me.output28.Visible = False
        Me.output28.Width = 0.1358271!
        '
        'output27
        '
        Me.output27.Height = 0.1929134!
        Me.output27.HyperLink = Nothing
        Me.output27.Left = 8.274015!
        Me.output27.Name = "output27"
        Me.output27.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output27.Text = ""
        Me.output27.Top = 0!
        Me.output27.Visible = False
        Me.output27.Width = 0.1358271!
        '
        'output32
        '
        Me.output32.Height = 0.1929134!
        Me.output32.HyperLink = Nothing
        Me.output32.Left = 9.264567!
        Me.output32.Name = "output32"
        Me.output32.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output32.Text = ""
        Me.output32.Top = 0!
        Me.output32.Visible = False
        Me.output32.Width = 0.1358271!
        '
        'output31
        '
        Me.output31.Height = 0.1929134!
        Me.output31.HyperLink = Nothing
        Me.output31.Left = 9.067713!
        Me.output31.Name = "output31"
        Me.output31.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output31.Text = ""
        Me.output31.Top = 0!
        Me.output31.Visible = False
        Me.output31.Width = 0.1358271!
        '
        'output30
        '
        Me.output30.Height = 0.1929134!
        Me.output30.HyperLink = Nothing
        Me.output30.Left = 8.875984!
        Me.output30.Name = "output30"
        Me.output30.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output30.Text = ""
        Me.output30.Top = 0!
        Me.output30.Visible = False
        Me.output30.Width = 0.1358271!
        '
        'output35
        '
        Me.output35.Height = 0.1929134!
        Me.output35.HyperLink = Nothing
        Me.output35.Left = 9.860237!
        Me.output35.Name = "output35"
        Me.output35.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output35.Text = ""
        Me.output35.Top = 0!
        Me.output35.Visible = False
        Me.output35.Width = 0.1358271!
        '
        'output34
        '
        Me.output34.Height = 0.1929134!
        Me.output34.HyperLink = Nothing
        Me.output34.Left = 9.663383!
        Me.output34.Name = "output34"
        Me.output34.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output34.Text = ""
        Me.output34.Top = 0!
        Me.output34.Visible = False
        Me.output34.Width = 0.1358271!
        '
        'output33
        '
        Me.output33.Height = 0.1929134!
        Me.output33.HyperLink = Nothing
        Me.output33.Left = 9.471654!
        Me.output33.Name = "output33"
        Me.output33.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output33.Text = ""
        Me.output33.Top = 0!
        Me.output33.Visible = False
        Me.output33.Width = 0.1358271!
        '
        'output38
        '
        Me.output38.Height = 0.1929134!
        Me.output38.HyperLink = Nothing
        Me.output38.Left = 10.44055!
        Me.output38.Name = "output38"
        Me.output38.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output38.Text = ""
        Me.output38.Top = 0!
        Me.output38.Visible = False
        Me.output38.Width = 0.1358271!
        '
        'output37
        '
        Me.output37.Height = 0.1929134!
        Me.output37.HyperLink = Nothing
        Me.output37.Left = 10.2437!
        Me.output37.Name = "output37"
        Me.output37.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output37.Text = ""
        Me.output37.Top = 0!
        Me.output37.Visible = False
        Me.output37.Width = 0.1358271!
        '
        'output36
        '
        Me.output36.Height = 0.1929134!
        Me.output36.HyperLink = Nothing
        Me.output36.Left = 10.05197!
        Me.output36.Name = "output36"
        Me.output36.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output36.Text = ""
        Me.output36.Top = 0!
        Me.output36.Visible = False
        Me.output36.Width = 0.1358271!
        '
        'output41
        '
        Me.output41.Height = 0.1929134!
        Me.output41.HyperLink = Nothing
        Me.output41.Left = 11.02362!
        Me.output41.Name = "output41"
        Me.output41.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output41.Text = ""
        Me.output41.Top = 0!
        Me.output41.Visible = False
        Me.output41.Width = 0.1358271!
        '
        'output40
        '
        Me.output40.Height = 0.1929134!
        Me.output40.HyperLink = Nothing
        Me.output40.Left = 10.82677!
        Me.output40.Name = "output40"
        Me.output40.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output40.Text = ""
        Me.output40.Top = 0!
        Me.output40.Visible = False
        Me.output40.Width = 0.1358271!
        '
        'output39
        '
        Me.output39.Height = 0.1929134!
        Me.output39.HyperLink = Nothing
        Me.output39.Left = 10.63504!
        Me.output39.Name = "output39"
        Me.output39.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.output39.Text = ""
        Me.output39.Top = 0!
        Me.output39.Visible = False
        Me.output39.Width = 0.1358271!
        '
        'roll_date
        '
        Me.roll_date.CanShrink = True
        Me.roll_date.Height = 0.1968504!
        Me.roll_date.Left = 1.181102!
        Me.roll_date.Name = "roll_date"
        Me.roll_date.Text = "Space = No Record"
        Me.roll_date.Top = 0!
        Me.roll_date.Width = 1.338583!
        '
        'Away1
        '
        Me.Away1.CanShrink = True
        Me.Away1.Height = 0.1574803!
        Me.Away1.Left = 0.03937008!
        Me.Away1.Name = "Away1"
        Me.Away1.Text = Nothing
        Me.Away1.Top = 0.3937008!
        Me.Away1.Width = 2.519685!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.447916!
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
        Me.Title.Width = 9.527559!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Roll Attendance Record Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 9.527559!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 9.6063!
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
        Me.Header_line.Width = 11.22047!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 11.22047!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.date1, Me.Date_Range, Me.Label1, Me.Label2, Me.roll_date, Me.Away1, Me.Away2, Me.Away3, Me.Away4, Me.TextBox4, Me.Line3, Me.divider1, Me.date2, Me.divider2, Me.divider4, Me.date3, Me.date4, Me.divider3, Me.date5, Me.date6, Me.date7, Me.date8, Me.divider5, Me.divider6, Me.divider8, Me.divider7, Me.date9, Me.date10, Me.date11, Me.date12, Me.date13, Me.date14, Me.date15, Me.Label18, Me.divider9, Me.divider10, Me.divider12, Me.divider11, Me.divider13, Me.divider14, Me.divider16, Me.divider15, Me.date16, Me.date17, Me.date18, Me.date19, Me.date20, Me.date21, Me.date22, Me.date23, Me.divider17, Me.divider18, Me.divider20, Me.divider19, Me.divider21, Me.divider22, Me.divider24, Me.divider23, Me.date24, Me.date25, Me.date26, Me.date27, Me.date28, Me.Label8, Me.date29, Me.date30, Me.date31, Me.date32, Me.date33, Me.date34, Me.date35, Me.date36, Me.divider25, Me.divider26, Me.divider27, Me.divider29, Me.divider28, Me.divider30, Me.divider31, Me.divider33, Me.divider32, Me.divider34, Me.divider35, Me.divider37, Me.divider36, Me.date37, Me.date38, Me.date39, Me.date40, Me.date41, Me.divider38, Me.divider39, Me.divider40, Me.divider42, Me.divider41, Me.Line1, Me.CrossSectionLine1, Me.Label3})
        Me.PageHeader1.Height = 1.5!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'date1
        '
        Me.date1.Height = 1.43586!
        Me.date1.HyperLink = Nothing
        Me.date1.Left = 3.188977!
        Me.date1.Name = "date1"
        Me.date1.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date1.Text = ""
        Me.date1.Top = 0!
        Me.date1.Visible = False
        Me.date1.Width = 0.1358271!
        '
        'Date_Range
        '
        Me.Date_Range.Height = 0.1666667!
        Me.Date_Range.HyperLink = Nothing
        Me.Date_Range.Left = 0.03937008!
        Me.Date_Range.Name = "Date_Range"
        Me.Date_Range.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Date_Range.Text = "Legend:"
        Me.Date_Range.Top = 0!
        Me.Date_Range.Width = 0.9791339!
        '
        'Label1
        '
        Me.Label1.Height = 0.1666667!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.03937008!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Label1.Text = "Numbers = Number of events attended"
        Me.Label1.Top = 0.1968504!
        Me.Label1.Width = 2.579134!
        '
        'Label2
        '
        Me.Label2.Height = 0.1666667!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.76378!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label2.Text = "Dates"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.433071!
        '
        'Away2
        '
        Me.Away2.CanShrink = True
        Me.Away2.Height = 0.1574803!
        Me.Away2.Left = 0.03937008!
        Me.Away2.Name = "Away2"
        Me.Away2.Text = Nothing
        Me.Away2.Top = 0.5905512!
        Me.Away2.Width = 2.519685!
        '
        'Away3
        '
        Me.Away3.CanShrink = True
        Me.Away3.Height = 0.1574803!
        Me.Away3.Left = 0.03937008!
        Me.Away3.Name = "Away3"
        Me.Away3.Text = Nothing
        Me.Away3.Top = 0.7874016!
        Me.Away3.Width = 2.519685!
        '
        'Away4
        '
        Me.Away4.CanShrink = True
        Me.Away4.Height = 0.1574803!
        Me.Away4.Left = 0.03937008!
        Me.Away4.Name = "Away4"
        Me.Away4.Text = Nothing
        Me.Away4.Top = 0.984252!
        Me.Away4.Width = 2.519685!
        '
        'TextBox4
        '
        Me.TextBox4.CanShrink = True
        Me.TextBox4.Height = 0.1574802!
        Me.TextBox4.Left = 0.03937008!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.TextBox4.Text = "Name"
        Me.TextBox4.Top = 1.259843!
        Me.TextBox4.Width = 0.5118111!
        '
        'Line3
        '
        Me.Line3.Height = 4.768372E-07!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.220473!
        Me.Line3.Width = 3.188977!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 3.188977!
        Me.Line3.Y1 = 1.220473!
        Me.Line3.Y2 = 1.220473!
        '
        'divider1
        '
        Me.divider1.Bottom = 0!
        Me.divider1.Left = 3.188977!
        Me.divider1.LineWeight = 1.0!
        Me.divider1.Name = "divider1"
        Me.divider1.Top = 0!
        Me.divider1.Visible = False
        '
        'date2
        '
        Me.date2.Height = 1.43586!
        Me.date2.HyperLink = Nothing
        Me.date2.Left = 3.385827!
        Me.date2.Name = "date2"
        Me.date2.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date2.Text = ""
        Me.date2.Top = 0!
        Me.date2.Visible = False
        Me.date2.Width = 0.1358271!
        '
        'divider2
        '
        Me.divider2.Bottom = 0!
        Me.divider2.Left = 3.385827!
        Me.divider2.LineWeight = 1.0!
        Me.divider2.Name = "divider2"
        Me.divider2.Top = 0!
        Me.divider2.Visible = False
        '
        'divider4
        '
        Me.divider4.Bottom = 0!
        Me.divider4.Left = 3.784646!
        Me.divider4.LineWeight = 1.0!
        Me.divider4.Name = "divider4"
        Me.divider4.Top = 0!
        Me.divider4.Visible = False
        '
        'date3
        '
        Me.date3.Height = 1.43586!
        Me.date3.HyperLink = Nothing
        Me.date3.Left = 3.582677!
        Me.date3.Name = "date3"
        Me.date3.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date3.Text = ""
        Me.date3.Top = 0!
        Me.date3.Visible = False
        Me.date3.Width = 0.1358271!
        '
        'date4
        '
        Me.date4.Height = 1.43586!
        Me.date4.HyperLink = Nothing
        Me.date4.Left = 3.784646!
        Me.date4.Name = "date4"
        Me.date4.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date4.Text = ""
        Me.date4.Top = 0!
        Me.date4.Visible = False
        Me.date4.Width = 0.1358271!
        '
        'divider3
        '
        Me.divider3.Bottom = 0!
        Me.divider3.Left = 3.582677!
        Me.divider3.LineWeight = 1.0!
        Me.divider3.Name = "divider3"
        Me.divider3.Top = 0!
        Me.divider3.Visible = False
        '
        'date5
        '
        Me.date5.Height = 1.43586!
        Me.date5.HyperLink = Nothing
        Me.date5.Left = 3.976378!
        Me.date5.Name = "date5"
        Me.date5.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date5.Text = ""
        Me.date5.Top = 0!
        Me.date5.Visible = False
        Me.date5.Width = 0.1358271!
        '
        'date6
        '
        Me.date6.Height = 1.43586!
        Me.date6.HyperLink = Nothing
        Me.date6.Left = 4.168111!
        Me.date6.Name = "date6"
        Me.date6.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date6.Text = ""
        Me.date6.Top = 0!
        Me.date6.Visible = False
        Me.date6.Width = 0.1358271!
        '
        'date7
        '
        Me.date7.Height = 1.43586!
        Me.date7.HyperLink = Nothing
        Me.date7.Left = 4.36496!
        Me.date7.Name = "date7"
        Me.date7.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date7.Text = ""
        Me.date7.Top = 0!
        Me.date7.Visible = False
        Me.date7.Width = 0.1358271!
        '
        'date8
        '
        Me.date8.Height = 1.43586!
        Me.date8.HyperLink = Nothing
        Me.date8.Left = 4.566929!
        Me.date8.Name = "date8"
        Me.date8.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date8.Text = ""
        Me.date8.Top = 0!
        Me.date8.Visible = False
        Me.date8.Width = 0.1358271!
        '
        'divider5
        '
        Me.divider5.Bottom = 0!
        Me.divider5.Left = 3.976378!
        Me.divider5.LineWeight = 1.0!
        Me.divider5.Name = "divider5"
        Me.divider5.Top = 0!
        Me.divider5.Visible = False
        '
        'divider6
        '
        Me.divider6.Bottom = 0!
        Me.divider6.Left = 4.168111!
        Me.divider6.LineWeight = 1.0!
        Me.divider6.Name = "divider6"
        Me.divider6.Top = 0!
        Me.divider6.Visible = False
        '
        'divider8
        '
        Me.divider8.Bottom = 0!
        Me.divider8.Left = 4.56181!
        Me.divider8.LineWeight = 1.0!
        Me.divider8.Name = "divider8"
        Me.divider8.Top = 0!
        Me.divider8.Visible = False
        '
        'divider7
        '
        Me.divider7.Bottom = 0!
        Me.divider7.Left = 4.36496!
        Me.divider7.LineWeight = 1.0!
        Me.divider7.Name = "divider7"
        Me.divider7.Top = 0!
        Me.divider7.Visible = False
        '
        'date9
        '
        Me.date9.Height = 1.43586!
        Me.date9.HyperLink = Nothing
        Me.date9.Left = 4.734647!
        Me.date9.Name = "date9"
        Me.date9.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date9.Text = ""
        Me.date9.Top = 0!
        Me.date9.Visible = False
        Me.date9.Width = 0.1358271!
        '
        'date10
        '
        Me.date10.Height = 1.43586!
        Me.date10.HyperLink = Nothing
        Me.date10.Left = 4.9315!
        Me.date10.Name = "date10"
        Me.date10.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date10.Text = ""
        Me.date10.Top = 0!
        Me.date10.Visible = False
        Me.date10.Width = 0.1358271!
        '
        'date11
        '
        Me.date11.Height = 1.43586!
        Me.date11.HyperLink = Nothing
        Me.date11.Left = 5.128352!
        Me.date11.Name = "date11"
        Me.date11.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date11.Text = ""
        Me.date11.Top = 0!
        Me.date11.Visible = False
        Me.date11.Width = 0.1358271!
        '
        'date12
        '
        Me.date12.Height = 1.43586!
        Me.date12.HyperLink = Nothing
        Me.date12.Left = 5.330322!
        Me.date12.Name = "date12"
        Me.date12.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date12.Text = ""
        Me.date12.Top = 0!
        Me.date12.Visible = False
        Me.date12.Width = 0.1358271!
        '
        'date13
        '
        Me.date13.Height = 1.43586!
        Me.date13.HyperLink = Nothing
        Me.date13.Left = 5.522054!
        Me.date13.Name = "date13"
        Me.date13.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date13.Text = ""
        Me.date13.Top = 0!
        Me.date13.Visible = False
        Me.date13.Width = 0.1358271!
        '
        'date14
        '
        Me.date14.Height = 1.43586!
        Me.date14.HyperLink = Nothing
        Me.date14.Left = 5.713788!
        Me.date14.Name = "date14"
        Me.date14.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date14.Text = ""
        Me.date14.Top = 0!
        Me.date14.Visible = False
        Me.date14.Width = 0.1358271!
        '
        'date15
        '
        Me.date15.Height = 1.43586!
        Me.date15.HyperLink = Nothing
        Me.date15.Left = 5.910636!
        Me.date15.Name = "date15"
        Me.date15.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date15.Text = ""
        Me.date15.Top = 0!
        Me.date15.Visible = False
        Me.date15.Width = 0.1358271!
        '
        'Label18
        '
        Me.Label18.Height = 1.43586!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 6.102368!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.Label18.Text = ""
        Me.Label18.Top = 0!
        Me.Label18.Visible = False
        Me.Label18.Width = 0.1358271!
        '
        'divider9
        '
        Me.divider9.Bottom = 0!
        Me.divider9.Left = 4.734646!
        Me.divider9.LineWeight = 1.0!
        Me.divider9.Name = "divider9"
        Me.divider9.Top = 0!
        Me.divider9.Visible = False
        '
        'divider10
        '
        Me.divider10.Bottom = 0!
        Me.divider10.Left = 4.9315!
        Me.divider10.LineWeight = 1.0!
        Me.divider10.Name = "divider10"
        Me.divider10.Top = 0!
        Me.divider10.Visible = False
        '
        'divider12
        '
        Me.divider12.Bottom = 0!
        Me.divider12.Left = 5.330322!
        Me.divider12.LineWeight = 1.0!
        Me.divider12.Name = "divider12"
        Me.divider12.Top = 0!
        Me.divider12.Visible = False
        '
        'divider11
        '
        Me.divider11.Bottom = 0!
        Me.divider11.Left = 5.128352!
        Me.divider11.LineWeight = 1.0!
        Me.divider11.Name = "divider11"
        Me.divider11.Top = 0!
        Me.divider11.Visible = False
        '
        'divider13
        '
        Me.divider13.Bottom = 0!
        Me.divider13.Left = 5.522054!
        Me.divider13.LineWeight = 1.0!
        Me.divider13.Name = "divider13"
        Me.divider13.Top = 0!
        Me.divider13.Visible = False
        '
        'divider14
        '
        Me.divider14.Bottom = 0!
        Me.divider14.Left = 5.713788!
        Me.divider14.LineWeight = 1.0!
        Me.divider14.Name = "divider14"
        Me.divider14.Top = 0!
        Me.divider14.Visible = False
        '
        'divider16
        '
        Me.divider16.Bottom = 0!
        Me.divider16.Left = 6.107487!
        Me.divider16.LineWeight = 1.0!
        Me.divider16.Name = "divider16"
        Me.divider16.Top = 0!
        Me.divider16.Visible = False
        '
        'divider15
        '
        Me.divider15.Bottom = 0!
        Me.divider15.Left = 5.910636!
        Me.divider15.LineWeight = 1.0!
        Me.divider15.Name = "divider15"
        Me.divider15.Top = 0!
        Me.divider15.Visible = False
        '
        'date16
        '
        Me.date16.Height = 1.43586!
        Me.date16.HyperLink = Nothing
        Me.date16.Left = 6.107481!
        Me.date16.Name = "date16"
        Me.date16.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date16.Text = ""
        Me.date16.Top = 0!
        Me.date16.Visible = False
        Me.date16.Width = 0.1358271!
        '
        'date17
        '
        Me.date17.Height = 1.43586!
        Me.date17.HyperLink = Nothing
        Me.date17.Left = 6.315749!
        Me.date17.Name = "date17"
        Me.date17.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date17.Text = ""
        Me.date17.Top = 0!
        Me.date17.Visible = False
        Me.date17.Width = 0.1358271!
        '
        'date18
        '
        Me.date18.Height = 1.43586!
        Me.date18.HyperLink = Nothing
        Me.date18.Left = 6.512602!
        Me.date18.Name = "date18"
        Me.date18.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date18.Text = ""
        Me.date18.Top = 0!
        Me.date18.Visible = False
        Me.date18.Width = 0.1358271!
        '
        'date19
        '
        Me.date19.Height = 1.43586!
        Me.date19.HyperLink = Nothing
        Me.date19.Left = 6.709454!
        Me.date19.Name = "date19"
        Me.date19.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date19.Text = ""
        Me.date19.Top = 0!
        Me.date19.Visible = False
        Me.date19.Width = 0.1358271!
        '
        'date20
        '
        Me.date20.Height = 1.43586!
        Me.date20.HyperLink = Nothing
        Me.date20.Left = 6.911424!
        Me.date20.Name = "date20"
        Me.date20.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date20.Text = ""
        Me.date20.Top = 0!
        Me.date20.Visible = False
        Me.date20.Width = 0.1358271!
        '
        'date21
        '
        Me.date21.Height = 1.43586!
        Me.date21.HyperLink = Nothing
        Me.date21.Left = 7.103157!
        Me.date21.Name = "date21"
        Me.date21.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date21.Text = ""
        Me.date21.Top = 0!
        Me.date21.Visible = False
        Me.date21.Width = 0.1358271!
        '
        'date22
        '
        Me.date22.Height = 1.43586!
        Me.date22.HyperLink = Nothing
        Me.date22.Left = 7.29489!
        Me.date22.Name = "date22"
        Me.date22.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date22.Text = ""
        Me.date22.Top = 0!
        Me.date22.Visible = False
        Me.date22.Width = 0.1358271!
        '
        'date23
        '
        Me.date23.Height = 1.435827!
        Me.date23.HyperLink = Nothing
        Me.date23.Left = 7.491739!
        Me.date23.Name = "date23"
        Me.date23.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date23.Text = ""
        Me.date23.Top = 0!
        Me.date23.Visible = False
        Me.date23.Width = 0.1358271!
        '
        'divider17
        '
        Me.divider17.Bottom = 0!
        Me.divider17.Left = 6.315749!
        Me.divider17.LineWeight = 1.0!
        Me.divider17.Name = "divider17"
        Me.divider17.Top = 0!
        Me.divider17.Visible = False
        '
        'divider18
        '
        Me.divider18.Bottom = 0!
        Me.divider18.Left = 6.512602!
        Me.divider18.LineWeight = 1.0!
        Me.divider18.Name = "divider18"
        Me.divider18.Top = 0!
        Me.divider18.Visible = False
        '
        'divider20
        '
        Me.divider20.Bottom = 0!
        Me.divider20.Left = 6.911424!
        Me.divider20.LineWeight = 1.0!
        Me.divider20.Name = "divider20"
        Me.divider20.Top = 0!
        Me.divider20.Visible = False
        '
        'divider19
        '
        Me.divider19.Bottom = 0!
        Me.divider19.Left = 6.709454!
        Me.divider19.LineWeight = 1.0!
        Me.divider19.Name = "divider19"
        Me.divider19.Top = 0!
        Me.divider19.Visible = False
        '
        'divider21
        '
        Me.divider21.Bottom = 0!
        Me.divider21.Left = 7.103157!
        Me.divider21.LineWeight = 1.0!
        Me.divider21.Name = "divider21"
        Me.divider21.Top = 0!
        Me.divider21.Visible = False
        '
        'divider22
        '
        Me.divider22.Bottom = 0!
        Me.divider22.Left = 7.29489!
        Me.divider22.LineWeight = 1.0!
        Me.divider22.Name = "divider22"
        Me.divider22.Top = 0!
        Me.divider22.Visible = False
        '
        'divider24
        '
        Me.divider24.Bottom = 0!
        Me.divider24.Left = 7.677166!
        Me.divider24.LineWeight = 1.0!
        Me.divider24.Name = "divider24"
        Me.divider24.Top = 0!
        Me.divider24.Visible = False
        '
        'divider23
        '
        Me.divider23.Bottom = 0!
        Me.divider23.Left = 7.491739!
        Me.divider23.LineWeight = 1.0!
        Me.divider23.Name = "divider23"
        Me.divider23.Top = 0!
        Me.divider23.Visible = False
        '
        'date24
        '
        Me.date24.Height = 1.43586!
        Me.date24.HyperLink = Nothing
        Me.date24.Left = 7.688586!
        Me.date24.Name = "date24"
        Me.date24.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date24.Text = ""
        Me.date24.Top = 0!
        Me.date24.Visible = False
        Me.date24.Width = 0.1358271!
        '
        'date25
        '
        Me.date25.Height = 1.43586!
        Me.date25.HyperLink = Nothing
        Me.date25.Left = 7.890556!
        Me.date25.Name = "date25"
        Me.date25.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date25.Text = ""
        Me.date25.Top = 0!
        Me.date25.Visible = False
        Me.date25.Width = 0.1358271!
        '
        'date26
        '
        Me.date26.Height = 1.43586!
        Me.date26.HyperLink = Nothing
        Me.date26.Left = 8.082289!
        Me.date26.Name = "date26"
        Me.date26.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date26.Text = ""
        Me.date26.Top = 0!
        Me.date26.Visible = False
        Me.date26.Width = 0.1358271!
        '
        'date27
        '
        Me.date27.Height = 1.43586!
        Me.date27.HyperLink = Nothing
        Me.date27.Left = 8.274021!
        Me.date27.Name = "date27"
        Me.date27.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date27.Text = ""
        Me.date27.Top = 0!
        Me.date27.Visible = False
        Me.date27.Width = 0.1358271!
        '
        'date28
        '
        Me.date28.Height = 1.43586!
        Me.date28.HyperLink = Nothing
        Me.date28.Left = 8.47087!
        Me.date28.Name = "date28"
        Me.date28.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date28.Text = ""
        Me.date28.Top = 0!
        Me.date28.Visible = False
        Me.date28.Width = 0.1358271!
        '
        'Label8
        '
        Me.Label8.Height = 1.43586!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 8.662602!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.Label8.Text = ""
        Me.Label8.Top = 0!
        Me.Label8.Visible = False
        Me.Label8.Width = 0.1358271!
        '
        'date29
        '
        Me.date29.Height = 1.43586!
        Me.date29.HyperLink = Nothing
        Me.date29.Left = 8.667715!
        Me.date29.Name = "date29"
        Me.date29.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date29.Text = ""
        Me.date29.Top = 0!
        Me.date29.Visible = False
        Me.date29.Width = 0.1358271!
        '
        'date30
        '
        Me.date30.Height = 1.43586!
        Me.date30.HyperLink = Nothing
        Me.date30.Left = 8.875983!
        Me.date30.Name = "date30"
        Me.date30.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date30.Text = ""
        Me.date30.Top = 0!
        Me.date30.Visible = False
        Me.date30.Width = 0.1358271!
        '
        'date31
        '
        Me.date31.Height = 1.43586!
        Me.date31.HyperLink = Nothing
        Me.date31.Left = 9.072836!
        Me.date31.Name = "date31"
        Me.date31.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date31.Text = ""
        Me.date31.Top = 0!
        Me.date31.Visible = False
        Me.date31.Width = 0.1358271!
        '
        'date32
        '
        Me.date32.Height = 1.43586!
        Me.date32.HyperLink = Nothing
        Me.date32.Left = 9.269689!
        Me.date32.Name = "date32"
        Me.date32.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date32.Text = ""
        Me.date32.Top = 0!
        Me.date32.Visible = False
        Me.date32.Width = 0.1358271!
        '
        'date33
        '
        Me.date33.Height = 1.43586!
        Me.date33.HyperLink = Nothing
        Me.date33.Left = 9.471659!
        Me.date33.Name = "date33"
        Me.date33.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date33.Text = ""
        Me.date33.Top = 0!
        Me.date33.Visible = False
        Me.date33.Width = 0.1358271!
        '
        'date34
        '
        Me.date34.Height = 1.43586!
        Me.date34.HyperLink = Nothing
        Me.date34.Left = 9.663393!
        Me.date34.Name = "date34"
        Me.date34.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date34.Text = ""
        Me.date34.Top = 0!
        Me.date34.Visible = False
        Me.date34.Width = 0.1358271!
        '
        'date35
        '
        Me.date35.Height = 1.43586!
        Me.date35.HyperLink = Nothing
        Me.date35.Left = 9.855122!
        Me.date35.Name = "date35"
        Me.date35.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date35.Text = ""
        Me.date35.Top = 0!
        Me.date35.Visible = False
        Me.date35.Width = 0.1358271!
        '
        'date36
        '
        Me.date36.Height = 1.435827!
        Me.date36.HyperLink = Nothing
        Me.date36.Left = 10.05197!
        Me.date36.Name = "date36"
        Me.date36.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date36.Text = ""
        Me.date36.Top = 0!
        Me.date36.Visible = False
        Me.date36.Width = 0.1358271!
        '
        'divider25
        '
        Me.divider25.Bottom = 0!
        Me.divider25.Left = 7.890556!
        Me.divider25.LineWeight = 1.0!
        Me.divider25.Name = "divider25"
        Me.divider25.Top = 0!
        Me.divider25.Visible = False
        '
        'divider26
        '
        Me.divider26.Bottom = 0!
        Me.divider26.Left = 8.082289!
        Me.divider26.LineWeight = 1.0!
        Me.divider26.Name = "divider26"
        Me.divider26.Top = 0!
        Me.divider26.Visible = False
        '
        'divider27
        '
        Me.divider27.Bottom = 0!
        Me.divider27.Left = 8.274021!
        Me.divider27.LineWeight = 1.0!
        Me.divider27.Name = "divider27"
        Me.divider27.Top = 0!
        Me.divider27.Visible = False
        '
        'divider29
        '
        Me.divider29.Bottom = 0!
        Me.divider29.Left = 8.667721!
        Me.divider29.LineWeight = 1.0!
        Me.divider29.Name = "divider29"
        Me.divider29.Top = 0!
        Me.divider29.Visible = False
        '
        'divider28
        '
        Me.divider28.Bottom = 0!
        Me.divider28.Left = 8.47087!
        Me.divider28.LineWeight = 1.0!
        Me.divider28.Name = "divider28"
        Me.divider28.Top = 0!
        Me.divider28.Visible = False
        '
        'divider30
        '
        Me.divider30.Bottom = 0!
        Me.divider30.Left = 8.875983!
        Me.divider30.LineWeight = 1.0!
        Me.divider30.Name = "divider30"
        Me.divider30.Top = 0!
        Me.divider30.Visible = False
        '
        'divider31
        '
        Me.divider31.Bottom = 0!
        Me.divider31.Left = 9.072836!
        Me.divider31.LineWeight = 1.0!
        Me.divider31.Name = "divider31"
        Me.divider31.Top = 0!
        Me.divider31.Visible = False
        '
        'divider33
        '
        Me.divider33.Bottom = 0!
        Me.divider33.Left = 9.471659!
        Me.divider33.LineWeight = 1.0!
        Me.divider33.Name = "divider33"
        Me.divider33.Top = 0!
        Me.divider33.Visible = False
        '
        'divider32
        '
        Me.divider32.Bottom = 0!
        Me.divider32.Left = 9.269689!
        Me.divider32.LineWeight = 1.0!
        Me.divider32.Name = "divider32"
        Me.divider32.Top = 0!
        Me.divider32.Visible = False
        '
        'divider34
        '
        Me.divider34.Bottom = 0!
        Me.divider34.Left = 9.663393!
        Me.divider34.LineWeight = 1.0!
        Me.divider34.Name = "divider34"
        Me.divider34.Top = 0!
        Me.divider34.Visible = False
        '
        'divider35
        '
        Me.divider35.Bottom = 0!
        Me.divider35.Left = 9.855122!
        Me.divider35.LineWeight = 1.0!
        Me.divider35.Name = "divider35"
        Me.divider35.Top = 0!
        Me.divider35.Visible = False
        '
        'divider37
        '
        Me.divider37.Bottom = 0!
        Me.divider37.Left = 10.24882!
        Me.divider37.LineWeight = 1.0!
        Me.divider37.Name = "divider37"
        Me.divider37.Top = 0!
        Me.divider37.Visible = False
        '
        'divider36
        '
        Me.divider36.Bottom = 0!
        Me.divider36.Left = 10.05197!
        Me.divider36.LineWeight = 1.0!
        Me.divider36.Name = "divider36"
        Me.divider36.Top = 0!
        Me.divider36.Visible = False
        '
        'date37
        '
        Me.date37.Height = 1.43586!
        Me.date37.HyperLink = Nothing
        Me.date37.Left = 10.24134!
        Me.date37.Name = "date37"
        Me.date37.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date37.Text = ""
        Me.date37.Top = 0.001574803!
        Me.date37.Visible = False
        Me.date37.Width = 0.1358271!
        '
        'date38
        '
        Me.date38.Height = 1.43586!
        Me.date38.HyperLink = Nothing
        Me.date38.Left = 10.44331!
        Me.date38.Name = "date38"
        Me.date38.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date38.Text = ""
        Me.date38.Top = 0.001574803!
        Me.date38.Visible = False
        Me.date38.Width = 0.1358271!
        '
        'date39
        '
        Me.date39.Height = 1.43586!
        Me.date39.HyperLink = Nothing
        Me.date39.Left = 10.63505!
        Me.date39.Name = "date39"
        Me.date39.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date39.Text = ""
        Me.date39.Top = 0.001574803!
        Me.date39.Visible = False
        Me.date39.Width = 0.1358271!
        '
        'date40
        '
        Me.date40.Height = 1.43586!
        Me.date40.HyperLink = Nothing
        Me.date40.Left = 10.82677!
        Me.date40.Name = "date40"
        Me.date40.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date40.Text = ""
        Me.date40.Top = 0.001574803!
        Me.date40.Visible = False
        Me.date40.Width = 0.1358271!
        '
        'date41
        '
        Me.date41.Height = 1.435827!
        Me.date41.HyperLink = Nothing
        Me.date41.Left = 11.02362!
        Me.date41.Name = "date41"
        Me.date41.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.date41.Text = ""
        Me.date41.Top = 0.001574803!
        Me.date41.Visible = False
        Me.date41.Width = 0.1358271!
        '
        'divider38
        '
        Me.divider38.Bottom = 0.001574803!
        Me.divider38.Left = 10.44331!
        Me.divider38.LineWeight = 1.0!
        Me.divider38.Name = "divider38"
        Me.divider38.Top = 0.001574803!
        Me.divider38.Visible = False
        '
        'divider39
        '
        Me.divider39.Bottom = 0.001574803!
        Me.divider39.Left = 10.63505!
        Me.divider39.LineWeight = 1.0!
        Me.divider39.Name = "divider39"
        Me.divider39.Top = 0.001574803!
        Me.divider39.Visible = False
        '
        'divider40
        '
        Me.divider40.Bottom = 0.001574803!
        Me.divider40.Left = 10.82677!
        Me.divider40.LineWeight = 1.0!
        Me.divider40.Name = "divider40"
        Me.divider40.Top = 0.001574803!
        Me.divider40.Visible = False
        '
        'divider42
        '
        Me.divider42.Bottom = 0.001574803!
        Me.divider42.Left = 11.22047!
        Me.divider42.LineWeight = 1.0!
        Me.divider42.Name = "divider42"
        Me.divider42.Top = 0.001574803!
        '
        'divider41
        '
        Me.divider41.Bottom = 0.001574803!
        Me.divider41.Left = 11.02362!
        Me.divider41.LineWeight = 1.0!
        Me.divider41.Name = "divider41"
        Me.divider41.Top = 0.001574803!
        Me.divider41.Visible = False
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.005118111!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.437402!
        Me.Line1.Width = 11.21535!
        Me.Line1.X1 = 0.005118111!
        Me.Line1.X2 = 11.22047!
        Me.Line1.Y1 = 1.437402!
        Me.Line1.Y2 = 1.437402!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 10.62992!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 11.22047!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 11.22047!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 11.22047!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 11.22047!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 10.55118!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0!
        Me.CrossSectionLine1.Left = 2.755906!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0.01041663!
        '
        'Label3
        '
        Me.Label3.Height = 0.1666667!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.76378!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Total"
        Me.Label3.Top = 1.259843!
        Me.Label3.Width = 0.3937009!
        '
        'Out_Total
        '
        Me.Out_Total.Height = 0.1929134!
        Me.Out_Total.HyperLink = Nothing
        Me.Out_Total.Left = 2.795276!
        Me.Out_Total.Name = "Out_Total"
        Me.Out_Total.Style = "font-family: Courier New; font-size: 9pt; font-weight: bold; text-align: center; " &
    "ddo-font-vertical: none"
        Me.Out_Total.Text = ""
        Me.Out_Total.Top = 0.003937008!
        Me.Out_Total.Width = 0.3543307!
        '
        'Roll_Attendance_Record_2_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.22047!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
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
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Children_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.output39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.roll_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Away1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Range, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Away2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Away3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Away4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Out_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
