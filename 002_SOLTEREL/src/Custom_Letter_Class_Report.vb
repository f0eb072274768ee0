' Builds one mail-merged letter for each qualifying row of Master_Table from an RTF template file.
' ReportStart sizes the page and the Letter_object rich-text box from millimetre settings, fills
' the placeholder list ob and prepares the data tables. FetchData moves the shared row cursor pos
' past rows that fail the tagging filter or the skip flags, fills the class fields through
' Find_Address_Details and reloads the template. Detail1_Format then rewrites the box's RTF, first
' resolving "[R]"-bounded optional segments and then replacing each placeholder token. The class
' fields carry one record's values from FetchData to the Format event that follows it.
Option Strict Off
Option Explicit On

Imports Custom_Report
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Partial Public Class Custom_Letter_Class_Report


	''' <summary>
	''' Path of the template file, set in ReportStart; FetchData reloads the letter from it before
	''' each record.
	''' </summary>
	Dim Letter_file As String
	''' <summary>
	''' Only read here; while it is 0 the template is reloaded for each record, which brings back
	''' the placeholders the previous record's substitution replaced.
	''' </summary>
	Dim op As Integer

    ''' <summary>
    ''' Nineteen placeholder tokens, indexes 0 to 18. Detail1_Format picks the value for a token by
    ''' its index in both Select Case blocks, so the order here must match those cases.
    ''' </summary>
    Dim ob(18) As String
    ''' <summary>
    ''' Row cursor into Master_Table shared by FetchData and Find_Address_Details; -1 means before
    ''' the first row, and it is set back to -1 once the rows run out.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Comma-separated skip flags, split once when the report object is built; FetchData reads
    ''' entries 0 to 6, so the setting needs at least seven entries or the read raises an error that
    ''' its Catch reports.
    ''' </summary>
    Dim Dont_print_array() As String = Split(Custom_Letter_Dont_print, ",")


	''' <summary>
	''' Per-record values: FetchData clears them, and FetchData and Find_Address_Details fill them.
	''' Detail1_Format reads them, and out is its scratch string.
	''' </summary>
	Dim surname As String = ""
	Dim primary_name As String = ""
	Dim Primary_title As String = ""
	Dim secondary_name As String = ""
	Dim Secondary_title As String = ""
	Dim children_name As String = ""
	Dim out As String = ""
	Dim street1 As String = ""
	Dim street2 As String = ""
	Dim suburb As String = ""
    Dim State_address As String = ""
    Dim country As String = ""
	Dim postcode As String = ""


	Private Sub Custom_Leter_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
		Try
			Dim ee As Integer
			' Width and height are in millimetres. Each matching pair sets a standard paper kind
			' and marks ee, for example 210 by 294 gives A4.
			If Custom_Letter_width = 420 And Custom_Letter_Height = 294 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A3 : ee = -1
			If Custom_Letter_width = 210 And Custom_Letter_Height = 294 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4 : ee = -1
			If Custom_Letter_width = 148 And Custom_Letter_Height = 207 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A5 : ee = -1
			If Custom_Letter_width = 216 And Custom_Letter_Height = 277 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Letter : ee = -1
			If Custom_Letter_width = 216 And Custom_Letter_Height = 353 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Legal : ee = -1
			If Custom_Letter_width = 220 And Custom_Letter_Height = 107 Then Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.DLEnvelope : ee = -1
			' ee is still 0 only when no size matched, and then the paper kind becomes Custom.
			If ee = 0 Then Me.Document.Printer.PrinterName = "" : Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom

            ' Millimetres become centimetres and then inches, and the height gains 0.3 cm. For
            ' example 294 mm gives 29.4 + 0.3 = 29.7 cm, about 11.69 in.
            Me.PageSettings.PaperHeight = CentimetersToInches(Custom_Letter_Height / 10) + CentimetersToInches(0.3)
            Me.PageSettings.PaperWidth = CentimetersToInches(Custom_Letter_width / 10)


            Me.PageSettings.Margins.Left = CentimetersToInches(Custom_Letter_Margin_Left / 10)
            Me.PageSettings.Margins.Right = CentimetersToInches(Custom_Letter_Margin_Right / 10)
            Me.PageSettings.Margins.Top = CentimetersToInches(Custom_Letter_Margin_top / 10)
            Me.PageSettings.Margins.Bottom = CentimetersToInches(Custom_Letter_Margin_Bottom / 10)
            ' The text box fills the area inside the margins. For example a 210 mm page with 20 mm
            ' side margins gives 21 - 2 - 2 = 17 cm, about 6.69 in.
            Letter_object.Width = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)

            Letter_object.Height = CentimetersToInches((Custom_Letter_Height) / 10) - CentimetersToInches(Custom_Letter_Margin_top / 10) - CentimetersToInches(Custom_Letter_Margin_Bottom / 10)

            Me.PrintWidth = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)

            ob(0) = "[Surname]"
            ob(1) = "[Primary_Adult_Name]"
            ob(2) = "[Secondary_Adult_Name]"
            ob(3) = "[Primary_&_Secondary_Adult_Name]"
            ob(4) = "[Primary_&_Secondary_Adult_Name_&_Surname]"
            ob(5) = "[Titles_&_Primary_&_Secondary_Adult_Name_&_Surname]"
            ob(6) = "[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]"
            ob(7) = "[Primary_Adult_Title]"
            ob(8) = "[Secondary_Adult_Title]"
            ob(9) = "[Childrens_Names]"
            ob(10) = "[____Street_Address____]"
            ob(11) = "[____Street_line_2_____]"
            ob(12) = "[____Suburb____]"
            ob(13) = "[PostCode]"
            ob(14) = "[State]"
            ob(15) = "[Country]"
            ob(16) = "[&_Family]"
            ob(17) = "[Computer_Date]"
            ob(18) = "[Town/City]"

            Letter_file = local_setting_path + "Temp_letter.CsL"

            ' The switches are set before Setup_Class_Report_Data_Tables runs so that it sees
            ' them. Mode 1 and mode 2 each set one extra switch.
            If Class_Room_Label_Mode = 1 Then Table_Switch(1) = -1
            If Class_Room_Label_Mode = 2 Then Table_Switch(8) = -1
            Table_Switch(2) = -1
            Table_Switch(3) = -1
            Table_Switch(4) = -1

            A_Tables_To_Run.Setup_Class_Report_Data_Tables()

        Catch ex As Exception
            Dim err_message As String = ""
            err("Setting up Custom letter", ex, err_message, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Called once per record. It sets eArgs.EOF True only when the rows run out, and otherwise
    ''' leaves pos on the row whose values the next Detail1_Format uses.
    ''' </summary>
    Private Sub Custom_Leter_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim err_message As String
        Try
' Jump target for a skipped record: the fields are cleared again and the scan goes on from the row
' after pos.
L_1:
            surname = ""
            primary_name = ""
            Primary_title = ""
            secondary_name = ""
            Secondary_title = ""
            children_name = ""
            out = ""
            street1 = ""
            street2 = ""
            suburb = ""
            State_address = ""
            country = ""
            postcode = ""

            eArgs.EOF = False


            ' Advances pos until a row passes the tagging filter for the current label mode. Any
            ' mode other than 1, 2 or 3 accepts the next row as it is.
            Do
10:
                pos = pos + 1
                ' Past the last row, EOF ends the report and pos is reset so that a later run
                ' starts again at row 0.
                If pos > Master_Table.Rows.Count - 1 Then eArgs.EOF = True : pos = -1 : Exit Sub
                eArgs.EOF = False

                Select Case Class_Room_Label_Mode
                    Case 1
                        If B_Class_Reports_Common.Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Student_Id"))) Then Exit Do
                    Case 2
                        If B_Class_Reports_Common.Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("adult_Id"))) Then Exit Do
                    Case 3
                        If B_Class_Reports_Common.Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos)("Teacher_Id"))) Then Exit Do
                    Case Else
                        Exit Do
                End Select
            Loop

            ' Must run after the loop, because it reads the row at pos for address and title
            ' values.
            Find_Address_Details()

            ' CStr raises an error on a DBNull value, and the Catch below reports it.
            surname = CStr(Master_Table.Rows(pos)("Surname"))
            primary_name = CStr(Master_Table.Rows(pos)("Name"))

            ' A flag of "1" at index n drops records whose matching field is empty. Index 2 drops
            ' a record only when both names are empty, and index 6 checks the first street line.
            If Dont_print_array(0) = "1" Then
                If Len(primary_name) = 0 Then GoTo L_1
            End If
            If Dont_print_array(1) = "1" Then
                If Len(secondary_name) = 0 Then GoTo L_1
            End If
            If Dont_print_array(2) = "1" Then
                If Len(primary_name) = 0 And Len(secondary_name) = 0 Then GoTo L_1
            End If
            If Dont_print_array(3) = "1" Then
                If Len(Primary_title) = 0 Then GoTo L_1
            End If
            If Dont_print_array(4) = "1" Then
                If Len(Secondary_title) = 0 Then GoTo L_1
            End If
            If Dont_print_array(5) = "1" Then
                If Len(children_name) = 0 Then GoTo L_1
            End If
            If Dont_print_array(6) = "1" Then
                If Len(street1) = 0 Then GoTo L_1
            End If

            ' Reloading the RTF for each record replaces the previous record's substituted text.
            ' If the file is missing, the box keeps its current contents and NewPage is not set.
            If System.IO.File.Exists(Letter_file) Then
                If op = 0 Then
                    Using fs As New System.IO.FileStream(Letter_file, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        Letter_object.Load(fs, GrapeCity.ActiveReports.SectionReportModel.RichTextType.Rtf)
                    End Using
                End If
                ' Puts a page break after each detail section, so each letter starts on its own
                ' page.
                Detail1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            End If
        Catch ex As Exception
            err_message = ""
            err("Custom Letter FetchData", ex, err_message, 0)
        End Try

    End Sub
	''' <summary>
	''' Deletes a whole "[R]...[R]" segment, markers included, starting the search at ee - 1.
	''' Detail1_Format passes the position just after the marker it found, so ee - 1 lands on that
	''' marker.
	''' </summary>
	Sub remove_line(ByVal ee As Integer)
		On Error Resume Next
		Dim rr, ff, sel_start As Integer
		Dim txt As String
		' InStr positions are 1-based and SelectionStart is 0-based, hence rr - 1. For example, in
		' the text "ab[R]X[R]c" rr is 3 and ff is 7, so the selection starts at 2 with length 7 -
		' 3 + 3 = 7 and takes "[R]X[R]".
		rr = InStr(ee - 1, UCase(Letter_object.Text), "[R]")
		If rr > 0 Then
			ff = InStr(rr + 1, UCase(Letter_object.Text), "[R]")
			If ff > 0 Then
				Letter_object.SelectionStart = rr - 1
                Letter_object.SelectionLength = ff - rr + 3
				txt = Letter_object.SelectedText
				' The selected plain text is replaced within the RTF markup, so this works only
				' where that text appears unbroken in the RTF, and it removes every copy of it.
				Letter_object.RTF = Letter_object.RTF.Replace(txt, "")
            End If
        End If
	End Sub

	''' <summary>
	''' Keeps a "[R]...[R]" segment but drops its two markers. The selection is found the same way
	''' as in remove_line.
	''' </summary>
	Sub remove_break(ByVal ee As Integer)
		On Error Resume Next
		Dim rr, ff, sel_start As Integer
        Dim Line_txt As String

        rr = InStr(ee - 1, UCase(Letter_object.Text), "[R]")
		If rr > 0 Then
			ff = InStr(rr + 1, UCase(Letter_object.Text), "[R]")
			If ff > 0 Then
				Letter_object.SelectionStart = rr - 1
                Letter_object.SelectionLength = ff - rr + 3
                Line_txt = Letter_object.SelectedText
                Dim txt As String = Line_txt
                ' Cutting three characters from each end removes the markers, so "[R]X[R]" becomes
                ' "X".
                txt = Left(txt, (Len(txt) - 3))
                txt = Right(txt, (Len(txt) - 3))
                Letter_object.RTF = Letter_object.RTF.Replace(Line_txt, txt)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs once per detail section, after FetchData has filled the fields and reloaded the
    ''' template.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
		'Remove []'s and replace them with the contents of the fields
		'Add [R] to the reg expression field and add code to remove it or the line depending on where it is.


		Dim pos As Integer = 1
		Dim v_pos, max_v_pos, max_val_no As Integer
		Dim min_pos As Integer
		Dim data As String
		Dim ff As Integer
		Dim ts As String

		Dim ee As Integer

		test_for_nothing()

		' The trailing space lets a title sit straight before a name: "Mr " and "John" give "Mr
		' John".
		If Len(Primary_title) > 0 Then Primary_title = Primary_title & " "
		If Len(Secondary_title) > 0 Then Secondary_title = Secondary_title & " "

		' First pass over "[R]" optional segments. While a marker is found, ff is set back
		' afterwards so the same step repeats. When none is found, pos returns to 1 and ff moves
		' on.
		For ff = 0 To UBound(ob)

			v_pos = -33
			min_pos = InStr(pos, UCase(Letter_object.Text), "[R]")
			' pos is the position just after the "[R]" marker. It is both the start of the
			' placeholder search and the argument that remove_line and remove_break turn back into
			' the marker's position.
			pos = min_pos + 1
			If min_pos > 0 Then
				v_pos = ff - 1

				' Finds the placeholder that starts earliest after the marker, whether or not it
				' lies before the closing marker. Only matches before character 32000 count.
				max_v_pos = 32000
				For xx = 0 To UBound(ob)
					ee = InStr(pos, UCase(Letter_object.Text), UCase(ob(xx)))
					If ee > 0 And ee < max_v_pos Then
						max_v_pos = ee
						ff = xx
					End If
				Next xx

				' The match is case-insensitive because both sides are upper-cased.
				ee = InStr(pos, UCase(Letter_object.Text), UCase(ob(ff)))
				If ee > 0 Then

					data = ""
					out = ""
					Select Case ff
						Case 0 : data = surname
						Case 1 : data = primary_name
						Case 2 : data = secondary_name
						' Joined names use both names when both are present, and otherwise the one
						' that is present. For example, Mr, John, Mrs, Mary and Smith give "Mr J &
						' Mrs M Smith" under case 6.
						Case 3 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
								out = primary_name & " & " & secondary_name
							Else
								If Len(primary_name) > 0 Then out = primary_name
								If Len(secondary_name) > 0 Then out = secondary_name
								End If
							data = out
						Case 4 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
								out = primary_name & " & " & secondary_name & " " & surname
							Else
								If Len(primary_name) > 0 Then out = primary_name & " " & surname
								If Len(secondary_name) > 0 Then out = secondary_name & " " & surname
								End If
							data = out
						Case 5 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
								out = Primary_title & primary_name & " & " & Secondary_title & secondary_name & " " & surname
							Else
								If Len(primary_name) > 0 Then out = Primary_title & primary_name & " " & surname
								If Len(secondary_name) > 0 Then out = Secondary_title & secondary_name & " " & surname
								End If
							data = out
						Case 6 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
								out = Primary_title & Left(primary_name, 1) & " & " & Secondary_title & Left(secondary_name, 1) & " " & surname
							Else
								If Len(primary_name) > 0 Then out = Primary_title & Left(primary_name, 1) & " " & surname
								If Len(secondary_name) > 0 Then out = Secondary_title & Left(secondary_name, 1) & " " & surname
								End If
							data = out
						Case 7 : data = Primary_title
						Case 8 : data = Secondary_title
						Case 9 : data = children_name
						Case 10 : data = street1
						Case 11 : data = street2
						Case 12 : data = suburb
						Case 13 : data = postcode
						Case 14 : data = State_address
						Case 15 : data = country
						Case 16 : If Len(children_name) > 0 Then out = "& Family" Else out = ""
							data = out
						Case 17 : data = Common_Dates.Todays_Date()
						' Index 18, Town/City, takes the same value as State.
						Case 18 : data = State_address
					End Select
					' An empty value removes the whole optional segment, for example
					' "[R][Childrens_Names][R]" when there are no children. Otherwise only the
					' markers go, and the second pass fills in the token.
					If min_pos > 0 Then
						If Len(Trim(data)) = 0 Then remove_line(pos)
						If Len(Trim(data)) > 0 Then remove_break(pos)
					End If

					' Inside this branch v_pos is always ff - 1 from the start of this step, so
					' after Next the loop repeats the step that found this marker.
					If v_pos > -10 Then ff = v_pos Else ff = ff - 1
				End If
			End If
		Next ff

		' Second pass replaces each token still present. Detection ignores case, but
		' String.Replace on the RTF needs the exact case shown, and it replaces every occurrence.
		For xx = 0 To UBound(ob)
			ee = InStr(UCase(Letter_object.Text), UCase(ob(xx)))
			If ee > 0 Then
				out = ""
				Select Case xx
					Case 0 : Letter_object.RTF = Letter_object.RTF.Replace("[Surname]", surname)
					Case 1 : Letter_object.RTF = Letter_object.RTF.Replace("[Primary_Adult_Name]", primary_name)
					Case 2 : Letter_object.RTF = Letter_object.RTF.Replace("[Secondary_Adult_Name]", secondary_name)
					Case 3 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
							out = primary_name & " & " & secondary_name
						Else
							If Len(primary_name) > 0 Then out = primary_name
							If Len(secondary_name) > 0 Then out = secondary_name
							End If
						Letter_object.RTF = Letter_object.RTF.Replace("[Primary_&_Secondary_Adult_Name]", out)
					Case 4 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
							out = primary_name & " & " & secondary_name & " " & surname
						Else
							If Len(primary_name) > 0 Then out = primary_name & " " & surname
							If Len(secondary_name) > 0 Then out = secondary_name & " " & surname
							End If
						Letter_object.RTF = Letter_object.RTF.Replace("[Primary_&_Secondary_Adult_Name_&_Surname]", out)
					Case 5 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
							out = Primary_title & primary_name & " & " & Secondary_title & secondary_name & " " & surname
						Else
							If Len(primary_name) > 0 Then out = Primary_title & primary_name & " " & surname
							If Len(secondary_name) > 0 Then out = Secondary_title & secondary_name & " " & surname
							End If
						Letter_object.RTF = Letter_object.RTF.Replace("[Titles_&_Primary_&_Secondary_Adult_Name_&_Surname]", out)
					Case 6 : If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
							out = Primary_title & Left(primary_name, 1) & " & " & Secondary_title & Left(secondary_name, 1) & " " & surname
						Else
							If Len(primary_name) > 0 Then out = Primary_title & Left(primary_name, 1) & " " & surname
							If Len(secondary_name) > 0 Then out = Secondary_title & Left(secondary_name, 1) & " " & surname
							End If
						Letter_object.RTF = Letter_object.RTF.Replace("[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]", out)
					Case 7 : Letter_object.RTF = Letter_object.RTF.Replace("[Primary_Adult_Title]", Primary_title)
					Case 8 : Letter_object.RTF = Letter_object.RTF.Replace("[Secondary_Adult_Title]", Secondary_title)
					Case 9 : Letter_object.RTF = Letter_object.RTF.Replace("[Childrens_Names]", children_name)
					Case 10 : Letter_object.RTF = Letter_object.RTF.Replace("[____Street_Address____]", street1)
					Case 11 : Letter_object.RTF = Letter_object.RTF.Replace("[____Street_line_2_____]", street2)
					Case 12 : Letter_object.RTF = Letter_object.RTF.Replace("[____Suburb____]", suburb)
					Case 13 : Letter_object.RTF = Letter_object.RTF.Replace("[PostCode]", postcode)
					Case 14 : Letter_object.RTF = Letter_object.RTF.Replace("[State]", State_address)
					Case 15 : Letter_object.RTF = Letter_object.RTF.Replace("[Country]", country)
					Case 16 : If Len(children_name) > 0 Then out = "& Family" Else out = ""
						Letter_object.RTF = Letter_object.RTF.Replace("[&_Family]", out)
					Case 17 : Dim dd$ = Common_Dates.Todays_Date()
						Letter_object.RTF = Letter_object.RTF.Replace("[Computer_Date]", dd$)
					Case 18 : Letter_object.RTF = Letter_object.RTF.Replace("[Town/City]", State_address)
				End Select
			End If
		Next xx

	End Sub

	''' <summary>
	''' Comparing a String to Nothing is also True for "", so each field leaves here as a non-null
	''' string; Detail1_Format relies on this for Len and concatenation.
	''' </summary>
	Sub test_for_nothing()
		If surname = Nothing Then surname = ""
		If primary_name = Nothing Then primary_name = ""
		If secondary_name = Nothing Then secondary_name = ""
		If Primary_title = Nothing Then Primary_title = ""
		If Secondary_title = Nothing Then Secondary_title = ""
		If children_name = Nothing Then children_name = ""
		If street1 = Nothing Then street1 = ""
		If street2 = Nothing Then street2 = ""
		If suburb = Nothing Then suburb = ""
        If postcode = Nothing Then postcode = ""
        If State_address = Nothing Then State_address = ""
        If country = Nothing Then country = ""

    End Sub

    ''' <summary>
    ''' Fills the address fields and Primary_title for the row at pos. The row's Mode column decides
    ''' the source in label modes 1 and 2, and the other modes always use mode 1.
    ''' </summary>
    Sub Find_Address_Details()

        Dim tt As Object
        Dim Surname_num As Integer = Val(Master_Table.Rows(pos)("Surname_Id"))
        Dim mode As Integer
        If Class_Room_Label_Mode = 1 Or Class_Room_Label_Mode = 2 Then mode = Master_Table.Rows(pos)("Mode") Else mode = 1

        If mode = 1 Then

            ' Mode 1 reads the family row from table D by surname id. The postal address is used
            ' when its street is set, and the residential one otherwise.
            tt = DtsetMV0.Tables("D").Select("Surname_id=" & Str$(Surname_num) & "")
            If tt.length > 0 Then
                If Len(Trim(Vrow(tt(0)("Post_street")))) = 0 Then
                    street1 = Trim(Vrow(tt(0)("Res_street")))
                    street2 = Trim(Vrow(tt(0)("Res_street2")))
                    State_address = Trim(Vrow(tt(0)("Res_state")))
                    country = Trim(Vrow(tt(0)("Res_country")))
                    ' Suburb and postcode come from table E; Type 1 goes with the residential
                    ' address and Type 2 with the postal one.
                    tt = DtsetMV0.Tables("E").Select("Surname_id=" & Str$(Surname_num) & " AND Type = 1")
                    If tt.length > 0 Then
                        suburb = Trim(Vrow(tt(0)("suburb")))
                        postcode = Trim(Vrow(tt(0)("postcode_var")))
                    End If
                Else
                    street1 = Trim(Vrow(tt(0)("Post_street")))
                    street2 = Trim(Vrow(tt(0)("Post_street2")))
                    State_address = Trim(Vrow(tt(0)("Post_state")))
                    country = Trim(Vrow(tt(0)("Post_country")))
                    tt = DtsetMV0.Tables("E").Select("Surname_id=" & Str$(Surname_num) & " AND Type = 2")
                    If tt.length > 0 Then
                        suburb = Trim(Vrow(tt(0)("suburb")))
                        postcode = Trim(Vrow(tt(0)("postcode_var")))
                    End If
                End If
            End If
            Dim Person_num As Integer = Val(Master_Table.Rows(pos)("Person_Id"))
            ' The title comes from table C by person id, whichever address was chosen.
            tt = DtsetMV0.Tables("C").Select("person_id=" & Str$(Person_num) & "")
            If tt.length > 0 Then
                Primary_title = Vrow(tt(0)("Title"))
            End If

        Else
            ' Other modes read a single row by student id from table B or by adult id from table
            ' I. These values are not trimmed, and any other label mode leaves the fields empty.
            Select Case Class_Room_Label_Mode
                Case 1

                    Dim Student_num As Integer = Val(Master_Table.Rows(pos)("Student_Id"))
                    tt = DtsetMV0.Tables("B").Select("student_id=" & Str$(Student_num) & "")
                    If tt.length > 0 Then
                        street1 = Vrow(tt(0)("Street"))
                        suburb = Vrow(tt(0)("Suburb"))
                        postcode = Vrow(tt(0)("Post"))
                        Primary_title = Vrow(tt(0)("Title"))
                    End If

                Case 2
                    Dim Adult_num As Integer = Val(Master_Table.Rows(pos)("Adult_Id"))
                    tt = DtsetMV0.Tables("I").Select("adult_id=" & Str$(Adult_num) & "")
                    If tt.length > 0 Then
                        street1 = Vrow(tt(0)("Street"))
                        suburb = Vrow(tt(0)("Suburb"))
                        postcode = Vrow(tt(0)("Post"))
                        Primary_title = Vrow(tt(0)("Title"))
                    End If
            End Select
        End If

    End Sub

End Class
