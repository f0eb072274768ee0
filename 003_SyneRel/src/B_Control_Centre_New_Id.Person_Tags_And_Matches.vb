' Keeps, for each of nine record kinds, a table that maps an old record id to a new one, with each
' entry tied to the machine named by the shared Mac_address value. Each kind has an Update routine
' and a Get routine. The Update routine appends one entry to three parallel module-level arrays
' holding the machine, the old id and the new id. The Get routine walks those arrays to translate
' an id. The arrays stay aligned because each Update grows all three by one element and writes the
' same top index in each. When no entry matches, or an exception is caught, a Get returns the id
' it was given.
Partial Module B_Control_Centre_New_Id


    ''' <summary>
    ''' Records that, on the machine named by the current Mac_address, the record once numbered
    ''' id_old is now numbered id. Each ReDim Preserve grows its array by one and keeps the existing
    ''' entries, so the three writes below land at the same new top index and can later be read back
    ''' by position.
    ''' </summary>
    Public Sub Update_In_date_Record_two_id(id As Integer, id_old As Integer)

        Try

            ' The machine column is written first. Get_In_date_Setup_id checks it before the old
            ' id, so an entry added under one Mac_address is never returned to a lookup made under
            ' another.
            ReDim Preserve New_ID_In_Date_Record_File_Mac(UBound(New_ID_In_Date_Record_File_Mac) + 1)
            New_ID_In_Date_Record_File_Mac(UBound(New_ID_In_Date_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_In_Date_Record_File(UBound(Old_ID_In_Date_Record_File) + 1)
            ' The pre-change id stored here is the key that a later lookup searches for.
            Old_ID_In_Date_Record_File(UBound(Old_ID_In_Date_Record_File)) = id_old

            ReDim Preserve New_ID_In_Date_Record_File(UBound(New_ID_In_Date_Record_File) + 1)
            New_ID_In_Date_Record_File(UBound(New_ID_In_Date_Record_File)) = id

        Catch ex As Exception
            ' Failures are passed to Error_Record with code 459 and are not rethrown, so the
            ' caller gets no indication either way.
            Error_Record(459, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Translates an In-date record id to its new id for the current machine. Example: after
    ''' Update_In_date_Record_two_id(57, 12) under Mac_address "A", a call with 12 under "A" returns
    ''' 57. The same call under "B" returns 12, and a call with 13 returns 13, because no entry
    ''' matches.
    ''' </summary>
    Public Function Get_In_date_Setup_id(In_date_Record_Id As Integer) As Integer

        Try

            ' Scans from index 0 upward and returns on the first match. If the same old id was
            ' recorded twice for one machine, the earliest mapping wins.
            For n = 0 To UBound(Old_ID_In_Date_Record_File)
                ' Skips slots whose old id is zero or negative, such as an element never written
                ' that still holds the Integer default of 0. As a result, an id of 0 is never
                ' translated.
                If Old_ID_In_Date_Record_File(n) > 0 Then
                    If Mac_address = New_ID_In_Date_Record_File_Mac(n) Then
                        If In_date_Record_Id = Old_ID_In_Date_Record_File(n) Then
                            Return New_ID_In_Date_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(460, ex)
        End Try

        ' Reached when nothing matched or the loop threw. The input id comes back unchanged, so
        ' the caller keeps its original number.
        Return In_date_Record_Id

    End Function


    ''' <summary>
    ''' Uses the same three-array append as the In-date version, here for Flexi records. The Flexi
    ''' Mac, old and new arrays must stay the same length so that Get_Flexi_Setup_id can index them
    ''' together.
    ''' </summary>
    Public Sub Update_Flexi_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Flexi_Record_File_Mac(UBound(New_ID_Flexi_Record_File_Mac) + 1)
            New_ID_Flexi_Record_File_Mac(UBound(New_ID_Flexi_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Flexi_Record_File(UBound(Old_ID_Flexi_Record_File) + 1)
            Old_ID_Flexi_Record_File(UBound(Old_ID_Flexi_Record_File)) = id_old

            ReDim Preserve New_ID_Flexi_Record_File(UBound(New_ID_Flexi_Record_File) + 1)
            New_ID_Flexi_Record_File(UBound(New_ID_Flexi_Record_File)) = id

        Catch ex As Exception
            Error_Record(461, ex)
        End Try

    End Sub

    Public Function Get_Flexi_Setup_id(Flexi_Record_Id As Integer) As Integer

        Try

            ' The loop bound comes from the old-id array alone, but the Mac and new-id arrays are
            ' read with the same n. This relies on Update_Flexi_Record_two_id having grown all
            ' three together.
            For n = 0 To UBound(Old_ID_Flexi_Record_File)
                If Old_ID_Flexi_Record_File(n) > 0 Then
                    If Mac_address = New_ID_Flexi_Record_File_Mac(n) Then
                        If Flexi_Record_Id = Old_ID_Flexi_Record_File(n) Then
                            Return New_ID_Flexi_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(462, ex)
        End Try

        ' This is the fallback for unmatched Flexi ids. A zero or negative argument always ends up
        ' here, because such slots are skipped above.
        Return Flexi_Record_Id

    End Function


    ''' <summary>
    ''' Appends a Family Group mapping. Error code 463 here and 464 in the matching Get show which
    ''' of the paired routines failed.
    ''' </summary>
    Public Sub Update_Family_Group_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Family_Group_Record_File_Mac(UBound(New_ID_Family_Group_Record_File_Mac) + 1)
            New_ID_Family_Group_Record_File_Mac(UBound(New_ID_Family_Group_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Family_Group_Record_File(UBound(Old_ID_Family_Group_Record_File) + 1)
            Old_ID_Family_Group_Record_File(UBound(Old_ID_Family_Group_Record_File)) = id_old

            ReDim Preserve New_ID_Family_Group_Record_File(UBound(New_ID_Family_Group_Record_File) + 1)
            New_ID_Family_Group_Record_File(UBound(New_ID_Family_Group_Record_File)) = id

        Catch ex As Exception
            Error_Record(463, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the new Family Group id only when a single slot passes all three checks: the old id
    ''' is positive, it was recorded under the current Mac_address, and it equals the argument.
    ''' </summary>
    Public Function Get_Family_Group_Setup_id(Family_Group_Record_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Family_Group_Record_File)
                If Old_ID_Family_Group_Record_File(n) > 0 Then
                    If Mac_address = New_ID_Family_Group_Record_File_Mac(n) Then
                        If Family_Group_Record_Id = Old_ID_Family_Group_Record_File(n) Then
                            Return New_ID_Family_Group_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(464, ex)
        End Try

        Return Family_Group_Record_Id

    End Function


    ''' <summary>
    ''' Records a Family Date renumbering for the current machine. Calling it again with a different
    ''' id for the same id_old adds a second entry rather than replacing the first, and lookups keep
    ''' returning the first.
    ''' </summary>
    Public Sub Update_Family_Date_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Family_Date_Record_File_Mac(UBound(New_ID_Family_Date_Record_File_Mac) + 1)
            New_ID_Family_Date_Record_File_Mac(UBound(New_ID_Family_Date_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Family_Date_Record_File(UBound(Old_ID_Family_Date_Record_File) + 1)
            Old_ID_Family_Date_Record_File(UBound(Old_ID_Family_Date_Record_File)) = id_old

            ReDim Preserve New_ID_Family_Date_Record_File(UBound(New_ID_Family_Date_Record_File) + 1)
            New_ID_Family_Date_Record_File(UBound(New_ID_Family_Date_Record_File)) = id

        Catch ex As Exception
            Error_Record(465, ex)
        End Try

    End Sub

    Public Function Get_Family_Date_Setup_id(Family_Date_Record_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Family_Date_Record_File)
                If Old_ID_Family_Date_Record_File(n) > 0 Then
                    If Mac_address = New_ID_Family_Date_Record_File_Mac(n) Then
                        If Family_Date_Record_Id = Old_ID_Family_Date_Record_File(n) Then
                            Return New_ID_Family_Date_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(466, ex)
        End Try

        ' The unchanged Family Date id is returned here both on a miss and after a logged error.
        Return Family_Date_Record_Id

    End Function


    ''' <summary>
    ''' As in every Update routine in this module, the new id comes first and the old id second.
    ''' </summary>
    Public Sub Update_Medical_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Medical_Record_File_Mac(UBound(New_ID_Medical_Record_File_Mac) + 1)
            New_ID_Medical_Record_File_Mac(UBound(New_ID_Medical_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Medical_Record_File(UBound(Old_ID_Medical_Record_File) + 1)
            Old_ID_Medical_Record_File(UBound(Old_ID_Medical_Record_File)) = id_old

            ReDim Preserve New_ID_Medical_Record_File(UBound(New_ID_Medical_Record_File) + 1)
            New_ID_Medical_Record_File(UBound(New_ID_Medical_Record_File)) = id

        Catch ex As Exception
            Error_Record(467, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Each call walks the Medical old-id array until it finds a match, so the cost grows with the
    ''' number of Medical entries recorded.
    ''' </summary>
    Public Function Get_Medical_Setup_id(Medical_Record_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Medical_Record_File)
                If Old_ID_Medical_Record_File(n) > 0 Then
                    If Mac_address = New_ID_Medical_Record_File_Mac(n) Then
                        If Medical_Record_Id = Old_ID_Medical_Record_File(n) Then
                            Return New_ID_Medical_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(468, ex)
        End Try

        Return Medical_Record_Id

    End Function


    ''' <summary>
    ''' Relationship mappings use their own three arrays, separate from the Relationship Match
    ''' arrays further down. Entries added here are only visible to Get_Relationship_Setup_id.
    ''' </summary>
    Public Sub Update_Relationship_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Relationship_Record_File_Mac(UBound(New_ID_Relationship_Record_File_Mac) + 1)
            New_ID_Relationship_Record_File_Mac(UBound(New_ID_Relationship_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Relationship_Record_File(UBound(Old_ID_Relationship_Record_File) + 1)
            Old_ID_Relationship_Record_File(UBound(Old_ID_Relationship_Record_File)) = id_old

            ReDim Preserve New_ID_Relationship_Record_File(UBound(New_ID_Relationship_Record_File) + 1)
            New_ID_Relationship_Record_File(UBound(New_ID_Relationship_Record_File)) = id

        Catch ex As Exception
            Error_Record(469, ex)
        End Try

    End Sub

    Public Function Get_Relationship_Setup_id(Relationship_Record_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Relationship_Record_File)
                If Old_ID_Relationship_Record_File(n) > 0 Then
                    If Mac_address = New_ID_Relationship_Record_File_Mac(n) Then
                        If Relationship_Record_Id = Old_ID_Relationship_Record_File(n) Then
                            Return New_ID_Relationship_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(470, ex)
        End Try

        ' When no Relationship entry matches for this machine, the argument is returned as is.
        Return Relationship_Record_Id

    End Function


    ''' <summary>
    ''' Appends a List mapping under the current Mac_address. The ids themselves are stored without
    ''' checks, so a zero or negative id_old is stored but never found by Get_List_Setup_id.
    ''' </summary>
    Public Sub Update_List_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_List_Record_File_Mac(UBound(New_ID_List_Record_File_Mac) + 1)
            New_ID_List_Record_File_Mac(UBound(New_ID_List_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_List_Record_File(UBound(Old_ID_List_Record_File) + 1)
            Old_ID_List_Record_File(UBound(Old_ID_List_Record_File)) = id_old

            ReDim Preserve New_ID_List_Record_File(UBound(New_ID_List_Record_File) + 1)
            New_ID_List_Record_File(UBound(New_ID_List_Record_File)) = id

        Catch ex As Exception
            Error_Record(471, ex)
        End Try

    End Sub

    Public Function Get_List_Setup_id(List_Record_Id As Integer) As Integer

        Try

            ' Uses the same first-match, machine-scoped scan as the other Get routines, applied to
            ' the List arrays.
            For n = 0 To UBound(Old_ID_List_Record_File)
                If Old_ID_List_Record_File(n) > 0 Then
                    If Mac_address = New_ID_List_Record_File_Mac(n) Then
                        If List_Record_Id = Old_ID_List_Record_File(n) Then
                            Return New_ID_List_Record_File(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(472, ex)
        End Try

        Return List_Record_Id

    End Function


    ''' <summary>
    ''' The relationship-match arrays drop the _Record_File suffix used by the record kinds above,
    ''' but the append follows the same three-array pattern.
    ''' </summary>
    Public Sub Update_List_Relationship_Match_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Relationship_Match_Mac(UBound(New_ID_Relationship_Match_Mac) + 1)
            New_ID_Relationship_Match_Mac(UBound(New_ID_Relationship_Match_Mac)) = Mac_address

            ReDim Preserve Old_ID_Relationship_Match(UBound(Old_ID_Relationship_Match) + 1)
            Old_ID_Relationship_Match(UBound(Old_ID_Relationship_Match)) = id_old

            ReDim Preserve New_ID_Relationship_Match(UBound(New_ID_Relationship_Match) + 1)
            New_ID_Relationship_Match(UBound(New_ID_Relationship_Match)) = id

        Catch ex As Exception
            Error_Record(473, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Maps an old relationship-match id to its new id for this machine and falls back to the
    ''' argument itself.
    ''' </summary>
    Public Function Get_Relationship_Match_id(Relationship_Match_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Relationship_Match)
                If Old_ID_Relationship_Match(n) > 0 Then
                    If Mac_address = New_ID_Relationship_Match_Mac(n) Then
                        If Relationship_Match_Id = Old_ID_Relationship_Match(n) Then
                            Return New_ID_Relationship_Match(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(474, ex)
        End Try

        Return Relationship_Match_Id

    End Function


    ''' <summary>
    ''' The routine names say Booked while the arrays say Booking. This routine writes the Old_ID,
    ''' New_ID and Mac arrays that Get_Venue_Booked_Match_id reads.
    ''' </summary>
    Public Sub Update_Venue_Booked_Match_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Venue_Booking_Match_Mac(UBound(New_ID_Venue_Booking_Match_Mac) + 1)
            New_ID_Venue_Booking_Match_Mac(UBound(New_ID_Venue_Booking_Match_Mac)) = Mac_address

            ReDim Preserve Old_ID_Venue_Booking_Match(UBound(Old_ID_Venue_Booking_Match) + 1)
            Old_ID_Venue_Booking_Match(UBound(Old_ID_Venue_Booking_Match)) = id_old

            ReDim Preserve New_ID_Venue_Booking_Match(UBound(New_ID_Venue_Booking_Match) + 1)
            New_ID_Venue_Booking_Match(UBound(New_ID_Venue_Booking_Match)) = id

        Catch ex As Exception
            Error_Record(475, ex)
        End Try

    End Sub

    Public Function Get_Venue_Booked_Match_id(Venue_Booking_Match_Id As Integer) As Integer

        Try

            For n = 0 To UBound(Old_ID_Venue_Booking_Match)
                If Old_ID_Venue_Booking_Match(n) > 0 Then
                    If Mac_address = New_ID_Venue_Booking_Match_Mac(n) Then
                        If Venue_Booking_Match_Id = Old_ID_Venue_Booking_Match(n) Then
                            Return New_ID_Venue_Booking_Match(n)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Error_Record(476, ex)
        End Try

        ' Error code 476 above ends the run from 459 to 476, with one code for each of the
        ' eighteen routines in this module.
        Return Venue_Booking_Match_Id

    End Function


End Module
