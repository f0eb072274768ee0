' Fills a rich-text letter template with one household's names and address per data record,
' producing one page per letter. ReportStart sizes the page from the Custom_Letter_* globals,
' builds the placeholder list ob and opens the data through Report_DB. FetchData reads records
' through Retrieve_Letter_Names and Retrieve_Letter_Address1 into the shared string fields, skips
' records that fail the don't-print flags, and reloads the template file. Detail1_Format then
' reads those same fields: it first resolves [R]…[R] optional blocks and then replaces every
' placeholder in the RTF. Because the fields are shared, each Format pass depends on the FetchData
' call that filled them just before it.
Imports System.Drawing.Printing
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Custom_Leter_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Path of the template RTF. It is set in ReportStart and loaded into Letter_object again for
    ''' every record in FetchData.
    ''' </summary>
    Dim Letter_file As String
    ''' <summary>
    ''' Only FetchData reads this, and nothing in this class assigns it, so it stays 0 and the
    ''' template reload always runs.
    ''' </summary>
    Dim op As Integer
    ''' <summary>
    ''' The 19 placeholder tokens, index 0 to 18. The index is the Case number used in both loops of
    ''' Detail1_Format, so the order here and those Case numbers must stay in step.
    ''' </summary>
    Dim ob(18) As String
    ''' <summary>
    ''' Record position shared by Retrieve_Letter_Names and Retrieve_Letter_Address1. It starts at
    ''' -1, before any record has been read.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Comma-separated flags. Entries 0 to 6 are read in FetchData, where "1" skips a record whose
    ''' matching field is empty. For example, "1,0,0,0,0,0,1" skips records with no primary name or
    ''' no street address.
    ''' </summary>
    Dim Dont_print_array As String() = Split(Custom_Letter_Dont_print, ",")

    ''' <summary>
    ''' The fields from here down hold one record's values. FetchData clears and refills them, and
    ''' Detail1_Format reads them.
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

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Holds the letter template. Placeholders are found in its upper-cased Text, but every edit is
    ''' made to its RTF.
    ''' </summary>
    Private WithEvents Letter_object As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Custom_Leter_Report))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Letter_object = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Letter_object})
        Me.Detail1.Height = 3.114371!
        Me.Detail1.Name = "Detail1"
        '
        'Letter_object
        '
        Me.Letter_object.AutoReplaceFields = True
        Me.Letter_object.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Letter_object.Height = 2.176772!
        Me.Letter_object.Left = 0.0!
        Me.Letter_object.Name = "Letter_object"
        Me.Letter_object.RTF = resources.GetString("Letter_object.RTF")
        Me.Letter_object.Top = 0.0!
        Me.Letter_object.Width = 7.519686!
        '
        'Custom_Leter_Report
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 12.3853!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Runs once before any data is read. It sets the paper and the text area, fills ob, and opens
    ''' the data source.
    ''' </summary>
    Private Sub Custom_Leter_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Try

            Dim width As Integer

            ' Used as a flag: it stays 0 when no standard size matched and becomes -1 when one
            ' did.
            width = 0

            'A3
            If Custom_Letter_width = 420 And Custom_Letter_Height = 294 Then
                ' The pairs are compared as width then height in millimetres. A named PaperKind is
                ' chosen only when both values match exactly.
                Me.PageSettings.PaperKind = PaperKind.A3
                width = -1
            End If

            'A4
            If Custom_Letter_width = 210 And Custom_Letter_Height = 294 Then
                Me.PageSettings.PaperKind = PaperKind.A4
                width = -1
            End If

            'A5
            If Custom_Letter_width = 148 And Custom_Letter_Height = 207 Then
                Me.PageSettings.PaperKind = PaperKind.A5
                width = -1
            End If
            ' Letter
            If Custom_Letter_width = 216 And Custom_Letter_Height = 277 Then
                Me.PageSettings.PaperKind = PaperKind.Letter
                width = -1
            End If

            ' Legal
            If Custom_Letter_width = 216 And Custom_Letter_Height = 353 Then
                Me.PageSettings.PaperKind = PaperKind.Legal
                width = -1
            End If

            ' DL envelope
            If Custom_Letter_width = 220 And Custom_Letter_Height = 107 Then
                Me.PageSettings.PaperKind = PaperKind.DLEnvelope
                width = -1
            End If


            If width = 0 Then
                ' No size matched, so the printer name is cleared and the paper kind becomes
                ' Custom. The sizes set below then give the dimensions.
                Me.Document.Printer.PrinterName = ""
                Me.PageSettings.PaperKind = PaperKind.Custom
            End If

            ' Each value is divided by 10 before conversion, and only the height gets an extra 0.3
            ' on top. For example, a height of 294 becomes CentimetersToInches(29.4) +
            ' CentimetersToInches(0.3).
            Me.PageSettings.PaperHeight = CentimetersToInches(Custom_Letter_Height / 10) + CentimetersToInches(0.3)
            Me.PageSettings.PaperWidth = CentimetersToInches(Custom_Letter_width / 10)
            Me.PageSettings.Margins.Left = CentimetersToInches(Custom_Letter_Margin_Left / 10)
            Me.PageSettings.Margins.Right = CentimetersToInches(Custom_Letter_Margin_Right / 10)
            Me.PageSettings.Margins.Top = CentimetersToInches(Custom_Letter_Margin_top / 10)
            Me.PageSettings.Margins.Bottom = CentimetersToInches(Custom_Letter_Margin_Bottom / 10)

            ' The text box and PrintWidth both span the paper minus both margins, so the letter
            ' fills the area inside the margins. For example, width 210 with margins of 20 and 20
            ' gives CentimetersToInches(21) - CentimetersToInches(2) - CentimetersToInches(2).
            Me.Letter_object.Width = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)
            Me.Letter_object.Height = CentimetersToInches(Custom_Letter_Height / 10) - CentimetersToInches(Custom_Letter_Margin_top / 10) - CentimetersToInches(Custom_Letter_Margin_Bottom / 10)
            Me.PrintWidth = CentimetersToInches(Custom_Letter_width / 10) - CentimetersToInches(Custom_Letter_Margin_Left / 10) - CentimetersToInches(Custom_Letter_Margin_Right / 10)

            ' Keep these indexes aligned with the Select Case branches in Detail1_Format.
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

            ' Template file read back in FetchData. If the file is absent, the letter body is
            ' never reloaded.
            Letter_file = local_setting_path & "Temp_letter.CsL"
            Dim tn(2), fn(2) As String
            ' The three table names are paired by position with the three letters in fn before
            ' both arrays go to Report_DB.
            tn(0) = "Tbl_personal_details" : tn(1) = "Tbl_Address" : tn(2) = "Qry_suburb_load"
            fn(0) = "C" : fn(1) = "D" : fn(2) = "E"

            Call Report_DB(tn, fn)


        Catch ex As Exception
            ' Any failure during setup is reported through err with this label, and the report
            ' carries on.
            Dim ee As String = ""
            err("Setting up Custom letter", ex, ee, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Called for each record. It loops until a record passes every don't-print flag or the data
    ''' ends, then loads a fresh copy of the template.
    ''' </summary>
    Private Sub Custom_Leter_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Try

            Dim search As Boolean = True
            While search = True
                ' The fields are cleared before each read so a value left unset by the retrieval
                ' routines cannot carry over from the previous record.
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
                ' EOF is reset before each read. Retrieve_Letter_Names receives eArgs, and EOF
                ' being true after that call is how the end of the data is detected.
                eArgs.EOF = False
                Retrieve_Letter_Names(surname, primary_name, Primary_title, secondary_name, Secondary_title, children_name, pos, eArgs)

                ' The address is read for the same pos that the names call just used.
                Retrieve_Letter_Address1(pos, street1, street2, suburb, postcode, State_address, country)

                If eArgs.EOF = True Then
                    ' At the end of the data, the routine leaves without reloading the template,
                    ' and EOF stays true so the report stops asking for records.
                    Exit Sub
                Else

                    ' This runs for every record read, including ones the flags below then skip.
                    Add_To_Email_SMS_Transfer_List(500, -1)

                    ' Each flag, from index 0 to 6, guards one field. GoTo skip jumps to End
                    ' While, so the loop clears the fields and reads the next record. An index
                    ' past the end of Dont_print_array throws, and the Catch ends this fetch.
                    If Dont_print_array(0) = "1" Then
                        If Len(primary_name) = 0 Then
                            GoTo skip
                        End If
                    End If

                    If Dont_print_array(1) = "1" Then
                        If Len(secondary_name) = 0 Then
                            GoTo skip
                        End If
                    End If

                    If Dont_print_array(2) = "1" Then
                        ' Flag 2 skips a record only when both adult names are empty.
                        If Len(primary_name) = 0 And Len(secondary_name) = 0 Then
                            GoTo skip
                        End If
                    End If


                    If Dont_print_array(3) = "1" Then
                        If Len(Primary_title) = 0 Then
                            GoTo skip
                        End If
                    End If

                    If Dont_print_array(4) = "1" Then
                        If Len(Secondary_title) = 0 Then
                            GoTo skip
                        End If
                    End If

                    If Dont_print_array(5) = "1" Then
                        If Len(children_name) = 0 Then
                            GoTo skip
                        End If
                    End If


                    If Dont_print_array(6) = "1" Then
                        If Len(street1) = 0 Then
                            GoTo skip
                        End If

                    End If

                    ' The record passed every enabled flag, so the loop stops and this record is
                    ' the one printed.
                    Exit While
                End If
skip:
            End While


            If File.Exists(Letter_file) Then

                If op = 0 Then
                    ' Reloading restores the unfilled placeholders and [R] markers that
                    ' Detail1_Format replaced for the previous letter.
                    Dim fileStream As New FileStream(Letter_file, FileMode.Open)

                    Me.Letter_object.Load(fileStream, GrapeCity.ActiveReports.SectionReportModel.RichTextType.Rtf)
                    fileStream.Dispose()
                End If
                ' Breaks the page after each detail, so every letter starts on its own page.
                Me.Detail1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            End If


        Catch ex As Exception
            Dim ee As String = ""
            err("Custom Letter FetchData", ex, ee, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes an [R]…[R] block together with its content. ee is the 1-based position just past the
    ''' opening marker, so the search starts at ee-1 and finds that same marker first.
    ''' </summary>
    Public Sub remove_line(ByVal ee As Integer)


        ' If any step fails, execution moves to the next statement. A failed search leaves s at 0,
        ' so nothing is removed.
        On Error Resume Next
        Dim s As Integer = InStr(ee - 1, UCase(Letter_object.Text), "[R]")

        If s > 0 Then
            Dim e As Integer = InStr(s + 1, UCase(Letter_object.Text), "[R]")
            If e > 0 Then
                ' SelectionStart is zero-based, hence s - 1. The length e - s + 3 runs to the end
                ' of the closing marker. For example, in "ab[R]x[R]", s = 3 and e = 7 select 7
                ' characters starting at 2, which is "[R]x[R]".
                Letter_object.SelectionStart = s - 1
                Letter_object.SelectionLength = e - s + 3
                Dim ea As String = Letter_object.SelectedText

                ' Replace works on the RTF markup. It removes every identical copy there, and only
                ' where the selected text appears unbroken in that markup.
                Letter_object.RTF = Letter_object.RTF.Replace(ea, "")

            End If
        End If

    End Sub
    ''' <summary>
    ''' Keeps the content of an [R]…[R] block but drops both markers. It finds the block the same
    ''' way remove_line does.
    ''' </summary>
    Public Sub remove_break(ByVal ee As Integer)


        On Error Resume Next
        Dim s As Integer = InStr(ee - 1, UCase(Letter_object.Text), "[R]")

        If s > 0 Then
            Dim e As Integer = InStr(s + 1, UCase(Letter_object.Text), "[R]")
            If e > 0 Then
                Letter_object.SelectionStart = s - 1
                Letter_object.SelectionLength = e - s + 3
                Dim ea As String = Letter_object.SelectedText
                Dim eb As String = ea
                ' Three characters are cut from each end, so "[R]Flat 2[R]" becomes "Flat 2".
                eb = Microsoft.VisualBasic.Left(eb, Len(eb) - 3)
                eb = Microsoft.VisualBasic.Right(eb, Len(eb) - 3)

                Letter_object.RTF = Letter_object.RTF.Replace(ea, eb)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Formats one letter in two passes over the current record's fields. The first pass settles
    ''' each [R] block from the value of the placeholder inside it, and the second replaces every
    ''' remaining placeholder in the RTF.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        test_for_nothing()

        ' The trailing space lets titles join directly to names, as in "Mr " & "John". An empty
        ' title adds nothing.
        If Len(Primary_title) > 0 Then
            Primary_title = Primary_title & " "
        End If
        If Len(Secondary_title) > 0 Then
            Secondary_title = Secondary_title & " "
        End If

        Dim current_pos As Integer = 1
        Dim vv As Integer

        ' ee is changed inside the loop, so this does not simply visit each token once.
        For ee = 0 To UBound(ob)
            Dim start_line2 As Integer = -33
            ' Finds the next [R] marker. current_pos is then one past it, which is the position
            ' remove_line and remove_break expect so they locate this same marker.
            Dim start_line As Integer = InStr(current_pos, UCase(Letter_object.Text), "[R]")
            current_pos = start_line + 1
            If start_line > 0 Then
                start_line2 = ee - 1

                ' Looks for the placeholder that starts earliest after the marker and sets ee to
                ' its index. 32000 is only the starting value for that comparison. If no
                ' placeholder is found, ee is left unchanged and vv below is 0.
                Dim lowest As Integer = 32000
                Dim cur_pos As Integer
                For ff = 0 To UBound(ob)
                    cur_pos = InStr(current_pos, UCase(Letter_object.Text), UCase(ob(ff)))
                    If cur_pos > 0 Then
                        If cur_pos < lowest Then
                            lowest = cur_pos
                            ee = ff
                        End If
                    End If
                Next


                vv = InStr(current_pos, UCase(Letter_object.Text), UCase(ob(ee)))
                cur_pos = vv + 1

                If vv > 0 Then
                    Dim eb As String = ""
                    out = ""

                    ' Builds the value for the chosen placeholder the same way the replacement
                    ' pass below does, so the block decision matches the text that will be
                    ' inserted.
                    Select Case ee
                        Case 0
                            eb = surname
                        Case 1
                            eb = primary_name
                        Case 2
                            eb = secondary_name
                        Case 3
                            ' With John and Mary this gives "John & Mary". With only one name
                            ' present, that name is used alone.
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
                            eb = out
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
                            eb = out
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
                            eb = out
                        Case 6
                            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                                ' Initials only. Titles "Mr " and "Mrs ", names John and Mary, and
                                ' surname Smith give "Mr J & Mrs M Smith".
                                out = Primary_title & Microsoft.VisualBasic.Left(primary_name, 1) & " & " & Secondary_title & Microsoft.VisualBasic.Left(secondary_name, 1) & " " & surname
                            Else
                                If Len(primary_name) > 0 Then
                                    out = Primary_title & Microsoft.VisualBasic.Left(primary_name, 1) & " " & surname
                                End If
                                If Len(secondary_name) > 0 Then
                                    out = Secondary_title & Microsoft.VisualBasic.Left(secondary_name, 1) & " " & surname
                                End If
                            End If
                            eb = out
                        Case 7
                            eb = Primary_title
                        Case 8
                            eb = Secondary_title
                        Case 9
                            eb = children_name
                        Case 10
                            eb = street1
                        Case 11
                            eb = street2
                        Case 12
                            eb = suburb
                        Case 13
                            eb = postcode
                        Case 14
                            eb = State_address
                        Case 15
                            eb = country
                        Case 16
                            ' "& Family" appears only when there are children's names.
                            If Len(children_name) > 0 Then
                                out = "& Family"
                            Else
                                out = ""
                            End If
                            eb = out

                        Case 17
                            Dim ff As String = Todays_Date()
                            eb = ff
                        Case 18
                            ' [Town/City] is filled from State_address, the same field used for
                            ' [State].
                            eb = State_address

                    End Select
                    If start_line > 0 Then
                        ' A value that is empty after Trim removes the whole block. Any other
                        ' value keeps the block's content and drops only the markers.
                        If Len(Trim(eb)) = 0 Then
                            remove_line(current_pos)
                        End If
                        If Len(Trim(eb)) > 0 Then
                            remove_break(current_pos)
                        End If
                    End If

                    ' ee is set back by one so that Next returns to the same value. The counter
                    ' therefore advances only on passes that find no marker or no placeholder, and
                    ' the loop ends after 19 such passes.
                    If start_line2 > -10 Then
                        ee = start_line2
                    Else
                        ee = ee - 1
                    End If

                End If
            End If

        Next


        ' The presence test ignores case on Text, but each Replace matches the exact token
        ' spelling within the RTF markup.
        For ee = 0 To UBound(ob)
            vv = InStr(UCase(Letter_object.Text), UCase(ob(ee)))
            If vv > 0 Then
                out = ""
                Select Case ee
                    Case 0
                        ' Each Replace acts on every occurrence, so a placeholder used several
                        ' times is filled everywhere in one step.
                        Letter_object.RTF = Letter_object.RTF.Replace("[Surname]", surname)

                    Case 1
                        Letter_object.RTF = Letter_object.RTF.Replace("[Primary_Adult_Name]", primary_name)
                    Case 2
                        Letter_object.RTF = Letter_object.RTF.Replace("[Secondary_Adult_Name]", secondary_name)
                    Case 3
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
                    Case 6
                        If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                            out = Primary_title & Microsoft.VisualBasic.Left(primary_name, 1) & " & " & Secondary_title & Microsoft.VisualBasic.Left(secondary_name, 1) & " " & surname
                        Else
                            If Len(primary_name) > 0 Then
                                out = Primary_title & Microsoft.VisualBasic.Left(primary_name, 1) & " " & surname
                            End If
                            If Len(secondary_name) > 0 Then
                                out = Secondary_title & Microsoft.VisualBasic.Left(secondary_name, 1) & " " & surname
                            End If
                        End If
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
                    Case 16
                        If Len(children_name) > 0 Then
                            out = "& Family"
                        Else
                            out = ""
                        End If
                        Letter_object.RTF = Letter_object.RTF.Replace("[&_Family]", out)
                    Case 17
                        ' Todays_Date is called again here, separately from the [R] pass above.
                        Dim ff As String = Todays_Date()
                        Letter_object.RTF = Letter_object.RTF.Replace("[Computer_Date]", ff)
                    Case 18
                        Letter_object.RTF = Letter_object.RTF.Replace("[Town/City]", State_address)
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' VB's = treats Nothing and "" as equal, so a Nothing field becomes "" and an empty one stays
    ''' as it is. The later Len, concatenation and Replace calls then work on plain strings.
    ''' </summary>
    Sub test_for_nothing()
        If surname = Nothing Then
            surname = ""
        End If
        If primary_name = Nothing Then
            primary_name = ""
        End If
        If secondary_name = Nothing Then
            secondary_name = ""
        End If

        If Primary_title = Nothing Then
            Primary_title = ""
        End If
        If Secondary_title = Nothing Then
            Secondary_title = ""
        End If

        If children_name = Nothing Then
            children_name = ""
        End If

        If street1 = Nothing Then
            street1 = ""
        End If
        If street2 = Nothing Then
            street2 = ""
        End If
        If suburb = Nothing Then
            suburb = ""
        End If
        If postcode = Nothing Then
            postcode = ""
        End If
        If State_address = Nothing Then
            State_address = ""
        End If
        If country = Nothing Then
            country = ""
        End If

    End Sub
End Class
