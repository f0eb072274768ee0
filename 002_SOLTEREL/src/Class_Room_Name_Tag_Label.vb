''' <summary>
''' Prints a sheet of name-tag labels, one for each row of Master_Table, laid out from one tag
''' definition row that load_in_Values reads into Tag_integer and Tag_string. ReportStart loads
''' those settings, then sets the margins, paper size, column count, label size, fonts and an
''' optional image or text logo. FetchData hands out records one at a time: first pass2 blank
''' labels, so printing can start part-way down a used sheet, then one label per Master_Table row.
''' For each record, Format shows or hides the controls and BeforePrint places the name lines,
''' medical alert, pickup ID and border. ignore_people carries the blank-or-real flag from FetchData
''' to both section events, and pos is the shared row cursor.
''' </summary>
Public Class Class_Room_Name_Tag_Label
    Dim label_pos As Integer = 0
    Dim ignore_people As Integer
    Dim Tag_integer(32) As Integer
    Dim Tag_string(7) As String
    Dim pos As Integer = -1

    Private Sub Name_Tag_Label_ReportEnd(sender As Object, e As System.EventArgs) Handles Me.ReportEnd
        ' Name_Tag_Active is -1 only while the report runs, between ReportStart and ReportEnd.
        Name_Tag_Active = 0
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any failing step, such as a missing setting or an unreadable logo file, is skipped and
        ' setup carries on with the remaining steps.
        On Error Resume Next
        Setup_Report_Data_Tables()
        Name_Tag_Active = -1
        ' The settings must be loaded before any of the steps below, because they all read
        ' Tag_integer and Tag_string.
        load_in_Values()
        Me.Detail1.KeepTogether = Report_Keep_together
        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Left = 0
        PageSettings.Margins.Right = 0
        PageSettings.Margins.Top = 0
        PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(Tag_integer(8)))
        PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(Tag_integer(7)))
        Dim Extra_for_gaps As Single
        ' The extra width covers the gaps between columns. One column has no gap, two have one and
        ' three have two. For four or more columns no case matches, so Extra_for_gaps stays 0.
        Select Case Tag_integer(0)
            Case 1
                Extra_for_gaps = 0
            Case 2
                Extra_for_gaps = Get_Decimal_Value(Tag_integer(6))
            Case 3
                Extra_for_gaps = Get_Decimal_Value(Tag_integer(6)) * 2
        End Select
        ' Example: 3 columns, a width value of 60 and a gap value of 5 give 60*3 + 10 = 190 mm as
        ' the print width.
        PrintWidth = MMToInches(Get_Decimal_Value(Tag_integer(2)) * Tag_integer(0) + Extra_for_gaps)
        Dim pd As New System.Drawing.Printing.PrintDocument()
        ' P_Kind is compared with System.Drawing.Printing.PaperKind numbers: 1 Letter, 5 Legal, 8
        ' A3, 9 A4, 11 A5. Any matching kind sets Std_Paper to -1.
        Dim P_Kind As Integer = pd.DefaultPageSettings.PaperSize.Kind
        Dim Std_Paper As Integer
        PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        If P_Kind = 8 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A3
            Std_Paper = -1
        End If
        If P_Kind = 9 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
            Std_Paper = -1
        End If
        If P_Kind = 11 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
            Std_Paper = -1
        End If
        If P_Kind = 1 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Letter
            Std_Paper = -1
        End If
        If P_Kind = 5 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Legal
            Std_Paper = -1
        End If
        ' For any other default printer paper, a custom size is used. PaperSize gives hundredths
        ' of an inch, and multiplying by 0.254 turns that into millimetres before MMToInches. For
        ' example, 1169 gives 296.9 mm.
        If Std_Paper = 0 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom
            PageSettings.PaperHeight = MMToInches(pd.DefaultPageSettings.PaperSize.Height * 0.254)
            PageSettings.PaperWidth = MMToInches(pd.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        ' Tag_integer(3) is added to each text box's designed left position, not assigned, so the
        ' designer offset is kept.
        Adult_name.Left += MMToInches(Get_Decimal_Value(Tag_integer(3)))
        surname.Left += MMToInches(Get_Decimal_Value(Tag_integer(3)))
        Medical.Left += MMToInches(Get_Decimal_Value(Tag_integer(3)))
        Projector_Id.Left += MMToInches(Get_Decimal_Value(Tag_integer(3)))
        Dim center As Integer
        ' The center value stays 0 unless Tag_integer(9) is -1. When it is -1, center is 1 and the
        ' medical and pickup lines are right-aligned.
        If Tag_integer(9) = -1 Then
            center = 1
            Medical.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
            Projector_Id.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
        End If
        Setup_Report_font(Adult_name, Tag_string(0), Tag_integer(12), Tag_integer(13), Tag_integer(14), Tag_integer(15), center, Tag_string(1))
        Setup_Report_font(surname, Tag_string(2), Tag_integer(16), Tag_integer(17), Tag_integer(18), Tag_integer(19), center, Tag_string(3))
        ' Each detail record is one label. The section height adds the vertical gap to the label
        ' height, so the gap sits under every label.
        Me.Detail1.ColumnCount = Tag_integer(0)
        Me.Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(Tag_integer(6)))
        Detail1.Height = MMToInches(Get_Decimal_Value(Tag_integer(1)) + Get_Decimal_Value(Tag_integer(5)))
        Adult_name.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        surname.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Medical.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        Projector_Id.Width = MMToInches(Get_Decimal_Value(Tag_integer(2)))
        If Tag_integer(20) = -1 Then
            Dim logo_filename As String = Logo_Path & Tag_string(7) & ".plg"
            Dim Exists As Boolean = System.IO.File.Exists(logo_filename)
            If Exists = True Then
                logo_image.Visible = True
                ' The logo position and size values go straight to MMToInches without
                ' Get_Decimal_Value, unlike the label dimensions above.
                logo_image.Top = MMToInches(Tag_integer(24))
                logo_image.Left = MMToInches(Tag_integer(25))
                logo_image.Width = MMToInches(Tag_integer(23))
                logo_image.Height = MMToInches(Tag_integer(22))
                logo_image.Image = Image.FromFile(logo_filename)
            End If
        End If
        If Tag_integer(21) = -1 Then
            Text_Logo.Visible = True
            Text_Logo.Text = Tag_string(6)
            Text_Logo.Left = MMToInches(Tag_integer(27))
            Text_Logo.Top = MMToInches(Tag_integer(26))
            Setup_Report_font(Text_Logo, Tag_string(4), Tag_integer(31), Tag_integer(28), Tag_integer(29), Tag_integer(30), 0, Tag_string(5))
        End If
        ' When the pickup option is on, two table switches are set before the class tables are
        ' rebuilt. FetchData later reads pickup details through
        ' Student_Details_Report_Pickup_Details.
        If pass35 = True Then
            Table_Switch(8) = -1
            Table_Switch(15) = -1
            Setup_Class_Report_Data_Tables()
        End If
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The texts are cleared first, so a blank label never shows the previous record's values.
        surname.Text = ""
        Adult_name.Text = ""
        Medical.Text = ""
        Projector_Id.Text = ""
        ' Blank labels come first. With pass2 = 2, the first two calls only advance label_pos and
        ' return a record that isn't EOF. The third call reads row 0.
        If pass2 > label_pos Then
            label_pos += 1
            ' True stored in an Integer becomes -1, which is the value Format and BeforePrint test
            ' for a blank label.
            ignore_people = True
            eArgs.EOF = False
            Exit Sub
        Else
            ignore_people = 0
        End If
        ' pos starts at -1, so the first real record reads row 0.
        pos += 1
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            ' At the end of the table, pos is reset to -1 so the next run starts again from row 0.
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        surname.Text = Master_Table.Rows(pos)("Surname")
        Adult_name.Text = Master_Table.Rows(pos)("Name")
        If pass34 = True Then
            If Master_Table.Rows(pos)("Medical") = 1 Then
                Medical.Text = "Medical Alert"
            End If
        End If
        If pass35 = True Then
            Dim K As String = Student_Details_Report_Pickup_Details(pos, True)
            If Len(K) > 0 Then
                Projector_Id.Text = "Pickup ID = " & K
            End If
        End If
    End Sub

    Private Sub Detail1_BeforePrint(sender As Object, e As System.EventArgs) Handles Detail1.BeforePrint
        ' Blank labels skip all placement. Format has already hidden their controls.
        If ignore_people <> -1 Then
            Dim name_space As Single = 0
            If pass34 = True Then
                Medical.Visible = True
                ' name_space adds up the heights of the optional lines, so the centring below
                ' accounts for every visible line.
                name_space += Medical.Height
            Else
                Medical.Visible = False
            End If
            If pass35 = True Then
                Projector_Id.Visible = True
                name_space += Projector_Id.Height
            Else
                Projector_Id.Visible = False
            End If
            If Tag_integer(10) = -1 Then
                ' The text block is centred inside the label, leaving out the gap. Example: a 1.2
                ' in section, a 0.2 in gap and 0.6 in of text give a top_space of (1.2 - 0.2 -
                ' 0.6)/2 = 0.2 in.
                Dim top_space As Single = ((Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5))) - (Adult_name.Height + surname.Height + name_space)) / 2)
                ' If the text doesn't fit, top_space is 0 or less and the name tops stay where
                ' they were.
                If top_space > 0 Then
                    Dim extra As Single
                    Try
                        ' The names are pushed down only when Tag_integer(32) (spare1) and the
                        ' image logo are both -1. The shift is half the logo's bottom edge less 2
                        ' mm, and any error sets it to 0.
                        If Tag_integer(32) = -1 Then
                            If Tag_integer(20) = -1 Then
                                logo_image.Visible = True
                                extra = (logo_image.Top + logo_image.Height) / 2 - MMToInches(2)
                            Else
                                extra = 0
                            End If
                        Else
                            extra = 0
                        End If
                    Catch ex As Exception
                        extra = 0
                    End Try
                    Adult_name.Top = top_space + extra
                    surname.Top = top_space + extra + Adult_name.Height + MMToInches(1)
                End If

            Else
                ' In fixed placement, the given name sits at the top margin plus 1 mm, and the
                ' surname starts 1 mm below the given name's bottom.
                Adult_name.Top = MMToInches(Get_Decimal_Value(Tag_integer(4)) + 1)
                surname.Top = (Adult_name.Height + MMToInches(Get_Decimal_Value(Tag_integer(4)) + 2))
            End If
            ' The optional lines stack under the surname, Medical first, and Projector_Id moves up
            ' when Medical is hidden.
            If Medical.Visible Then
                Medical.Top = surname.Top + surname.Height
            End If
            If Projector_Id.Visible Then
                If Medical.Visible Then
                    Projector_Id.Top = Medical.Top + Medical.Height
                Else
                    Projector_Id.Top = surname.Top + surname.Height
                End If
            End If
            If Tag_integer(11) = -1 Then
                Border.Visible = True
                Border.Top = 0
                Border.Left = 0
                Border.Width = Adult_name.Width
                ' The border height leaves out the vertical gap, so it outlines only the label and
                ' not the space under it.
                Border.Height = Detail1.Height - MMToInches(Get_Decimal_Value(Tag_integer(5)))
            End If
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The same controls serve every detail record, so the visibility set for a blank label has
        ' to be restored for each real one.
        If ignore_people = -1 Then
            surname.Visible = False
            Adult_name.Visible = False
            Border.Visible = False
            Text_Logo.Visible = False
            logo_image.Visible = False
            Medical.Visible = False
            Projector_Id.Visible = False
        Else
            If pass34 = True Then
                Medical.Visible = True
            End If
            If pass35 = True Then
                Projector_Id.Visible = True
            End If
            surname.Visible = True
            Adult_name.Visible = True
            If Tag_integer(11) = -1 Then
                Border.Visible = True
            End If
            If Tag_integer(21) = -1 Then
                Text_Logo.Visible = True
            End If
            If Tag_integer(20) = -1 Then
                logo_image.Visible = True
            End If
        End If
    End Sub

    Sub load_in_Values()
        ' The settings come from row 0 of the matching Tbl_tag_data row. If MaxrowsGSV2 is not
        ' above -1, no row matched, and the arrays keep their earlier contents: zero or Nothing on
        ' the first load.
        Call OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Name_Tag_Id & ";")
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
            ' spare1 is stored last, in index 32, and BeforePrint reads it as the switch for
            ' shifting the names under the image logo.
            Tag_integer(32) = ViewGSV2("spare1", 0)
        End If
    End Sub

End Class
