' Prints barcode name labels in one or more columns, laid out from one row of Tbl_tag_data read by
' load_in_Values at report start. ReportStart sizes the page, margins, columns, fonts and the
' barcode from those values before any record is fetched. FetchData first returns blank records
' until label_pos reaches pass2, then fills the name controls and the barcode from the next
' person. The ignore_people flag it sets is read by Format and BeforePrint for the same detail,
' which hide a blank label's controls or position a filled label's controls.
Imports System.Drawing.Printing
Public Class BarCode_10

    ''' <summary>
    ''' Counts the blank records FetchData has already returned, checked against pass2.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' -1 while the current detail is a blank label; 0 for a filled one.
    ''' </summary>
    Dim ignore_people As Integer
    ''' <summary>
    ''' Indexes 0 to 31 follow the column order set in load_in_Values.
    ''' </summary>
    Dim Tag_integer(31) As Integer
    Dim Tag_string(7) As String
    Dim pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' A failing statement is skipped, so a missing tag row leaves every Tag_integer at zero
        ' instead of stopping the report.
        On Error Resume Next

        Dim Paper_amount As Single

        Dim Letter = 1

        Dim Tested_sheet_size As Integer

        Dim Custom_page_size As Integer

        load_in_Values()
        If Report_Keep_together = 0 Then
            Detail1.KeepTogether = False
        Else
            Detail1.KeepTogether = True
        End If

        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Left = 0
        PageSettings.Margins.Right = 0
        PageSettings.Margins.Top = 0

        PageSettings.Margins.Left = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(8)))
        PageSettings.Margins.Top = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(7)))

        ' Total gap width is one gap for two columns and two gaps for three; any other count
        ' leaves Paper_amount at zero.
        Select Case Tag_integer(0)
            Case 1
                Paper_amount = 0
            Case 2

                Paper_amount = Get_Decimal_Value(Tag_integer(6))
            Case 3
                Paper_amount = Get_Decimal_Value(Tag_integer(6)) * 2
        End Select

        ' If the label width gives 60, the gap 5 and there are 3 columns, the width before
        ' MMToInches is 60 * 3 + 10 = 190.
        PrintWidth = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(2)) * Tag_integer(0) + Paper_amount)

        Dim PPC = New PrintDocument

        ' PaperKind values 8, 9, 11, 1 and 5 are A3, A4, A5, Letter and Legal; any other default
        ' printer size keeps A4.
        Tested_sheet_size = PPC.DefaultPageSettings.PaperSize.Kind

        PageSettings.PaperKind = Drawing.Printing.PaperKind.A4

        If Tested_sheet_size = 8 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A3
            Letter = 0
        End If

        If Tested_sheet_size = 9 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
            Letter = 0
        End If
        If Tested_sheet_size = 11 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
            Letter = 0
        End If
        If Tested_sheet_size = 1 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Letter
            Letter = 0
        End If
        'Legal
        If Tested_sheet_size = 5 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Legal
            Letter = 0
        End If

        ' Any of the five matches ends up as Custom, sized to the printer's default paper rather
        ' than the named kind set just above.
        If Letter = 0 Then
            PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom
            ' PaperSize measures in hundredths of an inch, so * 0.254 gives millimetres, e.g. 1169
            ' becomes about 296.9.
            PageSettings.PaperHeight = CommonFunction.MMToInches(PPC.DefaultPageSettings.PaperSize.Height * 0.254)
            PageSettings.PaperWidth = CommonFunction.MMToInches(PPC.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        Adult_name.Left = Adult_name.Left + CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(3)))
        surname.Left = Me.surname.Left + CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(3)))

        Dim Align_layout As Integer = 0

        ' -1 is the stored True value and selects alignment 1 for both fonts.
        If Tag_integer(9) = -1 Then
            Align_layout = 1
        End If

        Reports_Common.Setup_Report_font(Adult_name, Tag_string(0), Tag_integer(12), Tag_integer(13), Tag_integer(14), Tag_integer(15), Align_layout, Tag_string(1))
        Reports_Common.Setup_Report_font(surname, Tag_string(2), Tag_integer(16), Tag_integer(17), Tag_integer(18), Tag_integer(19), Align_layout, Tag_string(3))

        Detail1.ColumnCount = Tag_integer(0)
        Detail1.ColumnSpacing = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(6)))
        ' Each row is one label plus the gap below it, so the gap sits inside the detail height.
        Detail1.Height = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(1)) + Get_Decimal_Value(Tag_integer(5)))

        Adult_name.Width = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(2)))
        surname.Width = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(2)))

        ' The barcode is half the label width and centred: for a 60 mm label it is 30 mm wide with
        ' its left edge at 15 mm.
        Barcode1.Width = surname.Width / 2
        Barcode1.Left = (surname.Width - Barcode1.Width) / 2

    End Sub


    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        ' With pass2 at 3, the first three fetches each return a record that is not EOF but
        ' carries no person, giving three blank labels before the first name.
        If pass2 > label_pos Then
            label_pos = label_pos + 1

            ignore_people = -1

            eArgs.EOF = False

        Else
            ignore_people = 0

            Report_Names.Retrieve_Report_Names2(0, 0, pos, 4, surname, Detail1, Alpha_label, Adult_name, Nothing)

            Retrieve_Report_End(pos, eArgs)

            Add_To_Email_SMS_Transfer_List(500, -1)

            ' Only when at least one id is present; otherwise the barcode keeps the text from the
            ' previous label.
            If UBound(Report_person_id) > -1 Then
                Barcode1.Text = Report_person_id(0) & "P"
            End If

        End If


    End Sub

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

        ' Blank labels keep the positions of the previous label; Format has already hidden their
        ' controls.
        If ignore_people = -1 Then
            Exit Sub
        End If

        If Tag_integer(10) = -1 Then

            ' Spare height is the label height without the gap, minus the three controls, halved:
            ' a 30 mm label holding 20 mm of controls starts them 5 mm down.
            Dim Height_up As Single = (Detail1.Height - CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(5))) - (Adult_name.Height + surname.Height + Barcode1.Height)) / 2

            ' When the controls do not fit, their tops stay where they were.
            If Height_up > 0 Then
                Barcode1.Top = Height_up
                Adult_name.Top = Height_up + Barcode1.Height
                surname.Top = Height_up + Adult_name.Height + Barcode1.Height + CommonFunction.MMToInches(1)
            End If
        Else
            ' Fixed layout stacks barcode, given name and surname from the stored top margin, with
            ' 1 mm and then 2 mm added below the barcode.
            Barcode1.Top = CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(4)))
            Adult_name.Top = Barcode1.Height + CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(4)) + 1)
            surname.Top = Barcode1.Height + Adult_name.Height + CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(4)) + 2)
        End If

        If Tag_integer(11) = -1 Then
            Border.Visible = True
            Border.Top = 0
            Border.Left = 0
            Border.Width = Adult_name.Width
            ' The border covers the label without the gap below it.
            Border.Height = Detail1.Height - CommonFunction.MMToInches(Get_Decimal_Value(Tag_integer(5)))
        End If

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        If ignore_people = -1 Then
            surname.Visible = False
            Adult_name.Visible = False
            Border.Visible = False
            Barcode1.Visible = False
        Else
            surname.Visible = True
            Adult_name.Visible = True
            Barcode1.Visible = True
            ' Filled labels show the border only when check_border is -1; the else branch never
            ' hides it.
            If Tag_integer(11) = -1 Then
                Border.Visible = True
            End If
        End If

    End Sub

    Sub load_in_Values()

        OpenGSV2("SELECT * FROM [Tbl_tag_data] Where [ID] =" & Name_Tag_Id & ";")

        ' Values are read from the first returned row only; with no row the arrays keep their
        ' earlier contents.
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
