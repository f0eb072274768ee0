''' <summary>
''' Applies stored layout settings from the shared Header_Objects array to the controls of an
''' ActiveReports section report header. Each Setup_* routine takes a control and an index pos into
''' Header_Objects. It shows the control only when that entry's status is -1, otherwise hides it,
''' and converts stored pixel measures to inches through CommonFunction.PixelToInches. Text boxes
''' also get font and fill through Setup_Report_font and Setup_Object_Backcolour, while shapes and
''' lines take their colours by name.
''' </summary>
Module Customs_Header
    ''' <summary>
    ''' Sets a fixed-text label whose caption comes from Label_text, unlike
    ''' Setup_Header_Report_Objects, which writes Text only when hiding.
    ''' </summary>
    Public Sub Setup_Header_Label_Objects(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Setup_Header_Object_Position(Current_Object, Header_Objects(pos).Height, Header_Objects(pos).width, Header_Objects(pos).Top, Header_Objects(pos).Left)
            Setup_Report_font(Current_Object, Header_Objects(pos).Font, Header_Objects(pos).Font_Size, Header_Objects(pos).Font_Bold, Header_Objects(pos).Font_Italic, Header_Objects(pos).Font_Underline, Header_Objects(pos).Font_Alignment, Header_Objects(pos).ForColor)
            Setup_Object_Backcolour(Current_Object, Header_Objects(pos).FillColor)
            Current_Object.Text = Header_Objects(pos).Label_text
        Else
            ' Hidden labels are also blanked so a caption from earlier setup does not linger in
            ' the control.
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each stored pixel value is converted separately; callers must pass them in the order height,
    ''' width, top, left.
    ''' </summary>
    Public Sub Setup_Header_Object_Position(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal O_Height As Single, ByVal O_Width As Single, ByVal O_top As Single, ByVal O_Left As Single)
        Current_Object.Height = CommonFunction.PixelToInches(O_Height)
        Current_Object.Width = CommonFunction.PixelToInches(O_Width)
        Current_Object.Top = CommonFunction.PixelToInches(O_top)
        Current_Object.Left = CommonFunction.PixelToInches(O_Left)
    End Sub
    Public Sub Setup_Header_Frame_Objects(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Shape, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = CommonFunction.PixelToInches(Header_Objects(pos).Height)
            Current_Object.Width = CommonFunction.PixelToInches(Header_Objects(pos).width)
            Current_Object.Top = CommonFunction.PixelToInches(Header_Objects(pos).Top)
            Current_Object.Left = CommonFunction.PixelToInches(Header_Objects(pos).Left)
            ' Frames draw one unit heavier than the stored weight, while the line routines use it
            ' as stored, so a stored 0 gives a frame weight of 1.
            Current_Object.LineWeight = Header_Objects(pos).Line_weight + 1
            ' Colours are looked up by name. The default names Black and Transparent skip the
            ' assignment, so the control keeps the colour it already has.
            If Header_Objects(pos).ForColor <> "Black" Then
                Dim clr2 As Color = Color.FromName(Header_Objects(pos).ForColor)
                Current_Object.LineColor = clr2
            End If
            If Header_Objects(pos).FillColor <> "Transparent" Then
                Dim clr2 As Color = Color.FromName(Header_Objects(pos).FillColor)
                Current_Object.BackColor = clr2
            End If
        Else
            Current_Object.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Only the logo's box is set here; the picture content is not touched.
    ''' </summary>
    Public Sub Setup_Header_Logo(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Picture, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = CommonFunction.PixelToInches(Header_Objects(pos).Height)
            Current_Object.Width = CommonFunction.PixelToInches(Header_Objects(pos).width)
            Current_Object.Top = CommonFunction.PixelToInches(Header_Objects(pos).Top)
            Current_Object.Left = CommonFunction.PixelToInches(Header_Objects(pos).Left)
        Else
            Current_Object.Visible = False
        End If
    End Sub
    Public Sub Setup_Header_Horizontal_Line_Objects(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.X1 = CommonFunction.PixelToInches(Header_Objects(pos).Left)
            ' Horizontal lines take their span from Left and width and use Top for both ends, so
            ' the stored Height is ignored. For example, Left 10 px and width 100 px end at the
            ' inch value of 10 px plus that of 100 px.
            Current_Object.X2 = Current_Object.X1 + CommonFunction.PixelToInches(Header_Objects(pos).width)
            Current_Object.Y1 = CommonFunction.PixelToInches(Header_Objects(pos).Top)
            Current_Object.Y2 = CommonFunction.PixelToInches(Header_Objects(pos).Top)
            Current_Object.LineWeight = Header_Objects(pos).Line_weight
            If Header_Objects(pos).ForColor <> "Black" Then
                Dim clr2 As Color = Color.FromName(Header_Objects(pos).ForColor)
                Current_Object.LineColor = clr2
            End If
        Else
            Current_Object.Visible = False
        End If


    End Sub
    Public Sub Setup_Header_Vertical_Line_Objects(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Line, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Y1 = CommonFunction.PixelToInches(Header_Objects(pos).Top)
            Current_Object.X1 = CommonFunction.PixelToInches(Header_Objects(pos).Left)
            Current_Object.X2 = CommonFunction.PixelToInches(Header_Objects(pos).Left)
            ' Vertical lines mirror this: Left fixes X, Top and Height give the span, and the
            ' stored width is ignored.
            Current_Object.Y2 = Current_Object.Y1 + CommonFunction.PixelToInches(Header_Objects(pos).Height)
            Current_Object.LineWeight = Header_Objects(pos).Line_weight
            If Header_Objects(pos).ForColor <> "Black" Then
                Dim clr2 As Color = Color.FromName(Header_Objects(pos).ForColor)
                Current_Object.LineColor = clr2
            End If
        Else
            Current_Object.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Lays out a data text box like a label and adds CanGrow and CanShrink from the stored
    ''' settings, but Text is written only on the hidden path.
    ''' </summary>
    Public Sub Setup_Header_Report_Objects(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal pos As Integer)
        If Header_Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Setup_Header_Object_Position(Current_Object, Header_Objects(pos).Height, Header_Objects(pos).width, Header_Objects(pos).Top, Header_Objects(pos).Left)
            Setup_Report_font(Current_Object, Header_Objects(pos).Font, Header_Objects(pos).Font_Size, Header_Objects(pos).Font_Bold, Header_Objects(pos).Font_Italic, Header_Objects(pos).Font_Underline, Header_Objects(pos).Font_Alignment, Header_Objects(pos).ForColor)
            Setup_Object_Backcolour(Current_Object, Header_Objects(pos).FillColor)
            Current_Object.CanGrow = Header_Objects(pos).Can_Grow
            Current_Object.CanShrink = Header_Objects(pos).Can_Shrink
        Else
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub

End Module
