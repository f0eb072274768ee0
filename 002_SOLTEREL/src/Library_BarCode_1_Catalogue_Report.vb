' Builds a printable barcode catalogue of library assets with GrapeCity ActiveReports. Each asset
' gets one detail block with a barcode, its title and ID, and a set of optional fields.
' ReportStart first copies the resource query into two parallel arrays. It then reopens the same
' shared view on the asset query and opens the category lookups. FetchData walks the asset rows by
' index in pos, skipping rows that the category filter or the barcode-print flag exclude, and
' Detail1_Format reads the row at pos into the section's controls. Global pass flags decide which
' optional fields and captions appear.
Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Export.Pdf.Section

''' <summary>
''' Rows are supplied by FetchData through the EOF flag rather than a bound data source, and each
''' one is rendered in Detail1_Format, so both handlers must agree on pos.
''' </summary>
Public Class Library_BarCode_1_Catalogue_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds -1 before the first fetch and again after the last one, and Detail1_Format treats -1
    ''' as having no current row.
    ''' </summary>
    Private pos As Int32 = -1 'This variable is used to retrieve the current record position
    ''' <summary>
    ''' Resource names, matched to Resource_Id by index. ReportStart resizes both to MaxRowSV + 1
    ''' entries, so a MaxRowSV of 2 gives three slots each.
    ''' </summary>
    Private Resource_type() As String = New String() {}
    Private Resource_Id() As Integer = New Integer() {}
    ''' <summary>
    ''' ReportStart sets this to -1 only when the resource query returned rows. Otherwise it stays
    ''' 0, and Detail1_Format then leaves the resource field blank instead of searching empty
    ''' arrays.
    ''' </summary>
    Private Resource_active As Integer

    ''' <summary>
    ''' InitializeComponent must run in the constructor so the controls exist before any report
    ''' event touches them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '1. The setup for each sub-report file(s) follows the main report cycle:   Report Start, Report Fetch, group(s), 'Detail'
    '2. The 'group(s)' are NOT always used - not always required
    '3. Ignore remaining sections for this template file
    '4. The print-view is processed and displayed automatically
    '5. Only the essential coding is included in this template set-up for SINGLE file reports
    '6. The display-value may be determined in LSet_TextView in the 'Startup_Shutdown' Module file (see note-line for individual fields)
    '   and the Section Format code of ThisReport.vb (or IFR) file
    '7. Sorting and/or filtering may be accomplished by changing the SQL statement in ReportStart in the 
    '   'Primary' report (OR use 'SortAndGroup' DD method)

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' No resources of its own are released here; disposal is left entirely to the base report.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Runs once before any FetchData call, so every view and array the later handlers read must be
    ''' ready when it ends.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' The header, footer and detail controls are handed to the shared setup routine before any
        ' data is loaded.
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Call Report_Setup.Setup_Report_Data_Tables() 'set up data tables used in this report
        ' The report name is replaced at run time, so the designer text "Barcode Report 1" is only
        ' a default.
        Report_Name.Text = "Barcode Report 1" & " - " & Library_Name

        'The catagory sort/filter code MUST BE EDITED for your specific set-up query(ies)
        '*******************
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";") 'this ReportStart module opens one SV at a time
        ' The code treats MaxRowSV as the last row index of the view just opened, so -1 means the
        ' resource query found no rows.
        If MaxRowSV > -1 Then 'set up data tables used in this report
            Resource_active = -1
            ' The arrays are copied now because the same DB_Family_View_Single is reopened on the
            ' asset query below, after which the resource rows are no longer reachable through it.
            ReDim Resource_type(MaxRowSV)
            ReDim Resource_Id(MaxRowSV)
            For ix As Integer = 0 To MaxRowSV
                ' Resource_type(ix) and Resource_Id(ix) come from the same row, which keeps the
                ' two arrays paired for the lookup in Detail1_Format.
                Resource_type(ix) = DB_Family_View_Single.ViewSV("resource", ix) 'load all 
                Resource_Id(ix) = DB_Family_View_Single.ViewSV("resource_id", ix) 'load all
            Next
        End If

        ' This reopening decides what FetchData and Detail1_Format read by pos, and from here
        ' MaxRowSV is taken as the asset row limit.
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";") 'this ReportStart module opens one SV at a time
        Call DB_Family_View_Single2.OpenSV2("qry_library_asset_catagory_find")
        ' The category table is opened under the same non-empty test that FetchData applies, so an
        ' empty filter never touches it.
        If Len(library_catagory_filter) > 0 Then
            Call DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If
        '*******************

    End Sub

    ''' <summary>
    ''' Each call advances pos to the next row that passes the filters, or ends the pass. Skipped
    ''' rows never reach Detail1_Format.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        'The catagory filter code MUST BE EDITED for your specific set-up query(ies)
        '*******************
        Do
            ' Starting pos at -1 makes the first increment land on row 0.
            pos = pos + 1 'this FetchData module loads the next array data table line into pos (index)
            ' With no asset rows, the first call already ends the report and no detail section is
            ' printed.
            If pos > MaxRowSV Then 'at end of pass through - all flags need to be reset for next pass
                eArgs.EOF = True 'use the eArgs.EOF property to determine if there is more data for this report to process
                ' Resetting pos lets a second run of the report start again from row 0 rather than
                ' past the end.
                pos = -1 'set for next pass
                Exit Sub
            End If

            ' EOF is cleared before the filters run; if every remaining row is skipped, the loop
            ' reaches the end test and sets it back to True.
            eArgs.EOF = False

            'This template is for version CATAGORY or SEQUENTIAL (ASSET_ID) reports

            If Len(library_catagory_filter) > 0 Then
                ' An asset is left out of the report when LRow3 returns a zero-length result for
                ' its asset_id.
                If LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0 Then
                    ' Continue Do returns to the increment, so a skipped row is never left in pos.
                    Continue Do
                End If
            End If

            ' When pass14 is -1, only rows whose Bar_code_print is non-zero are printed; otherwise
            ' every row that passed the category check is accepted.
            If pass14 = -1 Then
                If DB_Family_View_Single.ViewSV("Bar_code_print", pos) <> 0 Then Exit Do
            Else
                Exit Do
            End If

        Loop
        '*******************


    End Sub


    ''' <summary>
    ''' Runs each time a page footer is laid out, so the page number tracks every page.
    ''' </summary>
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    ''' <summary>
    ''' The header's title, logo and line are filled just before printing, after ReportStart has set
    ''' Report_Name.
    ''' </summary>
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    ''' <summary>
    ''' Fills the detail controls from the row FetchData left in pos, and each optional field is
    ''' shown only when its pass flag is -1.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Guards against formatting when pos holds no valid row, such as after the end-of-data
        ' reset.
        If pos = -1 Then Exit Sub

        'Note: these are in the sequence order as they are listed on the SEQUENCE printed report
        '*****************************
        '*****************************
        Title_a.Text = ""
        ' Every field is blanked first so values from the previous asset cannot carry into this
        ' one when a branch below leaves a field untouched.
        Id.Text = ""
        ISBN.Text = ""
        author.Text = ""
        resource.Text = ""
        catagory.Text = ""
        status_a.Text = ""
        primary_a.Text = ""
        status_a.Text = ""
        added_a.Text = ""
        loan_a.Text = ""
        comment.Text = ""

        'Param<param4_title>Title</param4_title>
        Title_a.Text = DB_Family_View_Single.ViewSV("title", pos) 'catalog_sequence/catagory sort key/seq_num (next line of data)
        ' The asset id feeds the ID text, the barcode and the category lookup below.
        Dim ThisAsset As Int32 = DB_Family_View_Single.ViewSV("asset_id", pos)
        Id.Text = ThisAsset
        'param 13

        'Param<param14_barcode>Barcode</param14_barcode>
        Barcode1.Text = Trim(Str(ThisAsset)) & "X" 'same as catalog_sequence; display barcode
        'param 14

        Dim nextstr As String

        'Param<param5_isbn>ISBN</param5_isbn>
        If pass4 = -1 Then
            ' For example, an asset id of 1234 gives Str(1234) = " 1234", because Str adds a
            ' leading space for positive numbers; Trim drops that space before "X" is appended,
            ' giving "1234X". The line below reads the ISBN, trimmed so that a blank one hides its
            ' caption.
            nextstr = Trim(DB_Family_View_Single.ViewSV("ISBN", pos)) 'same as catalog_sequence; display isbn/issn
            If Len(nextstr) > 0 Then
                ' A caption is shown only beside a non-empty value, so absent data leaves no bare
                ' "ISBN:" label.
                Label6.Visible = True
                ISBN.Text = nextstr
            Else
                Label6.Visible = False
                ISBN.Text = ""
            End If
        Else
            Label6.Visible = False
            ISBN.Text = ""
        End If
        'param 15

        'Param<param6_author>Author</param6_author>
        If pass5 = -1 Then
            nextstr = Trim(DB_Family_View_Single.ViewSV("author", pos)) 'same as catalog_sequence; display author
            If Len(nextstr) > 0 Then
                Label2.Visible = True
                author.Text = nextstr
            Else
                Label2.Visible = False
                author.Text = ""
            End If
        Else
            Label2.Visible = False
            author.Text = ""
        End If
        'param 16

        'Param<param7_resource>Resource</param7_resource>
        If pass6 = -1 Then
            ' Without the resource arrays there is nothing to match, so the field is left blank
            ' and its label hidden.
            If Resource_active = -1 Then 'must have the resource tables operational
                Dim ThisString As String = ""
                Dim ref As Integer = DB_Family_View_Single.ViewSV("resource_id", pos)
                ' A linear search in which the first matching id wins. With no match, ThisString
                ' stays empty and the "Asset Type:" caption is hidden.
                For ix As Integer = 0 To UBound(Resource_Id)
                    If Resource_Id(ix) = ref Then

                        ThisString = Trim(Resource_type(ix))
                        Exit For
                    End If
                Next ix
                If Len(ThisString) > 0 Then
                    resource.Text = ThisString
                    Label10.Visible = True
                Else
                    resource.Text = ""
                    Label10.Visible = False
                End If
            Else
                resource.Text = ""
                Label10.Visible = False
            End If
        Else
            resource.Text = ""
            Label10.Visible = False
        End If
        'param 17

        'Param<param8_catagory>Catagory</param8_catagory>
        If pass7 = -1 Then
            Dim ThisString As String = ""
            Dim CatagoryCount As Integer = 0
            ' DataTable.Select returns the rows of the first table whose Asset_id equals this
            ' asset; for example, rows "Fiction" and "History" become "Fiction, History".
            For Each dty As DataRow In Dtset_S_V2.Tables(0).Select("Asset_id=" & ThisAsset) 'Asset_ID select
                ' The count tells the first category apart so the ", " separator goes only between
                ' names and never leads the string.
                If CatagoryCount = 0 Then
                    ThisString = Mrow(dty, "catagory")
                Else
                    ThisString = ThisString & ", " & Mrow(dty, "catagory")
                End If
                CatagoryCount = CatagoryCount + 1
            Next 'cycle thru catagories for this ASSET-CREATE STRING
            ' A count of zero means no category rows matched, so the caption is hidden rather than
            ' printed beside an empty value.
            If CatagoryCount = 0 Then
                Label3.Visible = False
                catagory.Text = ""
            Else
                Label3.Visible = True
                catagory.Text = ThisString
            End If
        Else
            Label3.Visible = False
            catagory.Text = ""
        End If
        'param 18

        'Param<param11_status>Status</param11_status>
        If pass10 = -1 Then
            Dim ThisString As String = ""
            ' Codes 1 to 6 map to fixed words. Any other code leaves the text empty, while the
            ' "Status:" label below is still shown.
            Select Case DB_Family_View_Single.ViewSV("status", pos) 'property of this asset
                Case 1 : ThisString = "On Shelf"
                Case 2 : ThisString = "On Loan"
                Case 3 : ThisString = "On Hold"
                Case 4 : ThisString = "In Repair"
                Case 5 : ThisString = "Lost"
                Case 6 : ThisString = "Archived"
            End Select
            status_a.Text = ThisString
            Label4.Visible = True
        Else
            status_a.Text = ""
            Label4.Visible = False
        End If
        'param 19

        'Param<param13_added>Added</param13_added>
        If pass8 = -1 Then
            ' Date_Short_Time decides the text, and an empty result hides the "Added Date:"
            ' caption.
            nextstr = Date_Short_Time(DB_Family_View_Single.ViewSV("date1", pos)) 'display date added
            If Len(nextstr) > 0 Then
                Label7.Visible = True
                added_a.Text = nextstr
            Else
                Label7.Visible = False
                added_a.Text = ""
            End If
        Else
            Label7.Visible = False
            added_a.Text = ""
        End If
        'param 20

        'Param<param10_loan>Loan</param10_loan>
        If pass11 = -1 Then
            ' The loan period is printed as stored, with its label shown whatever the value.
            Label8.Visible = True
            loan_a.Text = DB_Family_View_Single.ViewSV("loan_days", pos)
        Else
            Label8.Visible = False
            loan_a.Text = ""
        End If
        'param 21

        'Param<param18_edition>Edition</param18_edition>
        If pass12 = -1 Then
            ' An edition of 0 prints "Primary" and any other value prints "Copy", with the label
            ' visible in both cases.
            If DB_Family_View_Single.ViewSV("edition", pos) = 0 Then
                Label9.Visible = True
                primary_a.Text = "Primary"
            Else
                Label9.Visible = True
                primary_a.Text = "Copy"
            End If
        Else
            Label9.Visible = False
            primary_a.Text = ""
        End If
        'param 22

        'Param<param9_comment>Comment</param9_comment>
        If pass9 = -1 Then
            ' Trimming first means a comment made only of spaces counts as empty and hides its
            ' caption.
            nextstr = Trim(DB_Family_View_Single.ViewSV("comment", pos)) 'same as catalog_sequence; display comment
            If Len(nextstr) > 0 Then
                Label5.Visible = True
                comment.Text = nextstr
            Else
                Label5.Visible = False
                comment.Text = ""
            End If
        Else
            Label5.Visible = False
            comment.Text = ""
        End If
        'param 23

        'Param<param17_resource>Resource</param17_resource>
        'param 25
        '*****************************
        '*****************************

    End Sub

    ''' <summary>
    ''' Left empty; the header content is set in ReportHeader1_BeforePrint instead.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    '<summary> 
    '   Required method for Designer support - do not modify
    '   the contents of this method with the code editor.
    '</summary> 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_BarCode_1_Catalogue_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.author = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.catagory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.added_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.loan_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.resource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.primary_a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.comment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.ISBN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.author, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.catagory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.added_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Title_a, Me.Id, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label1, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.author, Me.catagory, Me.status_a, Me.added_a, Me.loan_a, Me.resource, Me.primary_a, Me.comment, Me.Line1, Me.Barcode1, Me.ISBN})
        Me.Detail1.Height = 2.114583!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.1574803!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "alpha label"
        Me.Alpha_Label.Top = 1.850394!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 1.023622!
        '
        'Title_a
        '
        Me.Title_a.CanShrink = True
        Me.Title_a.Height = 0.1979167!
        Me.Title_a.Left = 3.776378!
        Me.Title_a.Name = "Title_a"
        Me.Title_a.Style = "font-size: 9.75pt"
        Me.Title_a.Text = "Title"
        Me.Title_a.Top = 0.07874012!
        Me.Title_a.Width = 3.935827!
        '
        'Id
        '
        Me.Id.CanShrink = True
        Me.Id.Height = 0.1968504!
        Me.Id.Left = 2.790945!
        Me.Id.Name = "Id"
        Me.Id.Style = "font-size: 9.75pt"
        Me.Id.Text = Nothing
        Me.Id.Top = 0.08031493!
        Me.Id.Width = 0.9055119!
        '
        'Label2
        '
        Me.Label2.Height = 0.1968504!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.165354!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Author:"
        Me.Label2.Top = 0.3543307!
        Me.Label2.Width = 0.5468504!
        '
        'Label3
        '
        Me.Label3.Height = 0.1968504!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.047244!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label3.Text = "Category"
        Me.Label3.Top = 0.8267717!
        Me.Label3.Width = 0.6649606!
        '
        'Label4
        '
        Me.Label4.Height = 0.1968504!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.165354!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Status:"
        Me.Label4.Top = 1.062992!
        Me.Label4.Width = 0.5468504!
        '
        'Label5
        '
        Me.Label5.Height = 0.1968504!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 1.968504!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label5.Text = "Comment:"
        Me.Label5.Top = 1.535433!
        Me.Label5.Width = 0.7830709!
        '
        'Label1
        '
        Me.Label1.Height = 0.1968504!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 2.204725!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "ID:"
        Me.Label1.Top = 0.08031492!
        Me.Label1.Width = 0.5074804!
        '
        'Label6
        '
        Me.Label6.Height = 0.1968504!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 2.125984!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label6.Text = "ISBN:"
        Me.Label6.Top = 0.5905512!
        Me.Label6.Width = 0.5905511!
        '
        'Label7
        '
        Me.Label7.Height = 0.1968504!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.129528!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label7.Text = "Added Date:"
        Me.Label7.Top = 1.062992!
        Me.Label7.Width = 0.8661417!
        '
        'Label8
        '
        Me.Label8.Height = 0.1968504!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 3.657087!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label8.Text = "Loan Period (days):"
        Me.Label8.Top = 1.299213!
        Me.Label8.Width = 1.338583!
        '
        'Label9
        '
        Me.Label9.Height = 0.1968504!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 2.279134!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label9.Text = "Copy:"
        Me.Label9.Top = 1.299213!
        Me.Label9.Width = 0.447638!
        '
        'Label10
        '
        Me.Label10.Height = 0.1968504!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.728347!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label10.Text = "Asset Type:"
        Me.Label10.Top = 1.299213!
        Me.Label10.Width = 0.8421249!
        '
        'author
        '
        Me.author.CanShrink = True
        Me.author.Height = 0.1968504!
        Me.author.Left = 2.790945!
        Me.author.Name = "author"
        Me.author.Style = "font-size: 9.75pt"
        Me.author.Text = Nothing
        Me.author.Top = 0.3543307!
        Me.author.Width = 4.925591!
        '
        'catagory
        '
        Me.catagory.CanShrink = True
        Me.catagory.Height = 0.1968504!
        Me.catagory.Left = 2.790945!
        Me.catagory.Name = "catagory"
        Me.catagory.Style = "font-size: 9.75pt"
        Me.catagory.Text = Nothing
        Me.catagory.Top = 0.8267717!
        Me.catagory.Width = 4.92126!
        '
        'status_a
        '
        Me.status_a.CanShrink = True
        Me.status_a.Height = 0.1968504!
        Me.status_a.Left = 2.790945!
        Me.status_a.Name = "status_a"
        Me.status_a.Style = "font-size: 9.75pt"
        Me.status_a.Text = Nothing
        Me.status_a.Top = 1.062992!
        Me.status_a.Width = 1.220473!
        '
        'added_a
        '
        Me.added_a.CanShrink = True
        Me.added_a.Height = 0.1968504!
        Me.added_a.Left = 5.057876!
        Me.added_a.Name = "added_a"
        Me.added_a.Style = "font-size: 9.75pt"
        Me.added_a.Text = Nothing
        Me.added_a.Top = 1.062992!
        Me.added_a.Width = 1.079528!
        '
        'loan_a
        '
        Me.loan_a.CanShrink = True
        Me.loan_a.Height = 0.1968504!
        Me.loan_a.Left = 5.057876!
        Me.loan_a.Name = "loan_a"
        Me.loan_a.Style = "font-size: 9.75pt"
        Me.loan_a.Text = Nothing
        Me.loan_a.Top = 1.299213!
        Me.loan_a.Width = 0.5511807!
        '
        'resource
        '
        Me.resource.CanShrink = True
        Me.resource.Height = 0.1968504!
        Me.resource.Left = 6.609843!
        Me.resource.Name = "resource"
        Me.resource.Style = "font-size: 9.75pt"
        Me.resource.Text = Nothing
        Me.resource.Top = 1.299213!
        Me.resource.Width = 1.102363!
        '
        'primary_a
        '
        Me.primary_a.CanShrink = True
        Me.primary_a.Height = 0.1968504!
        Me.primary_a.Left = 2.790945!
        Me.primary_a.Name = "primary_a"
        Me.primary_a.Style = "font-size: 9.75pt"
        Me.primary_a.Text = Nothing
        Me.primary_a.Top = 1.299213!
        Me.primary_a.Width = 0.7874014!
        '
        'comment
        '
        Me.comment.CanShrink = True
        Me.comment.Height = 0.1968504!
        Me.comment.Left = 2.830315!
        Me.comment.Name = "comment"
        Me.comment.Style = "font-size: 9.75pt"
        Me.comment.Text = Nothing
        Me.comment.Top = 1.535433!
        Me.comment.Width = 4.88189!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 2.384186E-07!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.771654!
        Me.Line1.Width = 7.795279!
        Me.Line1.X1 = 2.384186E-07!
        Me.Line1.X2 = 7.795279!
        Me.Line1.Y1 = 1.771654!
        Me.Line1.Y2 = 1.771654!
        '
        'Barcode1
        '
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode1.Height = 0.472441!
        Me.Barcode1.Left = 0.03937008!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowBarWidth = 1.0!
        Me.Barcode1.QuietZoneBottom = 0!
        Me.Barcode1.QuietZoneLeft = 0!
        Me.Barcode1.QuietZoneRight = 0!
        Me.Barcode1.QuietZoneTop = 0!
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.07874012!
        Me.Barcode1.Width = 2.007874!
        '
        'ISBN
        '
        Me.ISBN.CanShrink = True
        Me.ISBN.Height = 0.1968504!
        Me.ISBN.Left = 2.790945!
        Me.ISBN.Name = "ISBN"
        Me.ISBN.Style = "font-size: 9.75pt"
        Me.ISBN.Text = Nothing
        Me.ISBN.Top = 0.5905512!
        Me.ISBN.Width = 2.457481!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line})
        Me.ReportHeader1.Height = 1.333333!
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
        Me.Title.Width = 6.062993!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Barcode Report 1"
        Me.Report_Name.Top = 0!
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
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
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
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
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
        Me.Footer_vision.Width = 7.047245!
        '
        'Library_BarCode_1_Catalogue_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" & _
                    "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", _
                    "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.author, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.catagory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.added_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.loan_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.resource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.primary_a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' These controls are created and placed by InitializeComponent. The detail ones are refilled
    ''' for each asset in Detail1_Format, and the header and footer ones are passed to Report_Setup.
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
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Title_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ISBN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents author As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents catagory As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents added_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents loan_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents resource As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents primary_a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents comment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Barcode1 receives the "id" + "X" text for each asset in Detail1_Format; the designer text is
    ''' only a placeholder.
    ''' </summary>
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
End Class
'Param 1 = Mode of Report:  -1 = Primary
'Param 2 = Report number: 2
'Param 3 = Control file = 434
