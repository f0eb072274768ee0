' Prints asset barcode labels as a multi-column ActiveReports section report, laid out from one
' stored tag-layout row. ReportStart loads that row into Tag_integer and Tag_string. It then sets
' margins, columns, paper and label height, and opens the asset views. FetchData supplies one
' label per call: first pass2 blank labels, then asset rows walked by the shared pos index. Format
' and BeforePrint read the shared ignore_people flag to hide blank labels, or to show the text,
' barcode and optional border.
Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
Public Class Library_BarCode_6_Report
    ''' <summary>
    ''' Counts blank labels emitted so far and is compared against pass2; nothing in this class sets
    ''' it back to zero.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' -1 marks the current record as a blank placeholder label; 0 marks a real asset.
    ''' </summary>
    Dim ignore_people As Integer
    ''' <summary>
    ''' Indexes read by this class: 0 labels across, 1 height, 2 width, 5 gap down, 6 gap across, 7
    ''' page top, 8 page left, 11 border flag (-1 means draw it).
    ''' </summary>
    Dim Tag_integer(31) As Integer
    Dim Tag_string(7) As String

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Any failing statement below is skipped and the rest of the setup still runs.
        On Error Resume Next
        Dim pc As New PrintDocument
        Dim paper_size As Integer
        Dim extra_gap As Single
        Dim paper_match As Integer

        ' Must run before anything below, since every layout value is read from the arrays it
        ' fills.
        load_in_Values()
        Detail1.KeepTogether = Report_Keep_together

        Me.PageSettings.Margins.Bottom = 0
        Me.PageSettings.Margins.Left = 0
        Me.PageSettings.Margins.Right = 0
        Me.PageSettings.Margins.Top = 0

        Me.PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(Tag_integer(8)))
        Me.PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(Tag_integer(7)))

        ' The gap is added once per space between labels: none for one column, one gap for two,
        ' two gaps for three; other counts leave extra_gap at 0.
        Select Case Tag_integer(0)
            Case 1
                extra_gap = 0
            Case 2
                extra_gap = Get_Decimal_Value(Tag_integer(6))
            Case 3
                extra_gap = Get_Decimal_Value(Tag_integer(6)) * 2
        End Select

        ' Example: 3 labels of width 60 with gap 5 gives 60*3 + 10 = 190 before conversion to
        ' inches.
        Me.PrintWidth = MMToInches(Get_Decimal_Value(Tag_integer(2)) * Tag_integer(0) + extra_gap)

        paper_size = pc.DefaultPageSettings.PaperSize.Kind ' conv to int funct does not work
        Me.PageSettings.PaperKind = PaperKind.A4
        ' Matches below assign True, which is stored as -1 in this Integer, so only 0 means no
        ' match.
        paper_match = 0
        If paper_size = System.Drawing.Printing.PaperKind.A3 Then '--8
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A3
            paper_match = True
        End If
        If paper_size = System.Drawing.Printing.PaperKind.A4 Then '9
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
            paper_match = True
        End If
        If paper_size = System.Drawing.Printing.PaperKind.A5 Then '11
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
            paper_match = True
        End If
        If paper_size = System.Drawing.Printing.PaperKind.Letter Then '1
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Letter
            paper_match = True
        End If
        If paper_size = System.Drawing.Printing.PaperKind.Legal Then '5
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Legal
            paper_match = True
        End If


        ' The printer reports sizes in hundredths of an inch; times 0.254 gives millimetres, e.g.
        ' 850 becomes 215.9, before conversion back to inches.
        If paper_match = 0 Then
            Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom
            Me.PageSettings.PaperHeight = MMToInches(pc.DefaultPageSettings.PaperSize.Height * 0.254)
            Me.PageSettings.PaperWidth = MMToInches(pc.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        'VERSION 14  
        Detail1.ColumnCount = Tag_integer(0)
        Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(Tag_integer(6)))
        ' Each detail row is one label plus the gap below it, so labels step down by height plus
        ' gap down.
        Detail1.Height = MMToInches(Get_Decimal_Value(Tag_integer(1)) + Get_Decimal_Value(Tag_integer(5)))


        ' library_filter is appended directly after the source name, so it must be empty or a
        ' complete clause.
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load]" & library_filter & ";")
        DB_Family_View_Single2.OpenSV2("qry_library_asset_catagory_find")
        ' The category table is opened only with a non-empty filter; FetchData tests the same
        ' condition before looking up rows in it.
        If Len(library_catagory_filter) > 0 Then
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If

    End Sub
    ''' <summary>
    ''' Current row in the asset view: -1 before the first fetch and again after the end, which
    ''' Format relies on.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim asset_id As Integer

        ' Example: with pass2 = 2, the first two calls return blank labels (label_pos goes 1, 2)
        ' and the third call reaches the asset rows.
        If pass2 > label_pos Then
            label_pos = label_pos + 1
            ignore_people = -1
            eArgs.EOF = False
            Exit Sub
        End If

        ignore_people = 0
        Do
            pos = pos + 1
            ' Past the last row the report ends, and pos goes back to -1 so a later Format call
            ' does nothing.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If

            eArgs.EOF = False
            If Len(library_catagory_filter) > 0 Then
                ' Assets with no matching row in the filtered category data are skipped.
                If LRow3("asset_id=" & DB_Family_View_Single.ViewSV("Asset_id", pos)).length = 0 Then
                    Continue Do
                End If
            End If
            ' When pass14 is -1, only rows with a non-zero Bar_code_print are printed; otherwise
            ' every row that passed the category check is printed.
            If pass14 <> -1 OrElse DB_Family_View_Single.ViewSV("Bar_code_print", pos) <> 0 Then Exit Do
        Loop

        Id.Text = ""
        ' Str puts a leading space before positive numbers and Trim removes it, so asset 42 gives
        ' barcode text "42X".
        asset_id = DB_Family_View_Single.ViewSV("asset_id", pos)
        Id.Text = asset_id
        'Code_39
        Barcode1.Text = Trim(Str(asset_id)) & "X"

    End Sub
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        ' Blank placeholder labels get no border.
        If ignore_people = -1 Then Exit Sub
        If Tag_integer(11) = -1 Then
            Border.Visible = True
            Border.Top = 0
            Border.Left = 0
            Border.Width = Id.Left + Id.Width
            ' The border spans from the label's top-left corner to the right edge of Id, and its
            ' height is the detail height minus the gap down, i.e. the label itself.
            Border.Height = Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5)))

        End If
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' After the end of data pos is -1, so no visibility is changed.
        If pos = -1 And ignore_people <> -1 Then Exit Sub
        ' Hiding every control leaves the slot empty while it still takes a label position on the
        ' sheet.
        If ignore_people = -1 Then
            Label1.Visible = False
            Id.Visible = False
            Border.Visible = False
            Barcode1.Visible = False
            Exit Sub
        End If

        Label1.Visible = True
        Id.Visible = True
        Barcode1.Visible = True
        If Tag_integer(11) = -1 Then
            Border.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads only row 0 of the tag record chosen by Name_Tag_Id; if no row is found, both arrays
    ''' keep their existing values (zeros on a first load).
    ''' </summary>
    Sub load_in_Values()
        DB_Global2_View_Single.OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Name_Tag_Id & ";")

        If MaxrowsGSV2 > -1 Then

            Tag_integer(0) = DB_Global2_View_Single.ViewGSV2("Label_amount", 0)
            Tag_integer(1) = DB_Global2_View_Single.ViewGSV2("Height", 0)
            Tag_integer(2) = DB_Global2_View_Single.ViewGSV2("width", 0)
            Tag_integer(3) = DB_Global2_View_Single.ViewGSV2("Left_Margin", 0)
            Tag_integer(4) = DB_Global2_View_Single.ViewGSV2("Top_Margin", 0)
            Tag_integer(5) = DB_Global2_View_Single.ViewGSV2("Gap_down", 0)
            Tag_integer(6) = DB_Global2_View_Single.ViewGSV2("Gap_Across", 0)
            Tag_integer(7) = DB_Global2_View_Single.ViewGSV2("Page_Top", 0)
            Tag_integer(8) = DB_Global2_View_Single.ViewGSV2("Page_Left", 0)
            Tag_integer(9) = DB_Global2_View_Single.ViewGSV2("Left_to_right", 0)
            Tag_integer(10) = DB_Global2_View_Single.ViewGSV2("top_to_bottom", 0)
            Tag_integer(11) = DB_Global2_View_Single.ViewGSV2("check_border", 0)
            Tag_integer(12) = DB_Global2_View_Single.ViewGSV2("given_font_size", 0)
            Tag_integer(13) = DB_Global2_View_Single.ViewGSV2("given_bold", 0)
            Tag_integer(14) = DB_Global2_View_Single.ViewGSV2("given_italic", 0)
            Tag_integer(15) = DB_Global2_View_Single.ViewGSV2("given_underline", 0)

            Tag_integer(16) = DB_Global2_View_Single.ViewGSV2("surname_font_size", 0)
            Tag_integer(17) = DB_Global2_View_Single.ViewGSV2("surname_bold", 0)
            Tag_integer(18) = DB_Global2_View_Single.ViewGSV2("surname_italic", 0)
            Tag_integer(19) = DB_Global2_View_Single.ViewGSV2("surname_underline", 0)

            Tag_integer(20) = DB_Global2_View_Single.ViewGSV2("include_logo_image", 0)
            Tag_integer(21) = DB_Global2_View_Single.ViewGSV2("include_logo_text", 0)
            Tag_integer(22) = DB_Global2_View_Single.ViewGSV2("logo_height", 0)
            Tag_integer(23) = DB_Global2_View_Single.ViewGSV2("logo_width", 0)
            Tag_integer(24) = DB_Global2_View_Single.ViewGSV2("logo_top", 0)
            Tag_integer(25) = DB_Global2_View_Single.ViewGSV2("logo_left", 0)
            Tag_integer(26) = DB_Global2_View_Single.ViewGSV2("text_logo_top", 0)
            Tag_integer(27) = DB_Global2_View_Single.ViewGSV2("text_logo_left", 0)

            Tag_integer(28) = DB_Global2_View_Single.ViewGSV2("bold", 0)
            Tag_integer(29) = DB_Global2_View_Single.ViewGSV2("italic", 0)
            Tag_integer(30) = DB_Global2_View_Single.ViewGSV2("underline", 0)
            Tag_integer(31) = DB_Global2_View_Single.ViewGSV2("text_logo_font_size", 0)


            Tag_string(0) = DB_Global2_View_Single.ViewGSV2("given_font", 0)
            Tag_string(1) = DB_Global2_View_Single.ViewGSV2("given_colour", 0)
            Tag_string(2) = DB_Global2_View_Single.ViewGSV2("surname_font", 0)
            Tag_string(3) = DB_Global2_View_Single.ViewGSV2("surname_colour", 0)
            Tag_string(4) = DB_Global2_View_Single.ViewGSV2("logo_font", 0)
            Tag_string(5) = DB_Global2_View_Single.ViewGSV2("logo_colour", 0)
            Tag_string(6) = DB_Global2_View_Single.ViewGSV2("logo_text", 0)
            Tag_string(7) = DB_Global2_View_Single.ViewGSV2("Logo_File_Name", 0)
        End If

    End Sub

End Class
