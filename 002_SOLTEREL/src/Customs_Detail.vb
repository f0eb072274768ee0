' Applies stored layout records from the shared Objects array to ActiveReports controls, one
' control per call, picked by the index pos. Each setup routine checks the record's status: -1
' shows the control and copies its pixel geometry converted to inches, with
' Custom_Report_Compansation subtracted from every top or Y coordinate; any other status hides it.
' Line and frame routines also set line weight and colours. The text box routines pass through
' Setup_Report_Object_Position, Setup_Report_font and Setup_Object_Backcolour. Objects must
' already hold a record at pos before any of these run.
Imports GrapeCity.ActiveReports.SectionReportModel

Module Customs_Detail

    Public Sub Setup_floating_Sub(ByRef Current_Object As SubReport, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Objects(pos).Height)
            Current_Object.Width = PixelToInches(Objects(pos).width)
            ' Only the vertical coordinate is shifted by the compensation; Left is converted
            ' without any offset, as in every routine here.
            Current_Object.Top = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.Left = PixelToInches(Objects(pos).Left)
        Else
            ' A hidden subreport keeps its previous size and position; only visibility changes.
            Current_Object.Visible = False
        End If
    End Sub

    Public Sub Setup_Main_Report_Portrait(ByRef Current_Object As Picture, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Objects(pos).Height)
            Current_Object.Width = PixelToInches(Objects(pos).width)
            Current_Object.Top = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.Left = PixelToInches(Objects(pos).Left)
        Else
            Current_Object.Visible = False
        End If
    End Sub

    Public Sub Setup_Vertical_Line_Objects(ByRef Current_Object As Line, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            ' The line is drawn downward from the record's top: X1 and X2 share the same Left, so
            ' the line has no horizontal extent and its length comes from Height alone.
            Current_Object.Y1 = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.X1 = PixelToInches(Objects(pos).Left)
            Current_Object.X2 = PixelToInches(Objects(pos).Left)
            ' Y2 builds on the already compensated Y1, so the compensation is applied once. For
            ' example, Top 100 and Height 50 give Y1 = PixelToInches(100) - PixelToInches(20) when
            ' the compensation is 20, and Y2 is that value plus PixelToInches(50).
            Current_Object.Y2 = (Current_Object.Y1 + PixelToInches(Objects(pos).Height))
            ' The stored weight is offset by one, so a record with Line_weight 0 yields LineWeight
            ' 1.
            Current_Object.LineWeight = Objects(pos).Line_weight + 1
            ' A colour named exactly "Black" is skipped and the control keeps its current
            ' LineColor; any other name goes through Color.FromName.
            If Objects(pos).ForColor <> "Black" Then
                Dim forcolor = System.Drawing.Color.FromName(Objects(pos).ForColor)
                Current_Object.LineColor = forcolor
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    Public Sub Setup_Frame_Objects(ByRef Current_Object As Shape, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.Height = PixelToInches(Objects(pos).Height)
            Current_Object.Width = PixelToInches(Objects(pos).width)
            Current_Object.Top = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.Left = PixelToInches(Objects(pos).Left)
            Current_Object.LineWeight = Objects(pos).Line_weight + 1
            If Objects(pos).ForColor <> "Black" Then
                Dim forcolor = System.Drawing.Color.FromName(Objects(pos).ForColor)
                Current_Object.LineColor = forcolor
            End If
            ' This check matches only the exact text "Transparent", unlike
            ' Setup_Object_Backcolour, which ignores case.
            If Objects(pos).FillColor <> "Transparent" Then
                Dim fillcolor = System.Drawing.Color.FromName(Objects(pos).FillColor)
                Current_Object.BackColor = fillcolor
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub
    Public Sub Setup_Horizontal_Line_Objects(ByRef Current_Object As Line, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Current_Object.X1 = PixelToInches(Objects(pos).Left)
            ' A horizontal line runs right from Left by Width, and both Y values get the same
            ' compensated Top, so Height is not used.
            Current_Object.X2 = (Current_Object.X1 + PixelToInches(Objects(pos).width))
            Current_Object.Y1 = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.Y2 = (PixelToInches(Objects(pos).Top) - PixelToInches(Custom_Report_Compansation))
            Current_Object.LineWeight = Objects(pos).Line_weight + 1
            If Objects(pos).ForColor <> "Black" Then
                Dim forcolor = System.Drawing.Color.FromName(Objects(pos).ForColor)
                Current_Object.LineColor = forcolor
            End If
        Else
            Current_Object.Visible = False
        End If
    End Sub

    Public Sub Setup_Label_Objects(ByRef Current_Object As TextBox, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Setup_Report_Object_Position(Current_Object, Objects(pos).Height, Objects(pos).width, Objects(pos).Top, Objects(pos).Left)
            Setup_Report_font(Current_Object, Objects(pos).Font, Objects(pos).Font_Size, Objects(pos).Font_Bold, Objects(pos).Font_Italic, Objects(pos).Font_Underline, Objects(pos).Font_Alignment, Objects(pos).ForColor)
            Setup_Object_Backcolour(Current_Object, Objects(pos).FillColor)
            ' Labels take fixed text from the record, whereas Setup_Report_Objects always clears
            ' Text.
            Current_Object.Text = Objects(pos).Label_text
        Else
            ' Text is cleared before hiding, so a hidden label carries no leftover text.
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub

    Public Sub Setup_Report_Objects(ByRef Current_Object As TextBox, ByVal pos As Integer)
        If Objects(pos).status = -1 Then
            Current_Object.Visible = True
            Setup_Report_Object_Position(Current_Object, Objects(pos).Height, Objects(pos).width, Objects(pos).Top, Objects(pos).Left)
            Setup_Report_font(Current_Object, Objects(pos).Font, Objects(pos).Font_Size, Objects(pos).Font_Bold, Objects(pos).Font_Italic, Objects(pos).Font_Underline, Objects(pos).Font_Alignment, Objects(pos).ForColor)
            Setup_Object_Backcolour(Current_Object, Objects(pos).FillColor)
            ' CanGrow and CanShrink come straight from the record, letting the box change height
            ' around whatever text is placed in it later.
            Current_Object.CanGrow = Objects(pos).Can_Grow
            Current_Object.CanShrink = Objects(pos).Can_Shrink
            Current_Object.Text = ""
        Else
            Current_Object.Text = ""
            Current_Object.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This is the shared positioning step for text boxes, with the same inch conversion and top
    ''' compensation as the other controls.
    ''' </summary>
    Public Sub Setup_Report_Object_Position(ByRef Current_Object As TextBox, ByVal O_Height As Single, ByVal O_Width As Single, ByVal O_top As Single, ByVal O_Left As Single)
        Current_Object.Height = PixelToInches(O_Height)
        Current_Object.Width = PixelToInches(O_Width)
        Current_Object.Top = (PixelToInches(O_top) - PixelToInches(Custom_Report_Compansation))
        Current_Object.Left = PixelToInches(O_Left)
    End Sub


    Public Sub Setup_Object_Backcolour(ByRef Current_Object As TextBox, ByVal Back_colour As String)

        ' UCase makes the comparison case-insensitive, so "transparent" or "TRANSPARENT" also
        ' leaves BackColor untouched.
        If UCase(Back_colour) <> "TRANSPARENT" Then
            Dim backcolor = System.Drawing.Color.FromName(Back_colour)
            Current_Object.BackColor = backcolor
        End If

    End Sub
End Module
