' Lays out ActiveReports controls at run time from two module-level description arrays:
' Sub_Section_Objects for detail-area items and Sub_Section_Header_Objects for header items, both
' indexed by slot number. Each Setup routine reads one slot. A Status of -1 makes the control
' visible and copies the slot's pixel geometry, converted with PixelToInches, and for text items
' also its font and colours; any other Status hides the control. Detail routines shift each Top up
' by a compensation offset, while header routines place items exactly as stored.
' Setup_Floating_Header drives the header routines across fixed slot ranges, and
' Custom_Find_Height_Of_Section_Group_Header_Area can then fit a group header to its visible
' controls.
Imports GrapeCity
Imports GrapeCity.ActiveReports

Module Custom_Floating_Sub

#Region "Detail Section Floating Objects"

    ''' <summary>
    ''' Configures a data text box from detail slot pos. It sets geometry, font, back colour and
    ''' growth flags but leaves Text alone, so the value shown comes from wherever the box is filled
    ''' elsewhere.
    ''' </summary>
    Public Sub Setup_Floating_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.TextBox, pos As Integer, Sub_Report_Compensation As Single)

        If Sub_Section_Objects(pos).status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Call Setup_Floating_Object_Position(Current_Object, Sub_Section_Objects(pos).Height, Sub_Section_Objects(pos).width, Sub_Section_Objects(pos).Top, Sub_Section_Objects(pos).Left, Sub_Report_compensation)
            Call Setup_Report_font(Current_Object, Sub_Section_Objects(pos).Font, Sub_Section_Objects(pos).Font_Size, Sub_Section_Objects(pos).Font_Bold, Sub_Section_Objects(pos).Font_Italic, Sub_Section_Objects(pos).Font_Underline, Sub_Section_Objects(pos).Font_Alignment, Sub_Section_Objects(pos).ForColor)
            Call Setup_Object_Backcolour(Current_Object, Sub_Section_Objects(pos).FillColor)
            ' The If(...) forces the stored flag to a Boolean before it reaches CanGrow and
            ' CanShrink.
            Current_Object.CanGrow = If(Sub_Section_Objects(pos).Can_Grow, True, False)
            Current_Object.CanShrink = If(Sub_Section_Objects(pos).Can_Shrink, True, False)

        Else
            ' Hidden boxes also have their text cleared, so a later Visible change would not
            ' reveal stale data.
            Current_Object.Text = ""
            Current_Object.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Shared positioning for text boxes. Each pixel value is converted on its own, and the
    ''' compensation is converted separately and subtracted from Top only, which moves the control
    ''' up without changing its size or horizontal place.
    ''' </summary>
    Public Sub Setup_Floating_Object_Position(ByRef Current_Object As ActiveReports.SectionReportModel.TextBox, O_Height As Single, O_Width As Single, O_top As Single, O_Left As Single, Sub_Report_Compensation As Single)
        Current_Object.Height = PixelToInches(O_Height)
        Current_Object.Width = PixelToInches(O_Width)
        ' For example, a stored Top of 150 with a compensation of 50 gives PixelToInches(150)
        ' minus PixelToInches(50), placing the box higher in the section by the converted 50
        ' pixels.
        Current_Object.Top = PixelToInches(O_top) - PixelToInches(Sub_Report_Compensation)
        Current_Object.Left = PixelToInches(O_Left)
    End Sub

    ''' <summary>
    ''' Same as Setup_Floating_Objects except that the caption comes from the slot's Label_text and
    ''' the growth flags are not touched, so labels keep whatever CanGrow and CanShrink the designer
    ''' gave them.
    ''' </summary>
    Public Sub Setup_Floating_Label_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.TextBox, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Call Setup_Floating_Object_Position(Current_Object, Sub_Section_Objects(pos).height, Sub_Section_Objects(pos).width, Sub_Section_Objects(pos).Top, Sub_Section_Objects(pos).Left, Sub_Report_compensation)
            Call Setup_Report_font(Current_Object, Sub_Section_Objects(pos).Font, Sub_Section_Objects(pos).Font_Size, Sub_Section_Objects(pos).Font_Bold, Sub_Section_Objects(pos).Font_Italic, Sub_Section_Objects(pos).Font_Underline, Sub_Section_Objects(pos).Font_Alignment, Sub_Section_Objects(pos).ForColor)
            Call Setup_Object_Backcolour(Current_Object, Sub_Section_Objects(pos).FillColor)
            ' The text is written after font and colour are applied; the order does not matter to
            ' the result, as each call sets independent properties.
            Current_Object.Text = Sub_Section_Objects(pos).Label_text

        Else
            Current_Object.Text = ""
            Current_Object.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Barcodes take only geometry from the slot; font, colours and growth in the slot are ignored,
    ''' and the barcode's Text is not cleared when hidden.
    ''' </summary>
    Public Sub Setup_Floating_BarCode_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Barcode, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Sub_Section_Objects(pos).Height)
            Current_Object.Width = PixelToInches(Sub_Section_Objects(pos).width)
            Current_Object.Top = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Section_Objects(pos).Left)
        Else
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A horizontal line is built from Left, Width and Top only; the slot's Height is ignored.
    ''' </summary>
    Public Sub Setup_Floating_Horizontal_Line_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Line, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.X1 = PixelToInches(Sub_Section_Objects(pos).Left)
            ' X2 is derived from the already converted X1, so a slot with Left 100 and Width 200
            ' runs from PixelToInches(100) to that plus PixelToInches(200).
            Current_Object.X2 = Current_Object.X1 + PixelToInches(Sub_Section_Objects(pos).Width)
            ' Y1 and Y2 get the same compensated value, which keeps the line perfectly horizontal.
            Current_Object.Y1 = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Y2 = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            ' Stored weights are shifted up by one, so a slot weight of 0 draws with LineWeight 1
            ' and a weight of 2 draws with 3.
            Current_Object.LineWeight = Sub_Section_Objects(pos).Line_weight + 1
            ' The colour name "Black" leaves LineColor as designed; any other name is resolved
            ' through Color.FromName.
            If Sub_Section_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Objects(pos).ForColor)

                Current_Object.LineColor = The_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the horizontal line: Left and Top fix the start point, Height sets the length, and
    ''' the slot's Width is ignored.
    ''' </summary>
    Public Sub Setup_Floating_Vertical_Line_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Line, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.Y1 = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.X1 = PixelToInches(Sub_Section_Objects(pos).Left)
            Current_Object.X2 = PixelToInches(Sub_Section_Objects(pos).Left)
            ' Y2 is computed from the already compensated Y1, so only the start point carries the
            ' compensation and the length stays the stored Height.
            Current_Object.Y2 = Current_Object.Y1 + PixelToInches(Sub_Section_Objects(pos).Height)
            Current_Object.LineWeight = Sub_Section_Objects(pos).Line_weight + 1
            If Sub_Section_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Objects(pos).ForColor)
                Current_Object.LineColor = The_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Frames are Shape controls positioned like text boxes, with the border weight and colour
    ''' handled as for lines.
    ''' </summary>
    Public Sub Setup_Floating_Frame_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Shape, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.Height = PixelToInches(Sub_Section_Objects(pos).Height)
            Current_Object.Width = PixelToInches(Sub_Section_Objects(pos).Width)
            Current_Object.Top = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Section_Objects(pos).Left)
            Current_Object.LineWeight = Sub_Section_Objects(pos).Line_weight + 1
            If Sub_Section_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Objects(pos).ForColor)
                Current_Object.LineColor = The_Color
            End If
            ' "Transparent" leaves BackColor unchanged; any other fill name is resolved through
            ' Color.FromName and applied as the shape's BackColor.
            If Sub_Section_Objects(pos).FillColor <> "Transparent" Then
                Dim The_Fill_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Objects(pos).FillColor)
                Current_Object.BackColor = The_Fill_Color
            End If

        Else
            Current_Object.Visible = False
        End If
    End Sub

#End Region


#Region "Header Floating Object Routines"

    ''' <summary>
    ''' Header version of the label routine. It reads Sub_Section_Header_Objects and positions
    ''' through Setup_Header_Object_Position, with no compensation parameter.
    ''' </summary>
    Public Sub Setup_Floating_Header_Label_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.TextBox, pos As Integer)
        If Sub_Section_Header_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Call Setup_Header_Object_Position(Current_Object, Sub_Section_Header_Objects(pos).Height, Sub_Section_Header_Objects(pos).Width, Sub_Section_Header_Objects(pos).Top, Sub_Section_Header_Objects(pos).Left)
            Call Setup_Report_font(Current_Object, Sub_Section_Header_Objects(pos).Font, Sub_Section_Header_Objects(pos).Font_Size, Sub_Section_Header_Objects(pos).Font_Bold, Sub_Section_Header_Objects(pos).Font_Italic, Sub_Section_Header_Objects(pos).Font_Underline, Sub_Section_Header_Objects(pos).Font_Alignment, Sub_Section_Header_Objects(pos).ForColor)
            Call Setup_Object_Backcolour(Current_Object, Sub_Section_Header_Objects(pos).FillColor)
            Current_Object.Text = Sub_Section_Header_Objects(pos).Label_text
        Else
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Header frame: the same steps as Setup_Floating_Frame_Objects, but reading header slots and
    ''' using Top without any compensation.
    ''' </summary>
    Public Sub Setup_Floating_Header_Frame_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Shape, pos As Integer)
        If Sub_Section_Header_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.Height = PixelToInches(Sub_Section_Header_Objects(pos).Height)
            Current_Object.Width = PixelToInches(Sub_Section_Header_Objects(pos).Width)
            ' Header Top is converted directly, so a header item sits exactly where its stored
            ' pixel Top says.
            Current_Object.Top = PixelToInches(Sub_Section_Header_Objects(pos).Top)
            Current_Object.Left = PixelToInches(Sub_Section_Header_Objects(pos).Left)
            Current_Object.LineWeight = Sub_Section_Header_Objects(pos).Line_weight + 1
            If Sub_Section_Header_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Header_Objects(pos).ForColor)
                Current_Object.LineColor = The_Color
            End If
            If Sub_Section_Header_Objects(pos).FillColor <> "Transparent" Then
                Dim The_Fill_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Header_Objects(pos).FillColor)
                Current_Object.BackColor = The_Fill_Color
            End If

        Else
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Header horizontal line: Left, Width and Top as for detail lines, uncompensated, with both Y
    ''' ends equal.
    ''' </summary>
    Public Sub Setup_Floating_Header_Horizontal_Line_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Line, pos As Integer)
        If Sub_Section_Header_Objects(pos).Status = -1 Then
            Current_Object.Visible = True
            Current_Object.X1 = PixelToInches(Sub_Section_Header_Objects(pos).Left)
            Current_Object.X2 = Current_Object.X1 + PixelToInches(Sub_Section_Header_Objects(pos).Width)
            Current_Object.Y1 = PixelToInches(Sub_Section_Header_Objects(pos).Top)
            Current_Object.Y2 = PixelToInches(Sub_Section_Header_Objects(pos).Top)
            Current_Object.LineWeight = Sub_Section_Header_Objects(pos).Line_weight + 1
            If Sub_Section_Header_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Header_Objects(pos).ForColor)
                Current_Object.LineColor = The_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Header vertical line: X1 and X2 are equal, and Y2 is Y1 plus the converted Height.
    ''' </summary>
    Public Sub Setup_Floating_Header_Vertical_Line_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.Line, pos As Integer)
        If Sub_Section_Header_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.Y1 = PixelToInches(Sub_Section_Header_Objects(pos).Top)
            Current_Object.X1 = PixelToInches(Sub_Section_Header_Objects(pos).Left)
            Current_Object.X2 = PixelToInches(Sub_Section_Header_Objects(pos).Left)
            Current_Object.Y2 = Current_Object.Y1 + PixelToInches(Sub_Section_Header_Objects(pos).Height)
            Current_Object.LineWeight = Sub_Section_Header_Objects(pos).Line_weight + 1
            If Sub_Section_Header_Objects(pos).ForColor <> "Black" Then
                Dim The_Color As System.Drawing.Color = System.Drawing.Color.FromName(Sub_Section_Header_Objects(pos).ForColor)
                Current_Object.LineColor = The_Color
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Positions a SubReport control from a detail slot, taking geometry only, with the same upward
    ''' compensation as the other detail routines.
    ''' </summary>
    Public Sub Setup_Floating_Sub_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.SubReport, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then 'visible
            Current_Object.Visible = True 'TRUE OTHERWISE CODE DOES NOT RUN ?????
            Current_Object.Height = PixelToInches(Sub_Section_Objects(pos).Height)
            Current_Object.Width = PixelToInches(Sub_Section_Objects(pos).Width)
            Current_Object.Top = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Section_Objects(pos).Left)
        Else
            Current_Object.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Rich-text slots are sized and placed like data text boxes and get growth flags, but no font
    ''' or colour is applied, so the formatting carried by the text itself is kept.
    ''' </summary>
    Public Sub Setup_Floating_RTF_Objects(ByRef Current_Object As ActiveReports.SectionReportModel.TextBox, pos As Integer, Sub_Report_Compensation As Single)
        If Sub_Section_Objects(pos).Status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Sub_Section_Objects(pos).Height)
            Current_Object.Width = PixelToInches(Sub_Section_Objects(pos).Width)
            Current_Object.Top = PixelToInches(Sub_Section_Objects(pos).Top) - PixelToInches(Sub_Report_Compensation)
            Current_Object.Left = PixelToInches(Sub_Section_Objects(pos).Left)
            Current_Object.CanGrow = If(Sub_Section_Objects(pos).Can_Grow, True, False)
            Current_Object.CanShrink = If(Sub_Section_Objects(pos).Can_Shrink, True, False)
        Else
            Current_Object.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Sets Group_Header.Height to the lowest bottom edge of the visible controls in the report's
    ''' section named "GroupHeader1". It measures controls as they stand, so it reflects the Setup
    ''' routines' positions only when it runs after them.
    ''' </summary>
    Public Sub Custom_Find_Height_Of_Section_Group_Header_Area(frm As SectionReport, ByRef Group_Header As ActiveReports.SectionReportModel.GroupHeader)

        ' A Status of 0 in detail slot 0 skips the whole resize, leaving the header at its current
        ' height.
        If Sub_Section_Objects(0).status = 0 Then Exit Sub
        'determine whether any floating objects exist

        Dim Max_Height As Single = 0
        ' Controls are read by the section name "GroupHeader1", while the height is written to the
        ' Group_Header argument, so the two should refer to the same section.
        For Each Current_Control As ActiveReports.SectionReportModel.ARControl In frm.Sections("GroupHeader1").Controls

            ' A control that throws while being measured is skipped, and the loop carries on with
            ' the rest.
            Try
                If Current_Control.Visible = True Then
                    If Current_Control.GetType() Is GetType(ActiveReports.SectionReportModel.Line) Then
                        Dim Current_Line As ActiveReports.SectionReportModel.Line = CType(Current_Control, ActiveReports.SectionReportModel.Line)
                        ' A line's bottom is the larger of its two Y ends. For example, Y1 0.5 and
                        ' Y2 1.2 count as 1.2 whichever end holds it.
                        If Current_Line.Y1 > Current_Line.Y2 Then
                            If Current_Line.Y1 > Max_Height Then
                                Max_Height = Current_Line.Y1
                            End If
                        Else
                            If Current_Line.Y2 > Max_Height Then
                                Max_Height = Current_Line.Y2
                            End If
                        End If

                    Else
                        ' Every other control counts as Top plus Height; a box at Top 0.3 with
                        ' Height 0.4 reaches 0.7.
                        If Current_Control.Top + Current_Control.Height > Max_Height Then
                            Max_Height = Current_Control.Top + Current_Control.Height
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        ' Max_Height starts at 0, so with no visible controls the header height is set to 0.
        If Max_Height > -1 Then
            Group_Header.Height = Max_Height


        End If
    End Sub


    ''' <summary>
    ''' A floating sub-report's header from Sub_Section_Header_Objects (height and growth from Sub_Section_Objects(0)) and
    ''' its items: labels in slots 0-4, frames 5-9, horizontal lines 10-14, vertical lines 15-24.
    ''' </summary>
    Public Sub Setup_Floating_Header(ByRef Group_Header As ActiveReports.SectionReportModel.GroupHeader, labels() As ActiveReports.SectionReportModel.TextBox,
                                     frames() As ActiveReports.SectionReportModel.Shape, lines() As ActiveReports.SectionReportModel.Line)
        ' Header sizing comes from detail slot 0, not from the header array; in VB, True compares
        ' equal to -1 against a number, the same visible value the other routines test.
        If Sub_Section_Objects(0).status = True Then
            Group_Header.Height = PixelToInches(Sub_Section_Objects(0).Height)
            Group_Header.CanGrow = CBool(Sub_Section_Objects(0).Can_Grow)
            Group_Header.CanShrink = CBool(Sub_Section_Objects(0).Can_Shrink)
        End If
        ' Each pass handles one label and one frame; the labels, frames and lines arrays must hold
        ' at least 5, 5 and 15 controls, or the indexing here fails.
        For i As Integer = 0 To 4
            Setup_Floating_Header_Label_Objects(labels(i), i)
            Setup_Floating_Header_Frame_Objects(frames(i), i + 5)
        Next
        ' Line controls 0 to 4 become horizontal lines and 5 to 14 become vertical lines, each
        ' reading slot i + 10; for example, lines(7) is drawn vertically from header slot 17.
        For i As Integer = 0 To 14
            If i < 5 Then Setup_Floating_Header_Horizontal_Line_Objects(lines(i), i + 10) Else Setup_Floating_Header_Vertical_Line_Objects(lines(i), i + 10)
        Next
    End Sub

End Module
