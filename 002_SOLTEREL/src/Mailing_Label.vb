' Builds a multi-column mailing-label report from a stored label layout and each record's names
' and address. ReportStart reads the layout into label_integer and label_string, then sizes the
' page, the columns and the five text boxes, and opens the data tables. Each FetchData call either
' emits a blank label, while label_pos is below pass2, or fills the shared name and address
' fields. Detail1_Format then turns those fields into the label's text through Get_Name_Data.
' FetchData must therefore run before Format for every record, because the fields are the only
' link between the two.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility
Imports GrapeCity.ActiveReports.Export


Partial Public Class Mailing_Label
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' Set to -1 when FetchData has already placed surnames into the names, so Get_Name_Data must
    ''' not append the family surname again.
    ''' </summary>
    Dim extra_surname As Integer
    ''' <summary>
    ''' Layout settings in indices 0 to 22, filled by load_in_Values from Tbl_Label_data; flag
    ''' values use -1 for on and 0 for off.
    ''' </summary>
    Dim label_integer(22) As Integer
    ''' <summary>
    ''' Font and colour names: 0 and 1 style the address lines, 2 and 3 style the name line.
    ''' </summary>
    Dim label_string(3) As String
    Dim surname As String = ""
    Dim primary_name As String = ""
    Dim Primary_title As String = ""
    Dim secondary_name As String = ""
    Dim Secondary_title As String = ""
    Dim children_name As String = ""
    Dim out As String = ""
    Dim streetA As String = ""
    Dim streetB As String = ""
    Dim suburbC As String = ""
    Dim State_address As String = ""
    Dim country As String = ""
    Dim postcode As String = ""
    ''' <summary>
    ''' Counts the blank labels already emitted, compared with pass2 in FetchData.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' Set to -1 by FetchData for a blank label, which tells Detail1_Format to leave the text boxes
    ''' alone.
    ''' </summary>
    Dim ignore_people As Integer
    ''' <summary>
    ''' Passed to both Report_Letter retrieval calls, starting at -1.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Mailing_Label_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Any failing statement in the setup is skipped, so if no label row is found every setting
        ' stays zero and the layout is built from zeros.
        On Error Resume Next
        people.Text = ""
        street1.Text = ""
        Street2.Text = ""
        suburb.Text = ""
        StateB.Text = ""
        ' Must run before any label_integer or label_string value below is read.
        load_in_Values()
        Detail1.KeepTogether = Report_Keep_together

        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Left = 0
        PageSettings.Margins.Right = 0
        PageSettings.Margins.Top = 0
        PageSettings.Margins.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(8)))
        PageSettings.Margins.Top = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(7)))
        Dim temp_width As Single
        ' Adds the gaps between columns: none for one column, one gap for two, two gaps for three;
        ' any other count adds no gap. For example, a width of 63.5 and a gap of 2.5 give 3 * 63.5
        ' + 5 = 195.5 mm for three columns.
        Select Case label_integer(0)
            Case 1
                temp_width = 0
            Case 2
                temp_width = Get_Decimal_Value(label_integer(6))
            Case 3
                temp_width = Get_Decimal_Value(label_integer(6)) * 2
        End Select
        PrintWidth = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)) * label_integer(0) + temp_width)

        Dim doc As New System.Drawing.Printing.PrintDocument()
        ' The numeric Kind of the default printer's paper is matched against the PaperKind values
        ' for A3, A4, A5, Letter and Legal; done stays 0 when none of them matches.
        Dim papersize As Integer = doc.DefaultPageSettings.PaperSize.Kind
        Dim done As Integer
        PageSettings.PaperKind = PaperKind.A4
        If papersize = 8 Then
            PageSettings.PaperKind = PaperKind.A3
            done = -1
        End If
        If papersize = 9 Then
            PageSettings.PaperKind = PaperKind.A4
            done = -1
        End If
        If papersize = 11 Then
            PageSettings.PaperKind = PaperKind.A5
            done = -1
        End If
        If papersize = 1 Then
            PageSettings.PaperKind = PaperKind.Letter
            done = -1
        End If
        If papersize = 5 Then
            PageSettings.PaperKind = PaperKind.Legal
            done = -1
        End If

        ' PaperSize dimensions are in hundredths of an inch, and multiplying by 0.254 turns them
        ' into millimetres before MMToInches. For example, a width of 827 gives 210.058 mm.
        If done = 0 Then
            PageSettings.PaperKind = PaperKind.Custom
            PageSettings.PaperHeight = CommonFunction.MMToInches(doc.DefaultPageSettings.PaperSize.Height * 0.254)
            PageSettings.PaperWidth = CommonFunction.MMToInches(doc.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        ' All five boxes share the Left_Margin offset. Only people is moved down by Top_Margin,
        ' added to its designer position, and each later box is stacked 1 mm below the one above
        ' it.
        people.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(3)))
        street1.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(3)))
        Street2.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(3)))
        suburb.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(3)))
        StateB.Left = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(3)))
        people.Top += CommonFunction.MMToInches(Get_Decimal_Value(label_integer(4)))
        street1.Top = people.Top + people.Height + CommonFunction.MMToInches(1)
        Street2.Top = street1.Top + street1.Height + CommonFunction.MMToInches(1)
        suburb.Top = Street2.Top + Street2.Height + CommonFunction.MMToInches(1)
        StateB.Top = suburb.Top + suburb.Height + CommonFunction.MMToInches(1)
        ' The name line takes the n_ font settings (indices 18 to 21), while the four address
        ' lines share the plain font settings (indices 9 to 12).
        Setup_Report_font(people, label_string(2), label_integer(18), label_integer(19), label_integer(20), label_integer(21), 0, label_string(3))

        Setup_Report_font(street1, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        Setup_Report_font(Street2, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        Setup_Report_font(suburb, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        Setup_Report_font(StateB, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        ' The detail height is the label height plus the gap down, so each row of labels advances
        ' by both.
        Detail1.ColumnCount = label_integer(0)
        Detail1.ColumnSpacing = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(6)))
        Detail1.Height = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(1)) + Get_Decimal_Value(label_integer(5)))
        people.Width = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)))
        street1.Width = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)))
        Street2.Width = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)))
        suburb.Width = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)))
        StateB.Width = CommonFunction.MMToInches(Get_Decimal_Value(label_integer(2)))
        Dim results(2) As String
        Dim aliases(2) As String
        ' Report_DB receives these tables with the aliases C, D and E; FetchData later looks up
        ' people in the table aliased "C".
        results(0) = "Tbl_personal_details"
        aliases(0) = "C"
        results(1) = "Tbl_Address"
        aliases(1) = "D"
        results(2) = "Qry_suburb_load"
        aliases(2) = "E"

        Report_DB(results, aliases)

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' Clears every shared field so that values from the previous record cannot leak into this
        ' label when a retrieval leaves a field untouched.
        surname = ""
        primary_name = ""
        Primary_title = ""
        secondary_name = ""
        Secondary_title = ""
        children_name = ""
        out = ""
        streetA = ""
        streetB = ""
        suburbC = ""
        State_address = ""
        country = ""
        postcode = ""
        ' Keeps the report running on the blank-label path; Retrieve_Letter_Names receives eArgs
        ' and so can set EOF itself.
        eArgs.EOF = False

        ' Leading labels are left blank, for example to start on a part-used sheet. With pass2 =
        ' 3, the first three fetches raise label_pos to 3 and print nothing, and the fourth fetch
        ' reads the first record. The text boxes are still empty from ReportStart at that point.
        If pass2 > label_pos Then
            label_pos = label_pos + 1
            ignore_people = -1
            Exit Sub
        End If
        ignore_people = 0

        Report_Letter.Retrieve_Letter_Names(surname, primary_name, Primary_title, secondary_name, Secondary_title, children_name, pos, eArgs)
        Report_Letter.Retrieve_Letter_Address1(pos, streetA, streetB, suburbC, postcode, State_address, country)

        ' When spare1 is -1, initials and other surnames are handled here; when it is 0,
        ' Get_Name_Data applies the initials instead, so initials are cut only once.
        If label_integer(22) = -1 Then

            If label_integer(15) = -1 Then
                If Len(primary_name) > 0 Then primary_name = Left(primary_name, 1) + " "
                If Len(secondary_name) > 0 Then secondary_name = Left(secondary_name, 1) + " "
            End If
            extra_surname = 0 'assume that the surname will not be added to the primary or secondary names
            Dim temp_prim As Integer = 0
            Dim temp_sec As Integer = 0
            ' For each person in position 1 or 2 who has a row in table C and an other_surname,
            ' that surname is appended. The row's surname_hidden flag is checked only when
            ' Family_show_Hidden is unchecked. Position 1, or Format_Family_Mode 0, goes to the
            ' primary name; anything else goes to the secondary name. Len used as a condition is
            ' true for any non-empty string.
            For t1 As Integer = 0 To UBound(Report_Given_Position)
                If Report_Given_Position(t1) = 1 Or Report_Given_Position(t1) = 2 Then
                    Dim access1 As Object = DtsetMV0.Tables("C").Select("person_id=" & Report_person_id(t1))
                    If access1.length > 0 Then 'Make sure position is filled
                        If Report_Names.Access_Form_Sort.Family_show_Hidden.Checked = False Then
                            If Vrow(access1(0)("surname_hidden")) = False Then
                                Dim added_surname As String = Vrow(access1(0)("other_surname"))

                                If Len(added_surname) Then
                                    If Report_Given_Position(t1) = 1 Or Format_Family_Mode = 0 Then
                                        primary_name = primary_name + " " + added_surname
                                        temp_prim = -1
                                    Else
                                        secondary_name = secondary_name + " " + added_surname
                                        temp_sec = -1
                                    End If

                                End If
                            End If
                        Else
                            Dim added_surname As String = Vrow(access1(0)("other_surname"))

                            If Len(added_surname) Then
                                If Report_Given_Position(t1) = 1 Or Format_Family_Mode = 0 Then
                                    primary_name = primary_name + " " + added_surname
                                    temp_prim = -1
                                Else
                                    secondary_name = secondary_name + " " + added_surname
                                    temp_sec = -1
                                End If

                            End If
                        End If
                    End If
                End If
            Next
            ' Once any other surname has been placed, the family surname is added to each name
            ' that lacks one. For example, with primary John, secondary Mary, Jones for position
            ' 2, surname Smith and a non-zero Format_Family_Mode, the names become "John Smith"
            ' and "Mary Jones".
            If temp_prim = -1 Or temp_sec = -1 Then
                If temp_prim = 0 Then
                    If Len(primary_name) > 0 Then
                        primary_name = primary_name + " " + surname
                    End If
                End If
                If temp_sec = 0 Then
                    If Len(secondary_name) > 0 Then
                        secondary_name = secondary_name + " " + surname
                    End If
                End If
                extra_surname = -1 ' add in surname as no other known and user wanted to extra surname to be added
            End If
        End If
        ' Reached only for real records, never for blank labels.
        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub
    Sub load_in_Values()

        ' Reads the single layout row chosen by label_Tag_id. If no row is returned, the arrays
        ' keep zeros and Nothing.
        OpenGSV2("SELECT * FROM [Tbl_Label_data] Where [ID] =" & label_Tag_id & ";")

        If MaxrowsGSV2 > -1 Then
            label_integer(0) = ViewGSV2("Label_amount", 0)
            label_integer(1) = ViewGSV2("Height", 0)
            label_integer(2) = ViewGSV2("width", 0)
            label_integer(3) = ViewGSV2("Left_Margin", 0)
            label_integer(4) = ViewGSV2("Top_Margin", 0)
            label_integer(5) = ViewGSV2("Gap_down", 0)
            label_integer(6) = ViewGSV2("Gap_Across", 0)
            label_integer(7) = ViewGSV2("Page_Top", 0)
            label_integer(8) = ViewGSV2("Page_Left", 0)
            label_integer(9) = ViewGSV2("font_size", 0)
            label_integer(10) = ViewGSV2("bold", 0)
            label_integer(11) = ViewGSV2("Italic", 0)
            label_integer(12) = ViewGSV2("Underline", 0)
            label_integer(13) = ViewGSV2("first_person_name", 0)
            label_integer(14) = ViewGSV2("And_Family", 0)
            label_integer(15) = ViewGSV2("Initial_only", 0)
            label_integer(16) = ViewGSV2("Include_Address", 0)
            label_integer(17) = ViewGSV2("Include_title", 0)
            label_integer(18) = ViewGSV2("n_font_size", 0)
            label_integer(19) = ViewGSV2("n_bold", 0)
            label_integer(20) = ViewGSV2("n_Italic", 0)
            label_integer(21) = ViewGSV2("n_Underline", 0)

            ' spare1 selects where initials and extra surnames are handled, as described in
            ' FetchData.
            label_integer(22) = ViewGSV2("spare1", 0)
            label_string(0) = ViewGSV2("Font_Name", 0)
            label_string(1) = ViewGSV2("Colour_Name", 0)
            label_string(2) = ViewGSV2("n_Font_Name", 0)
            label_string(3) = ViewGSV2("n_Colour_Name", 0)
        End If
    End Sub
    ''' <summary>
    ''' Restacks the boxes directly under one another, without the 1 mm gaps used at setup. When
    ''' Street2 is empty, suburb and StateB move up into its place so the label shows no blank line.
    ''' </summary>
    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint
        If Len(Street2.Text) = 0 Then
            street1.Top = people.Top + people.Height
            suburb.Top = street1.Top + street1.Height
            StateB.Top = suburb.Top + suburb.Height
            Exit Sub
        End If
        street1.Top = people.Top + people.Height
        Street2.Top = street1.Top + street1.Height
        suburb.Top = Street2.Top + Street2.Height
        StateB.Top = suburb.Top + suburb.Height
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        ' For blank labels the boxes keep their current text, which is empty for the leading
        ' labels.
        If ignore_people = -1 Then Exit Sub
        people.Text = ""
        street1.Text = ""
        Street2.Text = ""
        suburb.Text = ""
        StateB.Text = ""
        Get_Name_Data(out)
        people.Text = out
        ' Address lines are written only when Include_Address is -1.
        If label_integer(16) = -1 Then
            ' With address_format 0, the suburb and postcode share one line. The state either goes
            ' on its own line or, when Mailing_Label_State_Only is non-zero, sits between suburb
            ' and postcode. Any other format puts the suburb alone, with the state and postcode on
            ' the last line.
            If address_format = 0 Then
                street1.Text = streetA
                Street2.Text = streetB
                If Mailing_Label_State_Only = 0 Then
                    suburb.Text = suburbC + " " + postcode
                    StateB.Text = State_address
                Else
                    If Len(State_address) > 0 Then
                        suburb.Text = suburbC + " " + State_address + " " + postcode
                    Else
                        suburb.Text = suburbC + " " + postcode
                    End If
                    StateB.Text = ""
                End If
            Else
                street1.Text = streetA
                Street2.Text = streetB
                suburb.Text = suburbC
                StateB.Text = State_address + " " + postcode
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the name line from the shared fields and rewrites some of them along the way: titles
    ''' gain a trailing space and names may be cut to initials. The ByRef out parameter hides the
    ''' field of the same name, although the caller passes that field.
    ''' </summary>
    Public Sub Get_Name_Data(ByRef out As String)


        If Primary_title = Nothing Then Primary_title = ""
        If Secondary_title = Nothing Then Secondary_title = ""
        If primary_name = Nothing Then primary_name = ""
        If secondary_name = Nothing Then secondary_name = ""
        If Len(Primary_title) > 0 Then
            Primary_title = Primary_title + " "
        End If
        If Len(Secondary_title) > 0 Then
            Secondary_title = Secondary_title + " "
        End If
        If label_integer(22) = 0 Then
            If label_integer(15) = -1 Then
                If Len(primary_name) > 0 Then primary_name = Left(primary_name, 1) + " "
                If Len(secondary_name) > 0 Then secondary_name = Left(secondary_name, 1) + " "
            End If
        End If
        ' Include_title 0 drops both titles before any joining.
        If label_integer(17) = 0 Then
            Primary_title = ""
            Secondary_title = ""
        End If
        ' With first_person_name -1 and at least one title, a present primary name clears the
        ' secondary name. Both titles then join with & ahead of the single primary name, so the
        ' couple share one given name.
        If label_integer(13) = -1 Then

            If Len(Primary_title) > 0 Or Len(Secondary_title) > 0 Then

                If Len(primary_name) > 0 Then secondary_name = ""

                If Len(Primary_title) > 0 And Len(Secondary_title) > 0 And Len(primary_name) > 0 Then
                    out = Primary_title + " & " + Secondary_title + primary_name
                Else
                    If Len(primary_name) > 0 Then
                        out = Primary_title + primary_name
                    Else
                        out = Secondary_title + secondary_name
                    End If
                End If
            Else
                If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                    out = Primary_title + primary_name + " & " + Secondary_title + secondary_name
                Else
                    If Len(primary_name) > 0 Then
                        out = Primary_title + primary_name
                    Else
                        If Len(secondary_name) > 0 Then
                            out = Secondary_title + secondary_name
                        End If
                    End If
                End If
            End If

        Else
            ' When only one name is present, that name is shown with its own title.
            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                out = Primary_title + primary_name + " & " + Secondary_title + secondary_name
            Else
                If Len(primary_name) > 0 Then
                    out = Primary_title + primary_name
                End If
                If Len(secondary_name) > 0 Then
                    out = Secondary_title + secondary_name
                End If
            End If

        End If


        ' Fallback for when no branch above set out; if both names are empty, out stays empty and
        ' only the surname follows.
        If Len(out) = 0 Then
            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                out = Primary_title + primary_name + " & " + Secondary_title + " " + secondary_name
            Else
                If Len(primary_name) > 0 Then
                    out = Primary_title + primary_name
                End If
                If Len(secondary_name) > 0 Then
                    out = Secondary_title + secondary_name
                End If
            End If
        End If

        ' Skipped when FetchData already wrote surnames into the names.
        If extra_surname = 0 Then out += " " + surname

        ' " & Family" is added only when And_Family is -1 and a children name was retrieved.
        If label_integer(14) = -1 Then
            If Len(children_name) > 0 Then
                out = out & " & Family"
            End If
        End If


    End Sub
End Class
