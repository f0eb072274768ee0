''' <summary>
''' Keeps, for each of nine record kinds (director, interment, suburb, marriage, funeral,
''' occupation, status, groups, ministry), three parallel arrays that pair an old record number with
''' a new one and tag each pair with the Mac_address value current when it was added. Each
''' Update_..._two_id Sub appends one pair, and the matching Get_..._Setup_id function scans those
''' same arrays to turn an old id into its new id for the current Mac_address, returning the input
''' unchanged when nothing matches. The arrays and Mac_address are shared state read and written by
''' both halves, so the arrays must already exist before the first call, because UBound on an
''' unallocated array throws. Every method catches its own exceptions, hands them to Error_Record
''' with a numeric code and does not rethrow.
''' </summary>
Module B_Control_Centre_New_Id

    ''' <summary>
    ''' Appends one old-to-new director pair, with the three arrays each grown by one slot. They
    ''' must stay the same length, because the lookup reads Old, Mac and New at one shared index j.
    ''' </summary>
    Public Sub Update_Director_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Director_Record_File_Mac(UBound(New_ID_Director_Record_File_Mac) + 1)
            New_ID_Director_Record_File_Mac(UBound(New_ID_Director_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Director_Record_File(UBound(Old_ID_Director_Record_File) + 1)
            ' An id_old of 0 or less is still stored, but the lookup's > 0 test means such a pair
            ' can never be found.
            Old_ID_Director_Record_File(UBound(Old_ID_Director_Record_File)) = id_old
            ReDim Preserve New_ID_Director_Record_File(UBound(New_ID_Director_Record_File) + 1)
            New_ID_Director_Record_File(UBound(New_ID_Director_Record_File)) = id

        Catch ex As Exception
            ' A failure here is only logged under code 442. The caller gets no sign that the pair
            ' was not stored, and a later lookup simply falls back to the old id.
            Error_Record(442, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the new id stored for an old director id, using only pairs tagged with the current
    ''' Mac_address. The first match wins, so if one old id was added twice under the same
    ''' Mac_address, the earlier new id is returned. Example: with Old = {0, 17}, Mac = {m, m}, New
    ''' = {0, 42} and Mac_address = m, an input of 17 skips j = 0 and matches at j = 1, giving 42.
    ''' An input of 5 finds no match and returns 5.
    ''' </summary>
    Public Function Get_Director_Record_Setup_id(Director_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Director_Record_File)
                ' This test skips unused or zero slots, such as a default 0 at index 0. Because of
                ' it, an input of 0 or less never matches and always comes back unchanged through
                ' the fallback below.
                If Old_ID_Director_Record_File(j) > 0 Then
                    ' Pairs stored under a different Mac_address value are ignored, so the same
                    ' old id can map to different new ids for different Mac_address values.
                    If Mac_address = New_ID_Director_Record_File_Mac(j) Then
                        If Director_Record_Id = Old_ID_Director_Record_File(j) Then
                            Get_Director_Record_Setup_id = New_ID_Director_Record_File(j)
                            ' Exit Function leaves with the matched value already assigned, which
                            ' skips the fallback assignment after the Try block.
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(443, ex)
        End Try
        ' This is reached when the loop finds no match or when an exception was logged. In both
        ' cases the caller gets back the id it passed in, so an unmapped id passes through
        ' untranslated.
        Get_Director_Record_Setup_id = Director_Record_Id

    End Function

    ''' <summary>
    ''' Interment version of the same append. It follows the same Mac, Old, New order and keeps the
    ''' same equal-length rule across its three arrays.
    ''' </summary>
    Public Sub Update_Interment_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Interment_Record_File_Mac(UBound(New_ID_Interment_Record_File_Mac) + 1)
            New_ID_Interment_Record_File_Mac(UBound(New_ID_Interment_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Interment_Record_File(UBound(Old_ID_Interment_Record_File) + 1)
            Old_ID_Interment_Record_File(UBound(Old_ID_Interment_Record_File)) = id_old
            ReDim Preserve New_ID_Interment_Record_File(UBound(New_ID_Interment_Record_File) + 1)
            New_ID_Interment_Record_File(UBound(New_ID_Interment_Record_File)) = id

        Catch ex As Exception
            ' Logged under code 444 and swallowed, just like the director append.
            Error_Record(444, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Interment lookup: the first pair with a positive old id, the current Mac_address and an
    ''' equal old id supplies the result. Otherwise the input is returned as is.
    ''' </summary>
    Public Function Get_Interment_Record_Setup_id(Interment_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Interment_Record_File)
                If Old_ID_Interment_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Interment_Record_File_Mac(j) Then
                        If Interment_Record_Id = Old_ID_Interment_Record_File(j) Then
                            Get_Interment_Record_Setup_id = New_ID_Interment_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(445, ex)
        End Try
        ' This is the fallback for no match or a logged error, and it returns the interment id
        ' unchanged.
        Get_Interment_Record_Setup_id = Interment_Record_Id

    End Function

    ''' <summary>
    ''' Suburb version of the append. It grows its three arrays by one slot each, so they stay
    ''' index-aligned for Get_Suburb_Record_Setup_id.
    ''' </summary>
    Public Sub Update_Suburb_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Suburb_Record_File_Mac(UBound(New_ID_Suburb_Record_File_Mac) + 1)
            New_ID_Suburb_Record_File_Mac(UBound(New_ID_Suburb_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Suburb_Record_File(UBound(Old_ID_Suburb_Record_File) + 1)
            Old_ID_Suburb_Record_File(UBound(Old_ID_Suburb_Record_File)) = id_old
            ReDim Preserve New_ID_Suburb_Record_File(UBound(New_ID_Suburb_Record_File) + 1)
            New_ID_Suburb_Record_File(UBound(New_ID_Suburb_Record_File)) = id

        Catch ex As Exception
            Error_Record(446, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Suburb lookup. It scans in index order, so the earliest matching pair for the current
    ''' Mac_address wins.
    ''' </summary>
    Public Function Get_Suburb_Record_Setup_id(Suburb_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Suburb_Record_File)
                If Old_ID_Suburb_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Suburb_Record_File_Mac(j) Then
                        If Suburb_Record_Id = Old_ID_Suburb_Record_File(j) Then
                            Get_Suburb_Record_Setup_id = New_ID_Suburb_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(447, ex)
        End Try
        ' Unmatched or failed lookups return the suburb id passed in.
        Get_Suburb_Record_Setup_id = Suburb_Record_Id

    End Function

    ''' <summary>
    ''' Marriage version of the append. The lookup depends on the Mac, Old and New arrays staying
    ''' the same length.
    ''' </summary>
    Public Sub Update_Marriage_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Marriage_Record_File_Mac(UBound(New_ID_Marriage_Record_File_Mac) + 1)
            New_ID_Marriage_Record_File_Mac(UBound(New_ID_Marriage_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Marriage_Record_File(UBound(Old_ID_Marriage_Record_File) + 1)
            Old_ID_Marriage_Record_File(UBound(Old_ID_Marriage_Record_File)) = id_old
            ReDim Preserve New_ID_Marriage_Record_File(UBound(New_ID_Marriage_Record_File) + 1)
            New_ID_Marriage_Record_File(UBound(New_ID_Marriage_Record_File)) = id

        Catch ex As Exception
            Error_Record(448, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Marriage lookup with the same three filters: positive old id, equal Mac_address and equal
    ''' old id. An input of 0 or less always comes back unchanged.
    ''' </summary>
    Public Function Get_Marriage_Record_Setup_id(Marriage_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Marriage_Record_File)
                If Old_ID_Marriage_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Marriage_Record_File_Mac(j) Then
                        If Marriage_Record_Id = Old_ID_Marriage_Record_File(j) Then
                            Get_Marriage_Record_Setup_id = New_ID_Marriage_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(449, ex)
        End Try
        ' This is the fallback when no marriage pair matched or an error was logged under code
        ' 449.
        Get_Marriage_Record_Setup_id = Marriage_Record_Id

    End Function

    ''' <summary>
    ''' Funeral version of the append. Each call adds exactly one pair, and nothing here removes or
    ''' replaces an earlier pair for the same old id.
    ''' </summary>
    Public Sub Update_Funeral_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Funeral_Record_File_Mac(UBound(New_ID_Funeral_Record_File_Mac) + 1)
            New_ID_Funeral_Record_File_Mac(UBound(New_ID_Funeral_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Funeral_Record_File(UBound(Old_ID_Funeral_Record_File) + 1)
            Old_ID_Funeral_Record_File(UBound(Old_ID_Funeral_Record_File)) = id_old
            ReDim Preserve New_ID_Funeral_Record_File(UBound(New_ID_Funeral_Record_File) + 1)
            New_ID_Funeral_Record_File(UBound(New_ID_Funeral_Record_File)) = id

        Catch ex As Exception
            Error_Record(450, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Funeral lookup. Because earlier pairs are never replaced, a repeated old id under one
    ''' Mac_address resolves to its first recorded new id.
    ''' </summary>
    Public Function Get_Funeral_Record_Setup_id(Funeral_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Funeral_Record_File)
                If Old_ID_Funeral_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Funeral_Record_File_Mac(j) Then
                        If Funeral_Record_Id = Old_ID_Funeral_Record_File(j) Then
                            Get_Funeral_Record_Setup_id = New_ID_Funeral_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(451, ex)
        End Try
        ' Returns the funeral id unchanged when it has no recorded mapping.
        Get_Funeral_Record_Setup_id = Funeral_Record_Id

    End Function

    ''' <summary>
    ''' Occupation version of the append. Its error path logs code 452.
    ''' </summary>
    Public Sub Update_Occupation_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Occupation_Record_File_Mac(UBound(New_ID_Occupation_Record_File_Mac) + 1)
            New_ID_Occupation_Record_File_Mac(UBound(New_ID_Occupation_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Occupation_Record_File(UBound(Old_ID_Occupation_Record_File) + 1)
            Old_ID_Occupation_Record_File(UBound(Old_ID_Occupation_Record_File)) = id_old
            ReDim Preserve New_ID_Occupation_Record_File(UBound(New_ID_Occupation_Record_File) + 1)
            New_ID_Occupation_Record_File(UBound(New_ID_Occupation_Record_File)) = id

        Catch ex As Exception
            Error_Record(452, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Occupation lookup. It translates an old id only for pairs recorded under the current
    ''' Mac_address.
    ''' </summary>
    Public Function Get_Occupation_Record_Setup_id(Occupation_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Occupation_Record_File)
                If Old_ID_Occupation_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Occupation_Record_File_Mac(j) Then
                        If Occupation_Record_Id = Old_ID_Occupation_Record_File(j) Then
                            Get_Occupation_Record_Setup_id = New_ID_Occupation_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(452, ex)
        End Try
        ' This is the fallback when there is no match or an error was logged under code 452.
        Get_Occupation_Record_Setup_id = Occupation_Record_Id

    End Function

    ''' <summary>
    ''' Status version of the append. The Mac array is grown and filled first, then Old, then New.
    ''' </summary>
    Public Sub Update_Status_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Status_Record_File_Mac(UBound(New_ID_Status_Record_File_Mac) + 1)
            New_ID_Status_Record_File_Mac(UBound(New_ID_Status_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Status_Record_File(UBound(Old_ID_Status_Record_File) + 1)
            Old_ID_Status_Record_File(UBound(Old_ID_Status_Record_File)) = id_old
            ReDim Preserve New_ID_Status_Record_File(UBound(New_ID_Status_Record_File) + 1)
            New_ID_Status_Record_File(UBound(New_ID_Status_Record_File)) = id

        Catch ex As Exception
            Error_Record(453, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Status lookup. The first pair that passes all three tests supplies the result, and the scan
    ''' stops there.
    ''' </summary>
    Public Function Get_Status_Record_Setup_id(Status_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Status_Record_File)
                If Old_ID_Status_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Status_Record_File_Mac(j) Then
                        If Status_Record_Id = Old_ID_Status_Record_File(j) Then
                            Get_Status_Record_Setup_id = New_ID_Status_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(454, ex)
        End Try
        ' Unmatched or failed status lookups return the input id.
        Get_Status_Record_Setup_id = Status_Record_Id

    End Function

    ''' <summary>
    ''' Groups version of the append. The three arrays must be allocated before the first call, or
    ''' UBound throws and the error is logged under code 455.
    ''' </summary>
    Public Sub Update_Groups_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Groups_Record_File_Mac(UBound(New_ID_Groups_Record_File_Mac) + 1)
            New_ID_Groups_Record_File_Mac(UBound(New_ID_Groups_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Groups_Record_File(UBound(Old_ID_Groups_Record_File) + 1)
            Old_ID_Groups_Record_File(UBound(Old_ID_Groups_Record_File)) = id_old
            ReDim Preserve New_ID_Groups_Record_File(UBound(New_ID_Groups_Record_File) + 1)
            New_ID_Groups_Record_File(UBound(New_ID_Groups_Record_File)) = id

        Catch ex As Exception
            Error_Record(455, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Groups lookup. It skips pairs with a non-positive old id and pairs from other Mac_address
    ''' values.
    ''' </summary>
    Public Function Get_Groups_Record_Setup_id(Groups_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Groups_Record_File)
                If Old_ID_Groups_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Groups_Record_File_Mac(j) Then
                        If Groups_Record_Id = Old_ID_Groups_Record_File(j) Then
                            Get_Groups_Record_Setup_id = New_ID_Groups_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(456, ex)
        End Try
        ' This is the fallback when no groups pair matched.
        Get_Groups_Record_Setup_id = Groups_Record_Id

    End Function

    ''' <summary>
    ''' Ministry version of the append. It keeps the same one-slot growth and index alignment as the
    ''' other kinds.
    ''' </summary>
    Public Sub Update_Ministry_Record_two_id(id As Integer, id_old As Integer)

        Try
            'The record number of the figure
            ReDim Preserve New_ID_Ministry_Record_File_Mac(UBound(New_ID_Ministry_Record_File_Mac) + 1)
            New_ID_Ministry_Record_File_Mac(UBound(New_ID_Ministry_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Ministry_Record_File(UBound(Old_ID_Ministry_Record_File) + 1)
            Old_ID_Ministry_Record_File(UBound(Old_ID_Ministry_Record_File)) = id_old
            ReDim Preserve New_ID_Ministry_Record_File(UBound(New_ID_Ministry_Record_File) + 1)
            New_ID_Ministry_Record_File(UBound(New_ID_Ministry_Record_File)) = id

        Catch ex As Exception
            Error_Record(457, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Ministry lookup over the ministry arrays, with the same first-match rule and the same
    ''' pass-through fallback.
    ''' </summary>
    Public Function Get_Ministry_Setup_id(Ministry_Record_Id As Integer) As Integer

        Try
            For j = 0 To UBound(Old_ID_Ministry_Record_File)
                If Old_ID_Ministry_Record_File(j) > 0 Then
                    If Mac_address = New_ID_Ministry_Record_File_Mac(j) Then
                        If Ministry_Record_Id = Old_ID_Ministry_Record_File(j) Then
                            Get_Ministry_Setup_id = New_ID_Ministry_Record_File(j)
                            Exit Function
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(458, ex)
        End Try
        ' Returns the ministry id unchanged when it has no mapping or an error was logged under
        ' code 458.
        Get_Ministry_Setup_id = Ministry_Record_Id

    End Function

End Module
