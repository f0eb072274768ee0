' Fills and reads three kinds of WinForms ComboBox used for text styling: font sizes, installed
' font families and named colours. Set_Font_Size_combo, Setup_Fonts_Combo and Setup_Colour_Combo
' fill a combo. The Find_ and Setup_Font_Size routines select an entry from a stored size or name.
' Retrieve_Font_size, Get_Font_Name and Get_Color_Name turn the selection back into a size or
' name, falling back to 10, Arial or Black. Font and colour combos hold Font and Color objects, so
' names are cut out of each item's ToString text, and Draw_Font_Combo and Draw_Colour_Combo paint
' those items from a DrawItem event.
Imports System.Drawing.Drawing2D

Module Common_Font_Colour

    Public Function Retrieve_Font_size(ByVal Font_size As ComboBox) As Integer

        If Font_size.SelectedIndex = -1 Then
            Retrieve_Font_size = 10
        Else
            ' Val reads the leading number of the item text, so an item "12" gives 12 and text
            ' with no leading digits gives 0.
            Retrieve_Font_size = Val(Font_size.Items(Font_size.SelectedIndex).ToString)
        End If

    End Function

    Public Sub Find_font_Size(ByRef Font_size As ComboBox, ByVal sz As Integer)

        ' Compares the value ComboItemD gives for each index with sz and selects the first match;
        ' when none matches it falls back to index 2, which is the size 10 when the list was built
        ' by Set_Font_Size_combo on an empty combo.
        For i = 0 To Font_size.Items.Count - 1
            If ComboItemD(Font_size, i) = sz Then
                Font_size.SelectedIndex = i
                Exit Sub
            End If
        Next i

        Font_size.SelectedIndex = 2

    End Sub

    Public Sub Set_Font_Size_combo(ByVal Font_size As ComboBox, Optional ByVal size_start As Integer = -1)

        ' Seventeen sizes go in ascending order from 8 to 96; the fallback index 2 used throughout
        ' this module is the third of them, 10, only when the combo starts empty.
        ComboBuild(Font_size, "8", 8)
        ComboBuild(Font_size, "9", 9)
        ComboBuild(Font_size, "10", 10)
        ComboBuild(Font_size, "11", 11)
        ComboBuild(Font_size, "12", 12)
        ComboBuild(Font_size, "14", 14)
        ComboBuild(Font_size, "16", 16)
        ComboBuild(Font_size, "18", 18)
        ComboBuild(Font_size, "20", 20)
        ComboBuild(Font_size, "24", 24)
        ComboBuild(Font_size, "36", 36)
        ComboBuild(Font_size, "42", 42)
        ComboBuild(Font_size, "48", 48)
        ComboBuild(Font_size, "60", 60)
        ComboBuild(Font_size, "72", 72)
        ComboBuild(Font_size, "84", 84)
        ComboBuild(Font_size, "96", 96)

        ' With the default size_start of -1 the selection is left as it was, and for an unselected
        ' combo Retrieve_Font_size then reports 10.
        If size_start <> -1 Then
            Dim found As Integer = 0
            For i = 0 To Font_size.Items.Count - 1
                If ComboItemD(Font_size, i) = size_start Then
                    Font_size.SelectedIndex = i
                    found = -1
                    Exit Sub
                End If
            Next i

            ' Reached only when no entry matched size_start, since a match leaves the sub at once;
            ' the third entry, 10, is then selected.
            If found = 0 Then Font_size.SelectedIndex = 2
        End If

    End Sub

    Public Sub Setup_Font_Size(ByVal alpha_font As ComboBox, ByVal font_size As Integer)

        Dim x As Integer
        ' Sizes of 7 or less, including 0 and negatives, are replaced by 10, so 5 gives x = 10
        ' while 12 stays 12; if no entry matches x the selection is left unchanged.
        If font_size > 7 Then
            x = font_size
        Else
            x = 10
        End If
        For i = 0 To alpha_font.Items.Count - 1

            If ComboItemD(alpha_font, i) = x Then
                alpha_font.SelectedIndex = i
                Exit For
            End If

        Next i

        If x = 0 Then alpha_font.SelectedIndex = 2

    End Sub

    Public Sub Find_Color_Name(ByVal Color_Display As ComboBox, ByVal cl As String)

        Dim xcolor As String

        Try
            For i = 0 To Color_Display.Items.Count - 1
                xcolor = Color_Display.Items(i).ToString
                ' Items are Color values, whose ToString reads like "Color [Red]"; taking Len - 8
                ' characters from position 8 drops the 7-character "Color [" prefix and the
                ' closing bracket, giving "Red" from that 11-character text, and the comparison
                ' ignores case.
                If UCase(cl) = UCase(Mid1(xcolor, 8, Len(xcolor) - 8)) Then
                    Color_Display.SelectedIndex = i
                    Exit Sub
                End If
            Next i

            ' Didn't find it, select Black 

            For i = 0 To Color_Display.Items.Count - 1
                xcolor = Color_Display.Items(i).ToString
                ' This second pass compares with "Black" case-sensitively, so if Black is not
                ' listed the selection is left unchanged.
                If "Black" = Mid1(xcolor, 8, Len(xcolor) - 8) Then
                    Color_Display.SelectedIndex = i
                    Exit Sub
                End If
            Next i

        Catch ex As Exception
            Color_Display.SelectedItem = 0
        End Try

    End Sub

    Public Sub Find_Font_Name(ByRef Font_Display As ComboBox, ByVal fnt As String)

        Try

            Dim xfont As String
            Dim i As Integer

            For i = 0 To Font_Display.Items.Count - 1

                xfont = Font_Display.Items(i).ToString

                ' Items are Font objects whose ToString reads like "[Font: Name=Arial, Size=9,
                ' ...]"; the text after the first "=" and before the next "," is the family name,
                ' so that example gives "Arial".
                Dim x = InStr(1, xfont, "=")
                xfont = Right1(xfont, Len(xfont) - x)

                x = InStr(1, xfont, ",")
                xfont = Left1(xfont, x - 1)

                ' If no family matches fnt, nothing is selected here and the current selection is
                ' kept.
                If UCase(fnt) = UCase(xfont) Then
                    Font_Display.SelectedIndex = i
                    Exit Sub
                End If

            Next i

        Catch ex As Exception
            Font_Display.SelectedItem = 0
        End Try

    End Sub

    Public Function Get_Color_Name(ByRef Color_Display As ComboBox) As String

        Try
            ' With no selection, or if the item text cannot be cut as expected, the name is Black;
            ' otherwise it is cut from "Color [Name]" text as in Find_Color_Name.
            If Color_Display.SelectedIndex = -1 Then
                Get_Color_Name = "Black"
                Exit Function
            End If

            Dim fff As String = Color_Display.SelectedItem.ToString
            Get_Color_Name = Mid1(fff, 8, Len(fff) - 8)

        Catch ex As Exception
            Get_Color_Name = "Black"
        End Try

    End Function

    Public Function Get_Font_Name(ByVal Font_Display As ComboBox) As String

        Try
            ' Same fallback pattern with Arial, and the name is cut from the Font text as in
            ' Find_Font_Name.
            If Font_Display.SelectedIndex = -1 Then
                Get_Font_Name = "Arial"
                Exit Function
            End If

            Dim colour As String = Font_Display.SelectedItem.ToString

            Dim x = InStr(1, colour, "=")

            colour = Right1(colour, Len(colour) - x)
            x = InStr(1, colour, ",")
            Get_Font_Name = Left1(colour, x - 1)

        Catch ex As Exception
            Get_Font_Name = "Arial"
        End Try

    End Function

    Public Sub Setup_Fonts_Combo(ByRef Font_Display As ComboBox, Optional ByVal Font_Start As String = "Arial")

        If Len(Font_Start) = 0 Then Font_Start = "Arial"

        Dim item_count As Integer = 0
        Dim founditem As Integer = 0
        ' The combo owns the Font objects it holds, so each is disposed before the list is
        ' cleared; every existing item must be a Font, or the cast throws out of this sub.
        If Font_Display.Items.Count > 0 Then
            For i = 0 To Font_Display.Items.Count - 1
                CType(Font_Display.Items(i), Font).Dispose()
            Next
            Font_Display.Items.Clear()
        End If

        Dim lFontsFamilies() As System.Drawing.FontFamily
        lFontsFamilies = System.Drawing.FontFamily.Families
        For i = 0 To lFontsFamilies.Length - 1

            Dim myfont As Font = Nothing
            ' Each family gets the first style it supports from Regular, Bold, Italic, then
            ' Underline when Strikeout is unavailable, at the combo's own font size; a family
            ' matching none of these is left out.
            If lFontsFamilies(i).IsStyleAvailable(FontStyle.Regular) Then
                myfont = New Font(lFontsFamilies(i).Name, Font_Display.Font.Size)
            ElseIf lFontsFamilies(i).IsStyleAvailable(FontStyle.Bold) Then
                myfont = New Font(lFontsFamilies(i).Name, Font_Display.Font.Size, FontStyle.Bold)
            ElseIf lFontsFamilies(i).IsStyleAvailable(FontStyle.Italic) Then
                myfont = New Font(lFontsFamilies(i).Name, Font_Display.Font.Size, FontStyle.Italic)
            ElseIf lFontsFamilies(i).IsStyleAvailable(FontStyle.Strikeout) = False AndAlso
                    lFontsFamilies(i).IsStyleAvailable(FontStyle.Underline) Then
                myfont = New Font(lFontsFamilies(i).Name, Font_Display.Font.Size, FontStyle.Underline)
            End If


            ' Cambria Math is left out by name, ignoring case, and its Font is disposed because
            ' the combo will not own it.
            If myfont IsNot Nothing AndAlso UCase(myfont.Name) <> "CAMBRIA MATH" Then


                ' item_count counts only added fonts, so after the clear above it equals the new
                ' item's index; if no family matches Font_Start, founditem stays 0 and the first
                ' listed family is selected.
                If UCase(myfont.Name) = UCase(Font_Start) Then founditem = item_count
                Font_Display.Items.Add(myfont)
                item_count += 1
            ElseIf myfont IsNot Nothing Then
                myfont.Dispose()
            End If
        Next

        Font_Display.SelectedIndex = founditem

    End Sub

    Public Sub Draw_Font_Combo(ByRef Font_Display As ComboBox, ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        With e

            ' Calls reporting -1 or an index past the list draw nothing.
            If .Index = -1 OrElse .Index >= Font_Display.Items.Count Then Exit Sub

            .DrawBackground()
            If (e.State And DrawItemState.Focus) <> 0 Then
                'Draw a focus rectangle around the item if needed
                e.DrawFocusRectangle()
            End If

            Dim fontBrush As Brush = Nothing

            Try

                fontBrush = New SolidBrush(e.ForeColor)

                ' Each entry shows its family name written in that Font itself; e.ForeColor
                ' already reflects the selected or unselected state.
                e.Graphics.DrawString(DirectCast(Font_Display.Items(e.Index), Font).Name,
                                      DirectCast(Font_Display.Items(e.Index), Font), fontBrush, e.Bounds)

            Finally

                If fontBrush IsNot Nothing Then fontBrush.Dispose()
                fontBrush = Nothing

            End Try

        End With


    End Sub

    Public Sub Setup_Colour_Combo(ByRef Combo1 As ComboBox, Optional ByVal Colour_Find As String = "Black", Optional ByVal Allow_transparent As Integer = 0)

        Dim i As Integer
        Dim color_selection As Integer = 0

        Try

            i = 0

            ' Only non-system KnownColor names are listed, in enum order; Aqua is always left out,
            ' and Transparent is kept only when Allow_transparent is -1.
            For Each name As String In [Enum].GetNames(GetType(KnownColor))

                Dim n As Color = Color.FromName(name)
                If Not n.IsSystemColor Then

                    ' i counts only the colours actually added, so color_selection is the list
                    ' index of Colour_Find when the combo starts empty; when no name matches,
                    ' index 0 is selected.
                    If UCase(name) = UCase(Colour_Find) Then color_selection = i
                    If UCase(name) = "AQUA" Then Continue For

                    If Allow_transparent = -1 Then
                        Combo1.Items.Add(n)
                        i += 1
                        Continue For
                    End If

                    If UCase(name) = "TRANSPARENT" Then Continue For

                    Combo1.Items.Add(n)
                    i += 1
                End If
            Next

            ' Any exception from filling or selecting is swallowed, so the combo can be left
            ' partly filled or unselected.
            Combo1.SelectedIndex = color_selection

        Catch ex As Exception
        End Try

    End Sub

    Public Sub Draw_Colour_Combo(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        Try

            '  make sure control has focus to get the focus rectangle
            e.DrawBackground()
            e.DrawFocusRectangle()
            If e.Index >= 0 Then

                ' Every item must be a Color; any other item throws, the exception is swallowed
                ' and that row keeps only the background drawn above.
                Dim M As Color = CType(CType(sender, ComboBox).Items(e.Index), Color)

                Dim SampleColor As Color = M

                ' The swatch sits 6 pixels from the control's left edge, as wide as the item is
                ' tall and 5 pixels shorter; for a 16-pixel item it is 16 by 11 at top + 2, and
                ' the outline after Inflate(1, 1) is 18 by 13 at x 5, top + 1.
                Dim Sample As New Rectangle(6, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)
                Dim OtherBrush As Brush = Brushes.White

                '  make sure control has focus to get the focus rectangle
                e.DrawBackground()
                e.DrawFocusRectangle()

                ' White text on selected rows and black otherwise, to contrast with the background
                ' DrawBackground paints for that state.
                If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                    OtherBrush = Brushes.White
                Else
                    OtherBrush = Brushes.Black
                End If

                Using samplePen As New Pen(SampleColor), sampleBrush As New SolidBrush(SampleColor)
                    e.Graphics.DrawRectangle(samplePen, Sample)
                    e.Graphics.FillRectangle(sampleBrush, Sample)
                End Using
                Sample.Inflate(1, 1)
                e.Graphics.DrawRectangle(Pens.Black, Sample)

                ' The name starts at the item height plus 12 (x = 28 for a 16-pixel item) and is
                ' centred vertically with integer division, so a 13-pixel font on a 16-pixel item
                ' sits at top + 1.
                e.Graphics.DrawString(SampleColor.Name, CType(sender, ComboBox).Font, OtherBrush, e.Bounds.Height + 12, (e.Bounds.Height - CType(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)

            End If

        Catch ex As Exception
        End Try

    End Sub
End Module
