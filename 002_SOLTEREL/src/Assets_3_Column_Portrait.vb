' Builds a printable asset list with an asset column plus three columns the caller chooses, and
' feeds the rows itself through FetchData instead of binding to a data source. ReportStart reads
' the Pass values into filter flags, fills in the column headings, loads the category, status and
' location setup tables, and opens the asset view, restricted by PassA when it is not empty.
' FetchData moves the shared pos cursor forward to the next row that passes every filter.
' Detail1_Format then reads the row at pos and fills each column according to pass3, pass4 and
' pass5. The engine must raise ReportStart before FetchData, and each FetchData before the
' matching Detail1_Format, because all three rely on pos and on the opened views.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Public Class Assets_3_Column_Portrait
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Row cursor shared by FetchData and Detail1_Format. It starts at -1 so the first fetch moves
    ''' to row 0, and it goes back to -1 at end of data; Detail1_Format treats -1 as meaning there
    ''' is no current row.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' The four filter flags use -1 for on and 0 for off. ReportStart turns a flag on when its Pass
    ''' string (B, C, D or E) is not empty.
    ''' </summary>
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Setup_labels runs after the shared setup so the headings match the current pass3, pass4
        ' and pass5 codes.
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        Setup_labels()

        ' The flags are worked out again on every start. For example, PassB = "PUMP" with PassC,
        ' PassD and PassE empty turns on only Asset_filter.
        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0
        If Len(PassB) > 0 Then Asset_filter = -1
        If Len(PassC) > 0 Then Used_By_filter = -1
        If Len(PassD) > 0 Then Serial_filter = -1
        If Len(PassE) > 0 Then Tag_filter = -1


        ' The category, status and location setup tables are opened before any row is formatted,
        ' because Detail1_Format turns the id columns into text through LRow2, LRow3 and LRow4.
        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
        ' When PassA is empty, every asset is loaded. Otherwise PassA is inserted word for word as
        ' the WHERE condition. Both queries sort by asset name, ascending.
        If Len(PassA) = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
        End If


    End Sub

    ''' <summary>
    ''' Each call moves pos forward. Any row that fails a filter sends control back to label b, so
    ''' one call may skip many rows before it settles on one or reaches the end.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
b:
        pos = pos + 1
        ' MaxRowSV is the last valid index. With MaxRowSV = 2, rows 0, 1 and 2 are fetched; the
        ' next call reaches pos = 3 and sets EOF.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            ' Resetting pos to -1 lets a later run start again at row 0. It also makes
            ' Detail1_Format do nothing.
            pos = -1
        Else
            eArgs.EOF = False
            ' Each active filter is a substring test on the uppercased field. When InStr returns 0
            ' the text was not found and the row is skipped. For example, Asset "Drill Press" with
            ' PassB = "DRILL" gives InStr = 1, so the row is kept.
            If Asset_filter = -1 Then If InStr(UCase(DB_Family_View_Single.ViewSV("Asset", pos)), PassB) = 0 Then GoTo b
            If Used_By_filter = -1 Then If InStr(UCase(DB_Family_View_Single.ViewSV("Used_by", pos)), PassC) = 0 Then GoTo b
            If Serial_filter = -1 Then If InStr(UCase(DB_Family_View_Single.ViewSV("Serial", pos)), PassD) = 0 Then GoTo b
            If Tag_filter = -1 Then If InStr(UCase(DB_Family_View_Single.ViewSV("Asset_Tag", pos)), PassE) = 0 Then GoTo b

            ' In pre-tag mode a row is kept only when some grid row has column 0 checked (True)
            ' and column 1 equal to this asset_id. The grid is scanned from the top for every
            ' candidate row, and the scan stops at the first match.
            If Asset_Pre_Tag_Active = -1 Then
                Dim Match_active As Integer = 0
                Dim Matchid As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)
                Dim counter As Integer
                For counter = 0 To Datagridview_Global.Rows.Count - 1
                    If Datagridview_Global.Item(0, counter).Value = True Then
                        If Datagridview_Global.Item(1, counter).Value = Matchid Then
                            Match_active = True
                            Exit For
                        End If
                    End If
                Next
                ' No checked grid row matched this asset_id, so the row is skipped like a failed
                ' filter.
                If Match_active = 0 Then GoTo b
            End If

        End If


    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    ''' <summary>
    ''' Fills one detail line from the row at pos. It runs after the FetchData call that picked that
    ''' row.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If pos = -1 Then GoTo endme
        ' Clearing the four boxes first means that a code with no Case below leaves the column
        ' blank rather than showing the previous row's value.
        F_Asset.Text = ""
        Column2.Text = ""
        Column3.Text = ""
        Column1.Text = ""


        Dim xasset_id As Integer = DB_Family_View_Single.ViewSV("asset_id", pos)


        Dim xQty As Integer = 0
        Dim xTotal As Single = 0
        Dim xName As String = ""
        xQty = DB_Family_View_Single.ViewSV("Quanity", pos)
        xName = DB_Family_View_Single.ViewSV("asset", pos)
        ' The asset column text comes from Asset_Total_Sort, using the "Quanity" column as it is
        ' spelled in the view and the asset name.
        Dim Xasset As String = Asset_Total_Sort(xQty, xName)

        Dim xasset_tag As String = DB_Family_View_Single.ViewSV("Asset_tag", pos)
        Dim xserial As String = DB_Family_View_Single.ViewSV("serial", pos)

        Dim Category As String = ""
        Dim Category_Check As Integer
        Category_Check = DB_Family_View_Single.ViewSV("Category_id", pos)
        ' An id of 0 or less leaves the text empty. Otherwise the lookup uses a filter such as
        ' "Category_id=4" and takes the category from the first matching row. If nothing matches,
        ' the text stays empty.
        If Category_Check > 0 Then
            Dim Category_InfoX
            Category_InfoX = LRow2("Category_id=" & Category_Check)
            If Category_InfoX.length > 0 Then
                Category = DB_Common.Vrow(Category_InfoX(0)("category"))
            End If
        End If

        Dim status As String = ""
        Dim status_Check As Integer
        status_Check = DB_Family_View_Single.ViewSV("status_id", pos)
        If status_Check > 0 Then
            Dim status_InfoX
            status_InfoX = LRow3("status_id=" & status_Check)
            If status_InfoX.length > 0 Then
                status = DB_Common.Vrow(status_InfoX(0)("status"))
            End If
        End If


        Dim Location As String = ""
        Dim Location_Check As Integer
        Location_Check = DB_Family_View_Single.ViewSV("location_id", pos)
        If Location_Check > 0 Then
            Dim location_InfoX
            location_InfoX = LRow4("location_id=" & Location_Check)
            If location_InfoX.length > 0 Then
                Location = DB_Common.Vrow(location_InfoX(0)("location"))
            End If
        End If


        Dim Used_by As String = DB_Family_View_Single.ViewSV("Used_By", pos)

        ' Group digits are turned on and negatives are shown in parentheses. For example, -1234.5
        ' becomes "($1,234.50)" under a US culture.
        Dim xValue As String = FormatCurrency(CDec(DB_Family_View_Single.ViewSV("asset_value", pos)), , , TriState.True, TriState.True)

        Dim xadded As String = Date_Short_Time(DB_Family_View_Single.ViewSV("added", pos))



        ' The "compliance" column feeds the Next Compliance choice, which is code 11.
        Dim xNext_Calibration As String = Date_Short_Time(DB_Family_View_Single.ViewSV("compliance", pos))

        Dim xAcquisition As String = Date_Short_Time(DB_Family_View_Single.ViewSV("Acquisition", pos))
        Dim xWarranty As String = Date_Short_Time(DB_Family_View_Single.ViewSV("warranty", pos))

        Dim xNotes As String = DB_Family_View_Single.ViewSV("notes", pos)


            F_Asset.Text = Xasset.ToString

            ' Each column code must match the heading table in Setup_labels: 1 Category, 2 Status,
            ' 3 Location, 4 Used By, 5 Serial #, 6 Asset Tag, 7 Value, 8 Added Date, 9 Acquisition
            ' Date, 10 Warranty Expiry, 11 Next Compliance, and -1 blank.
            Select Case pass3
                Case -1
                    Column1.Text = ""
                Case 1
                    Column1.Text = Category
                Case 2
                    Column1.Text = status
                Case 3
                    Column1.Text = Location
                Case 4
                    Column1.Text = Used_by
                Case 5
                    Column1.Text = xserial
                Case 6
                    Column1.Text = xasset_tag
                Case 7
                    Column1.Text = xValue
                Case 8
                    Column1.Text = xadded
                Case 9
                    Column1.Text = xAcquisition
                Case 10
                    Column1.Text = xWarranty
                Case 11
                    Column1.Text = xNext_Calibration
            End Select

            ' The second chosen column uses the same code table as Column1, driven by pass4.
            Select Case pass4
                Case -1
                    Column2.Text = ""
                Case 1
                    Column2.Text = Category
                Case 2
                    Column2.Text = status
                Case 3
                    Column2.Text = Location
                Case 4
                    Column2.Text = Used_by
                Case 5
                    Column2.Text = xserial
                Case 6
                    Column2.Text = xasset_tag
                Case 7
                    Column2.Text = xValue
                Case 8
                    Column2.Text = xadded
                Case 9
                    Column2.Text = xAcquisition
                Case 10
                    Column2.Text = xWarranty
                Case 11
                    Column2.Text = xNext_Calibration
            End Select

            ' The third chosen column uses the same code table, driven by pass5.
            Select Case pass5
                Case -1
                    Column3.Text = ""
                Case 1
                    Column3.Text = Category
                Case 2
                    Column3.Text = status
                Case 3
                    Column3.Text = Location
                Case 4
                    Column3.Text = Used_by
                Case 5
                    Column3.Text = xserial
                Case 6
                    Column3.Text = xasset_tag
                Case 7
                    Column3.Text = xValue
                Case 8
                    Column3.Text = xadded
                Case 9
                    Column3.Text = xAcquisition
                Case 10
                    Column3.Text = xWarranty
                Case 11
                    Column3.Text = xNext_Calibration
            End Select

endme:
    End Sub

    ''' <summary>
    ''' Sets the heading text for the three chosen columns from pass3, pass4 and pass5. Any change
    ''' to a code here must be made in Detail1_Format too, or headings and values will disagree. A
    ''' code not listed leaves the designer text, such as "Column1", in place.
    ''' </summary>
    Sub Setup_labels()
        Select Case pass3
            Case -1
                Column1_label.Text = ""
            Case 1
                Column1_label.Text = "Category"
            Case 2
                Column1_label.Text = "Status"
            Case 3
                Column1_label.Text = "Location"
            Case 4
                Column1_label.Text = "Used By"
            Case 5
                Column1_label.Text = "Serial #"
            Case 6
                Column1_label.Text = "Asset Tag"
            Case 7
                Column1_label.Text = "Value"
            Case 8
                Column1_label.Text = "Added Date"
            Case 9
                Column1_label.Text = "Acquisition Date"
            Case 10
                Column1_label.Text = "Warranty Expiry"
            Case 11
                Column1_label.Text = "Next Compliance"
        End Select
        Select Case pass4
            Case -1
                Column2_label.Text = ""
            Case 1
                Column2_label.Text = "Category"
            Case 2
                Column2_label.Text = "Status"
            Case 3
                Column2_label.Text = "Location"
            Case 4
                Column2_label.Text = "Used By"
            Case 5
                Column2_label.Text = "Serial #"
            Case 6
                Column2_label.Text = "Asset Tag"
            Case 7
                Column2_label.Text = "Value"
            Case 8
                Column2_label.Text = "Added Date"
            Case 9
                Column2_label.Text = "Acquisition Date"
            Case 10
                Column2_label.Text = "Warranty Expiry"
            Case 11
                Column2_label.Text = "Next Compliance"
        End Select
        Select Case pass5
            Case -1
                Column3_label.Text = ""
            Case 1
                Column3_label.Text = "Category"
            Case 2
                Column3_label.Text = "Status"
            Case 3
                Column3_label.Text = "Location"
            Case 4
                Column3_label.Text = "Used By"
            Case 5
                Column3_label.Text = "Serial #"
            Case 6
                Column3_label.Text = "Asset Tag"
            Case 7
                Column3_label.Text = "Value"
            Case 8
                Column3_label.Text = "Added Date"
            Case 9
                Column3_label.Text = "Acquisition Date"
            Case 10
                Column3_label.Text = "Warranty Expiry"
            Case 11
                Column3_label.Text = "Next Compliance"
        End Select
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Assets_3_Column_Portrait))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.F_Asset = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Column2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Column3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Column1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Column1_label = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Column2_label = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Column3_label = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
        Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
        Me.CrossSectionLine5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F_Asset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column1_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column2_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Column3_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.F_Asset, Me.Column2, Me.Column3, Me.Column1})
        Me.Detail1.Height = 0.2402393!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.4330709!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 1.141732!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'F_Asset
        '
        Me.F_Asset.CanShrink = True
        Me.F_Asset.Height = 0.1968504!
        Me.F_Asset.Left = 0.07874016!
        Me.F_Asset.Name = "F_Asset"
        Me.F_Asset.Style = "font-size: 9.75pt"
        Me.F_Asset.Text = Nothing
        Me.F_Asset.Top = 0.002362207!
        Me.F_Asset.Width = 2.086614!
        '
        'Column2
        '
        Me.Column2.CanShrink = True
        Me.Column2.Height = 0.1968504!
        Me.Column2.Left = 4.094489!
        Me.Column2.Name = "Column2"
        Me.Column2.Style = "font-size: 9.75pt"
        Me.Column2.Text = Nothing
        Me.Column2.Top = 0!
        Me.Column2.Width = 1.771654!
        '
        'Column3
        '
        Me.Column3.CanShrink = True
        Me.Column3.Height = 0.1968504!
        Me.Column3.Left = 5.944882!
        Me.Column3.Name = "Column3"
        Me.Column3.Style = "font-size: 9.75pt"
        Me.Column3.Text = Nothing
        Me.Column3.Top = 0!
        Me.Column3.Width = 1.771654!
        '
        'Column1
        '
        Me.Column1.CanShrink = True
        Me.Column1.Height = 0.1968504!
        Me.Column1.Left = 2.244095!
        Me.Column1.Name = "Column1"
        Me.Column1.Style = "font-size: 9.75pt"
        Me.Column1.Text = Nothing
        Me.Column1.Top = 0!
        Me.Column1.Width = 1.771654!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo})
        Me.ReportHeader1.Height = 0.6145834!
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
        Me.Title.Width = 5.944882!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0.03937008!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Assets Column Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 5.944882!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.102363!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0.03937008!
        Me.Header_line.LineWeight = 2.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0!
        Me.Header_line.Width = 7.716536!
        Me.Header_line.X1 = 0.03937008!
        Me.Header_line.X2 = 7.755906!
        Me.Header_line.Y1 = 0!
        Me.Header_line.Y2 = 0!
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
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Column1_label, Me.Column2_label, Me.Column3_label, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.Line1, Me.Header_line})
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
        Me.Label1.Top = 0!
        Me.Label1.Width = 1.929134!
        '
        'Column1_label
        '
        Me.Column1_label.Height = 0.1968504!
        Me.Column1_label.HyperLink = Nothing
        Me.Column1_label.Left = 2.244095!
        Me.Column1_label.Name = "Column1_label"
        Me.Column1_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column1_label.Text = "Column1"
        Me.Column1_label.Top = 0!
        Me.Column1_label.Width = 1.771654!
        '
        'Column2_label
        '
        Me.Column2_label.Height = 0.1968504!
        Me.Column2_label.HyperLink = Nothing
        Me.Column2_label.Left = 4.094489!
        Me.Column2_label.Name = "Column2_label"
        Me.Column2_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column2_label.Text = "Column2"
        Me.Column2_label.Top = 0!
        Me.Column2_label.Width = 1.771654!
        '
        'Column3_label
        '
        Me.Column3_label.Height = 0.1968504!
        Me.Column3_label.HyperLink = Nothing
        Me.Column3_label.Left = 5.944882!
        Me.Column3_label.Name = "Column3_label"
        Me.Column3_label.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.Column3_label.Text = "Column3"
        Me.Column3_label.Top = 0!
        Me.Column3_label.Width = 1.771654!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0!
        Me.CrossSectionLine2.Left = 5.896063!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0!
        Me.CrossSectionLine3.Left = 2.204725!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0!
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 2.980232E-08!
        Me.CrossSectionLine4.Left = 0.03937008!
        Me.CrossSectionLine4.LineWeight = 2.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0!
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0!
        Me.CrossSectionLine5.Left = 7.755906!
        Me.CrossSectionLine5.LineWeight = 2.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 0!
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0!
        Me.CrossSectionLine6.Left = 4.055119!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.03937008!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1968504!
        Me.Line1.Width = 7.716536!
        Me.Line1.X1 = 0.03937008!
        Me.Line1.X2 = 7.755906!
        Me.Line1.Y1 = 0.1968504!
        Me.Line1.Y2 = 0.1968504!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.34375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.165355!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.07755906!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0.03937006!
        Me.thin_line.LineWeight = 2.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.716536!
        Me.thin_line.X1 = 0.03937006!
        Me.thin_line.X2 = 7.755906!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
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
        Me.Footer_vision.Top = 0.07874016!
        Me.Footer_vision.Width = 7.007874!
        '
        'Assets_3_Column_Portrait
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.774439!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; " & _
                    "font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F_Asset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column1_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column2_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Column3_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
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
    ''' Alpha_Label is hidden (Visible = False) and is only handed to Report_Setup.Setup_Report.
    ''' </summary>
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' F_Asset, Column1, Column2 and Column3 share their Left positions with Label1 and
    ''' Column1_label to Column3_label in the page header. This keeps each value under its heading,
    ''' so moving one without the other breaks the alignment.
    ''' </summary>
    Private WithEvents F_Asset As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Column1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column1_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column2_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Column3_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine5 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
End Class
