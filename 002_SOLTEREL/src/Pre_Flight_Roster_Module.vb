''' <summary>
''' Answers size and text questions about the roster grid on a shared Pre_Flight_Create_Roster form
''' and works out pixel sizes for laying that grid out. Every member reads through
''' Access_Form_Roster_Grid, so it must be assigned before any call. Text is measured by putting it
''' into the form's Title_Test, Grid_Test or font_test control and reading back that control's Width
''' and Height, so the fonts on those controls decide every result. Roster_Work_Out_Column_width
''' fills the shared Roster_Column_W and Roster_Row_H arrays in pixels and trims row heights with
''' one of the Adjustment_Go tables, while the smaller functions convert single sizes to inches
''' through PixelToInches.
''' </summary>
Module Pre_Flight_Roster_Module
    ''' <summary>
    ''' Shared form reference; while it is Nothing, every member below throws on its first
    ''' dereference.
    ''' </summary>
    Friend Access_Form_Roster_Grid As Pre_Flight_Create_Roster

    Public Function Roster_Duty_Count() As Integer
        ' Returns the last column index, not a count: 5 columns give 4, and an empty grid gives
        ' -1.
        Return Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1
    End Function

    Public Function Roster_Row_Count() As Integer
        ' Returns the last row index in the same way: 3 rows give 2, and no rows give -1.
        Return Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1
    End Function

    Public Function Roster_Column_width(x As Integer) As Single
        ' x is a zero-based column index; the width is taken from that column's header cell in
        ' pixels and returned in inches.
        Return PixelToInches(Access_Form_Roster_Grid.roster_Grid.Columns.Item(x).HeaderCell.Size.Width)
    End Function

    Public Function Roster_Row_width() As Single
        ' The top-left header cell stands in for the whole row-header column here, so this width
        ' is the row-header column width.
        Return PixelToInches(Access_Form_Roster_Grid.roster_Grid.TopLeftHeaderCell.Size.Width)
    End Function

    Public Function Roster_Row_Height() As Single
        Return PixelToInches(Access_Form_Roster_Grid.roster_Grid.TopLeftHeaderCell.Size.Height)
    End Function

    Public Function Roster_Header_Text(x As Integer) As String
        ' Reads the header cell's Value, which can differ from the column's HeaderText read by
        ' Roster_Column_Header_Text.
        Return Access_Form_Roster_Grid.roster_Grid.Columns(x).HeaderCell.Value
    End Function

    Public Function Roster_Row_Header_Text(x As Integer) As String
        Return Access_Form_Roster_Grid.roster_Grid.Rows(x).HeaderCell.Value
    End Function

    Public Function Roster_Column_Header_Text(x As Integer) As String
        Return Access_Form_Roster_Grid.roster_Grid.Columns(x).HeaderText
    End Function

    Public Sub Roster_Get_Title_Size(txt As String, ByRef height As Single, ByRef width As Single)
        ' Measures by assignment: the control's Height and Width are read right after its text
        ' changes, so the result is only as good as the control's resizing to its text.
        Access_Form_Roster_Grid.Title_Test.Text = txt
        height = PixelToInches(Access_Form_Roster_Grid.Title_Test.Height)
        width = PixelToInches(Access_Form_Roster_Grid.Title_Test.Width)
    End Sub

    Public Function Roster_Row_Column_Text(x As Integer, y As Integer) As String
        ' x is the row index and y the column index.
        Return Access_Form_Roster_Grid.roster_Grid.Rows(x).Cells(y).Value
    End Function

    ''' <summary>
    ''' Header_Height gets the top-left header height plus any Batang padding, taken before the
    ''' column headings are measured, so it can end up below the final Roster_Row_H(0).
    ''' </summary>
    Public Sub Roster_Work_Out_Column_width(ByRef Header_Height As Integer)
        Dim grid_font_type As Integer
        Dim adjustment As Integer
        Dim want_w, want_h As Integer
        Dim y As Integer
        Dim extra As Integer
        Dim grid_extra As Integer
        grid_font_type = 0
        ' grid_font_type selects the row-height trimming table; any other font or size leaves it
        ' 0, so no trimming is applied.
        If Access_Form_Roster_Grid.Grid_Test.Font.Name = "Arial" And Access_Form_Roster_Grid.Grid_Test.Font.Size = 8 Then grid_font_type = 1 ' Arial 8
        If Access_Form_Roster_Grid.Grid_Test.Font.Name = "Arial Narrow" And Access_Form_Roster_Grid.Grid_Test.Font.Size = 8 Then grid_font_type = 2 ' Arial Narrow 8
        If Access_Form_Roster_Grid.Grid_Test.Font.Name = "Arial" And Access_Form_Roster_Grid.Grid_Test.Font.Size = 10 Then grid_font_type = 3 ' Arial 10
        If Access_Form_Roster_Grid.Grid_Test.Font.Name = "Arial Narrow" And Access_Form_Roster_Grid.Grid_Test.Font.Size = 10 Then grid_font_type = 4 ' Arial Narrow 10

        'should be 0
        grid_extra = 0
        extra = 0

        ' Batang adds 10 pixels to every title-control measurement (extra) and to every data-cell
        ' measurement (grid_extra).
        If UCase(Roster_Title_Font) = "BATANG" Then extra = 10
        If UCase(Roster_Grid_Font) = "BATANG" Then grid_extra = 10
        ' Count+1 slots each: slot 0 is the row-header column or heading row, slot i+1 is grid
        ' column or row i. ReDim without Preserve drops any earlier sizes.
        ReDim Roster_Column_W(Access_Form_Roster_Grid.roster_Grid.Columns.Count)
        ReDim Roster_Row_H(Access_Form_Roster_Grid.roster_Grid.Rows.Count)
        ' The top-left header cell seeds both the row-header column width and the heading row
        ' height.
        Access_Form_Roster_Grid.Title_Test.Text = Access_Form_Roster_Grid.roster_Grid.TopLeftHeaderCell.Value
        want_w = Access_Form_Roster_Grid.Title_Test.Width + extra
        want_h = Access_Form_Roster_Grid.Title_Test.Height + extra
        Roster_Column_W(0) = want_w
        Roster_Row_H(0) = want_h
        Header_Height = want_h

        For x = 0 To Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1
            ' the height of the rows  
            Access_Form_Roster_Grid.Title_Test.Text = Access_Form_Roster_Grid.roster_Grid.Rows(x).HeaderCell.Value

            ' The row-header column widens to the widest row header, and each row's height starts
            ' at its header's height.
            If Access_Form_Roster_Grid.Title_Test.Width + extra > Roster_Column_W(0) Then
                Roster_Column_W(0) = (Access_Form_Roster_Grid.Title_Test.Width + extra) 'width - make it slightly wider
            End If
            Roster_Row_H(x + 1) = Access_Form_Roster_Grid.Title_Test.Height + extra
        Next

        For x = 0 To Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1
            Access_Form_Roster_Grid.Title_Test.Text = Access_Form_Roster_Grid.roster_Grid.Columns(x).HeaderCell.Value 'headings
            ' The heading row grows to the tallest column heading, without the Batang padding;
            ' each column starts at its heading width.
            If Access_Form_Roster_Grid.Title_Test.Height > Roster_Row_H(0) Then Roster_Row_H(0) = Access_Form_Roster_Grid.Title_Test.Height 'heading row
            Roster_Column_W(x + 1) = Access_Form_Roster_Grid.Title_Test.Width

            ' Headings containing "&" get 10 more pixels of width.
            If InStr(Access_Form_Roster_Grid.Title_Test.Text, "&") > 0 Then
                Roster_Column_W(x + 1) = Roster_Column_W(x + 1) + 10
            End If
        Next

        ' Normal roster: every column's cells take part in widths and heights.
        If Do_Personal_Roster_Table = False Then
            For x = 0 To Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1
                want_w = Roster_Column_W(x + 1)
                For y = 0 To Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1
                    Access_Form_Roster_Grid.Grid_Test.Text = Access_Form_Roster_Grid.roster_Grid.Rows(y).Cells(x).Value
                    ' want_w is the running maximum for this column, so the column ends at the
                    ' widest of its heading and its cells.
                    If Access_Form_Roster_Grid.Grid_Test.Width + grid_extra > want_w Then
                        Roster_Column_W(x + 1) = Access_Form_Roster_Grid.Grid_Test.Width + grid_extra
                        want_w = Access_Form_Roster_Grid.Grid_Test.Width + grid_extra
                    End If
                Next
            Next

            For y = 0 To Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1 ' ok do the rows
                want_h = Roster_Row_H(y + 1)
                For x = 0 To Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1 'Find row height
                    Access_Form_Roster_Grid.Grid_Test.Text = Access_Form_Roster_Grid.roster_Grid.Rows(y).Cells(x).Value

                    ' Only a cell taller than the current row height triggers a trimmed
                    ' re-measure; the trim comes from Grid_Test's raw height, before grid_extra.
                    If Access_Form_Roster_Grid.Grid_Test.Height + grid_extra > want_h Then

                        adjustment = 0
                        Select Case grid_font_type
                            Case 1
                                ' OK for the Arial 8 this works
                                Adjustment_Go1(adjustment)

                            Case 2
                                ' OK for the Arial Narrow 8 this works
                                Adjustment_Go2(adjustment)

                            Case 3
                                ' OK for the Arial 10 this works
                                Adjustment_Go3(adjustment)

                            Case 4
                                Adjustment_Go4(adjustment)

                        End Select

                        ' Example: Arial 8, no Batang, row seeded at 20, cell measures 42; 42 >
                        ' 20, Adjustment_Go1 returns 4, so the row becomes 38.
                        Roster_Row_H(y + 1) = Access_Form_Roster_Grid.Grid_Test.Height + grid_extra - adjustment
                        want_h = Access_Form_Roster_Grid.Grid_Test.Height + grid_extra - adjustment

                    End If
                Next
            Next
        Else '================Only add duties that have a personnel_roster_active = -1 

            For x = 0 To Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1 ' from the left columns
                ' Personal roster: only columns flagged -1 are widened by their cells; other
                ' columns keep their heading width.
                If Personal_Roster_Duties_Active(x) = -1 Then
                    want_w = Roster_Column_W(x + 1)
                    For y = 0 To Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1   'down the rows
                        Access_Form_Roster_Grid.Grid_Test.Text = Access_Form_Roster_Grid.roster_Grid.Rows(y).Cells(x).Value
                        If Access_Form_Roster_Grid.Grid_Test.Width + grid_extra > want_w Then
                            Roster_Column_W(x + 1) = Access_Form_Roster_Grid.Grid_Test.Width + grid_extra
                            want_w = Access_Form_Roster_Grid.Grid_Test.Width + grid_extra
                        End If
                    Next y
                End If
            Next x

            For y = 0 To Access_Form_Roster_Grid.roster_Grid.Rows.Count - 1 ' ok do the rows
                want_h = Roster_Row_H(y + 1)
                For x = 0 To Access_Form_Roster_Grid.roster_Grid.Columns.Count - 1 ' from the left columns
                    'go through the data
                    If Personal_Roster_Duties_Active(x) = -1 Then

                        Access_Form_Roster_Grid.Grid_Test.Text = Access_Form_Roster_Grid.roster_Grid.Rows(y).Cells(x).Value

                        If Access_Form_Roster_Grid.Grid_Test.Height + grid_extra > want_h Then

                            adjustment = 0
                            Select Case grid_font_type
                                Case 1
                                    ' OK for the Arial 8 this works
                                    Adjustment_Go1(adjustment)

                                Case 2
                                    ' OK for the Arial Narrow 8 this works
                                    Adjustment_Go2(adjustment)

                                Case 3
                                    ' OK for the Arial 10 this works
                                    Adjustment_Go3(adjustment)

                                Case 4
                                    Adjustment_Go4(adjustment)

                            End Select

                            Roster_Row_H(y + 1) = Access_Form_Roster_Grid.Grid_Test.Height + grid_extra - adjustment
                            want_h = Access_Form_Roster_Grid.Grid_Test.Height + grid_extra - adjustment
                        End If
                    End If
                Next x
            Next y
        End If

        ' With Roster_Cell_Sizing at 0, all data columns take the widest data-column width, for
        ' example 60, 85 and 70 all become 85; slot 0, the row-header column, is left as it is.
        If Roster_Cell_Sizing = 0 Then
            want_w = 0 ' fix the column widths
            For x = 1 To UBound(Roster_Column_W)
                If Roster_Column_W(x) > want_w Then
                    want_w = Roster_Column_W(x)
                End If
            Next x
            For x = 1 To UBound(Roster_Column_W)
                Roster_Column_W(x) = want_w
            Next x
        End If
    End Sub

    ''' <summary>
    ''' Reads Grid_Test directly, so it must run while Grid_Test still holds the cell just measured.
    ''' Heights fall into narrow bands about 14 pixels apart; a height between bands returns 0.
    ''' Example: 56 returns 6, 35 returns 0.
    ''' </summary>
    Public Sub Adjustment_Go1(ByRef adj As Integer)
        Dim gf_hei As Integer
        adj = 0
        gf_hei = Access_Form_Roster_Grid.Grid_Test.Height
        If gf_hei >= 26 And gf_hei <= 30 Then adj = 3
        If gf_hei >= 40 And gf_hei <= 44 Then adj = 4
        If gf_hei >= 54 And gf_hei <= 58 Then adj = 6
        If gf_hei >= 68 And gf_hei <= 72 Then adj = 8
        If gf_hei >= 84 And gf_hei <= 88 Then adj = 9
        If gf_hei >= 96 And gf_hei <= 100 Then adj = 10
        If gf_hei >= 110 And gf_hei <= 114 Then adj = 12
        If gf_hei >= 124 And gf_hei <= 128 Then adj = 14
        If gf_hei >= 138 And gf_hei <= 142 Then adj = 15
        If gf_hei > 143 Then adj = 16
    End Sub

    ''' <summary>
    ''' Arial Narrow 8 table with bands 15 pixels apart, for example 150 returns 28 and anything
    ''' above 152 returns 30.
    ''' </summary>
    Public Sub Adjustment_Go2(ByRef adj As Integer)
        Dim gf_hei As Integer
        adj = 0
        gf_hei = Access_Form_Roster_Grid.Grid_Test.Height

        If gf_hei >= 28 And gf_hei <= 32 Then adj = 3
        If gf_hei >= 43 And gf_hei <= 47 Then adj = 6
        If gf_hei >= 58 And gf_hei <= 62 Then adj = 9
        If gf_hei >= 73 And gf_hei <= 77 Then adj = 11
        If gf_hei >= 88 And gf_hei <= 92 Then adj = 14
        If gf_hei >= 103 And gf_hei <= 107 Then adj = 17
        If gf_hei >= 118 And gf_hei <= 122 Then adj = 20
        If gf_hei >= 133 And gf_hei <= 137 Then adj = 23
        If gf_hei >= 148 And gf_hei <= 152 Then adj = 28
        If gf_hei > 152 Then adj = 30
    End Sub

    ''' <summary>
    ''' Arial 10 table; the band at 46 to 50 explicitly yields 0, 60 yields 2, and heights from 126
    ''' upward inside the listed bands all yield 5.
    ''' </summary>
    Public Sub Adjustment_Go3(ByRef adj As Integer)
        Dim gf_hei As Integer
        adj = 0
        gf_hei = Access_Form_Roster_Grid.Grid_Test.Height

        If gf_hei >= 30 And gf_hei <= 34 Then adj = 1
        If gf_hei >= 46 And gf_hei <= 50 Then adj = 0
        If gf_hei >= 52 And gf_hei <= 66 Then adj = 2
        If gf_hei >= 78 And gf_hei <= 82 Then adj = 2
        If gf_hei >= 94 And gf_hei <= 98 Then adj = 3
        If gf_hei >= 110 And gf_hei <= 114 Then adj = 4
        If gf_hei >= 126 And gf_hei <= 130 Then adj = 5
        If gf_hei >= 132 And gf_hei <= 146 Then adj = 5
        If gf_hei >= 158 And gf_hei <= 162 Then adj = 5
        If gf_hei > 162 Then adj = 5
    End Sub

    ''' <summary>
    ''' Arial Narrow 10 table with bands 17 pixels apart, for example 102 returns 8 and anything
    ''' above 172 returns 15.
    ''' </summary>
    Public Sub Adjustment_Go4(ByRef adj As Integer)
        Dim gf_hei As Integer
        adj = 0
        gf_hei = Access_Form_Roster_Grid.Grid_Test.Height
        If gf_hei >= 32 And gf_hei <= 36 Then adj = 1
        If gf_hei >= 49 And gf_hei <= 53 Then adj = 3
        If gf_hei >= 66 And gf_hei <= 70 Then adj = 4
        If gf_hei >= 83 And gf_hei <= 87 Then adj = 6
        If gf_hei >= 100 And gf_hei <= 104 Then adj = 8
        If gf_hei >= 117 And gf_hei <= 121 Then adj = 10
        If gf_hei >= 134 And gf_hei <= 138 Then adj = 12
        If gf_hei >= 151 And gf_hei <= 155 Then adj = 12
        If gf_hei >= 168 And gf_hei <= 172 Then adj = 15
        If gf_hei > 172 Then adj = 15
    End Sub


    ''' <summary>
    ''' Applies the vision footer font settings to font_test and returns that control's height in
    ''' inches.
    ''' </summary>
    Public Function Roster_Vision_Find_Height() As Single
        Try


            Dim str As System.Drawing.FontStyle

            str = Nothing
            ' Regular is the base style; each footer flag set to True ORs in Bold, Italic or
            ' Underline.
            str = System.Drawing.FontStyle.Regular

            If footer_vision_bold = True Then
                str = str Or System.Drawing.FontStyle.Bold
            End If

            If footer_vision_italic = True Then
                str = str Or System.Drawing.FontStyle.Italic
            End If

            If footer_vision_underline = True Then
                str = str Or System.Drawing.FontStyle.Underline
            End If


            ' A size of 0 becomes 8 and an empty font name becomes Arial, and these defaults are
            ' written back to the shared vision_font_size and vision_font variables.
            If vision_font_size = Nothing Then vision_font_size = 8
            If Len(vision_font) = Nothing Then vision_font = "Arial"
            Access_Form_Roster_Grid.font_test.Font = New System.Drawing.Font(vision_font, vision_font_size, str)
        Catch ex As Exception
            'OK its a problem and we don't care!!!!!
        End Try


        ' Runs even after a caught exception; font_test then keeps whatever font it had before,
        ' and that font's height is returned.
        Return PixelToInches(Access_Form_Roster_Grid.font_test.Height)

    End Function

End Module
