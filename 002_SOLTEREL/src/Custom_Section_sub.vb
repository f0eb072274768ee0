''' <summary>
''' Lays out the controls of a sub-report section from the layout records in Sub_Objects and
''' Sub_Header_objects, each addressed by a section index (Active_sub) and a slot (pos). Each
''' per-control routine follows one pattern: a record whose status is -1 makes the control visible
''' and copies its size, position and, depending on the control type, font, colours, line weight,
''' text or grow/shrink settings, while any other status hides it. Body routines shift every top up
''' by Sub_Report_Compensation, while header routines place items unshifted.
''' Custom_Find_Height_Of_SectionSub_Group_Header_Area then sizes the group header to its lowest
''' visible control. The module also tests whether notebook files exist for the report's family and
''' persons, and gathers a person's detail strings from report tables.
''' </summary>
Module Custom_Section_sub
    Public Sub Setup_SectionSub_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        ' A status of -1 (the value of True in VB) marks the record as shown; any other value,
        ' including 0, hides the box and skips every layout step.
        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            ' Geometry goes through Setup_SectionSub_Object_Position, so the compensation is
            ' applied the same way as for the other body controls.
            Setup_SectionSub_Object_Position(Current_Object, Sub_Objects(Active_sub, pos).Height, Sub_Objects(Active_sub, pos).width, Sub_Objects(Active_sub, pos).Top, Sub_Objects(Active_sub, pos).Left, Sub_Report_Compensation)
            Setup_Report_font(Current_Object, Sub_Objects(Active_sub, pos).Font, Sub_Objects(Active_sub, pos).Font_Size, Sub_Objects(Active_sub, pos).Font_Bold, Sub_Objects(Active_sub, pos).Font_Italic, Sub_Objects(Active_sub, pos).Font_Underline, Sub_Objects(Active_sub, pos).Font_Alignment, Sub_Objects(Active_sub, pos).ForColor)

            Setup_Object_Backcolour(Current_Object, Sub_Objects(Active_sub, pos).FillColor)
            
            ' Grow and shrink come from the record; Text itself is not set on this branch and
            ' keeps whatever value the report gives it.
            Current_Object.CanGrow = Sub_Objects(Active_sub, pos).Can_Grow
            Current_Object.CanShrink = Sub_Objects(Active_sub, pos).Can_Shrink

        Else
            ' Text is cleared as well as hidden, so a box used for a hidden slot carries no text
            ' from earlier setup.
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If

    End Sub
    Public Sub Setup_SectionSub_Object_Position(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal O_Height As Single, ByVal O_Width As Single, ByVal O_top As Single, ByVal O_Left As Single, Sub_Report_Compensation As Single)

        ' Height and width are converted with no offset; only Top is shifted.
        Current_Object.Height = PixelToInches(O_Height)
        Current_Object.Width = PixelToInches(O_Width)

        ' Top and the compensation each pass through PixelToInches before the subtraction, so the
        ' compensation is in the same units as O_top. Example: a converted top of 2.0 and a
        ' converted compensation of 1.5 place the box at 0.5.
        Current_Object.Top = PixelToInches(O_top) - PixelToInches(Sub_Report_Compensation)


        ' Left gets no compensation, so the shift is vertical only.
        Current_Object.Left = PixelToInches(O_Left)

    End Sub
    ''' <summary>
    ''' Same as Setup_SectionSub_Objects, except that the visible branch fills Text from the
    ''' record's Label_text and leaves CanGrow and CanShrink untouched.
    ''' </summary>
    Public Sub Setup_SectionSub_Label_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then

            Current_Object.Visible = True

            Setup_SectionSub_Object_Position(Current_Object, Sub_Objects(Active_sub, pos).Height, Sub_Objects(Active_sub, pos).width, Sub_Objects(Active_sub, pos).Top, Sub_Objects(Active_sub, pos).Left, Sub_Report_Compensation)
            Setup_Report_font(Current_Object, Sub_Objects(Active_sub, pos).Font, Sub_Objects(Active_sub, pos).Font_Size, Sub_Objects(Active_sub, pos).Font_Bold, Sub_Objects(Active_sub, pos).Font_Italic, Sub_Objects(Active_sub, pos).Font_Underline, Sub_Objects(Active_sub, pos).Font_Alignment, Sub_Objects(Active_sub, pos).ForColor)

            Setup_Object_Backcolour(Current_Object, Sub_Objects(Active_sub, pos).FillColor)
            
            Current_Object.Text = Sub_Objects(Active_sub, pos).Label_text
        Else
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Barcodes receive geometry only, so font, colour and content stay as designed. Unlike the
    ''' text routines, hiding does not clear anything.
    ''' </summary>
    Public Sub Setup_SectionSub_BarCode_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Barcode, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.Height = PixelToInches(Sub_Objects(Active_sub, pos).Height)
            Current_Object.Width = PixelToInches(Sub_Objects(Active_sub, pos).width)

            Current_Object.Top = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Objects(Active_sub, pos).Left)

        Else
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Builds a horizontal line from a box-style record: Left and width give the X span, and Top
    ''' gives a single Y.
    ''' </summary>
    Public Sub Setup_SectionSub_Horizontal_Line_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.X1 = PixelToInches(Sub_Objects(Active_sub, pos).Left)
            ' X2 is measured from the already converted X1, e.g. X1 = 1.0 and a converted width of
            ' 2.5 give X2 = 3.5.
            Current_Object.X2 = Current_Object.X1 + PixelToInches(Sub_Objects(Active_sub, pos).width)

            Current_Object.Y1 = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            ' Y2 repeats Y1's formula, so both ends share one height and the line stays
            ' horizontal.
            Current_Object.Y2 = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)

            ' Body lines use the stored weight plus one, so a stored weight of 0 still draws at
            ' weight 1; the header line routines use the stored value unchanged.
            Current_Object.LineWeight = Sub_Objects(Active_sub, pos).Line_weight + 1

            ' Colour is only assigned for names other than "Black", so a black record leaves the
            ' line's existing LineColor in place. Color.FromName gives a colour with all ARGB
            ' parts 0 for a name it does not recognise.
            If Sub_Objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Vertical counterpart: X1 and X2 share Left, and the Y span runs down from the compensated
    ''' Top by the converted Height.
    ''' </summary>
    Public Sub Setup_SectionSub_Vertical_Line_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.Y1 = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.X1 = PixelToInches(Sub_Objects(Active_sub, pos).Left)

            Current_Object.X2 = PixelToInches(Sub_Objects(Active_sub, pos).Left)
            ' Y2 builds on Y1, which already has the compensation subtracted, so both ends shift
            ' together.
            Current_Object.Y2 = Current_Object.Y1 + PixelToInches(Sub_Objects(Active_sub, pos).Height)

            Current_Object.LineWeight = Sub_Objects(Active_sub, pos).Line_weight + 1

            If Sub_Objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If

        Else
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Frames get geometry, border weight and colours, but no text or font.
    ''' </summary>
    Public Sub Setup_SectionSub_Frame_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Shape, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Sub_Objects(Active_sub, pos).Height)
            Current_Object.Width = PixelToInches(Sub_Objects(Active_sub, pos).width)
            Current_Object.Top = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Objects(Active_sub, pos).Left)

            Current_Object.LineWeight = Sub_Objects(Active_sub, pos).Line_weight + 1
            If Sub_Objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If
            ' Fill is only set for names other than "Transparent"; otherwise the shape keeps its
            ' existing BackColor.
            If Sub_Objects(Active_sub, pos).FillColor <> "Transparent" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Objects(Active_sub, pos).FillColor)
                Current_Object.BackColor = Temp_Color
            End If

        Else
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Header labels read Sub_Header_objects instead of Sub_Objects and take no compensation;
    ''' positioning goes through Setup_Header_Object_Position rather than the section-sub helper.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Label_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer)

       
        If Sub_Header_objects(Active_sub, pos).status = -1 Then

            Current_Object.Visible = True
            Setup_Header_Object_Position(Current_Object, Sub_Header_objects(Active_sub, pos).Height, Sub_Header_objects(Active_sub, pos).width, Sub_Header_objects(Active_sub, pos).Top, Sub_Header_objects(Active_sub, pos).Left)

            Setup_Report_font(Current_Object, Sub_Header_objects(Active_sub, pos).Font, Sub_Header_objects(Active_sub, pos).Font_Size, Sub_Header_objects(Active_sub, pos).Font_Bold, Sub_Header_objects(Active_sub, pos).Font_Italic, Sub_Header_objects(Active_sub, pos).Font_Underline, Sub_Header_objects(Active_sub, pos).Font_Alignment, Sub_Header_objects(Active_sub, pos).ForColor)
            Setup_Object_Backcolour(Current_Object, Sub_Header_objects(Active_sub, pos).FillColor)

            Current_Object.Text = Sub_Header_objects(Active_sub, pos).Label_text

        Else
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the body frame routine, but reads header records and converts Top directly, with no
    ''' compensation.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Frame_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Shape, ByVal pos As Integer)


        If Sub_Header_objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.Height = PixelToInches(Sub_Header_objects(Active_sub, pos).Height)
            Current_Object.Width = PixelToInches(Sub_Header_objects(Active_sub, pos).width)
            Current_Object.Top = PixelToInches(Sub_Header_objects(Active_sub, pos).Top)
            Current_Object.Left = PixelToInches(Sub_Header_objects(Active_sub, pos).Left)

            ' Header frames keep the +1 weight offset, unlike the header line routines.
            Current_Object.LineWeight = Sub_Header_objects(Active_sub, pos).Line_weight + 1
            If Sub_Header_objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Header_objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If
            If Sub_Header_objects(Active_sub, pos).FillColor <> "Transparent" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Header_objects(Active_sub, pos).FillColor)
                Current_Object.BackColor = Temp_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same as the body horizontal line, but from Sub_Header_objects and with no compensation on Y.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Horizontal_Line_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer)

        If Sub_Header_objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.X1 = PixelToInches(Sub_Header_objects(Active_sub, pos).Left)
            Current_Object.X2 = Current_Object.X1 + PixelToInches(Sub_Header_objects(Active_sub, pos).width)

            Current_Object.Y1 = PixelToInches(Sub_Header_objects(Active_sub, pos).Top)
            Current_Object.Y2 = PixelToInches(Sub_Header_objects(Active_sub, pos).Top)

            Current_Object.LineWeight = Sub_Header_objects(Active_sub, pos).Line_weight 'Switching from width in pixels to relative line width (Orginal Excel Setting)
            If Sub_Header_objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Header_objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If
        Else
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Same as the body vertical line, but from header records; Y1 is the plain converted Top.
    ''' </summary>
    Public Sub Setup_SectionSub_Header_Vertical_Line_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer)

        If Sub_Header_objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True

            Current_Object.Y1 = PixelToInches(Sub_Header_objects(Active_sub, pos).Top)
            Current_Object.X1 = PixelToInches(Sub_Header_objects(Active_sub, pos).Left)

            Current_Object.X2 = PixelToInches(Sub_Header_objects(Active_sub, pos).Left)
            Current_Object.Y2 = Current_Object.Y1 + PixelToInches(Sub_Header_objects(Active_sub, pos).Height)

            Current_Object.LineWeight = Sub_Header_objects(Active_sub, pos).Line_weight 'Switching from width in pixels to relative line width (Orginal Excel Setting)
            If Sub_Header_objects(Active_sub, pos).ForColor <> "Black" Then
                Dim Temp_Color As System.Drawing.Color
                Temp_Color = System.Drawing.Color.FromName(Sub_Header_objects(Active_sub, pos).ForColor)
                Current_Object.LineColor = Temp_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Sub-report containers only get geometry and visibility; their content is not touched here.
    ''' </summary>
    Public Sub Setup_SectionSub_Sub_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.SubReport, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Sub_Objects(Active_sub, pos).Height)
            Current_Object.Width = PixelToInches(Sub_Objects(Active_sub, pos).width)

            Current_Object.Top = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Objects(Active_sub, pos).Left)
        Else
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The control is a TextBox that gets geometry and grow/shrink only, so its font, colour and
    ''' text stay as designed.
    ''' </summary>
    Public Sub Setup_SectionSub_RTF_Objects(ByVal Active_sub As Integer, ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer, ByVal Sub_Report_Compensation As Single)

        If Sub_Objects(Active_sub, pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Sub_Objects(Active_sub, pos).Height)
            Current_Object.Width = PixelToInches(Sub_Objects(Active_sub, pos).width)
           
            Current_Object.Top = PixelToInches(Sub_Objects(Active_sub, pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Objects(Active_sub, pos).Left)

            Current_Object.CanGrow = Sub_Objects(Active_sub, pos).Can_Grow
            Current_Object.CanShrink = Sub_Objects(Active_sub, pos).Can_Shrink
        Else
            Current_Object.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Sizes the group header to the lowest bottom edge among the visible controls of frm's section
    ''' named GroupHeader1. That section is looked up by name on frm; Group_Header only receives the
    ''' resulting height.
    ''' </summary>
    Public Sub Custom_Find_Height_Of_SectionSub_Group_Header_Area(ByVal Active_sub As Integer, ByVal frm As GrapeCity.ActiveReports.SectionReport, ByRef Group_Header As GrapeCity.ActiveReports.SectionReportModel.GroupHeader)

        ' Slot 0 of the section's records acts as the gate: a status of 0 leaves the header height
        ' unchanged.
        If Sub_Objects(Active_sub, 0).status <> 0 Then
            Dim GH_tallest As Single

            GH_tallest = 0

            ' Hidden controls are skipped, so this needs to run after the Setup_ routines have set
            ' Visible for this section.
            For Each c As GrapeCity.ActiveReports.SectionReportModel.ARControl In frm.Sections("GroupHeader1").Controls()
                ' An exception from any one control is swallowed and that control is ignored, so
                ' one failing read does not stop the scan.
                Try
                    If c.Visible Then
                        If c.GetType = GetType(GrapeCity.ActiveReports.SectionReportModel.Line) Then
                            Dim lin As GrapeCity.ActiveReports.SectionReportModel.Line = CType(c, GrapeCity.ActiveReports.SectionReportModel.Line)
                            ' A line's bottom is the larger of its two Y values, because Y1 may
                            ' lie below Y2; lines are measured by their end points rather than Top
                            ' + Height.
                            If lin.Y1 > lin.Y2 Then
                                If lin.Y1 > GH_tallest Then
                                    GH_tallest = lin.Y1
                                End If
                            Else
                                If lin.Y2 > GH_tallest Then
                                    GH_tallest = lin.Y2
                                End If
                            End If
                        Else
                            ' Other controls end at Top + Height, e.g. Top 0.5 and Height 0.25
                            ' give 0.75. With a line ending at Y 1.0 as well, the header becomes
                            ' 1.0.
                            If c.Top + c.Height > GH_tallest Then
                                GH_tallest = c.Top + c.Height
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            ' GH_tallest starts at 0 and only grows, so this test passes every time; with no
            ' visible controls, the header height becomes 0.
            If GH_tallest > -1 Then
                Group_Header.Height = GH_tallest
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True (-1 as an Integer) as soon as one notebook file exists among the enabled
    ''' sources, and False (0) otherwise.
    ''' </summary>
    Public Function Find_Custom_family_NoteBook_Section_exist() As Integer

        ' Slots 1 to 3 of record row 16 switch on three sources, checked in order: a G-prefixed
        ' file for the surname id, then a V-prefixed one, then one file per person id. The first
        ' file found ends the search, and comparing status with True matches only a status of -1.
        If Sub_Objects(16, 1).status = True Then
            If IO.File.Exists(Nbpath & "G" & Report_surname_id & ".fll") = True Then
                Find_Custom_family_NoteBook_Section_exist = True
                Exit Function
            End If
        End If
        If Sub_Objects(16, 2).status = True Then
            If IO.File.Exists(Nbpath & "V" & Report_surname_id & ".fll") = True Then
                Find_Custom_family_NoteBook_Section_exist = True
                Exit Function
            End If
        End If
        If Sub_Objects(16, 3).status = True Then
            ' An empty id array (UBound -1) makes the loop run zero times.
            For i = 0 To UBound(Report_person_id)
                If IO.File.Exists(Nbpath & Report_person_id(i) & ".fll") = True Then
                    Find_Custom_family_NoteBook_Section_exist = True
                    Exit Function
                End If
            Next
        End If


        ' Reached only when no enabled source has a file, including when all three slots are off.
        Find_Custom_family_NoteBook_Section_exist = False
    End Function

    ''' <summary>
    ''' A person's details for the personal details slots 2 to 16, in the order Report_Section_Sub_Reports names them
    ''' (condition, prefer/actual name, gender, mobile, email, other surname, middle name, occupation, birth date, school year,
    ''' title, condition, business phone, email and fax), from the report tables B, C and G. A detail the person hid stays
    ''' empty unless the report shows hidden ones (Format_Page's Hidden_ flags).
    ''' </summary>
    Public Function Custom_Personal_Details_Slots(ByVal id As Integer) As String()
        ' Fifteen slots, indexes 0 to 14; any slot not filled below stays Nothing rather than an
        ' empty string.
        Dim v(14) As String
        ' A detail counts as shown when the report's show flag is -1 or the row's hidden column
        ' reads 0. Example: a flag of 0 and a hidden column of "1" give Val 1, so the detail is
        ' left out.
        Dim shown = Function(row As DataRow, hidden As String, show As Integer) show = -1 OrElse Val(MNS(row(hidden))) = 0
        ' If a table yields several rows for the id, later rows overwrite earlier ones slot by
        ' slot.
        For Each row As DataRow In Family_Table_Data("B", "person_id=" & id)
            If shown(row, "Preferred_Name_hidden", Hidden_Prefer_Given) Then v(1) = MNS(row("preferred_name"))
            ' FindIndex returns the first status column that is non-zero, so the list order sets
            ' the priority: a row with both Privacy and Archive set gives index 1.
            Dim condition As Integer = Array.FindIndex({"Active", "Privacy", "Prospect", "Archive", "Contact", "Decease"}, Function(flag) Val(MNS(row(flag))) <> 0)
            ' The display names line up index for index with the column list, so index 1 shows
            ' "Privacy Request" in both slot 0 and slot 11. With no flag set, the index is -1 and
            ' both slots stay unchanged.
            If condition > -1 Then v(0) = {"Active", "Privacy Request", "Prospect", "Archive", "Contact", "Deceased"}(condition) : v(11) = v(0)
        Next
        For Each row As DataRow In Family_Table_Data("G", "person_id=" & id)
            If shown(row, "Bussiness_hidden", Hidden_occupation) Then v(7) = MNS(row("occupation"))
        Next
        For Each row As DataRow In Family_Table_Data("C", "person_id=" & id)
            ' Gender values 0, 1 and 2 map to "", "Male" and "Female" through Choose's 1-based
            ' index; any other value falls outside Choose's range and gives Nothing.
            v(2) = Choose(Val(MNS(row("Gender"))) + 1, "", "Male", "Female")
            If shown(row, "Mobile_hidden", Hidden_personal_phone) Then v(3) = MNS(row("Mobile_Phone"))
            If shown(row, "Email_hidden", Hidden_personal_email) Then v(4) = MNS(row("Personal_Email"))
            If shown(row, "surname_hidden", Hidden_Other_surname) Then v(5) = MNS(row("other_surname"))
            If shown(row, "middle_hidden", Hidden_middle) Then v(6) = MNS(row("middle_name"))
            ' An empty birth date is skipped before Date_Short_Time is called, so only non-empty
            ' values are formatted.
            If shown(row, "birthdate_hidden", Hidden_Birth) AndAlso Len(MNS(row("Birthdate"))) > 0 Then v(8) = Date_Short_Time(MNS(row("Birthdate")))
            ' School year has no hidden flag; it is filled whenever its value is non-zero.
            If Val(MNS(row("School_Year"))) <> 0 Then v(9) = MNS(row("School_Year"))
            If shown(row, "Title_hidden", Hidden_Title) Then v(10) = MNS(row("Title"))
            If shown(row, "Bussiness_phone_hidden", Hidden_bussiness_phone) Then v(12) = MNS(row("Business_Phone"))
            If shown(row, "Bussiness_email_hidden", Hidden_Bussiness_email) Then v(13) = MNS(row("Business_Email"))
            If shown(row, "Bussiness_fax_hidden", Hidden_bussiness_fax) Then v(14) = MNS(row("business_fax"))
        Next
        Return v
    End Function

End Module
