''' <summary>
''' Builds an assets checklist report whose second column shows either serial numbers or asset tags,
''' depending on pass2. ReportStart runs the shared report setup and picks the column caption. It
''' turns each non-empty filter string PassB to PassE into an active flag, opens the lookup tables,
''' then loads the asset query, narrowed by PassA when PassA is given. FetchData moves the shared
''' cursor pos forward past rows that fail any active filter or the pre-tag check. Detail1_Format
''' then reads the row at pos to fill the detail line.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Assets_Check_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'This report overrides the Dispose method if necessary.

    Protected Overloads Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Assets_Check_2_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Asset_Found = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.f_Serial = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l_Serial = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine10 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine12 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine14 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Asset_Found, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.f_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Serial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Asset_Found, Me.f_Serial, Me.Line1})
        Me.Detail1.Height = 0.2812497!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.2362205!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 2.283465!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'Asset_Found
        '
        Me.Asset_Found.CanShrink = True
        Me.Asset_Found.Height = 0.1979167!
        Me.Asset_Found.Left = 0.07874016!
        Me.Asset_Found.Name = "Asset_Found"
        Me.Asset_Found.Style = "font-size: 9.75pt"
        Me.Asset_Found.Text = "Asset"
        Me.Asset_Found.Top = 0.03818898!
        Me.Asset_Found.Width = 2.244095!
        '
        'f_Serial
        '
        Me.f_Serial.CanShrink = True
        Me.f_Serial.Height = 0.1968504!
        Me.f_Serial.Left = 2.401575!
        Me.f_Serial.Name = "f_Serial"
        Me.f_Serial.Style = "font-size: 9.75pt"
        Me.f_Serial.Text = Nothing
        Me.f_Serial.Top = 0.03818898!
        Me.f_Serial.Width = 1.338583!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.03937008!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2362205!
        Me.Line1.Width = 7.716536!
        Me.Line1.X1 = 0.03937008!
        Me.Line1.X2 = 7.755906!
        Me.Line1.Y1 = 0.2362205!
        Me.Line1.Y2 = 0.2362205!
        '
        'l_Serial
        '
        Me.l_Serial.Height = 0.1968504!
        Me.l_Serial.HyperLink = Nothing
        Me.l_Serial.Left = 2.401575!
        Me.l_Serial.Name = "l_Serial"
        Me.l_Serial.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.l_Serial.Text = "Serial #:"
        Me.l_Serial.Top = 0.03228347!
        Me.l_Serial.Width = 1.338583!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo})
        Me.ReportHeader1.Height = 0.5937501!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0.03937008!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.062993!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.03937008!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Assets Checklist"
        Me.Report_Name.Top = 0.0!
        Me.Report_Name.Width = 6.062993!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.161418!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0.0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0.0!
        Me.Header_line.Left = 0.03937008!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.01023622!
        Me.Header_line.Width = 7.716536!
        Me.Header_line.X1 = 0.03937008!
        Me.Header_line.X2 = 7.755906!
        Me.Header_line.Y1 = 0.01023622!
        Me.Header_line.Y2 = 0.01023622!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.l_Serial, Me.Label1, Me.Line2, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine4, Me.CrossSectionLine6, Me.CrossSectionLine8, Me.CrossSectionLine10, Me.CrossSectionLine12, Me.CrossSectionLine14, Me.Header_line})
        Me.PageHeader1.Height = 0.2291667!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.07874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Label1.Text = "Asset"
        Me.Label1.Top = 0.03228347!
        Me.Label1.Width = 0.8661417!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.03937008!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1968504!
        Me.Line2.Width = 7.716536!
        Me.Line2.X1 = 0.03937008!
        Me.Line2.X2 = 7.755906!
        Me.Line2.Y1 = 0.1968504!
        Me.Line2.Y2 = 0.1968504!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.0!
        Me.CrossSectionLine1.Left = 2.362205!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0.01041627!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.0!
        Me.CrossSectionLine2.Left = 3.805118!
        Me.CrossSectionLine2.LineWeight = 3.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0.01041597!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 0.0!
        Me.CrossSectionLine4.Left = 4.592521!
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0.01041597!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0.0!
        Me.CrossSectionLine6.Left = 5.379922!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0.01041597!
        '
        'CrossSectionLine8
        '
        Me.CrossSectionLine8.Bottom = 0.0!
        Me.CrossSectionLine8.Left = 6.167323!
        Me.CrossSectionLine8.LineWeight = 1.0!
        Me.CrossSectionLine8.Name = "CrossSectionLine8"
        Me.CrossSectionLine8.Top = 0.01041597!
        '
        'CrossSectionLine10
        '
        Me.CrossSectionLine10.Bottom = 0.0!
        Me.CrossSectionLine10.Left = 6.954724!
        Me.CrossSectionLine10.LineWeight = 1.0!
        Me.CrossSectionLine10.Name = "CrossSectionLine10"
        Me.CrossSectionLine10.Top = 0.01041597!
        '
        'CrossSectionLine12
        '
        Me.CrossSectionLine12.Bottom = 0.0!
        Me.CrossSectionLine12.Left = 7.755906!
        Me.CrossSectionLine12.LineWeight = 1.0!
        Me.CrossSectionLine12.Name = "CrossSectionLine12"
        Me.CrossSectionLine12.Top = 0.0!
        '
        'CrossSectionLine14
        '
        Me.CrossSectionLine14.Bottom = 6.431714E-06!
        Me.CrossSectionLine14.Left = 0.03937008!
        Me.CrossSectionLine14.LineWeight = 1.0!
        Me.CrossSectionLine14.Name = "CrossSectionLine14"
        Me.CrossSectionLine14.Top = 0.01042306!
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
        Me.Page_Number.Left = 7.161024!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0.0!
        Me.thin_line.Left = 0.03937008!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.0!
        Me.thin_line.Width = 7.716536!
        Me.thin_line.X1 = 0.03937008!
        Me.thin_line.X2 = 7.755906!
        Me.thin_line.Y1 = 0.0!
        Me.thin_line.Y2 = 0.0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0.0!
        Me.thick_line.Left = 0.03937008!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.716536!
        Me.thick_line.X1 = 0.03937008!
        Me.thick_line.X2 = 7.755906!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0.03937008!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.047245!
        '
        'Assets_Check_2_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.764025!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Asset_Found, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.f_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Serial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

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
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Asset_Found As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l_Serial As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents f_Serial As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine8 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine10 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine12 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine14 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine

    ''' <summary>
    ''' Row cursor shared by FetchData and Detail1_Format. It starts at -1 so the first increment
    ''' reads row 0, and it returns to -1 at end of data so a later run starts from row 0 again.
    ''' </summary>
    Private pos As Integer = -1

    ''' <summary>
    ''' Each of these four flags is set to -1 when its filter is active and to 0 when it is not.
    ''' </summary>
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer
    Dim Asset_notes As String


    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0) '0 = landscape

        Report_Setup.Setup_Report_Data_Tables()

        If pass2 = 0 Then '0 = serial# 1 = asset tag  show serial number
            l_Serial.Text = "Serial #"
        Else
            l_Serial.Text = "Asset Tag"
        End If



        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0

        ' Len returns 0 for both an empty string and Nothing, so an unset filter string leaves its
        ' flag at 0.
        If Len(PassB) > 0 Then
            Asset_filter = -1
        End If

        If Len(PassC) > 0 Then
            Used_By_filter = -1
        End If

        If Len(PassD) > 0 Then
            Serial_filter = -1
        End If

        If Len(PassE) > 0 Then
            Tag_filter = -1
        End If

        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
        ' PassA is put into the query as it stands, as the whole WHERE condition. With or without
        ' it, rows come back sorted by asset in ascending order.
        If Len(PassA) = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
        End If


    End Sub



    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each pass tries one row. Any failed check jumps to loop_bottom01 to try the next row.
        ' Exit Do stops on a row that passed every check.
        Do

            pos = pos + 1
            ' MaxRowSV is the last valid index. With MaxRowSV = 4, rows 0 to 4 are tried, and pos
            ' = 5 ends the data.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Return '  exit data fetch portion of report
            Else
                eArgs.EOF = False
            End If

            If Asset_filter = -1 Then
                ' Only the field is uppercased before the substring test. With field "Dell Laptop"
                ' and PassB "LAP", InStr returns 7 and the row is kept. A result of 0 means no
                ' match, and the row is skipped.
                If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), PassB) = 0 Then
                    GoTo loop_bottom01 'skip current record we dont want to see
                End If
            End If

            If Used_By_filter = -1 Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), PassC) = 0 Then
                    GoTo loop_bottom01 'skip current record we dont want to see
                End If
            End If

            If Serial_filter = -1 Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), PassD) = 0 Then
                    GoTo loop_bottom01 'skip current record we dont want to see
                End If
            End If

            If Tag_filter = -1 Then
                If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), PassE) = 0 Then
                    GoTo loop_bottom01 'skip current record we dont want to see
                End If
            End If


            '   when pre-tagging is active only show assets that are checked in the pre-tag list
            If Asset_Pre_Tag_Active = -1 Then
                ' Column 0 of the global grid holds the check state and column 1 holds the asset
                ' id. The record is kept only when some checked grid row carries this record's
                ' asset_id.
                Dim skip_activator As Integer = 0
                Dim current_asset_id As Integer
                current_asset_id = DB_Family_View_Single.ViewSV("asset_id", pos)
                For idg = 0 To Datagridview_Global.Rows.Count - 1 Step 1
                    If Datagridview_Global(0, idg).Value = True Then
                        If Datagridview_Global(1, idg).Value = current_asset_id Then
                            skip_activator = -1
                            GoTo loopout_earlyidt
                        End If
                    End If
                Next
' Reached either at the first match or after every grid row has been scanned without one.
' skip_activator tells the two cases apart.
loopout_earlyidt:
                If skip_activator = 0 Then
                    GoTo loop_bottom01 'skip current record we dont want to see
                End If
            End If

            ' Leaves the loop with EOF False and pos on the accepted row, which Detail1_Format
            ' then reads.
            Exit Do  'mark last 


loop_bottom01:

        Loop
    End Sub


    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        ' Runs each time a page footer is formatted, so the page label is refreshed on every page.
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub


    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        ' Fills the title, logo and header line just before the report header prints.
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' pos is -1 once FetchData has reported end of data, so there is no row to read.
        If pos = -1 Then Exit Sub 'there are no records 


        ' Clears both boxes first, so no text from the previous row carries over into this one.
        Asset_Found.Text = ""
        f_Serial.Text = ""


        ' The displayed asset text comes from Asset_Total_Sort, which is given the row's quantity
        ' field and asset name.
        Dim Temp_asset As String = Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", pos), DB_Family_View_Single.ViewSV("asset", pos))

        Dim tag As String = DB_Family_View_Single.ViewSV("Asset_tag", pos)
        Dim serial As String = DB_Family_View_Single.ViewSV("serial", pos)


        ' Uses the same pass2 test as the caption set in ReportStart, so the column values always
        ' match their header.
        If pass2 = 0 Then '0 = serial# 1 = asset tag  show serial number
            f_Serial.Text = serial
        Else
            f_Serial.Text = tag
        End If

        Asset_Found.Text = Temp_asset
    End Sub

End Class
