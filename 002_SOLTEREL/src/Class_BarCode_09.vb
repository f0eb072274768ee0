' Prints name-tag labels with a barcode, given name and surname, and optionally a medical alert
' and a pickup ID, in one or more columns per page. ReportStart loads one row of tag layout
' settings into the Tag_integer and Tag_string arrays and uses them to size the page, columns and
' controls. FetchData then supplies either a blank leading label or the next filtered row of
' Master_Table, tracked by pos. Format fills in the text for that row, and BeforePrint positions
' the controls in the label. ignore_people tells Format and BeforePrint which kind of record
' FetchData produced.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing.Printing
Public Class Class_BarCode_09
    ''' <summary>
    ''' Counts the blank label slots already sent, so FetchData can compare it with pass2; nothing
    ''' in this class resets it.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' Holds True (-1) while the current record is a blank leading label, and False otherwise.
    ''' </summary>
    Dim ignore_people As Integer
    ''' <summary>
    ''' Numeric layout settings read by load_in_Values, indexed by the order of the columns it
    ''' reads.
    ''' </summary>
    Dim Tag_integer(31) As Integer
    Dim Tag_string(7) As String
    ''' <summary>
    ''' Index of the current Master_Table row. It is -1 before the first fetch and again after the
    ''' end of the table has been reached.
    ''' </summary>
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Errors are skipped. If no tag row is found, every setting stays zero and the layout is
        ' built from those zeros.
        On Error Resume Next
        load_in_Values()
        Detail1.KeepTogether = Report_Keep_together

        ' Zeroes all margins first, so only the left and top margins from the settings apply.
        Me.PageSettings.Margins.Bottom = 0
        Me.PageSettings.Margins.Left = 0
        Me.PageSettings.Margins.Right = 0
        Me.PageSettings.Margins.Top = 0

        Me.PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(Tag_integer(8)))
        Me.PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(Tag_integer(7)))
        Dim Page_Width_Extra As Single
        ' Adds the gaps between columns: none for one column, one gap for two, two gaps for three.
        ' Any other column count leaves the extra at 0.
        Select Case Tag_integer(0)

            Case 1
                Page_Width_Extra = 0

            Case 2
                Page_Width_Extra = Get_Decimal_Value(Tag_integer(6))

            Case 3
                Page_Width_Extra = Get_Decimal_Value(Tag_integer(6)) * 2
        End Select
        ' Total printable width is the label width times the column count, plus the gaps. For
        ' example, if the widths resolve to 60 and the gap to 5, three columns give 60*3+10 = 190
        ' mm.
        Me.PrintWidth = MMToInches((Get_Decimal_Value(Tag_integer(2)) * Tag_integer(0)) + Page_Width_Extra)
        ' this makes the labelect size the correct size on page
        Dim PaperDialog As New PrintDocument
        Dim xx As Integer
        Dim custom_paper As Integer
        Dim label_report As Integer
        ' Reads the default printer's paper kind as a number from
        ' System.Drawing.Printing.PaperKind. The checks below map A3, A4, A5, Letter and Legal to
        ' the same report paper kind.
        xx = PaperDialog.DefaultPageSettings.PaperSize.Kind

        Me.PageSettings.PaperKind = PaperKind.A4
        custom_paper = 0
        label_report = 0
        If xx = 8 Then
            Me.PageSettings.PaperKind = PaperKind.A3
            custom_paper = -1
        End If
        If xx = 9 Then
            Me.PageSettings.PaperKind = PaperKind.A4
            custom_paper = -1
        End If
        If xx = 11 Then
            Me.PageSettings.PaperKind = PaperKind.A5
            custom_paper = -1
        End If

        If xx = 1 Then
            Me.PageSettings.PaperKind = PaperKind.Letter
            custom_paper = -1
        End If

        If xx = 5 Then
            Me.PageSettings.PaperKind = PaperKind.Legal
            custom_paper = -1
        End If

        ' For any other printer paper, the size is copied as a custom page. PaperSize reports
        ' hundredths of an inch, so multiplying by 0.254 gives millimetres before MMToInches is
        ' applied.
        If custom_paper = 0 Then
            Me.PageSettings.PaperKind = PaperKind.Custom
            Me.PageSettings.PaperHeight = MMToInches(PaperDialog.DefaultPageSettings.PaperSize.Height * 0.254)
            Me.PageSettings.PaperWidth = MMToInches(PaperDialog.DefaultPageSettings.PaperSize.Width * 0.254)
        End If
        ' The label's own left margin shifts both name boxes right, on top of their designed
        ' position.
        Adult_name.Left = Adult_name.Left + MMToInches(Get_Decimal_Value(Tag_integer(3)))
        surname.Left = surname.Left + MMToInches(Get_Decimal_Value(Tag_integer(3)))
        ' VB compares the stored integer against True as -1, so this flag must be -1 to
        ' right-align the medical and pickup lines.
        If Tag_integer(9) = True Then
            label_report = 1
            Medical.Alignment = TextAlignment.Right
            Projector_Id.Alignment = TextAlignment.Right
        End If
        Setup_Report_font(Adult_name, Tag_string(0), Tag_integer(12), Tag_integer(13), Tag_integer(14), Tag_integer(15), label_report, Tag_string(1))
        Setup_Report_font(surname, Tag_string(2), Tag_integer(16), Tag_integer(17), Tag_integer(18), Tag_integer(19), label_report, Tag_string(3))
        Detail1.ColumnCount = Tag_integer(0)
        Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(Tag_integer(6)))
        ' Each detail row is one label height plus the vertical gap. BeforePrint subtracts that
        ' gap again when centring and when sizing the border.
        Detail1.Height = MMToInches(Get_Decimal_Value(Tag_integer(1)) + Get_Decimal_Value(Tag_integer(5)))

        Adult_name.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        surname.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Medical.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Projector_Id.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))

        ' Centres a half-width barcode in the label. For a 60 mm label the barcode is 30 mm wide
        ' and starts 15 mm in.
        Barcode1.Width = surname.Width / 2
        Barcode1.Left = (surname.Width - Barcode1.Width) / 2
        If pass35 = True Then
            Table_Switch(8) = True
            Table_Switch(15) = True
            A_Tables_To_Run.Setup_Class_Report_Data_Tables()
        End If
    End Sub
    ''' <summary>
    ''' Every record starts with cleared text, so a blank slot never shows the previous label's
    ''' data.
    ''' </summary>
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Barcode1.Text = ""
        surname.Text = ""
        Adult_name.Text = ""
        Medical.Text = ""
        Projector_Id.Text = ""
        ' The first pass2 records are empty labels used to skip slots already used on the sheet.
        ' For example, with pass2 = 2 the first two fetches are blank and the third reads a row.
        If pass2 > label_pos Then
            label_pos = label_pos + 1
            ignore_people = True
            eArgs.EOF = False
        Else
            ignore_people = False
            ' Advances pos until a row passes the tag filter. Class_Room_Tagging_filter chooses
            ' whether the student, adult or teacher ID is tested, and any other value accepts
            ' every row.
            Do
                pos = pos + 1
                ' Past the last row, the report ends and pos returns to -1, so a later run starts
                ' from row 0.
                If pos > Master_Table.Rows.Count - 1 Then
                    eArgs.EOF = True
                    pos = -1
                    Exit Sub
                End If
                eArgs.EOF = False
                Select Case (Class_Room_Tagging_filter)
                    Case 1
                        If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) <> False Then
                            Exit Do
                        End If

                    Case 2
                        If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) <> False Then
                            Exit Do
                        End If

                    Case 3
                        If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) <> False Then
                            Exit Do
                        End If
                    Case Else
                        '  found a pers
                        Exit Do
                End Select

            Loop
            If pass34 = True Then
                ' The medical alert appears only when that option is on and the row's Medical
                ' column equals 1.
                If Master_Table.Rows(pos).Item("Medical") = 1 Then
                    Medical.Text = "Medical Alert"
                End If
            End If
            If pass35 = True Then
                Dim Pickup_details_data As String
                Pickup_details_data = Student_Details_Report_Pickup_Details(pos, True)
                ' The pickup line is left blank when no pickup details come back for this row.
                If Len(Pickup_details_data) > 0 Then
                    Projector_Id.Text = "Pickup ID = " + Pickup_details_data
                End If
            End If
        End If
    End Sub
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        ' Blank leading labels keep their hidden controls and need no layout.
        If ignore_people = True Then Exit Sub
        ' vspace is the total height of the optional medical and pickup lines, which takes space
        ' below the names.
        Dim vspace As Single = 0
        If pass34 = True Then
            Medical.Visible = True

            vspace = vspace + Medical.Height
        Else
            Medical.Visible = False
        End If
        If pass35 = True Then
            Projector_Id.Visible = True
            vspace = vspace + Projector_Id.Height
        Else
            Projector_Id.Visible = False
        End If
        Dim line_num As Single = 0

        ' Centred layout: half of the space left after removing the gap and all control heights
        ' goes above the barcode. For example, a 1.5 in row with 0.2 in gap and 0.9 in of content
        ' puts the barcode at 0.2 in. If the result is not positive, the tops stay as they were.
        If Tag_integer(10) = True Then
            line_num = (Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5))) - (Adult_name.Height + surname.Height + Barcode1.Height + vspace)) / 2
            If line_num > 0 Then
                Barcode1.Top = line_num
                Adult_name.Top = line_num + Barcode1.Height
                surname.Top = line_num + Adult_name.Height + Barcode1.Height + MMToInches(1)
            End If
        Else
            ' Fixed layout uses the label's top margin, with 1 mm and 2 mm steps between lines.
            ' Everything is raised by vspace to leave room for the optional lines.
            Barcode1.Top = MMToInches(Get_Decimal_Value(Tag_integer(4))) - vspace
            Adult_name.Top = Barcode1.Height + MMToInches(Get_Decimal_Value(Tag_integer(4)) + 1) - vspace
            surname.Top = Barcode1.Height + Adult_name.Height + MMToInches(Get_Decimal_Value(Tag_integer(4)) + 2) - vspace
        End If
        ' The optional lines stack directly below the surname, with the pickup line below the
        ' medical line when both show.
        If Medical.Visible = True Then
            Medical.Top = surname.Top + surname.Height
        End If
        If Projector_Id.Visible = True Then
            If Medical.Visible = True Then
                Projector_Id.Top = Medical.Top + Medical.Height
            Else
                Projector_Id.Top = surname.Top + surname.Height
            End If
        End If
        ' check border sit
        If Tag_integer(11) = True Then
            Border.Visible = True
            Border.Top = 0
            Border.Left = 0
            Border.Width = Adult_name.Width
            Border.Height = Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5)))
        End If
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Barcode1.Text = ""
        surname.Text = ""
        Adult_name.Text = ""
        ' Once FetchData has reached the end and pos is -1, there is no row to read, so the
        ' section is left empty.
        If pos = -1 And ignore_people <> True Then Exit Sub
        ' Blank leading labels hide every control so the slot prints nothing.
        If ignore_people = True Then
            surname.Visible = False
            Adult_name.Visible = False
            Border.Visible = False
            Barcode1.Visible = False
            Medical.Visible = False
            Projector_Id.Visible = False
            Exit Sub
        Else
            If pass34 = True Then
                Medical.Visible = True
            End If
            If pass35 = True Then
                Projector_Id.Visible = True
            End If
            surname.Visible = True
            Adult_name.Visible = True
            Barcode1.Visible = True
            If Tag_integer(11) = True Then
                Border.Visible = True
            End If
        End If


        surname.Text = Master_Table.Rows(pos).Item("Surname")
        ' Mode 1 encodes the student ID with an S suffix, and any other mode the adult ID with an
        ' A suffix. Val drops leading zeros and text, so "0123" gives "123S".
        Select Case (Class_Bar_Code_Mode)
            Case 1
                Barcode1.Text = Val(Master_Table.Rows(pos).Item("Student_Id")) & "S"
                Adult_name.Text() = Master_Table.Rows(pos).Item("Name") & " (" & Val(Master_Table.Rows(pos).Item("Student_Id")) & ")"
            Case Else
                Barcode1.Text = Val(Master_Table.Rows(pos).Item("adult_Id")) & "A"
                Adult_name.Text() = Master_Table.Rows(pos).Item("Name") & " (" & Val(Master_Table.Rows(pos).Item("Adult_Id")) & ")"
        End Select
    End Sub

    Sub load_in_Values()
        ' Reads the tag layout chosen by Name_Tag_Id, and only its first row is used.
        OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Name_Tag_Id & ";")

        ' MaxrowsGSV2 of -1 means no row matched. The arrays then keep their zero or empty values.
        If MaxrowsGSV2 > -1 Then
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
