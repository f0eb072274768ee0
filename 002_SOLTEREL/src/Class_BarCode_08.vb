''' <summary>
''' Prints barcode name tags as an ActiveReports section report, laid out in one or more columns
''' whose geometry comes from a saved tag layout. ReportStart calls load_in_Values to fill
''' Tag_integer and Tag_string, then sets margins, print width, paper size, column count and control
''' widths from those values. FetchData walks Master_Table through the shared pos cursor, first
''' handing out blank records while pass2 exceeds label_pos and flagging them through ignore_people.
''' Format then fills the names and barcode for the current row, and BeforePrint stacks the controls
''' vertically and adds the optional medical, pickup and border elements.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Class_BarCode_08
    Inherits GrapeCity.ActiveReports.SectionReport

    'Barcode whole page
    Dim label_pos As Integer = 0
    'Variables For Names Tags
    Dim ignore_people As Integer
    ''' <summary>
    ''' Tag layout numbers filled by load_in_Values: 0 is the column count, 1 to 8 are height,
    ''' width, left margin, top margin, gap down, gap across, page top and page left, 9 to 11 are
    ''' direction and border flags, and 12 to 19 are the given-name and surname font settings.
    ''' </summary>
    Dim Tag_integer(31) As Integer
    ''' <summary>
    ''' Font names and colours filled by load_in_Values; indexes 0 and 1 style Adult_name and
    ''' indexes 2 and 3 style surname.
    ''' </summary>
    Dim Tag_string(7) As String

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Class_BarCode_08))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Barcode1 = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Border = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Alpha_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Medical = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Projector_Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Medical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Projector_Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.surname, Me.Adult_name, Me.Barcode1, Me.Border, Me.Alpha_label, Me.Medical, Me.Projector_Id})
        Me.Detail1.Height = 1.161024!
        Me.Detail1.Name = "Detail1"
        '
        'surname
        '
        Me.surname.Height = 0.2074804!
        Me.surname.Left = 0!
        Me.surname.Name = "surname"
        Me.surname.Style = "text-align: left"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.3165354!
        Me.surname.Width = 2.587795!
        '
        'Adult_name
        '
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.5240158!
        Me.Adult_name.Width = 2.587795!
        '
        'Barcode1
        '
        Me.Barcode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode1.Height = 0.3125984!
        Me.Barcode1.Left = 0!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.NarrowBarWidth = 1.0!
        Me.Barcode1.QRCode.Encoding = CType(resources.GetObject("resource.Encoding"), System.Text.Encoding)
        Me.Barcode1.QuietZoneBottom = 0!
        Me.Barcode1.QuietZoneLeft = 0!
        Me.Barcode1.QuietZoneRight = 0!
        Me.Barcode1.QuietZoneTop = 0!
        Me.Barcode1.Text = "Barcode1"
        Me.Barcode1.Top = 0.003937008!
        Me.Barcode1.Width = 2.587795!
        '
        'Border
        '
        Me.Border.Height = 0.4375!
        Me.Border.Left = 2.708268!
        Me.Border.Name = "Border"
        Me.Border.RoundingRadius = 9.999999!
        Me.Border.Top = 0.2082677!
        Me.Border.Visible = False
        Me.Border.Width = 0.7291667!
        '
        'Alpha_label
        '
        Me.Alpha_label.Height = 0.3818898!
        Me.Alpha_label.Left = 4.343701!
        Me.Alpha_label.Name = "Alpha_label"
        Me.Alpha_label.Text = "Alpha label is not used in this report but is still needed to get the data, its s" & _
    "et to be invisable"
        Me.Alpha_label.Top = 0.2011811!
        Me.Alpha_label.Visible = False
        Me.Alpha_label.Width = 2.98937!
        '
        'Medical
        '
        Me.Medical.Height = 0.1968504!
        Me.Medical.Left = 0!
        Me.Medical.Name = "Medical"
        Me.Medical.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Medical.Text = "Medical"
        Me.Medical.Top = 0.7673229!
        Me.Medical.Width = 2.587795!
        '
        'Projector_Id
        '
        Me.Projector_Id.Height = 0.1968504!
        Me.Projector_Id.Left = 0!
        Me.Projector_Id.Name = "Projector_Id"
        Me.Projector_Id.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Projector_Id.Text = "Projector_ID"
        Me.Projector_Id.Top = 0.9641733!
        Me.Projector_Id.Width = 2.587795!
        '
        'Class_BarCode_08
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.87874!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Medical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Projector_Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' These controls keep their designer positions until ReportStart and BeforePrint resize and
    ''' move them from the tag layout.
    ''' </summary>
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode1 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Border As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Alpha_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Medical As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Projector_Id As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'sets the page up for the photo's  on which to be printed on
        On Error Resume Next

        'loads the name tag settings
        load_in_Values()

        'this will set the tag ou to keep the whole tag  together or not used to stop tags picture been slipt between pages 
        Detail1.KeepTogether = Report_Keep_together
        'sets the margins of the page to work on
        Me.PageSettings.Margins.Bottom = 0
        Me.PageSettings.Margins.Left = 0
        Me.PageSettings.Margins.Right = 0
        Me.PageSettings.Margins.Top = 0

        Dim TC As Single


        ' Each Tag_integer measurement is passed through Get_Decimal_Value and then MMToInches
        ' before it reaches a page or control setting.
        Me.PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(Tag_integer(8)))
        Me.PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(Tag_integer(7)))

        ' TC is the total horizontal gap between columns, which is one gap per column after the
        ' first. A count outside 1 to 3 leaves TC at 0.
        Select Case Tag_integer(0)
            Case 1
                TC = 0
            Case 2
                TC = Get_Decimal_Value(Tag_integer(6))
            Case 3
                TC = Get_Decimal_Value(Tag_integer(6)) * 2
        End Select

        ' Suppose Get_Decimal_Value returns 60 for the width and 5 for the gap with three columns.
        ' The print width is then 3 × 60 + 2 × 5 = 190 mm before conversion.
        Me.PrintWidth = MMToInches(Get_Decimal_Value(Tag_integer(2)) * Tag_integer(0) + TC)

        'now to get the selected printer's default paper size
        Dim defaultDoc As New Drawing.Printing.PrintDocument
        ' Kind is read as an integer and compared with the System.Drawing.Printing.PaperKind
        ' values that map to A3, A4, A5, Letter and Legal below.
        Dim paperSize As Integer = defaultDoc.DefaultPageSettings.PaperSize.Kind

        ' A4 is the starting value, and a matched default kind replaces it.
        Me.PageSettings.PaperKind = Printing.PaperKind.A4

        Dim FoundMatchingSize As Integer = 0

        'using the default paper size compared to standard sizes
        'if the size matches, use that setting.
        'otherwise no size will match so best to use manual page size.
        If paperSize = 8 Then
            Me.PageSettings.PaperKind = Printing.PaperKind.A3
            FoundMatchingSize = -1
        End If
        If paperSize = 9 Then
            Me.PageSettings.PaperKind = Printing.PaperKind.A4
            FoundMatchingSize = -1
        End If
        If paperSize = 11 Then
            Me.PageSettings.PaperKind = Printing.PaperKind.A5
            FoundMatchingSize = -1
        End If
        If paperSize = 1 Then
            Me.PageSettings.PaperKind = Printing.PaperKind.Letter
            FoundMatchingSize = -1
        End If
        If paperSize = 5 Then
            Me.PageSettings.PaperKind = Printing.PaperKind.Legal
            FoundMatchingSize = -1
        End If


        ' No match means a custom page. PaperSize dimensions are in hundredths of an inch, so
        ' multiplying by 0.254 gives millimetres; for example, 1100 becomes 279.4 mm before
        ' MMToInches.
        If FoundMatchingSize = 0 Then
            'manually set to the correct size in mm
            Me.PageSettings.PaperKind = Printing.PaperKind.Custom
            Me.PageSettings.PaperHeight = MMToInches(defaultDoc.DefaultPageSettings.PaperSize.Height * 0.254)
            Me.PageSettings.PaperWidth = MMToInches(defaultDoc.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        ' The left margin is added on top of the designer Left, which is 0.
        Me.Adult_name.Left = Me.Adult_name.Left + MMToInches(Get_Decimal_Value(Tag_integer(3)))
        Me.surname.Left = Me.surname.Left + MMToInches(Get_Decimal_Value(Tag_integer(3)))


        Dim Object_Alignment As Integer
        ' Only a value of -1 selects right alignment. Object_Alignment carries that choice into
        ' Setup_Report_font for both name boxes.
        If Tag_integer(9) = -1 Then 'right to left
            Object_Alignment = 1
            Me.Medical.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
            Me.Projector_Id.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
        Else 'Left toright
            Object_Alignment = 0
        End If

        Setup_Report_font(Adult_name, Tag_string(0), Tag_integer(12), Tag_integer(13), Tag_integer(14), Tag_integer(15), Object_Alignment, Tag_string(1))
        Setup_Report_font(surname, Tag_string(2), Tag_integer(16), Tag_integer(17), Tag_integer(18), Tag_integer(19), Object_Alignment, Tag_string(3))

        ' Each column holds one tag. The section height is the tag height plus the vertical gap,
        ' so consecutive tags are spaced by that gap.
        Me.Detail1.ColumnCount = Tag_integer(0)
        Me.Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(Tag_integer(6)))
        Detail1.Height = MMToInches(Get_Decimal_Value(Tag_integer(1)) + Get_Decimal_Value(Tag_integer(5)))

        Me.Adult_name.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Me.surname.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Me.Medical.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Me.Projector_Id.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))

        'on bar code settings
        Me.Barcode1.Width = Me.surname.Width / 2
        ' The barcode is half the label width and centred; for example, a 2.4 inch label gives a
        ' 1.2 inch barcode at Left 0.6.
        Me.Barcode1.Left = (Me.surname.Width - Me.Barcode1.Width) / 2

        ' When pickup IDs are requested, these table switches are set and the class data tables
        ' are rebuilt before any data is fetched.
        If pass35 = -1 Then
            Table_Switch(8) = True
            Table_Switch(15) = True
            Setup_Class_Report_Data_Tables()
        End If

    End Sub
    ''' <summary>
    ''' Row cursor into Master_Table, shared by FetchData and Format. A value of -1 means no current
    ''' row, and it is reset to -1 at end of data so a later run starts from the top.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Texts are cleared first so a blank or skipped record never shows the previous tag's
        ' data.
        Me.Barcode1.Text = ""
        Me.surname.Text = ""
        Me.Adult_name.Text = ""
        Me.Medical.Text = ""
        Me.Projector_Id.Text = ""

        ' This emits pass2 blank records before any real rows; for example, with pass2 = 2 the
        ' first two fetches are blanks and the third reads row 0.
        If pass2 > label_pos Then      'Checks to see if blank labels need to be skiped first
            label_pos = label_pos + 1
            ignore_people = -1
            eArgs.EOF = False
            Exit Sub 'goto next labe;
        End If

        ignore_people = 0

' This loop advances to the next row that passes the tagging filter. Filter values other than 1, 2
' or 3 accept every row.
dd:     pos = pos + 1               'Gets records from table
        ' Past the last row the report ends. EOF is set here and pos goes back to -1.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        'The tagging filter is being passed through to fix index
        Select Case Class_Room_Tagging_filter
            Case 1      'Student
                ' Val turns the ID column into a number for the lookup, and a row whose ID is not
                ' found is skipped by jumping back to dd.
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) = False Then
                    GoTo dd
                End If
            Case 2      'adult
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) = False Then
                    GoTo dd
                End If
            Case 3      'teacher
                If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) = False Then
                    GoTo dd
                End If
        End Select

        If pass34 = -1 Then    'Medical alert passed
            ' The alert text is set only when medical alerts were requested and the row's Medical
            ' value equals 1.
            If Master_Table.Rows(pos).Item("Medical") = 1 Then      'Checks to see if the student has medical flag set
                Me.Medical.Text = "Medical Alert"
            End If
        End If

        If pass35 = -1 Then     'Projector_id passed
            ' An empty pickup result leaves the box blank rather than printing the "Pickup ID = "
            ' prefix alone.
            Dim Projector_ID As String = Student_Details_Report_Pickup_Details(pos, -1)
            If Len(Projector_ID) > 0 Then
                Me.Projector_Id.Text = ("Pickup ID = " & Projector_ID)
            End If
        End If
    End Sub

    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint
        ' Blank labels were already hidden in Format, so they need no layout.
        If ignore_people = -1 Then
            'Values set when page is blank
        Else
            ' extra_height collects the heights of the optional lines so the centring below
            ' accounts for them.
            Dim extra_height As Single = 0
            If pass34 = True Then
                Medical.Visible = True
                extra_height = extra_height + Me.Medical.Height
            Else
                Medical.Visible = False
            End If
            If pass35 = True Then
                Projector_Id.Visible = True
                extra_height = extra_height + Me.Projector_Id.Height
            Else
                Projector_Id.Visible = False
            End If

            ' Flag -1 centres the stack of barcode, given name, surname and optional lines in the
            ' tag area, excluding the bottom gap. For example, with a 1.2 inch section, a 0.1 inch
            ' gap and a 0.8 inch stack, the top is 0.15. A non-positive result keeps the current
            ' positions.
            If Tag_integer(10) = -1 Then
                Dim Top_pos As Single = ((Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5))) - (Adult_name.Height + Me.surname.Height + Me.Barcode1.Height + extra_height)) / 2)
                If Top_pos > 0 Then
                    'top to bottom
                    Barcode1.Top = Top_pos
                    Adult_name.Top = Top_pos + Barcode1.Height
                    ' The surname gets an extra 1 mm of spacing below the given name.
                    surname.Top = Top_pos + Me.Adult_name.Height + Me.Barcode1.Height + MMToInches(1)
                End If
            Else
                'bottom to top
                Me.Barcode1.Top = MMToInches(Get_Decimal_Value(Tag_integer(4)))
                ' Otherwise the controls start at the tag's top margin, with the 1 and 2 added to
                ' the millimetre value before conversion to space the names below the barcode.
                Me.Adult_name.Top = Me.Barcode1.Height + MMToInches(Get_Decimal_Value(Tag_integer(4)) + 1)
                Me.surname.Top = Me.Barcode1.Height + Me.Adult_name.Height + MMToInches(Get_Decimal_Value(Tag_integer(4)) + 2)
            End If

            'this bits neads to be within the code when the next object moves to the correct place
            If Medical.Visible = True Then
                'the new way to do it
                Medical.Top = surname.Top + surname.Height
            End If
            ' The pickup line sits under the medical line when both show, and otherwise directly
            ' under the surname.
            If Projector_Id.Visible = True Then
                If Medical.Visible = True Then
                    Projector_Id.Top = Medical.Top + Medical.Height
                Else
                    Projector_Id.Top = surname.Top + surname.Height
                End If
            End If

            'borders
            If Tag_integer(11) = -1 Then
                Me.Border.Visible = True
                'this is just one border around the whole tag
                Me.Border.Top = 0
                Me.Border.Left = 0
                Me.Border.Width = Me.Adult_name.Width
                ' The border covers the tag area only, which is the section height minus the gap
                ' between rows.
                Me.Border.Height = Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5)))
            End If
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Me.Barcode1.Text = ""
        Me.surname.Text = ""
        Me.Adult_name.Text = ""

        ' pos is -1 once data has ended, so there is no row to read unless the record is a blank
        ' label.
        If pos = -1 And ignore_people <> -1 Then
            Exit Sub
        End If

        ' Blank labels hide every control but still take a slot in the column grid.
        If ignore_people = -1 Then 'If page is a blank label
            Me.surname.Visible = False      'Names are not set to visible
            Me.Adult_name.Visible = False
            Me.Border.Visible = False
            Me.Barcode1.Visible = False
            Me.Medical.Visible = False
            Me.Projector_Id.Visible = False
            Exit Sub
        End If
        If pass34 = True Then
            Me.Medical.Visible = True
        End If
        If pass35 = True Then
            Me.Projector_Id.Visible = True
        End If
        Me.surname.Visible = True           'Names are set to visible
        Me.Adult_name.Visible = True
        Me.Barcode1.Visible = True


        If Tag_integer(11) = -1 Then
            Me.Border.Visible = True
        End If
        ' Format runs after FetchData, so pos already points at the filtered row for this tag.
        Me.surname.Text = Master_Table.Rows(pos).Item("Surname")
        Me.Adult_name.Text = Master_Table.Rows(pos).Item("Name")

        ' The barcode value is the numeric ID followed by a type letter; for example, a Student_Id
        ' of "123" encodes as "123S", and an adult_Id of "45" encodes as "45A".
        If Class_Bar_Code_Mode = 1 Then 'Using student bar codes
            Me.Barcode1.Text = Val(Master_Table.Rows(pos).Item("Student_Id")) & "S"
        Else        'Use PC8's bar codes
            Me.Barcode1.Text = Val(Master_Table.Rows(pos).Item("adult_Id")) & "A"
        End If
    End Sub

    Public Sub load_in_Values()
        ' The layout row is selected by Name_Tag_Id. When no row comes back, the arrays keep their
        ' earlier or default values.
        Call OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Name_Tag_Id & ";")

        If MaxrowsGSV2 > -1 Then
            ' Each field is read from row 0 of the result into a fixed index, which the event
            ' handlers rely on.
            Tag_integer(0) = ViewGSV2("Label_amount", 0)
            Tag_integer(1) = ViewGSV2("Height", 0)
            Tag_integer(2) = ViewGSV2("width", 0)
            Tag_integer(3) = ViewGSV2("Left_Margin", 0)
            Tag_integer(4) = ViewGSV2("Top_Margin", 0)
            Tag_integer(5) = ViewGSV2("Gap_down", 0)
            Tag_integer(6) = ViewGSV2("Gap_Across", 0)
            Tag_integer(7) = ViewGSV2("Page_Top", 0)
            Tag_integer(8) = ViewGSV2("Page_Left", 0)
            Tag_integer(9) = ViewGSV2("Left_to_right", 0)
            Tag_integer(10) = ViewGSV2("top_to_bottom", 0)
            Tag_integer(11) = ViewGSV2("check_border", 0)

            Tag_integer(12) = ViewGSV2("given_font_size", 0)
            Tag_integer(13) = ViewGSV2("given_bold", 0)
            Tag_integer(14) = ViewGSV2("given_italic", 0)
            Tag_integer(15) = ViewGSV2("given_underline", 0)

            Tag_integer(16) = ViewGSV2("surname_font_size", 0)
            Tag_integer(17) = ViewGSV2("surname_bold", 0)
            Tag_integer(18) = ViewGSV2("surname_italic", 0)
            Tag_integer(19) = ViewGSV2("surname_underline", 0)

            Tag_integer(20) = ViewGSV2("include_logo_image", 0)
            Tag_integer(21) = ViewGSV2("include_logo_text", 0)
            Tag_integer(22) = ViewGSV2("logo_height", 0)
            Tag_integer(23) = ViewGSV2("logo_width", 0)
            Tag_integer(24) = ViewGSV2("logo_top", 0)
            Tag_integer(25) = ViewGSV2("logo_left", 0)
            Tag_integer(26) = ViewGSV2("text_logo_top", 0)
            Tag_integer(27) = ViewGSV2("text_logo_left", 0)
            Tag_integer(28) = ViewGSV2("bold", 0)
            Tag_integer(29) = ViewGSV2("italic", 0)
            Tag_integer(30) = ViewGSV2("underline", 0)
            Tag_integer(31) = ViewGSV2("text_logo_font_size", 0)

            Tag_string(0) = ViewGSV2("given_font", 0)
            Tag_string(1) = ViewGSV2("given_colour", 0)
            Tag_string(2) = ViewGSV2("surname_font", 0)
            Tag_string(3) = ViewGSV2("surname_colour", 0)

            Tag_string(4) = ViewGSV2("logo_font", 0)
            Tag_string(5) = ViewGSV2("logo_colour", 0)
            Tag_string(6) = ViewGSV2("logo_text", 0)
            Tag_string(7) = ViewGSV2("Logo_File_Name", 0)
        End If
    End Sub
End Class
