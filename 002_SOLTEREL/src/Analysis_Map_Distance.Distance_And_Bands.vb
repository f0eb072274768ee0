' Computes a grid-reference distance from a fixed reference point to the location stored for a
' surname, and builds the 26 distance bands used to label and bucket such results.
' map_distance_find2 reads the surname's stored reference and map sheet, finds the sheet in the
' map_pos grid, and turns the letter and number reference into within-sheet coordinates. It then
' adds the whole sheets lying between that sheet and the reference sheet, and takes the
' straight-line length scaled by Map_scale_width. The result goes to the shared distance field and
' is cached in map_memory, keyed by map_surname_id. setup_Map_scale fills the Distance_L labels
' and the m_scale upper limits from the increment pass4.
Partial Public Class Analysis_Map_Distance
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub map_distance_find2(ByVal sur_id As Integer)

        Dim map_ref As String = ""
        Dim map_pos2 As String = ""
        ' A repeat request for the surname handled last reuses map_memory without reading the
        ' data. map_surname_id is updated before any failure exit, so a failed lookup's -1 is
        ' cached as well.
        If map_surname_id = sur_id Then
            distance = map_memory
            Exit Sub
        End If
        map_surname_id = sur_id
        ' find distance
        For Each row As Object In Family_Data_Reports.Family_Table_Data("XX2", "surname_id=" & sur_id)
            map_ref = Mrow(row, "res_ref")
            map_pos2 = Mrow(row, "res_map")
        Next
        If Len(map_ref) = 0 Or Len(map_pos2) = 0 Then
            distance = -1
            map_memory = -1
            Exit Sub
        End If
        ' Padding to three characters gives Left and Right below characters to read. "B7" becomes
        ' "B7 ", whose last two characters "7 " still give Val 7, while "B12" stays "B12".
        Dim map_ref1 As String = Left(map_ref & "    ", 3)
        map_convert(map_ref1)
        If Len(Trim(map_pos2)) = 0 Or Len(Trim(map_ref1)) < 2 Then
            distance = -1
            map_memory = distance
            Exit Sub
        End If
        Dim ref1 As Integer
        Dim ref2 As Integer
        ' Searches the 9 by 11 map_pos grid for the stored sheet value; ref1 becomes its 1-based
        ' row and ref2 its 1-based column. The first match wins, and if none is found control
        ' falls into l0 and the result is -1.
        For t = 1 To 9
            For c = 1 To 11
                If map_pos(t - 1, c - 1) = Val(map_pos2) Then
                    ref1 = t
                    ref2 = c
                    GoTo next0
                End If
            Next c
        Next t
' Shared failure exit, reached by falling out of the search and by GoTo from the checks below.
l0:
        distance = -1
        map_memory = distance
        Exit Sub
next0:
        ' checking
        Dim Map_top_L As String = Left(map_ref1, 1)
        Dim Map_side_L As String = Right(map_ref1, 2)
        ' Rejects a reference whose letter is outside A to S or beyond Map_top_scale, whose number
        ' part does not start with a digit, or whose number exceeds Map_side_scale. Letters are
        ' compared as strings, so the test follows alphabetical order.
        If Map_top_L < "A" Or Map_top_L > "S" Or Left(Map_side_L, 1) < "0" Or Left(Map_side_L, 1) > "9" Or Map_top_L > Map_top_scale Or Val(Map_side_L) > Map_side_scale Then
            GoTo l0
        End If
        If (Map_bypass_I_O = TRUE And Map_top_L = "I") Or (Map_bypass_I_O = TRUE And Map_top_L = "O") Then
            GoTo l0
        End If
        Dim m_top2 As Integer
        If Map_top_L = "A" Then m_top2 = 1
        If Map_top_L = "B" Then m_top2 = 2
        If Map_top_L = "C" Then m_top2 = 3
        If Map_top_L = "D" Then m_top2 = 4
        If Map_top_L = "E" Then m_top2 = 5
        If Map_top_L = "F" Then m_top2 = 6
        If Map_top_L = "G" Then m_top2 = 7
        If Map_top_L = "H" Then m_top2 = 8
        If Map_bypass_I_O <> TRUE Then
            If Map_top_L = "I" Then m_top2 = 9
            If Map_top_L = "J" Then m_top2 = 10
            If Map_top_L = "K" Then m_top2 = 11
            If Map_top_L = "L" Then m_top2 = 12
            If Map_top_L = "M" Then m_top2 = 13
            If Map_top_L = "N" Then m_top2 = 14
            If Map_top_L = "O" Then m_top2 = 15
            If Map_top_L = "P" Then m_top2 = 16
            If Map_top_L = "Q" Then m_top2 = 17
            If Map_top_L = "R" Then m_top2 = 18
            If Map_top_L = "S" Then m_top2 = 19
        Else
            If Map_top_L = "J" Then m_top2 = 9
            If Map_top_L = "K" Then m_top2 = 10
            If Map_top_L = "L" Then m_top2 = 11
            If Map_top_L = "M" Then m_top2 = 12
            If Map_top_L = "N" Then m_top2 = 13
            If Map_top_L = "P" Then m_top2 = 14
            If Map_top_L = "Q" Then m_top2 = 15
            If Map_top_L = "R" Then m_top2 = 16
            If Map_top_L = "S" Then m_top2 = 17
        End If
        Dim m_sides2 As Integer = Val(Map_side_L)
        ' distance
        Dim red1 As Integer
        Dim red2 As Integer
        Dim red3 As Integer
        Dim red4 As Integer
        Dim red5 As Integer
        Dim red6 As Integer
        red1 = 0
        red2 = 0
        red3 = 0
        red4 = 0
        red5 = 0
        red6 = 0
        ' red5 and red6 are the absolute sheet differences in columns and rows from the reference
        ' sheet. Only sheets strictly between the two add full sheet sizes: red4 = (red5 - 1) *
        ' Mapping_Distance_m_top and red3 = (red6 - 1) * Mapping_Distance_mside, so adjacent or
        ' identical sheets add nothing.
        If ref2 > Mapping_Distance_kk Then
            red5 = ref2 - Mapping_Distance_kk
        Else
            red5 = Mapping_Distance_kk - ref2
        End If
        If ref1 > Mapping_Distance_jj Then
            red6 = ref1 - Mapping_Distance_jj
        Else
            red6 = Mapping_Distance_jj - ref1
        End If
        If red5 > 1 Then
            red4 = (red5 - 1) * Mapping_Distance_m_top
        End If
        If red6 > 1 Then
            red3 = (red6 - 1) * Mapping_Distance_mside
        End If
        ' On the same sheet row, red1 is the plain difference of the numbers; otherwise it is the
        ' span from the reference to its sheet edge plus the span into the target sheet. Example:
        ' with mside 20, reference number 5, and a target two sheet rows further on with number 8,
        ' red1 = 8 + (20 - 5) = 23, and adding red3 = 20 gives 43.
        If ref1 = Mapping_Distance_jj And m_sides2 = Val(Mapping_Distance_Ref_Side) Then
            red1 = 0
        Else
            If ref1 = Mapping_Distance_jj Then
                If m_sides2 > Val(Mapping_Distance_Ref_Side) Then
                    red1 = m_sides2 - Val(Mapping_Distance_Ref_Side)
                Else
                    red1 = Val(Mapping_Distance_Ref_Side) - m_sides2
                End If
            End If
            If ref1 > Mapping_Distance_jj Then
                red1 = m_sides2 + (Mapping_Distance_mside - Val(Mapping_Distance_Ref_Side))
            End If
            If ref1 < Mapping_Distance_jj Then
                red1 = Mapping_Distance_mside - m_sides2 + Val(Mapping_Distance_Ref_Side)
            End If
        End If
        ' The same rule applied across, using the letter index m_top2 and
        ' Mapping_Distance_Ref_Top.
        If ref2 = Mapping_Distance_kk And m_top2 = Val(Mapping_Distance_Ref_Top) Then
            red2 = 0
        Else
            If ref2 = Mapping_Distance_kk Then
                If m_top2 > Val(Mapping_Distance_Ref_Top) Then
                    red2 = m_top2 - Val(Mapping_Distance_Ref_Top)
                Else
                    red2 = Val(Mapping_Distance_Ref_Top) - m_top2
                End If
            End If
            If ref2 > Mapping_Distance_kk Then
                red2 = m_top2 + (Mapping_Distance_m_top - Val(Mapping_Distance_Ref_Top))
            End If
            If ref2 < Mapping_Distance_kk Then
                red2 = Mapping_Distance_m_top - m_top2 + Val(Mapping_Distance_Ref_top)
            End If
        End If
        red1 += red3
        red2 += red4
        ' Gives the straight-line length in grid squares, then applies the scale, so red1 = 3 and
        ' red2 = 4 give 5 * Map_scale_width.
        distance = Math.Sqrt(Math.Pow(red1, 2) + Math.Pow(red2, 2))
        distance = distance * Map_scale_width
        map_memory = distance
        Exit Sub

    End Sub
    ''' <summary>
    ''' Builds 26 consecutive bands of width pass4, starting at 0; m_scale(p) holds each band's
    ''' upper limit and Distance_L(p) its label. With pass4 = 10, band 0 is "0 - 10 km" with limit
    ''' 10, and band 25 reads "250km +" while its limit is 260.
    ''' </summary>
    Public Sub setup_Map_scale()
        Dim old_no As Integer = 0
        Dim new_no As Integer
        Dim increment As Integer = pass4
        Dim v1, v2 As String
        Dim v3 As Integer
        For p = 0 To 25
            new_no = old_no
            old_no = old_no + increment
            ' Str puts a leading space before a non-negative number, and dropping the first
            ' character removes it.
            v1 = Str(new_no)
            v2 = Str(old_no)
            v3 = Len(v1)
            v1 = Right(v1, v3 - 1)
            v3 = Len(v2)
            v2 = Right(v2, v3 - 1)
            If p = 25 Then
                Distance_L(p) = v1 & "km +"
            Else
                Distance_L(p) = v1 & " - " & v2 & " km"
            End If
            m_scale(p) = old_no
        Next p

    End Sub

End Class
