' Applies a loaded custom-report definition, held in the shared Custom settings and the Objects
' arrays, to an ActiveReports section report. Load_Custom_Report has to run first because it fills
' those globals from one file, and every setup routine here reads them. The setup routines add
' page numbering, page and record separator lines, an alphabetical separator label and the format
' flags, each adjusting control positions and section heights. The height routines then shrink or
' grow a section to the lowest bottom edge of its visible controls. The page number alternation
' keeps its state in Custom_Page_Number_Alignment_position between calls.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports fn = SOLTEREL.Functions
Imports str = SOLTEREL.Startup_Shutdown
Module Customs_Main_Report


    ''' <summary>
    ''' Finds the row of table "A" whose surname_id equals Report_surname_id and turns its Condition
    ''' value (read through Vrow) into a label. pos is used only as a bounds check against
    ''' Master_Table. cond keeps its incoming value when pos is out of range, when no row matches,
    ''' or when the value is outside 0 to 3.
    ''' </summary>
    Sub Custom_Retrieve_Family_condition(ByVal pos As Integer, ByRef cond As String)
        Dim x As Object
        Dim a As Integer

        If pos > Master_Table.Rows.Count - 1 Then Exit Sub

        ' The filter expression is built by concatenation, so Report_surname_id goes into the
        ' Select expression exactly as it stands.
        x = DtsetMV0.Tables("A").Select("surname_id=" & Report_surname_id)

        If x.length > 0 Then
            a = Vrow(x(0)("Condition"))

            Select Case a
                Case 0 : cond = "Active"
                Case 1 : cond = "Privacy Request"
                Case 2 : cond = "Prospect"
                Case 3 : cond = "Archive"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes "Page: n" whenever either numbering flag is on, and clears the text otherwise. With
    ''' Numbering_Alternate set, the stored side flips on each call. Alignment 0 or 1 records side 0
    ''' and alignment 2 records side 1. After that, calls alternate the alignment between 2 and 0.
    ''' For example, starting at alignment 0 gives 0, then 2, then 0.
    ''' </summary>
    Sub Custom_Report_Page_Number(ByRef Page_Number As TextBox, frm As SectionReport)

        If Custom.Add_Numbering = True Or Custom.suppress_page_numbering = True Then

            If Custom.Numbering_Alternate = True Then
                ' A value of -1 means no side has been recorded yet. The first call only records
                ' the side and leaves the designed alignment as it is.
                If Custom_Page_Number_Alignment_position = -1 Then
                    If Page_Number.Alignment = 0 Then Custom_Page_Number_Alignment_position = 0
                    If Page_Number.Alignment = 2 Then Custom_Page_Number_Alignment_position = 1
                    If Page_Number.Alignment = 1 Then Custom_Page_Number_Alignment_position = 0
                Else
                    If Custom_Page_Number_Alignment_position = 0 Then
                        Page_Number.Alignment = 2
                        Custom_Page_Number_Alignment_position = 1
                    Else
                        Page_Number.Alignment = 0
                        Custom_Page_Number_Alignment_position = 0
                    End If
                End If
            End If

            Page_Number.Text = "Page: " + CStr(frm.PageNumber)
        Else
            Page_Number.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Stretches the number box across the full print width and stacks it below the existing footer
    ''' content. It puts the box at the current footer height, then grows the footer by the box
    ''' height plus 0.01. When both flags are set, both blocks run: the fixed style replaces the
    ''' custom one and the box moves down again by its own height.
    ''' </summary>
    Sub Custom_Setup_Page_Numbering(frm As SectionReport, ByRef PageFooter1 As PageFooter, ByVal Page_Numbering As TextBox)


        If Custom.Add_Numbering = True Then

            Page_Numbering.Visible = True
            Page_Numbering.Width = frm.PrintWidth
            Page_Numbering.Left = 0

            Setup_Report_font(Page_Numbering, Custom.Numbering_Font, Custom.Numbering_Font_Size, Custom.Numbering_Bold, Custom.Numbering_Italic, Custom.Numbering_Underline, Custom.Numbering_Location, Custom.Numbering_Color)
            Page_Numbering.Top = PageFooter1.Height
            PageFooter1.Height = Page_Numbering.Top + Page_Numbering.Height + 0.01
        Else
            Page_Numbering.Visible = False
        End If

        If Custom.suppress_page_numbering = True Then
            Page_Numbering.Visible = True
            Page_Numbering.Width = frm.PrintWidth
            Page_Numbering.Left = 0

            ' Suppress mode ignores the Numbering_* settings and uses this fixed font, location 2
            ' and black text. The box stays visible so Custom_Report_Page_Number can still write
            ' into it.
            Setup_Report_font(Page_Numbering, "Arial", 8, False, False, False, 2, "Black")
            Page_Numbering.Top = PageFooter1.Height
            PageFooter1.Height = Page_Numbering.Top + Page_Numbering.Height + 0.01
        End If
    End Sub

    Sub Custom_Setup_Page_Line(frm As SectionReport, ByRef Page_Line As Line)
        Dim c As System.Drawing.Color

        If Custom.Enable_Page_line = True Then
            Page_Line.Visible = True
            Page_Line.X2 = frm.PrintWidth
            ' The stored weight is offset by one, so a saved value of 0 draws a line of weight 1.
            Page_Line.LineWeight = Custom.Line_page_weight + 1
            c = System.Drawing.Color.FromName(Custom.Line_page_colour)
            Page_Line.LineColor = c
        Else
            Page_Line.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Uses whatever Height detail1 has at call time. The line goes 0.04 below that height, then
    ''' the section grows by the same 0.04 so the line sits on its bottom edge. For example, a
    ''' height of 1.00 puts the line at 1.04 and leaves the section at 1.04.
    ''' </summary>
    Sub Custom_Setup_Report_Line(frm As SectionReport, ByRef detail1 As Detail, ByRef Detail_Line As Line)
        Dim c As System.Drawing.Color

        If Custom.Enable_Record_line = True Then
            Detail_Line.Y1 = detail1.Height + 0.04
            Detail_Line.Y2 = detail1.Height + 0.04
            detail1.Height = detail1.Height + 0.04
            Detail_Line.Visible = True
            Detail_Line.X2 = frm.PrintWidth
            Detail_Line.LineWeight = Custom.Line_records_weight + 1
            c = System.Drawing.Color.FromName(Custom.Line_records_colour)
            Detail_Line.LineColor = c
        Else
            Detail_Line.Visible = False
        End If
    End Sub


    Sub Custom_Setup_Miscellaneous_options(ByRef detail1 As Detail)

        ' Copies the stored options into the Format_* globals that the report reads later.
        If Custom.Include_Title = True Then Format_include_Title = TRUE Else Format_include_Title = FALSE

        If Custom.force_break_between_records = TRUE Then
            ' When forced breaks are on, each sub-flag is only ever set to True here, so a flag
            ' left True by an earlier call stays True.
            If Custom.After_record = TRUE Then Format_forced_page_break_record = TRUE
            If Custom.After_alpha = TRUE Then Format_forced_page_break_alpha = TRUE
        Else
            Format_forced_page_break_alpha = FALSE
            Format_forced_page_break_record = FALSE
        End If

        ' KeepTogether is the inverse of Include_page_break, so a record is kept on one page
        ' unless page breaks inside records are allowed.
        If Custom.Include_page_break = FALSE Then detail1.KeepTogether = TRUE Else detail1.KeepTogether = FALSE

        If Custom.Family_mode = True Then Format_Family_Mode = TRUE
        ' Individual_mode is checked last, so it wins when both modes are set. When neither is
        ' set, Format_Family_Mode keeps its previous value.
        If Custom.Individual_mode = True Then Format_Family_Mode = FALSE
    End Sub

    ''' <summary>
    ''' Clears alpha_position_memory on every call. When the separator is enabled, it pushes every
    ''' visible Detail1 control that sits at top 0 down by 0.01, moving line endpoints the same way.
    ''' The control named "Alpha_Label" is pinned to top 0 instead. Errors on a single control are
    ''' swallowed so the loop goes on. The label then spans the print width.
    ''' </summary>
    Sub Custom_SetUp_Alphabetical_Separator(frm As SectionReport, ByRef Alpha_label As TextBox)
        Dim W As Integer

        alpha_position_memory = ""

        If Custom.Add_Alphabetical = False Then
            format_add_alphabetical = FALSE
        Else

            format_add_alphabetical = TRUE

            For Each OB As ARControl In frm.Sections("Detail1").Controls
                Try
                    If OB.Visible = True Then

                        If OB.GetType = GetType(Line) Then
                            With CType(OB, Line)
                                If .Y1 = 0 Then .Y1 = .Y1 + 0.01
                                If .Y2 = 0 Then .Y2 = .Y2 + 0.01
                            End With
                        Else
                            If OB.Name = "Alpha_Label" Then
                                OB.Top = 0
                            Else
                                If OB.Top = 0 Then OB.Top = OB.Top + 0.01
                            End If
                        End If
                    End If

                Catch ex As Exception
                End Try
            Next

            Alpha_label.Left = 0
            Alpha_label.Top = 0
            Alpha_label.Width = frm.PrintWidth

            If Custom.Alpha_Left = True Then W = 0
            If Custom.Alpha_Middle = True Then W = 1
            ' Alignment comes from the last true flag of Left (0), Middle (1) and Right (2). W
            ' stays 0 when none is set.
            If Custom.Alpha_Right = True Then W = 2

            Setup_Report_font(Alpha_label, Custom.Alpabetical_font, Custom.Alpabetical_font_size, Custom.Alpha_Bold, Custom.Alpha_Italic, Custom.Alpha_underline, W, Custom.Alpabetical_Colour)

            Setup_Object_Backcolour(Alpha_label, Custom.Alpabetical_Back_Colour)
        End If
    End Sub

    ''' <summary>
    ''' Sets the section height to the largest bottom edge among its visible controls. For a line
    ''' that is the larger of Y1 and Y2; for other controls it is Top plus Height. For example, a
    ''' box at Top 0.5 with Height 0.2 and a line from 0.3 to 0.9 give 0.9. Because y starts at 0,
    ''' the test always passes, and a section with no visible controls gets height 0.
    ''' </summary>
    Sub Custom_Find_Height_Of_Detail_Area(frm As SectionReport, ByRef detail1 As Detail)
        Dim y As Single = 0

        For Each OB As ARControl In frm.Sections("Detail1").Controls
            Try
                If OB.Visible = True Then
                    If OB.GetType = GetType(Line) Then
                        With CType(OB, Line)
                            If .Y1 > .Y2 Then
                                If .Y1 > y Then y = .Y1
                            Else
                                If .Y2 > y Then y = .Y2
                            End If
                        End With
                    Else
                        If OB.Top + OB.Height > y Then
                            y = OB.Top + OB.Height
                        End If
                    End If
                End If

            Catch ex As Exception
            End Try
        Next
        If y > -1 Then detail1.Height = y
    End Sub

    ''' <summary>
    ''' Works like Custom_Find_Height_Of_Detail_Area, but only runs when Objects(100) has a non-zero
    ''' status and Can_Grow set. Otherwise the header height is left untouched.
    ''' </summary>
    Sub Custom_Find_Height_Of_Report_Header_Area(frm As SectionReport, ByRef Report_Header As ReportHeader)
        Dim y As Single

        If Objects(100).status <> 0 Then
            If Objects(100).Can_Grow = FALSE Then Exit Sub

            y = 0

            For Each OB As ARControl In frm.Sections("ReportHeader1").Controls
                Try
                    If OB.Visible = True Then
                        If OB.GetType = GetType(Line) Then
                            With CType(OB, Line)
                                If .Y1 > .Y2 Then
                                    If .Y1 > y Then y = .Y1
                                Else
                                    If .Y2 > y Then y = .Y2
                                End If
                            End With
                        Else
                            If OB.Top + OB.Height > y Then
                                y = OB.Top + OB.Height
                            End If
                        End If
                    End If

                Catch ex As Exception
                End Try
            Next
            If y > -1 Then Report_Header.Height = y
        End If
    End Sub

    ''' <summary>
    ''' Works the same way for the page header, controlled by Objects(101).
    ''' </summary>
    Sub Custom_Find_Height_Of_Report_Page_Header_Area(frm As SectionReport, ByRef Report_Page_Header As PageHeader)
        Dim y As Single

        If Objects(101).status <> 0 Then
            If Objects(101).Can_Grow = FALSE Then Exit Sub

            y = 0

            For Each OB As ARControl In frm.Sections("PageHeader1").Controls
                Try

                    If OB.Visible = True Then
                        If OB.GetType = GetType(Line) Then
                            With CType(OB, Line)
                                If .Y1 > .Y2 Then
                                    If .Y1 > y Then y = .Y1
                                Else
                                    If .Y2 > y Then y = .Y2
                                End If
                            End With
                        Else
                            If OB.Top + OB.Height > y Then
                                y = OB.Top + OB.Height
                            End If
                        End If
                    End If

                Catch ex As Exception
                End Try
            Next

            If y > -1 Then Report_Page_Header.Height = y
        End If
    End Sub

    ''' <summary>
    ''' Runs with no status or Can_Grow check. The footer is always refitted to its visible
    ''' controls, including any page number box stacked earlier.
    ''' </summary>
    Sub Custom_Find_Height_Of_Page_Footer_Area(frm As SectionReport, ByRef PageFooter1 As PageFooter)
        Dim y As Single = 0

        For Each OB As ARControl In frm.Sections("PageFooter1").Controls
            Try

                If OB.Visible = True Then
                    If OB.GetType = GetType(Line) Then
                        With CType(OB, Line)
                            If .Y1 > .Y2 Then
                                If .Y1 > y Then y = .Y1
                            Else
                                If .Y2 > y Then y = .Y2
                            End If
                        End With
                    Else
                        If OB.Top + OB.Height > y Then
                            y = OB.Top + OB.Height
                        End If
                    End If
                End If

            Catch ex As Exception
            End Try
        Next

        If y > -1 Then PageFooter1.Height = y

    End Sub

    ''' <summary>
    ''' Returns 0 on success and -1 after showing a message. The seven Deserialize calls must follow
    ''' the order in which the file was written: page setup, main objects, header objects, the
    ''' two-dimensional sub-report and sub-header arrays, the section sub-report array and the
    ''' section sub-header array. Custom and Objects are replaced as soon as they are read. If a
    ''' later read fails, they hold the new values while the later arrays keep their old ones.
    ''' </summary>
    Function Load_Custom_Report(ByVal File_To_Load As String) As Integer
        Dim Project As FileStream = Nothing

        Try
            ' BinaryFormatter asks the assigned Binder to resolve each serialized type name while
            ' deserializing.
            Dim binary As BinaryFormatter = New BinaryFormatter With {.Binder = New Custom_Structure_Binder}
            Project = New FileStream(File_To_Load, FileMode.Open, FileAccess.Read)
            Dim Custom_Report1 As Custom_Report.Custom_Structure.Page_Setup
            Dim Main_Report_Objects() As Custom_Report.Custom_Structure.Main_Report_Objects


            ' Every read starts from the beginning of the file, and the objects are then read back
            ' to back.
            Project.Position = 0

            Custom_Report1 = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Page_Setup)
            Custom = Custom_Report1

            Main_Report_Objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Main_Report_Objects())
            Objects = Main_Report_Objects


            Header_Objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Header_Objects())

            Sub_Objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Sub_Report_Objects(,))

            Sub_Header_objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Sub_Header_Objects(,))

            Sub_Section_Objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Sub_Report_Objects())

            Sub_Section_Header_Objects = CType(binary.Deserialize(Project), Custom_Report.Custom_Structure.Section_sub_Header_Objects())

            Project.Close()

            Project.Dispose()

        Catch ex As FileNotFoundException
            MsgBox("The Custom Report file could not be found." + Carriage_R_D + File_To_Load, MsgBoxStyle.Information, Pc)
            Return -1
        Catch ex As Exception
            ' The FileNotFoundException branch has no stream to release because the FileStream
            ' constructor threw. This branch may hold an open stream, so it disposes it.
            If Project IsNot Nothing Then Project.Dispose()
            MsgBox("An error occurred trying to load the Custom Report because of some corruption in the report file." + Carriage_R_D + "It is recommended that you delete this Custom file and load in a new one.", MsgBoxStyle.Information, Pc)
            Return -1
        End Try

        Return 0
    End Function
End Module
