' Prepares ActiveReports section reports before they run, driven entirely by shared module-level
' settings that must be set before any routine here is called. It restyles Detail1 controls with
' the shared object font and fills numbered labels from arrays. It lays out the header title,
' logo, footer, margins, paper size and orientation, and applies image or text watermarks.
' Setup_Report or Setup_Roster_Personal_Report writes the title text, which Setup_Report_Header
' then reads to size the logo. Setup_Report_Data_Tables builds parallel query and alias arrays and
' hands them to Report_DB in a single call.
Imports System.Drawing.Imaging
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Viewer.Win
Imports SOLTEREL.Reports_Common

''' <summary>
''' The module declares no fields of its own; its routines read, and in places overwrite, shared
''' settings such as vision_font_size and Logo_image1.
''' </summary>
Module Report_Setup

    ''' <summary>
    ''' Applies the shared object font to each TextBox in the sub-report's Detail1 section, leaving
    ''' labels and other controls as designed; nothing happens unless format_add_object_font is
    ''' True.
    ''' </summary>
    Public Sub Setup_Sub_Report(ByVal frm As GrapeCity.ActiveReports.SectionReport)
        If format_add_object_font = True Then
            Try
                ' The outer Try covers a failure reaching or walking the Detail1 controls; the
                ' inner Try lets one control that fails to restyle be skipped while the loop
                ' carries on with the rest.
                For Each item As ARControl In frm.Sections("Detail1").Controls
                    Try
                        ' The type test is exact, so only controls whose runtime type is TextBox
                        ' itself are restyled.
                        If item.GetType = GetType(TextBox) Then
                            Dim Name As TextBox = item
                            ' The 0 goes in the slot that the other calls fill with a position or
                            ' alignment value such as footer_vision_alignment.
                            Setup_Report_font(Name, format_add_object_font_name, format_add_object_font_size, format_add_object_font_bold, format_add_object_font_italic, format_add_object_font_underline, 0, object_format_colour)
                        End If
                    Catch ex As Exception

                    End Try
                Next
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes values from a Single array into the Detail1 labels whose names contain Dt. Each
    ''' label's number, taken from the digits in its name, selects an element one-based. Labels that
    ''' match nothing, or whose number falls outside the array, keep their designed text.
    ''' </summary>
    Public Sub Place_Report_Variable_single(ByVal frm As GrapeCity.ActiveReports.SectionReport, ByVal Dt As String, ByVal Variable_item() As Single)

        Dim st As String
        Dim st2 As String
        Dim object_Item_number As Integer

        For Each item As ARControl In frm.Sections("Detail1").Controls
            Try
                ' Only labels are filled; text boxes and other controls are passed over even if
                ' their names contain Dt.
                If item.GetType() = GetType(Label) Then
                    Dim Name As Label = item
                    st = Name.Name
                    ' Only the label name is upper-cased before the search, so Dt has to be
                    ' supplied in upper case for any label to match.
                    If InStr(UCase(Name.Name), Dt) > 0 Then
                        st2 = ""
                        ' Every digit anywhere in the name is gathered, not just a trailing run.
                        ' For Dt "VAR", "lblVar12" gives "12" and reads Variable_item(11), but
                        ' "Var1x2" also gives "12".
                        For Each C As Char In st
                            If Char.IsDigit(C) Then
                                st2 &= C
                            End If
                        Next
                        ' A name with no digits gives number 0 and so index -1. That index, or one
                        ' past the array end, throws, and the empty Catch leaves that label
                        ' unchanged and moves to the next control.
                        object_Item_number = Val(st2)
                        ' The Single becomes text through Visual Basic's implicit conversion,
                        ' which formats it with the current culture's number settings.
                        Name.Text = Variable_item(object_Item_number - 1)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same name matching and one-based digit indexing as Place_Report_Variable_single, filling the
    ''' labels from an Integer array.
    ''' </summary>
    Public Sub Place_Report_Variable_integer(ByVal frm As GrapeCity.ActiveReports.SectionReport, ByVal Dt As String, ByVal Variable_item() As Integer)

        Dim st As String
        Dim st2 As String
        Dim object_Item_number As Integer

        For Each item As ARControl In frm.Sections("Detail1").Controls
            Try
                If item.GetType() = GetType(Label) Then
                    Dim Name As Label = item
                    st = Name.Name
                    If InStr(UCase(Name.Name), Dt) > 0 Then
                        st2 = ""
                        For Each C As Char In st
                            If Char.IsDigit(C) Then
                                st2 &= C
                            End If
                        Next
                        object_Item_number = Val(st2)
                        ' Example: a label named "DAYS3" with Dt "DAYS" receives Variable_item(2);
                        ' a name without digits throws here and is skipped.
                        Name.Text = Variable_item(object_Item_number - 1)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same name matching and one-based digit indexing as the Single and Integer versions, copying
    ''' string elements straight into the label text.
    ''' </summary>
    Public Sub Place_Report_Variable_string(ByVal frm As GrapeCity.ActiveReports.SectionReport, ByVal Dt As String, ByVal Variable_item() As String)

        Dim st As String
        Dim st2 As String
        Dim object_Item_number As Integer

        For Each item As ARControl In frm.Sections("Detail1").Controls
            Try
                If item.GetType() = GetType(Label) Then
                    Dim Name As Label = item
                    st = Name.Name
                    If InStr(UCase(Name.Name), Dt) > 0 Then
                        st2 = ""
                        For Each C As Char In st
                            If Char.IsDigit(C) Then
                                st2 &= C
                            End If
                        Next
                        object_Item_number = Val(st2)
                        Name.Text = Variable_item(object_Item_number - 1)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Configures a report whose top band is a ReportHeader. It restyles Detail1, styles the
    ''' alphabetical label, and applies title replacement and hide switches. It sets footer text and
    ''' font, the logo image and height, watermarks, margins, paper and orientation, and finally
    ''' composes the title text. pos 0 gives portrait and any other value landscape. The controls
    ''' arrive ByRef from the calling report's designer. Any exception outside the nested Trys jumps
    ''' to the outer Catch, so every later step is left unapplied.
    ''' </summary>
    Public Sub Setup_Report(ByVal frm As GrapeCity.ActiveReports.SectionReport, ByVal pos As Integer, ByVal indent As Integer, ByRef title As TextBox, ByRef logo As Picture, ByRef Header_line As Line, ByRef thin_line As Line, ByRef thick_line As Line, ByRef footer_vision As TextBox, ByRef detail1 As Detail, ByRef ReportHeader1 As ReportHeader, ByRef pagefooter1 As PageFooter, ByRef report_name As TextBox, ByRef Alpha_Label As TextBox, Optional Update_Labels As Integer = 0)
        Dim img_path As String
        Dim Fl As String
        Dim rpt As String
        Dim hdr As String
        Try
            ' The footer is cleared first so it stays empty unless footer_vision_reports later
            ' fills it.
            footer_vision.Text = ""
            ' Detail1.KeepTogether follows the shared Report_Keep_together setting on every call,
            ' whatever it was in the designer.
            detail1.KeepTogether = Report_Keep_together
            If format_add_object_font = True Then
                Try
                    For Each item As ARControl In frm.Sections("Detail1").Controls
                        Try
                            If item.GetType = GetType(TextBox) Then
                                Dim Name As TextBox = item
                                Setup_Report_font(Name, format_add_object_font_name, format_add_object_font_size, format_add_object_font_bold, format_add_object_font_italic, format_add_object_font_underline, 0, object_format_colour)
                            End If
                            ' Labels are restyled only when Update_Labels compares equal to True;
                            ' the default 0 leaves every label as designed.
                            If Update_Labels = True Then
                                If item.GetType = GetType(Label) Then
                                    Dim Name As Label = item
                                    Setup_Report_Label_font(Name, format_add_object_font_name, format_add_object_font_size, format_add_object_font_bold, format_add_object_font_italic, format_add_object_font_underline, 0, object_format_colour)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Catch ex As Exception

                End Try
            End If
            ' The alphabetical label gets its own font set and a position value in the slot that
            ' the object-font calls fill with 0.
            If format_add_alphabetical = True Then
                Setup_Report_font(Alpha_Label, format_add_alphabetical_font_name, format_add_alphabetical_font_size, format_add_alphabetical_bold, format_add_alphabetical_italic, format_add_alphabetical_underline, format_add_alphabetical_position, alpha_format_colour)
            End If
            If format_replace_header_title = True Then
                report_name.Text = format_header_title
            End If
            ' These switches only ever set Visible to False; nothing here makes a hidden part
            ' visible again.
            If Format_hide_title = True Then report_name.Visible = False
            If format_hide_header = True Then ReportHeader1.Visible = False
            If format_hide_footer = True Then pagefooter1.Visible = False
            ' A footer line value of 0 hides the thin or thick line; any other value leaves it as
            ' designed.
            If footer_vision_line = 0 Then thin_line.Visible = False
            If footer_vision_thick_line = 0 Then thick_line.Visible = False
            If footer_vision_reports = True Then
                footer_vision.Text = vision
                Try
                    ' A size under 8 is replaced by 10 in the shared vision_font_size itself, so
                    ' the correction carries over to later reports. If styling still throws, the
                    ' Catch falls back to Arial 12 and keeps the footer text.
                    If vision_font_size < 8 Then vision_font_size = 10
                    Setup_Report_font(footer_vision, vision_font, vision_font_size, footer_vision_bold, footer_vision_italic, footer_vision_underline, footer_vision_alignment, footer_vision_colour)
                Catch
                    footer_vision.Font = New System.Drawing.Font("Arial", 12)      ' create default font
                End Try
            Else
                footer_vision.Text = ""
            End If
            'Input logo file and height
            If title_logo_mode = 0 Then  'no logo printing
                logo.Visible = False        'no logo
            Else
                ' Logo_size 2 and 3 fix the logo height and move the header line just below it.
                ' 1.796 cm is about 0.707 in with the line at 1.99 cm, about 0.783 in. 2.56 cm is
                ' about 1.008 in with the line at 2.661 cm, about 1.048 in. Sizes 0 and 1 keep the
                ' designed height; size 0 can be resized later by Setup_Report_Header.
                Select Case Logo_size
                    Case 2                 ' Select logo 2 design
                        logo.Height = CentimetersToInches(1.796)
                        Header_line.Y1 = CentimetersToInches(1.99)
                        Header_line.Y2 = CentimetersToInches(1.99)
                    Case 3                 ' Select logo 3 design
                        logo.Height = CentimetersToInches(2.56)
                        Header_line.Y1 = CentimetersToInches(2.661)
                        Header_line.Y2 = CentimetersToInches(2.661)
                    Case 0
                    Case 1
                End Select
                ' The logo file is Logo_Path plus the current logo name plus ".plg"; if it is
                ' missing, the Picture keeps whatever image the layout already holds.
                img_path = Logo_Path & Current_logo_file & ".plg"
                If System.IO.File.Exists(img_path) Then
                    ' The stream is kept in Logo_image1 and not closed here, because an image made
                    ' by Image.FromStream needs its stream open for as long as the image is used.
                    Logo_image1 = New System.IO.FileStream(img_path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Dim x As System.Drawing.Image = System.Drawing.Image.FromStream(Logo_image1)
                    logo.Image = x
                End If
            End If
            'Code to load the watermark after opentextfile is called
            If water_mode = 1 Then
                ' The image watermark and the text watermark are independent switches, so a report
                ' can carry both.
                setup_watermarke(frm)
            End If
            If Text_Watermark_active = True Then
                setup_Text_watermark(frm)
            End If
            ' Setup page size
            frm.PageSettings.Margins.Bottom = CentimetersToInches(0.6)
            'find mode search selection, layout and position
            If indent = 1 Then
                ' Margins are set in inches. 0.6 cm is about 0.236 in for bottom, right and top.
                ' The left margin is 1.8 cm, about 0.709 in, when indent is 1, and 0.6 cm for any
                ' other value.
                frm.PageSettings.Margins.Left = CentimetersToInches(1.8)
            Else
                frm.PageSettings.Margins.Left = CentimetersToInches(0.6)
            End If
            frm.PageSettings.Margins.Right = CentimetersToInches(0.6)
            frm.PageSettings.Margins.Top = CentimetersToInches(0.6)
            ' Only a Roster_Report_A3 value of exactly 1 selects A3; every other value gives A4.
            If Roster_Report_A3 = 1 Then
                frm.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A3
            Else
                frm.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
            End If
            If pos = 0 Then
                frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
            Else
                frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
            End If
            'Set title label
            hdr = ""
            Fl = ""
            rpt = ""
            ' The title stacks its parts in a fixed order, each optional part ending with
            ' Carriage_R: the vision line, then the church registration name, then the report
            ' date. The filter text and Report_title follow with no separator added between them.
            ' For example, with only the date mode on, the title is "Report Date - " and today's
            ' date, a break, then the filters and the report title.
            If vision_reports = True Then
                rpt = vision & Carriage_R
            End If
            If title_church_mode = 1 Then
                hdr = Church_Registration_name & Carriage_R
            End If
            If title_date_mode = 1 Then
                Fl = "Report Date - " & Todays_Date() & Carriage_R
            End If
            ' Code to write the filters in use on the report
            title.Text = rpt & hdr & Fl & Format_filters_in_use & Report_title
60:
        Catch ex As Exception
            ' The error is reported through err under the heading "Report Page Setup" with an
            ' empty extra-detail string.
            Dim io As String = ""
            err("Report Page Setup", ex, io, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same sequence as Setup_Report, with the same ranges, defaults and error handling,
    ''' for reports whose top band is a PageHeader instead of a ReportHeader.
    ''' </summary>
    Public Sub Setup_Roster_Personal_Report(ByVal frm As GrapeCity.ActiveReports.SectionReport, ByVal pos As Integer, ByVal indent As Integer, ByRef title As TextBox, ByRef logo As Picture, ByRef Header_line As Line, ByRef thin_line As Line, ByRef thick_line As Line, ByRef footer_vision As TextBox, ByRef detail1 As Detail, ByRef ReportHeader1 As PageHeader, ByRef pagefooter1 As PageFooter, ByRef report_name As TextBox, ByRef Alpha_Label As TextBox, Optional Update_Labels As Integer = 0)
        Dim img_path As String

        Dim Fl As String
        Dim rpt As String
        Dim hdr As String

        Try
            footer_vision.Text = ""
            detail1.KeepTogether = Report_Keep_together
            If format_add_object_font = True Then
                Try
                    For Each item As ARControl In frm.Sections("Detail1").Controls
                        Try
                            If item.GetType = GetType(TextBox) Then
                                Dim Name As TextBox = item
                                Setup_Report_font(Name, format_add_object_font_name, format_add_object_font_size, format_add_object_font_bold, format_add_object_font_italic, format_add_object_font_underline, 0, object_format_colour)
                            End If
                            If Update_Labels = True Then
                                If item.GetType = GetType(Label) Then
                                    Dim Name As Label = item
                                    Setup_Report_Label_font(Name, format_add_object_font_name, format_add_object_font_size, format_add_object_font_bold, format_add_object_font_italic, format_add_object_font_underline, 0, object_format_colour)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Catch ex As Exception

                End Try
            End If

            If format_add_alphabetical = True Then
                Setup_Report_font(Alpha_Label, format_add_alphabetical_font_name, format_add_alphabetical_font_size, format_add_alphabetical_bold, format_add_alphabetical_italic, format_add_alphabetical_underline, format_add_alphabetical_position, alpha_format_colour)
            End If
            If format_replace_header_title = True Then
                report_name.Text = format_header_title
            End If
            If Format_hide_title = True Then report_name.Visible = False
            ' ReportHeader1 is a PageHeader here, so format_hide_header hides the band printed at
            ' the top of each page.
            If format_hide_header = True Then ReportHeader1.Visible = False
            If format_hide_footer = True Then pagefooter1.Visible = False
            If footer_vision_line = 0 Then thin_line.Visible = False
            If footer_vision_thick_line = 0 Then thick_line.Visible = False
            If footer_vision_reports = True Then
                footer_vision.Text = vision
                Try
                    If vision_font_size < 8 Then vision_font_size = 10
                    Setup_Report_font(footer_vision, vision_font, vision_font_size, footer_vision_bold, footer_vision_italic, footer_vision_underline, footer_vision_alignment, footer_vision_colour)
                Catch
                    footer_vision.Font = New System.Drawing.Font("Arial", 12)      ' create default font
                End Try
            Else
                footer_vision.Text = ""
            End If
            'Input logo file and height
            If title_logo_mode = 0 Then  'no logo printing
                logo.Visible = False        'no logo
            Else
                Select Case Logo_size
                    Case 2                 ' Select logo 2 design
                        logo.Height = CentimetersToInches(1.796)
                        Header_line.Y1 = CentimetersToInches(1.99)
                        Header_line.Y2 = CentimetersToInches(1.99)
                    Case 3                 ' Select logo 3 design
                        logo.Height = CentimetersToInches(2.56)
                        Header_line.Y1 = CentimetersToInches(2.661)
                        Header_line.Y2 = CentimetersToInches(2.661)
                    Case 0
                    Case 1
                End Select
                ' The logo stream goes into the same shared Logo_image1 as in Setup_Report and
                ' stays open for the image's lifetime.
                img_path = Logo_Path & Current_logo_file & ".plg"
                If System.IO.File.Exists(img_path) Then
                    Logo_image1 = New System.IO.FileStream(img_path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Dim x As System.Drawing.Image = System.Drawing.Image.FromStream(Logo_image1)
                    logo.Image = x
                End If
            End If
            'Code to load the watermark after opentextfile is called
            If water_mode = 1 Then
                setup_watermarke(frm)
            End If
            If Text_Watermark_active = True Then
                setup_Text_watermark(frm)
            End If
            ' Setup page size
            frm.PageSettings.Margins.Bottom = CentimetersToInches(0.6)
            'find mode search selection, layout and position
            If indent = 1 Then
                frm.PageSettings.Margins.Left = CentimetersToInches(1.8)
            Else
                frm.PageSettings.Margins.Left = CentimetersToInches(0.6)
            End If
            frm.PageSettings.Margins.Right = CentimetersToInches(0.6)
            frm.PageSettings.Margins.Top = CentimetersToInches(0.6)
            If Roster_Report_A3 = 1 Then
                frm.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A3
            Else
                frm.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
            End If
            If pos = 0 Then
                frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
            Else
                frm.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
            End If
            'Set title label
            hdr = ""
            Fl = ""
            rpt = ""
            If vision_reports = True Then
                rpt = vision & Carriage_R
            End If
            If title_church_mode = 1 Then
                hdr = Church_Registration_name & Carriage_R
            End If
            If title_date_mode = 1 Then
                Fl = "Report Date - " & Todays_Date() & Carriage_R
            End If
            ' Code to write the filters in use on the report
            title.Text = rpt & hdr & Fl & Format_filters_in_use & Report_title
60:
        Catch ex As Exception
            Dim io As String = ""
            err("Report Page Setup", ex, io, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the text watermark in the report document's print options from shared settings. The
    ''' font is built from a family name and a size, the colour comes from a colour name through
    ''' Color.FromName, and the angle and text are copied as they are.
    ''' </summary>
    Sub setup_Text_watermark(ByVal frm As GrapeCity.ActiveReports.SectionReport)
        frm.Document.PrintOptions.Watermark.Font = New System.Drawing.Font(Text_Watermark_font, Text_Watermark_font_size)
        Dim Pure As System.Drawing.Color
        Pure = System.Drawing.Color.FromName(Text_Watermark_colour)
        frm.Document.PrintOptions.Watermark.Color = Pure
        frm.Document.PrintOptions.Watermark.Angle = Text_Watermark_angle
        frm.Document.PrintOptions.Watermark.Title = Text_Watermark_text
    End Sub

    ''' <summary>
    ''' Writes "Page: " and the report's current page number, read when the method runs, so the
    ''' label shows whichever page is being formatted at that moment. When
    ''' format_suppress_page_numbering is set, it blanks the label instead.
    ''' </summary>
    Sub Report_Page_Number(ByRef Page_Number As Label, ByVal frm As GrapeCity.ActiveReports.SectionReport)
        If format_suppress_page_numbering = False Then
            Page_Number.Text = "Page: " & frm.PageNumber
        Else
            Page_Number.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Chooses which tables and queries the report needs from Table_Switch, the form's condition
    ''' boxes and shared date, sort and CarePlus settings. Each choice goes into one slot of two
    ''' parallel arrays, which are passed once to Report_DB. An entry is either a bare table or
    ''' query name or a complete SELECT statement built from the shared filter values.
    ''' </summary>
    Public Sub Setup_Report_Data_Tables()
        ' Both arrays run from slot 0 to 40, and SQL(i) pairs with Table_Alias(i). Slot numbers do
        ' not follow switch numbers: switch 5 fills slot 21, switch 8 slot 22, switch 39 slot 20,
        ' switch 26 slot 27, and slot 26 is never filled. Unselected slots stay Nothing.
        Dim SQL(40) As String
        Dim Table_Alias(40) As String
        ' Load_report is an Integer that any selected slot sets to True, and it gates the single
        ' Report_DB call. used records whether the current date query already has a WHERE clause
        ' (1) or not (2).
        Dim Load_report As Integer
        Dim used As Integer
        Load_report = 0
        used = 0
' Set up load fields for group details
        If Group_Details_Report = 0 Then
            ' The surname, people and personal-detail tables are considered only when
            ' Group_Details_Report is 0; each loads when its form condition is ticked or its
            ' switch is on.
            If Access_Form_Page.Add_Family_Condition.Checked = True Or Table_Switch(20) = True Then
                SQL(0) = "Tbl_Surname"   ' table load instruction
                Table_Alias(0) = "A"
                Load_report = True
            End If

            If Access_Form_Page.Add_individual_Condition.Checked = True Or Table_Switch(21) = True Then
                SQL(1) = "Tbl_people"   ' table load instruction
                Table_Alias(1) = "B"
                Load_report = True
            End If
            ' Format_include_Title is tested without a comparison, so any nonzero value is enough
            ' to load the personal-detail table.
            If Table_Switch(2) = True Or Format_include_Title Or Format_family_other_surname = True Then
                SQL(2) = "Tbl_personal_details"   ' table load instruction
                Table_Alias(2) = "C"
                Load_report = True
            End If
        End If
' Set up load fields for all other tables
        If Table_Switch(0) = True Then
            SQL(3) = "Tbl_Address"   ' table load instruction
            Table_Alias(3) = "D"
            Load_report = True
        End If
        If Table_Switch(1) = True Then
            SQL(4) = "Qry_suburb_load"   ' table load instruction
            Table_Alias(4) = "E"
            Load_report = True
        End If
        If Table_Switch(3) = True Then
            SQL(5) = "qry_birthdate_report"   ' table load instruction
            Table_Alias(5) = "F"
            Load_report = True
        End If
        If Table_Switch(4) = True Then
            SQL(6) = "qry_occupation_report"   ' table load instruction
            Table_Alias(6) = "G"
            Load_report = True
        End If
        If Table_Switch(5) = True Then
            SQL(21) = "qry_status_load"   ' table load instruction
            Table_Alias(21) = "H"
            Load_report = True
        End If
        If Table_Switch(6) = True Then
            SQL(7) = "qry_group_load"   ' table load instruction
            Table_Alias(7) = "I"
            Load_report = True
        End If
        If Table_Switch(7) = True Then
            SQL(8) = "qry_ministry_load"   ' table load instruction
            Table_Alias(8) = "J"
            Load_report = True
        End If
        If Table_Switch(8) = True Then
            SQL(22) = "qry_medical_load"   ' table load instruction
            Table_Alias(22) = "K"
            Load_report = True
        End If
        If Table_Switch(9) = True Then
            SQL(9) = "qry_relationship_load"   ' table load instruction
            Table_Alias(9) = "L"
            Load_report = True
        End If
        If Table_Switch(10) = True Then
            SQL(10) = "Qry_relationship_load_connected_people"   ' table load instruction
            Table_Alias(10) = "M"
            Load_report = True
        End If
        If Table_Switch(11) = True Then
            Dim SelectT As String
            ' With a lower date set, a SELECT bounded by Access-style #date# literals is built;
            ' only the lower date's length is checked before the upper date is used. Without a
            ' lower date, the bare query name is loaded.
            If Len(In_date_Report_lower_Date) > 0 Then
                SelectT = "SELECT * From qry_individual_date_load Where ([in_date] >=#" & In_date_Report_lower_Date & "# AND [in_date] <= #" & In_date_Report_Upper_Date & "#) "
            Else
                SelectT = "qry_individual_date_load"
            End If
            SQL(11) = SelectT
            Table_Alias(11) = "N"
            Load_report = True
        End If
        If Table_Switch(12) = True Then
            SQL(12) = "qry_flexi_load"   ' table load instruction
            Table_Alias(12) = "O"
            Load_report = True
        End If
        If Table_Switch(13) = True Then
            SQL(13) = "qry_sms_report"   ' table load instruction
            Table_Alias(13) = "P"
            Load_report = True
        End If
        ' Switches 13 and 14 both load qry_sms_report, under the separate aliases P and Q.
        If Table_Switch(14) = True Then
            SQL(14) = "qry_sms_report"   ' table load instruction
            Table_Alias(14) = "Q"
            Load_report = True
        End If
        If Table_Switch(15) = True Then
            SQL(15) = "qry_family_group_load"   ' table load instruction
            Table_Alias(15) = "R"
            Load_report = True
        End If
        If Table_Switch(16) = True Then
            SQL(16) = "tbl_other_contact"   ' table load instruction
            Table_Alias(16) = "S"
            Load_report = True
        End If
        If Table_Switch(17) = True Then
            Dim SelectT As String
            If Len(Event_Report_lower_Date) > 0 Then
                SelectT = "SELECT * From Tbl_Events Where ([event_date] >=#" & Event_Report_lower_Date & "# AND [event_date] <= #" & Event_Report_Upper_Date & "#) "
                used = 1
            Else
                SelectT = "SELECT * From Tbl_Events "
                used = 2
            End If
            ' Filter type 2 adds a full date range from Sort_Date_From to Sort_Date_To on top of
            ' any event date range.
            If Post_Sort_Filtering_type = 2 Then   ' extra filter on report sort
                If used = 1 Then
                    SelectT = SelectT & " AND ([event_date] >=#" & Sort_Date_From & "# AND [event_date] <= #" & Sort_Date_To & "#)"
                Else
                    ' The unfiltered base statement ends in a space, so appending "where" here
                    ' still forms a valid clause.
                    SelectT = SelectT & "where ([event_date] >=#" & Sort_Date_From & "# AND [event_date] <= #" & Sort_Date_To & "#)"
                End If
            End If
            ' Filter type 3 compares month*100+day, so both bounds are month-day numbers that
            ' ignore the year. For example, 15 March becomes 315, and From 301 To 331 keeps every
            ' March event of any year.
            If Post_Sort_Filtering_type = 3 Then   ' extra filter on report sort
                If used = 1 Then
                    SelectT = SelectT & " AND (((month([event_date])*100)+ day([event_date]))>=" & Sort_Date_From & " AND ((month([event_date])*100)+ day([event_date]))<=" & Sort_Date_To & ")"
                Else
                    SelectT = SelectT & "where  (((month([event_date])*100)+ day([event_date]))>=" & Sort_Date_From & " AND ((month([event_date])*100)+ day([event_date]))<=" & Sort_Date_To & ")"
                End If
            End If

            ' Order 0 sorts by e_position, 1 by event date ascending and 2 descending; any other
            ' value leaves SQL(17) unset while its alias is still assigned.
            Select Case Event_Report_Table_order
                Case 0
                    SQL(17) = SelectT & " ORDER BY e_position;"
                Case 1
                    SQL(17) = SelectT & " ORDER BY event_date;"
                Case 2
                    SQL(17) = SelectT & " ORDER BY event_date DESC;"
            End Select
            Table_Alias(17) = "T"
            Load_report = True
        End If
        If Table_Switch(18) = True Then
            Dim SelectT As String
            ' The family-date block follows the same lower-date rule as the individual-date block
            ' and has no sort filter.
            If Len(Fm_Date_Report_lower_Date) > 0 Then
                SelectT = "SELECT * From qry_family_date_load Where ([family_date] >=#" & Fm_Date_Report_lower_Date & "# AND [family_date] <= #" & Fm_Date_Report_Upper_Date & "#) "
            Else
                SelectT = "qry_family_date_load"
            End If
            SQL(18) = SelectT
            Table_Alias(18) = "U"
            Load_report = True
        End If
        If Table_Switch(19) = True Then
            Dim SelectT As String
            ' The visitation block repeats the event block's construction on Date1, and it resets
            ' used before appending any sort filter.
            If Len(Visit_Report_lower_Date) > 0 Then
                SelectT = "SELECT * From tbl_visitation Where ([Date1] >=#" & Visit_Report_lower_Date & "# AND [Date1] <= #" & Visit_Report_Upper_Date & "#) "
                used = 1
            Else
                SelectT = "SELECT * From tbl_visitation "
                used = 2
            End If
            If Post_Sort_Filtering_type = 2 Then   ' extra filter on report sort
                If used = 1 Then
                    SelectT = SelectT & " AND ([Date1] >=#" & Sort_Date_From & "# AND [Date1] <= #" & Sort_Date_To & "#)"
                Else
                    SelectT = SelectT & "where ([Date1] >=#" & Sort_Date_From & "# AND [Date1] <= #" & Sort_Date_To & "#)"
                End If
            End If
            If Post_Sort_Filtering_type = 3 Then   ' extra filter on report sort
                If used = 1 Then
                    SelectT = SelectT & " AND (((month([Date1])*100)+ day([Date1]))>=" & Sort_Date_From & " AND ((month([Date1])*100)+ day([Date1]))<=" & Sort_Date_To & ")"
                Else
                    SelectT = SelectT & "where  (((month([Date1])*100)+ day([Date1]))>=" & Sort_Date_From & " AND ((month([Date1])*100)+ day([Date1]))<=" & Sort_Date_To & ")"
                End If
            End If

            ' Order 0 adds only the closing semicolon; 1 and 2 sort by DATE1 ascending or
            ' descending, and any other value leaves SQL(19) unset.
            Select Case Visit_Report_Table_order
                Case 0
                    SQL(19) = SelectT & ";"
                Case 1
                    SQL(19) = SelectT & " ORDER BY DATE1;"
                Case 2
                    SQL(19) = SelectT & " ORDER BY DATE1 DESC;"
            End Select
            Table_Alias(19) = "V"
            Load_report = True
        End If
        If Table_Switch(22) = True Then
            SQL(23) = "Tbl_File_memo"   ' table load instruction
            Table_Alias(23) = "X"
            Load_report = True
        End If
        If Table_Switch(23) = True Then
            SQL(24) = "Tbl_visitation_target"   ' table load instruction
            Table_Alias(24) = "Y"
            Load_report = True
        End If
        ' CarePlus slots are built only when Load_CarePlus_Data is True; each one filters on
        ' CarePlus_Report_Compliance inserted without quotes, so that value has to be numeric
        ' text.
        If Load_CarePlus_Data = True Then
            If Table_Switch(25) = True Then
                SQL(25) = "SELECT * FROM [qry_careplus_custom_risk] WHERE [compliance_id]=" & CarePlus_Report_Compliance    ' table load instruction
                Table_Alias(25) = "CR1"
                Load_report = True
            End If
            If Table_Switch(26) = True Then
                SQL(27) = "SELECT * FROM [qry_careplus_custom_status] WHERE [compliance_id]=" & CarePlus_Report_Compliance
                Table_Alias(27) = "CR2"
                Load_report = True
            End If
            If Table_Switch(27) = True Then
                SQL(28) = "SELECT * FROM [qry_careplus_custom_reviews] WHERE [compliance_id]=" & CarePlus_Report_Compliance
                Table_Alias(28) = "CR3"
                Load_report = True
            End If
            If Table_Switch(28) = True Then
                SQL(29) = "SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & CarePlus_Report_Compliance
                Table_Alias(29) = "CR4"
                Load_report = True
            End If
            If Table_Switch(29) = True Then
                If Care_Plus_Event_Order = 0 Then
                    ' CarePlus_Report_Event_date is appended straight after the compliance id, so
                    ' it must be empty or start with its own clause, such as an AND condition.
                    ' Order 0, 1 and 2 give no sort, ascending or descending; other values leave
                    ' SQL(30) unset.
                    SQL(30) = "SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Event_date & ";"    ' table load instruction
                End If
                If Care_Plus_Event_Order = 1 Then
                    SQL(30) = "SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Event_date & " Order BY [event_date];"    ' table load instruction
                End If
                If Care_Plus_Event_Order = 2 Then
                    SQL(30) = "SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Event_date & " Order BY [event_date] DESC ;"    ' table load instruction
                End If
                Table_Alias(30) = "CR5"
                Load_report = True
            End If
            If Table_Switch(30) = True Then
                SQL(31) = "SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & CarePlus_Report_Compliance     ' table load instruction
                Table_Alias(31) = "CR6"
                Load_report = True
            End If
            If Table_Switch(31) = True Then
                SQL(32) = "SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & CarePlus_Report_Compliance & ";"     ' table load instruction
                Table_Alias(32) = "CR7"
                Load_report = True
            End If
            If Table_Switch(32) = True Then
                ' The application, referee and incident date strings are appended the same way,
                ' directly after the compliance id and before the semicolon.
                SQL(33) = "SELECT * FROM [qry_Careplus_application_report_data] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Application_date & ";"    ' table load instruction
                Table_Alias(33) = "CR8"
                Load_report = True
            End If
            If Table_Switch(33) = True Then
                SQL(34) = "SELECT * FROM [qry_Careplus_referee_report_data] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Referee_date & ";"    ' table load instruction
                Table_Alias(34) = "CR9"
                Load_report = True
            End If
            If Table_Switch(34) = True Then
                SQL(35) = "SELECT * FROM [qry_Careplus_incident_report_data] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Incident_date & ";"    ' table load instruction
                Table_Alias(35) = "CR10"
                ' Switch 34 fills two slots: the date-filtered incident report query in slot 35
                ' and the whole tbl_careplus_incident table in slot 36.
                SQL(36) = "tbl_careplus_incident"     ' table load instruction
                Table_Alias(36) = "CR11"
                Load_report = True
            End If
            If Table_Switch(35) = True Then
                SQL(37) = "SELECT * FROM [qry_careplus_incident_statistics] WHERE [compliance_id]=" & CarePlus_Report_Compliance & ";"    ' table load instruction
                Table_Alias(37) = "CR12"
                Load_report = True
            End If
            If Table_Switch(36) = True Then
                SQL(38) = "SELECT * FROM [tbl_Careplus_incident_records] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Incident_date & ";"    ' table load instruction
                Table_Alias(38) = "CR13"
                Load_report = True
            End If
            If Table_Switch(37) = True Then
                SQL(39) = "SELECT * FROM [qry_careplus_incident_export] WHERE [compliance_id]=" & CarePlus_Report_Compliance & CarePlus_Report_Incident_date & ";"    ' table load instruction
                Table_Alias(39) = "CR14"
                Load_report = True
            End If
            If Table_Switch(38) = True Then
                ' Slot 40 reads tbl_careplus_incident with no compliance filter, unlike the other
                ' CarePlus entries.
                SQL(40) = "SELECT * FROM [tbl_careplus_incident] ;"    ' table load instruction
                Table_Alias(40) = "CR15"
                Load_report = True
            End If
        End If

        If Table_Switch(39) = True Then
            Dim SelectT As String
            ' Unlike the other date filters, both bounds must be present here; Report_Date_Mode 1
            ' filters on Date_In and any other value on Date_out.
            If Len(Report_lower_Date) > 0 And Len(Report_Upper_Date) > 0 Then
                If Report_Date_Mode = 1 Then
                    SelectT = "SELECT * From Qry_group_history_records Where ([Date_In] >=#" & Report_lower_Date & "# AND [Date_In] <= #" & Report_Upper_Date & "#) "
                Else
                    SelectT = "SELECT * From Qry_group_history_records Where ([Date_out] >=#" & Report_lower_Date & "# AND [Date_out] <= #" & Report_Upper_Date & "#) "
                End If
            Else
                SelectT = "SELECT * From Qry_group_history_records "
            End If
            ' Order 0 adds neither ORDER BY nor a semicolon. Orders 1 to 4 sort by Date_In or
            ' Date_Out, each ascending then descending, and any other value leaves SQL(20) unset.
            Select Case Report_Table_order
                Case 0
                    SQL(20) = SelectT
                Case 1
                    SQL(20) = SelectT & " ORDER BY DATE_In;"
                Case 2
                    SQL(20) = SelectT & " ORDER BY DATE_In DESC;"
                Case 3
                    SQL(20) = SelectT & " ORDER BY DATE_Out;"
                Case 4
                    SQL(20) = SelectT & " ORDER BY DATE_Out DESC;"
            End Select
            Table_Alias(20) = "W"
            Load_report = True
        End If
        If Load_report = True Then
            ' Report_DB receives the full 41-slot arrays, empty slots included; it is not called
            ' at all when no slot was selected.
            Report_DB(SQL, Table_Alias)   ' load the report tables
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the logo mode is 1, the title already has text and Logo_size is 0. The logo
    ''' then ends at the title's bottom edge, and the header line is drawn 0.01 in below it. For
    ''' example, a title with Top 0.1 and Height 0.6 gives a logo height of 0.7 and the line at
    ''' 0.71. It reads title.Text, so it has to run after the title has been composed.
    ''' </summary>
    Sub Setup_Report_Header(ByRef title As TextBox, ByRef logo As Picture, ByRef Header_line As Line)
        If title_logo_mode = 1 Then
            If Len(title.Text) > 0 Then
                If Logo_size = 0 Then
                    logo.Height = title.Top + title.Height
                    Header_line.Y1 = logo.Height + 0.01
                    Header_line.Y2 = logo.Height + 0.01
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the ".pwt" watermark image from Logo_Path and sets its size mode, alignment and page
    ''' selection. The image is copied into a new Bitmap so the file stream can be closed at once;
    ''' the copy no longer depends on it. Any failure is swallowed, leaving the report without the
    ''' settings from that point onward.
    ''' </summary>
    Sub setup_watermarke(ByVal frm As GrapeCity.ActiveReports.SectionReport)
        Try
            Dim img_path As String
            img_path = Logo_Path & Current_watermark_file & ".pwt"
            If System.IO.File.Exists(img_path) Then
                Dim Temp As New System.IO.FileStream(img_path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim x As System.Drawing.Image
                Using src As System.Drawing.Image = System.Drawing.Image.FromStream(Temp)
                    x = New System.Drawing.Bitmap(src)
                End Using
                frm.Watermark = x
                Temp.Close()
                Temp.Dispose()
                ' Water_sizemode 0 clips, 1 stretches and 2 zooms; any other value keeps the
                ' report's existing size mode.
                Select Case Water_sizemode
                    Case 0
                        frm.WatermarkSizeMode = SizeModes.Clip
                    Case 1
                        frm.WatermarkSizeMode = SizeModes.Stretch
                    Case 2
                        frm.WatermarkSizeMode = SizeModes.Zoom
                End Select
                ' Positions 0 to 4 map to top-left, top-right, centre, bottom-left and
                ' bottom-right; any other value keeps the existing alignment.
                Select Case water_position
                    Case 0
                        'left top
                        frm.WatermarkAlignment = PictureAlignment.TopLeft
                    Case 1
                        'right top
                        frm.WatermarkAlignment = PictureAlignment.TopRight
                    Case 2
                        'center
                        frm.WatermarkAlignment = PictureAlignment.Center
                    Case 3
                        'left bottom
                        frm.WatermarkAlignment = PictureAlignment.BottomLeft
                    Case 4
                        'right bottom
                        frm.WatermarkAlignment = PictureAlignment.BottomRight
                End Select
                ' When water_all_pages is 0, the watermark is limited to the pages named in
                ' Water_pageorder; otherwise the page selection is left as it was.
                If water_all_pages = 0 Then frm.WatermarkPrintOnPages = Water_pageorder
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a faded copy of the image file at filepath, with each pixel's alpha scaled to 30
    ''' percent and its colour channels unchanged; the returned bitmap belongs to the caller.
    ''' </summary>
    Public Function createwatermark(ByVal filepath As String) As System.Drawing.Bitmap ' Creating the Watermark'
        ' The 5x5 matrix keeps 1 on the red, green and blue diagonal and puts 0.3 at the alpha
        ' position, so an opaque pixel with alpha 255 ends near 76.
        Dim cmPicture As Single()() = New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, 0.3F, 0}, New Single() {0, 0, 0, 0, 1}}
        Dim miImage As New ColorMatrix(cmPicture)
        Dim iaImage As New ImageAttributes()
        iaImage.SetColorMatrix(miImage, ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
        Dim picStart As New System.Drawing.Bitmap(filepath)
        ' The target has the source's pixel size and starts fully transparent, so after the draw
        ' it holds only the faded source.
        Dim picFinish As New System.Drawing.Bitmap(picStart.Width, picStart.Height)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(picFinish)
        g.DrawImage(picStart, New System.Drawing.Rectangle(0, 0, picFinish.Width, picFinish.Height), 0, 0, picStart.Width, picStart.Height, System.Drawing.GraphicsUnit.Pixel, iaImage)
        g.Dispose()
        ' Disposing the source bitmap releases the image file, which a Bitmap built from a path
        ' keeps locked for as long as it lives.
        picStart.Dispose()
        iaImage.Dispose()
        Return picFinish
    End Function
End Module
