''' <summary>
''' Builds one mail-merge letter per selected registry record by filling a rich-text template with
''' each recipient's name and address. ReportStart sets the page size and margins, fills the
''' placeholder table `ob`, requests the suburb list and opens a commitment, marriage or funeral
''' query, chosen by Registry_Custom_Letter. Each FetchData call moves the shared row cursor `pos`,
''' copies one recipient into the class-level fields, skips rows that are outside the selection or
''' fail the Dont_print filters, and reloads the template into Letter_object. Detail1_Format then
''' reads those same fields to resolve [R]…[R] optional blocks and replace the remaining
''' placeholders. For marriage rows, `marriage_pos` carries the groom/bride turn from one FetchData
''' call to the next.
''' </summary>
Public Class Custom_Letter_Registry_Report
    ''' <summary>
    ''' Comma-separated flags; FetchData reads positions 0 to 6, so the setting needs at least seven
    ''' entries, and a "1" at a position skips any record whose matching field is empty.
    ''' </summary>
    Dim Dont_print_array() As String = Split(Custom_Letter_Dont_print, ",")
    Dim surname As String = ""
    Dim primary_name As String = ""
    Dim Primary_title As String = ""
    ''' <summary>
    ''' In the three record cases FetchData fills only surname, given name, title and address
    ''' fields, so the secondary and children values stay as cleared at the start of each record.
    ''' </summary>
    Dim secondary_name As String = ""
    Dim Secondary_title As String = ""
    Dim children_name As String = ""
    ''' <summary>
    ''' Scratch buffer for the combined-name placeholders built in Detail1_Format; it is cleared
    ''' before each use.
    ''' </summary>
    Dim out As String = ""
    ''' <summary>
    ''' Street lines are not cleared with the other fields at the top of FetchData, but every record
    ''' case assigns both of them.
    ''' </summary>
    Dim street1 As String = ""
    Dim street2 As String = ""
    Dim suburb As String = ""
    Dim State_address As String = ""
    Dim country As String = ""
    Dim postcode As String = ""
    ''' <summary>
    ''' `marriage_pos` alternates 0 (groom next) and 1 (bride next) so one marriage row yields two
    ''' letters; `extra_surname` holds the saved loop counter while Detail1_Format's first pass
    ''' borrows `pos`.
    ''' </summary>
    Dim marriage_pos, extra_surname As Integer
    Dim Letter_file As String
    ''' <summary>
    ''' While this is zero, FetchData reloads the template from disk for every record.
    ''' </summary>
    Dim op As Integer
    ''' <summary>
    ''' Runs once before any data is fetched: it sizes the page and the letter control, sets up the
    ''' placeholder table and opens the row set that FetchData walks.
    ''' </summary>
    Private Sub Custom_Leter_Report_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Try

            ' Starts at 0 and becomes -1 when the configured size matches a standard paper kind,
            ' so the custom-paper branch below runs only when nothing matched.
            Dim Paper_Found As Integer

            ' Sizes are in millimetres, because every conversion below divides them by 10 to get
            ' centimetres; for example, 210 × 294 selects A4.
            If Custom_Letter_width = 420 And Custom_Letter_Height = 294 Then '1. Paper sizes 

                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A3
                Paper_Found = -1
            End If


            If Custom_Letter_width = 210 And Custom_Letter_Height = 294 Then
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
                Paper_Found = -1
            End If

            If Custom_Letter_width = 148 And Custom_Letter_Height = 207 Then
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A5
                Paper_Found = -1
            End If

            If Custom_Letter_width = 216 And Custom_Letter_Height = 277 Then
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Letter
                Paper_Found = -1
            End If

            If Custom_Letter_width = 216 And Custom_Letter_Height = 353 Then
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Legal
                Paper_Found = -1
            End If

            If Custom_Letter_width = 220 And Custom_Letter_Height = 107 Then
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.DLEnvelope
                Paper_Found = -1
            End If

            ' An unmatched size is sent as a custom paper kind, and the printer name is cleared.
            If Paper_Found = 0 Then
                Document.Printer.PrinterName = "" 'use any printer 
                Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.Custom
            End If

            ' Height gets an extra 0.3 cm; for example, a 294 mm setting becomes 29.4 + 0.3 = 29.7
            ' cm before conversion, while width is used as given.
            Me.PageSettings.PaperHeight = CentimetersToInches(Custom_Letter_Height / 10) + CentimetersToInches(0.3)
            Me.PageSettings.PaperWidth = CentimetersToInches(Custom_Letter_width / 10)

            Me.PageSettings.Margins.Left = CentimetersToInches(Custom_Letter_Margin_Left / 10)
            Me.PageSettings.Margins.Right = CentimetersToInches(Custom_Letter_Margin_Right / 10)
            Me.PageSettings.Margins.Top = CentimetersToInches(Custom_Letter_Margin_top / 10)
            Me.PageSettings.Margins.Bottom = CentimetersToInches(Custom_Letter_Margin_Bottom / 10)

            ' The letter control fills the space inside the margins; for example, a 210 mm width
            ' with 20 mm margins on each side leaves 21 − 2 − 2 = 17 cm.
            Letter_object.Width = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)
            Letter_object.Height = CentimetersToInches(Custom_Letter_Height / 10) - CentimetersToInches(Custom_Letter_Margin_top / 10) - CentimetersToInches(Custom_Letter_Margin_Bottom / 10)

            ' Print width uses the same inner width, so the detail section matches the letter
            ' control.
            Me.PrintWidth = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)

            ' The index of each token is the case number used by both passes of Detail1_Format, so
            ' adding or moving a token needs the same change in both Select Case blocks and in the
            ' size of `ob`.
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

            ' Template file that FetchData loads into Letter_object for each record; if it is
            ' absent, no template is loaded and no page break is set.
            Letter_file = local_setting_path & "Temp_letter.CsL"


            ' The suburb query is requested under the name "E", the same table name FetchData
            ' searches to turn a Suburb_id into a suburb name.
            Dim Ta1(0) As String
            Dim ta2(0) As String
            Ta1(0) = "Qry_suburb_list"
            ta2(0) = "E"
            Report_DB(Ta1, ta2)

            ' 1 = commitments, 2 = marriages, 3 = funerals; PassH is spliced between the table
            ' name and ORDER BY. Any other value opens no query.
            Select Case Registry_Custom_Letter

                Case 1

                    OpenSV("SELECT * FROM Tbl_Registry_Commitment_Table " & PassH & " Order By Surname,Given;")

                Case 2

                    OpenSV("SELECT * FROM Tbl_Registry_Marriage_Table " & PassH & " Order By Groom_Surname,Groom_Given")

                Case 3

                    OpenSV("SELECT * FROM Tbl_Registry_funeral_Table " & PassH & " Order By Surname,Given")

            End Select

        Catch ex As Exception
            ' Any failure during setup is passed to err with this context text, and the report
            ' continues.
            err("Setting up Custom letter", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Row cursor shared across FetchData calls; it starts at -1 so the first increment reads row
    ''' 0.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Nineteen placeholder tokens, indexes 0 to 18, filled in ReportStart.
    ''' </summary>
    Dim ob(18) As String

    ''' <summary>
    ''' Each call must leave exactly one recipient in the fields or set EOF; the outer loop repeats
    ''' until a row passes the selection and the Dont_print filters.
    ''' </summary>
    Private Sub Custom_Leter_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim rec_id As Integer
        Dim Suburb_id As Integer
        Dim Rel_row As Object
        Dim Rel As Integer
        Dim i As Integer

        Try

            ' Each pass of the outer loop starts a fresh candidate record, so values from a
            ' rejected row are cleared before the next row is read.
            Do
                surname = ""
                primary_name = ""
                Primary_title = ""
                secondary_name = ""
                Secondary_title = ""
                children_name = ""
                out = ""
                suburb = ""
                State_address = ""
                country = ""
                postcode = ""
                eArgs.EOF = False

                ' Inner loop advances through rows until one is in the selection list, or takes
                ' the first row read when pass4 is not -1.
                Do
10:
                    ' With pass5 equal to 2 and a groom just read, the cursor stays on the same
                    ' row, so the next read takes the bride from that marriage row.
                    If pass5 = 2 And marriage_pos = 1 Then
                    Else
                        pos = pos + 1

                        ' Past the last row index: the fields are blanked and EOF ends the report.
                        ' For example, with MaxRowSV = 4, rows 0 to 4 are read and pos = 5 stops.
                        If pos > MaxRowSV Then
                            surname = ""
                            primary_name = ""
                            Primary_title = ""
                            postcode = ""
                            State_address = ""
                            eArgs.EOF = True
                            Exit Sub
                        End If
                    End If

20:
                    eArgs.EOF = False


                    Select Case Registry_Custom_Letter

                        Case 1

                            rec_id = ViewSV("commitment_Record_id", pos)
                            surname = ViewSV("Surname", pos)
                            primary_name = ViewSV("Given", pos)
                            Primary_title = ViewSV("Title", pos)
                            street1 = ViewSV("Street1", pos)
                            street2 = ViewSV("Street2", pos)
                            postcode = ViewSV("Post_Code", pos)
                            State_address = ViewSV("State", pos)
                            Suburb_id = ViewSV("Suburb_id", pos)
                            ' Looks up the suburb name by id in the suburb table; the first match
                            ' is used, and no match gives an empty suburb.
                            Rel_row = DtsetMV0.Tables("E").Select("Suburb_id =" & Suburb_id)
                            If Rel_row.length > 0 Then
                                suburb = Vrow(Rel_row(0)("Suburb"))
                            Else
                                suburb = ""
                            End If
                            country = ""

                        Case 2

                            ' First visit to a marriage row takes the groom and sets the flag; the
                            ' next visit takes the bride from Bride_ columns and resets it.
                            If marriage_pos = 0 Then
                                marriage_pos = 1

                                rec_id = ViewSV("Marriage_Record_id", pos)
                                surname = ViewSV("Groom_Surname", pos)
                                primary_name = ViewSV("Groom_Given", pos)
                                Primary_title = ViewSV("Groom_Title", pos)
                                street1 = ViewSV("Groom_Street1", pos)
                                street2 = ViewSV("Groom_Street2", pos)
                                postcode = ViewSV("Groom_Post_Code", pos)
                                State_address = ViewSV("Groom_State", pos)
                                Suburb_id = ViewSV("Groom_Suburb_id", pos)
                                Rel_row = DtsetMV0.Tables("E").Select("Suburb_id =" & Suburb_id)
                                If Rel_row.length > 0 Then
                                    suburb = Vrow(Rel_row(0)("Suburb"))
                                Else
                                    suburb = ""
                                End If
                                country = ""

                            Else

                                marriage_pos = 0

                                rec_id = ViewSV("Marriage_Record_id", pos)
                                surname = ViewSV("Bride_Surname", pos)
                                primary_name = ViewSV("Bride_Given", pos)
                                Primary_title = ViewSV("Bride_Title", pos)
                                street1 = ViewSV("Bride_Street1", pos)
                                street2 = ViewSV("Bride_Street2", pos)
                                postcode = ViewSV("Bride_Post_Code", pos)
                                State_address = ViewSV("Bride_State", pos)
                                Suburb_id = ViewSV("Bride_Suburb_id", pos)

                                Rel_row = DtsetMV0.Tables("E").Select("Suburb_id =" & Suburb_id)
                                If Rel_row.length > 0 Then
                                    suburb = Vrow(Rel_row(0)("Suburb"))
                                Else
                                    suburb = ""
                                End If
                                country = ""
                            End If

                        Case 3

                            ' Funeral letters go to the relative (Rel_ columns), with address
                            ' columns named as in the commitment table.
                            rec_id = ViewSV("funeral_Record_id", pos)
                            surname = ViewSV("Rel_Surname", pos)
                            primary_name = ViewSV("Rel_Given", pos)
                            Primary_title = ViewSV("Rel_Title", pos)
                            street1 = ViewSV("Street1", pos)
                            street2 = ViewSV("Street2", pos)
                            postcode = ViewSV("Post_Code", pos)
                            State_address = ViewSV("State", pos)
                            Suburb_id = ViewSV("Suburb_id", pos)
                            Rel_row = DtsetMV0.Tables("E").Select("Suburb_id =" & Suburb_id)
                            If Rel_row.length > 0 Then
                                suburb = Vrow(Rel_row(0)("Suburb"))
                            End If
                            country = ""

                    End Select

                    ' When pass4 is not -1, any row is accepted without checking the selection
                    ' list.
                    If pass4 <> -1 Then Exit Do

                    ' Linear search of the selected record ids; the loop repeats until rec_id is
                    ' found.
                    Rel = 0
                    For i = 0 To UBound(Global_pass1)
                        If rec_id = Global_pass1(i) Then Rel = -1 : Exit For
                    Next
                Loop Until Rel = -1

                If eArgs.EOF = True Then
                    Exit Sub
                Else
                    ' Each flag set to "1" rejects a record whose field is empty; Continue Do
                    ' restarts the outer loop, which clears the fields and moves on. For example,
                    ' flags "1,0,0,0,0,0,0" skip rows with no given name.
                    If Dont_print_array(0) = "1" Then
                        If Len(primary_name) = 0 Then Continue Do
                    End If

                    If Dont_print_array(1) = "1" Then
                        If Len(secondary_name) = 0 Then Continue Do
                    End If

                    If Dont_print_array(2) = "1" Then
                        If Len(primary_name) = 0 And Len(secondary_name) = 0 Then Continue Do
                    End If

                    If Dont_print_array(3) = "1" Then
                        If Len(Primary_title) = 0 Then Continue Do
                    End If

                    If Dont_print_array(4) = "1" Then
                        If Len(Secondary_title) = 0 Then Continue Do
                    End If


                    If Dont_print_array(5) = "1" Then
                        If Len(children_name) = 0 Then Continue Do
                    End If

                    If Dont_print_array(6) = "1" Then
                        If Len(street1) = 0 Then Continue Do
                    End If

                    ' Record accepted; the outer loop ends with the fields filled.
                    Exit Do
                End If

            Loop

            ' The template is reloaded before every record because Detail1_Format overwrites
            ' Letter_object's RTF with that record's values, removing the placeholders.
            If System.IO.File.Exists(Letter_file) = True Then
                If op = 0 Then
                    Dim stream As New System.IO.FileStream(Letter_file, IO.FileMode.Open)
                    Letter_object.Load(stream, 0)
                    stream.Dispose()
                End If

                ' Puts a page break after each detail, so every letter starts on its own page.
                Detail1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            End If

        Catch ex As Exception
            err("Custom Letter FetchData", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a whole optional block: it selects from the opening [R] through the end of the
    ''' closing [R] and removes that text from the RTF. `ee` is one past the opening marker, so
    ''' searching from ee − 1 finds that same marker. For example, markers at 10 and 25 give a
    ''' selection start of 9 and a length of 25 − 10 + 3 = 18.
    ''' </summary>
    Public Sub remove_line(ee As Integer)
        On Error Resume Next
        Dim start_, end_, length_ As Integer
        Dim Save_string As String

        Start_ = InStr(ee - 1, UCase(Letter_object.Text), "[R]")
        If Start_ > 0 Then
            end_ = InStr(Start_ + 1, UCase(Letter_object.Text), "[R]")
            If end_ > 0 Then
                Letter_object.SelectionStart = Start_ - 1
                Letter_object.SelectionLength = end_ - Start_ + 3
                Save_string = Letter_object.SelectedText


                ' The replace works on the RTF source, so it takes effect only where the selected
                ' plain text appears unchanged in the markup, and it removes every identical
                ' occurrence. On Error Resume Next means a failure leaves the text as it was.
                Letter_object.RTF = Letter_object.RTF.Replace(Save_string, "")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Keeps an optional block but strips its markers, using the same marker search and selection
    ''' as remove_line.
    ''' </summary>
    Public Sub remove_break(ee As Integer)
        On Error Resume Next
        Dim start_, end_, length_ As Integer
        Dim Save_string, Save_string1 As String

        Start_ = InStr(ee - 1, UCase(Letter_object.Text), "[R]")
        If Start_ > 0 Then
            end_ = InStr(Start_ + 1, UCase(Letter_object.Text), "[R]")
            If end_ > 0 Then
                Letter_object.SelectionStart = Start_ - 1
                Letter_object.SelectionLength = end_ - Start_ + 3
                Save_string = Letter_object.SelectedText
                Save_string1 = Save_string

                ' Drops the last three and first three characters, the two [R] markers; for
                ' example, "[R]Unit 4[R]" becomes "Unit 4".
                Save_string1 = Left(Save_string1, Len(Save_string1) - 3)
                Save_string1 = Right(Save_string1, Len(Save_string1) - 3)
                Letter_object.RTF = Letter_object.RTF.Replace(Save_string, Save_string1)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills the loaded template for the current record in two passes: first it resolves [R]…[R]
    ''' optional blocks, then it replaces every remaining placeholder token.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

        'To get values for fields to replace need to
        'test each value to see if its populated and set default value

        test_for_nothing()

        'Set any extra spaces for display - 1 space
        If Len(Primary_title) > 0 Then Primary_title = Primary_title & " "
        ' The trailing space lets a title sit directly before a name, for example "Mr " & "John"
        ' gives "Mr John", while an empty title adds nothing.
        If Len(Secondary_title) > 0 Then Secondary_title = Secondary_title & " "

        Dim start, end_ As Integer
        Dim break_pos As Integer
        Dim Replace_Data As String
        ' Search start for the next [R] marker in the first pass.
        Dim lll As Integer = 1
        Dim text_length As Integer = 0


        ' First pass. This `pos` is local and hides the class cursor, so the row cursor is not
        ' disturbed. When a block is handled, the counter is wound back so the same count repeats;
        ' the counter moves on only when no block is processed.
        For pos As Integer = 0 To UBound(ob)

            ' Sentinel meaning no [R] marker was found in this iteration.
            extra_surname = -33

            start = InStr(lll, UCase(Letter_object.Text), "[R]")
            lll = start + 1
            If start > 0 Then
                ' Saves the loop counter minus one because `pos` is about to hold a placeholder
                ' index; restoring it lets Next return to the same count. For example, with pos =
                ' 3 and [PostCode] found, pos becomes 13, is restored to 2, and Next makes it 3.
                extra_surname = pos - 1
                ' Larger than any expected text position, so the first placeholder found after the
                ' marker replaces it; the earliest placeholder after the marker controls the
                ' block.
                end_ = 32000

                For pp As Integer = 0 To UBound(ob)
                    break_pos = InStr(lll, UCase(Letter_object.Text), UCase(ob(pp)))
                    If break_pos > 0 Then
                        If break_pos < end_ Then
                            end_ = break_pos
                            pos = pp
                        End If
                    End If
                Next

                ' Finds the chosen placeholder again to confirm it exists after the marker; if no
                ' placeholder follows, the block is left as it is.
                break_pos = InStr(lll, UCase(Letter_object.Text), UCase(ob(pos)))

                text_length = break_pos + 1
                If break_pos > 0 Then


                    Replace_Data = ""
                    out = ""

                    Select Case pos
                        Case 0
                            Replace_Data = surname
                        Case 1
                            Replace_Data = primary_name
                        Case 2
                            Replace_Data = secondary_name
                        ' Joins the available given names: both give "John & Mary", only one gives
                        ' that name alone, and neither gives an empty string.
                        Case 3  'Primary_&_Secondary_Adult_Name

                            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                                out = primary_name & " & " & secondary_name
                            Else
                                If Len(primary_name) > 0 Then
                                    out = primary_name
                                End If

                                If Len(secondary_name) > 0 Then
                                    out = secondary_name
                                End If

                            End If

                            Replace_Data = out
                        Case 4 'Primary_&_Secondary_Adult_Name_&_Surname

                            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                                out = primary_name & " & " & secondary_name & " " & surname
                            Else
                                If Len(primary_name) > 0 Then
                                    out = primary_name & " " & surname
                                End If

                                If Len(secondary_name) > 0 Then
                                    out = secondary_name & " " & surname
                                End If

                            End If

                            Replace_Data = out
                        Case 5 'Titles_&_Primary_&_Secondary_Adult_Name_&_Surname

                            ' Titles already carry a trailing space, so "Mr ", "John", "Mrs ",
                            ' "Mary" and "Smith" give "Mr John & Mrs Mary Smith".
                            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                                out = Primary_title & primary_name & " & " & Secondary_title & secondary_name & " " & surname
                            Else
                                If Len(primary_name) > 0 Then
                                    out = Primary_title & primary_name & " " & surname
                                End If

                                If Len(secondary_name) > 0 Then
                                    out = Secondary_title & secondary_name & " " & surname
                                End If

                            End If

                            Replace_Data = out

                        Case 6  '"[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]"

                            ' Same as the titled form but with only the first letter of each given
                            ' name, for example "Mr J Smith".
                            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                                out = Primary_title & Left(primary_name, 1) & " & " & Secondary_title & Left(secondary_name, 1) & " " & surname
                            Else
                                If Len(primary_name) > 0 Then
                                    out = Primary_title & Left(primary_name, 1) & " " & surname
                                End If

                                If Len(secondary_name) > 0 Then
                                    out = Secondary_title & Left(secondary_name, 1) & " " & surname
                                End If

                            End If

                            Replace_Data = out
                        Case 7

                            Replace_Data = Primary_title
                        Case 8

                            Replace_Data = Secondary_title
                        Case 9

                            Replace_Data = children_name
                        Case 10

                            Replace_Data = street1
                        Case 11

                            Replace_Data = street2
                        Case 12

                            Replace_Data = suburb
                        Case 13

                            Replace_Data = postcode
                        Case 14

                            Replace_Data = State_address
                        Case 15

                            Replace_Data = country
                        Case 16  '[&_Family] 

                            ' "& Family" appears only when children names exist.
                            If Len(children_name) > 0 Then
                                out = "& Family"
                            Else
                                out = ""
                            End If
                            Replace_Data = out

                        Case 17
                            Replace_Data = Todays_Date()
                        ' Town/City is filled from the state field, the same value as [State].
                        Case 18
                            Replace_Data = State_address

                    End Select

                    ' A value that is empty after trimming removes the whole block with its
                    ' surrounding text; otherwise only the markers go, and the placeholder itself
                    ' is replaced in the second pass.
                    If start > 0 Then
                        If Len(Trim(Replace_Data)) = 0 Then
                            remove_line(lll)
                        End If
                        If Len(Trim(Replace_Data)) > 0 Then
                            remove_break(lll)
                        End If
                    End If


                    ' Restores the saved counter after a block was found; otherwise it steps back
                    ' one from the placeholder index.
                    If extra_surname > -10 Then
                        pos = extra_surname
                    Else
                        pos = pos - 1
                    End If

                End If
            End If


        Next


        ' Second pass: the presence check upper-cases both sides, but the replace is
        ' case-sensitive, so only tokens written exactly as in `ob` are filled, and every
        ' occurrence of each is replaced.
        For pos As Integer = 0 To UBound(ob)

            break_pos = InStr(UCase(Letter_object.Text), UCase(ob(pos)))

            If break_pos = 0 Then Continue For
            out = ""

            Select Case pos
                Case 0
                    '[Surname]
                    Letter_object.RTF = Letter_object.RTF.Replace("[Surname]", surname)

                Case 1
                    Letter_object.RTF = Letter_object.RTF.Replace("[Primary_Adult_Name]", primary_name)


                Case 2
                    Letter_object.RTF = Letter_object.RTF.Replace("[Secondary_Adult_Name]", secondary_name)

                Case 3

                    ' Same combined-name rules as the first pass, so a block's keep-or-drop
                    ' decision matches the text that is inserted.
                    If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                        out = primary_name & " & " & secondary_name
                    Else
                        If Len(primary_name) > 0 Then
                            out = primary_name

                        End If

                        If Len(secondary_name) > 0 Then
                            out = secondary_name

                        End If

                    End If

                    Letter_object.RTF = Letter_object.RTF.Replace("[Primary_&_Secondary_Adult_Name]", out)

                Case 4

                    If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                        out = primary_name & " & " & secondary_name & " " & surname
                    Else
                        If Len(primary_name) > 0 Then
                            out = primary_name & " " & surname

                        End If

                        If Len(secondary_name) > 0 Then
                            out = secondary_name & " " & surname

                        End If

                    End If

                    Letter_object.RTF = Letter_object.RTF.Replace("[Primary_&_Secondary_Adult_Name_&_Surname]", out)

                Case 5

                    If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                        out = Primary_title & primary_name & " & " & Secondary_title & secondary_name & " " & surname
                    Else
                        If Len(primary_name) > 0 Then
                            out = Primary_title & primary_name & " " & surname

                        End If

                        If Len(secondary_name) > 0 Then
                            out = Secondary_title & secondary_name & " " & surname

                        End If

                    End If

                    Letter_object.RTF = Letter_object.RTF.Replace("[Titles_&_Primary_&_Secondary_Adult_Name_&_Surname]", out)


                Case 6  'Titles_&_Primary_&_Secondary_Adult_initial_&_Surname] 

                    If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                        out = Primary_title & Left(primary_name, 1) & " & " & Secondary_title & Left(secondary_name, 1) & " " & surname
                    Else
                        If Len(primary_name) > 0 Then
                            out = Primary_title & Left(primary_name, 1) & " " & surname

                        End If

                        If Len(secondary_name) > 0 Then
                            out = Secondary_title & Left(secondary_name, 1) & " " & surname

                        End If

                    End If

                    'Titles_&_Primary_&_Secondary_Adult_initial_&_Surname
                    Letter_object.RTF = Letter_object.RTF.Replace("[Titles_&_Primary_&_Secondary_Adult_initial_&_Surname]", out)

                Case 7

                    Letter_object.RTF = Letter_object.RTF.Replace("[Primary_Adult_Title]", Primary_title)

                Case 8

                    Letter_object.RTF = Letter_object.RTF.Replace("[Secondary_Adult_Title]", Secondary_title)

                Case 9
                    Letter_object.RTF = Letter_object.RTF.Replace("[Childrens_Names]", children_name)


                Case 10
                    Letter_object.RTF = Letter_object.RTF.Replace("[____Street_Address____]", street1)


                Case 11
                    Letter_object.RTF = Letter_object.RTF.Replace("[____Street_line_2_____]", street2)

                Case 12
                    Letter_object.RTF = Letter_object.RTF.Replace("[____Suburb____]", suburb)

                Case 13
                    Letter_object.RTF = Letter_object.RTF.Replace("[PostCode]", postcode)

                Case 14
                    Letter_object.RTF = Letter_object.RTF.Replace("[State]", State_address)

                Case 15
                    Letter_object.RTF = Letter_object.RTF.Replace("[Country]", country)

                Case 16  '[&_Family]

                    If Len(children_name) > 0 Then
                        out = "& Family"
                    Else
                        out = ""
                    End If

                    Letter_object.RTF = Letter_object.RTF.Replace("[&_Family]", out)

                Case 17  '[Computer_Date]
                    Dim dte As String
                    dte = Todays_Date()
                    ' Date text comes from Todays_Date at the time of formatting, not from the
                    ' record.
                    Letter_object.RTF = Letter_object.RTF.Replace("[Computer_Date]", dte)

                Case 18  '[Town/City]

                    ' As in the first pass, Town/City takes the state value.
                    Letter_object.RTF = Letter_object.RTF.Replace("[Town/City]", State_address)
            End Select

        Next


    End Sub
    ''' <summary>
    ''' Called at the start of Detail1_Format so the string tests and joins there see "" instead of
    ''' Nothing; in VB, comparing a string to Nothing with = also matches "", which is simply
    ''' reassigned.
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


End Class
