' Keeps an old-to-new id table for each of nine kinds of record: departments, classes, asset
' categories, asset statuses, asset locations, commitment list records, sponsors, location records
' and officiating records. Each table is three parallel module-level arrays sharing one index,
' holding the Mac_address current when the pair was stored, the old id and the new id. An
' Update_..._two_id sub appends one pair, and the matching Get_..._id function later translates an
' old id through the first entry whose old id and Mac_address both match. A lookup sees only pairs
' stored under the same Mac_address; otherwise it returns the id it was given.
Partial Module B_Control_Centre_New_Id



    ''' <summary>
    ''' Appends one mapping so that slot i of the Mac, old and new arrays together describes one
    ''' old-to-new pair. All three arrays must grow together for the lookup's shared index to stay
    ''' valid. Any exception goes to Error_Record with code 1018, and the sub then returns normally.
    ''' </summary>
    Public Sub Update_Department_Setup_two_id(id As Integer, id_old As Integer)
        Try
            ' ReDim Preserve to UBound+1 adds one slot and keeps the contents. For example, with
            ' three entries (UBound 2) the array becomes UBound 3 and the new value goes into
            ' index 3.
            ReDim Preserve New_ID_Department_Mac(UBound(New_ID_Department_Mac) + 1)
            New_ID_Department_Mac(UBound(New_ID_Department_Mac)) = Mac_address
            ReDim Preserve Old_ID_Department(UBound(Old_ID_Department) + 1)
            Old_ID_Department(UBound(Old_ID_Department)) = id_old
            ReDim Preserve New_ID_Department(UBound(New_ID_Department) + 1)
            New_ID_Department(UBound(New_ID_Department)) = id
        Catch ex As Exception
            Error_Record(1018, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Translates an old department id for the current Mac_address. With one stored entry (Mac A,
    ''' old 5, new 12) and Mac_address equal to A, input 5 returns 12 and input 7 returns 7. With
    ''' Mac_address B, input 5 returns 5.
    ''' </summary>
    Public Function Get_Department_Record_Setup_id(Department_Record_Id As Integer) As Integer

        Try
            ' The loop bound comes from Old_ID_Department, but the Mac and new arrays are also
            ' read at i, so they must be at least as long. If one is shorter, the exception is
            ' logged as 1020 and the input id is returned.
            For i = 0 To UBound(Old_ID_Department)
                ' Entries with an old id of zero or below never match, so an input of 0 or less
                ' comes back unchanged.
                If Old_ID_Department(i) > 0 Then
                    If Mac_address = New_ID_Department_Mac(i) Then
                        If Department_Record_Id = Old_ID_Department(i) Then
                            ' The first matching entry wins, so if the same old id was stored
                            ' twice under one Mac_address, the later pair is never returned.
                            Return New_ID_Department(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(1020, ex)
        End Try
        ' Reached both when nothing matches and after a caught exception. A result equal to the
        ' input therefore does not show whether a mapping existed.
        Return (Department_Record_Id)
    End Function

    ''' <summary>
    ''' Same append pattern as the department table, applied to the class arrays; failures log code
    ''' 1019.
    ''' </summary>
    Public Sub Update_Class_Setup_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Class_Mac(UBound(New_ID_Class_Mac) + 1)
            New_ID_Class_Mac(UBound(New_ID_Class_Mac)) = Mac_address
            ReDim Preserve Old_ID_Class(UBound(Old_ID_Class) + 1)
            Old_ID_Class(UBound(Old_ID_Class)) = id_old
            ReDim Preserve New_ID_Class(UBound(New_ID_Class) + 1)
            New_ID_Class(UBound(New_ID_Class)) = id
        Catch ex As Exception
            Error_Record(1019, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the department lookup over the class arrays. Failures log 1021 and return the
    ''' input id.
    ''' </summary>
    Public Function Get_Class_Record_Setup_id(Class_Record_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Class)
                If Old_ID_Class(i) > 0 Then
                    If Mac_address = New_ID_Class_Mac(i) Then
                        If Class_Record_Id = Old_ID_Class(i) Then
                            Return New_ID_Class(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(1021, ex)
        End Try
        Return (Class_Record_Id)
    End Function

    ''' <summary>
    ''' Appends an asset category pair; failures log 1008, while the lookup below logs 1022.
    ''' </summary>
    Public Sub Update_Asset_Category_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Asset_Category_Mac(UBound(New_ID_Asset_Category_Mac) + 1)
            New_ID_Asset_Category_Mac(UBound(New_ID_Asset_Category_Mac)) = Mac_address
            ReDim Preserve Old_ID_Asset_Category(UBound(Old_ID_Asset_Category) + 1)
            Old_ID_Asset_Category(UBound(Old_ID_Asset_Category)) = id_old
            ReDim Preserve New_ID_Asset_Category(UBound(New_ID_Asset_Category) + 1)
            New_ID_Asset_Category(UBound(New_ID_Asset_Category)) = id
        Catch ex As Exception
            Error_Record(1008, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same scan and fall-back to the input id as the other lookups, over the asset category
    ''' arrays.
    ''' </summary>
    Public Function Get_Asset_Category_Setup_id(Asset_Category_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Asset_Category)
                If Old_ID_Asset_Category(i) > 0 Then
                    If Mac_address = New_ID_Asset_Category_Mac(i) Then
                        If Asset_Category_Id = Old_ID_Asset_Category(i) Then
                            Return New_ID_Asset_Category(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(1022, ex)
        End Try
        Return (Asset_Category_Id)
    End Function

    ''' <summary>
    ''' Appends an asset status pair; failures log 1009, and the lookup below uses 1023.
    ''' </summary>
    Public Sub Update_Asset_Status_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Asset_Status_Mac(UBound(New_ID_Asset_Status_Mac) + 1)
            New_ID_Asset_Status_Mac(UBound(New_ID_Asset_Status_Mac)) = Mac_address
            ReDim Preserve Old_ID_Asset_Status(UBound(Old_ID_Asset_Status) + 1)
            Old_ID_Asset_Status(UBound(Old_ID_Asset_Status)) = id_old
            ReDim Preserve New_ID_Asset_Status(UBound(New_ID_Asset_Status) + 1)
            New_ID_Asset_Status(UBound(New_ID_Asset_Status)) = id
        Catch ex As Exception
            Error_Record(1009, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the new asset status id for the first positive old id matching under the current
    ''' Mac_address, or the input unchanged.
    ''' </summary>
    Public Function Get_Asset_Status_Setup_id(Asset_Status_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Asset_Status)
                If Old_ID_Asset_Status(i) > 0 Then
                    If Mac_address = New_ID_Asset_Status_Mac(i) Then
                        If Asset_Status_Id = Old_ID_Asset_Status(i) Then
                            Return New_ID_Asset_Status(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(1023, ex)
        End Try
        Return (Asset_Status_Id)
    End Function

    ''' <summary>
    ''' Appends an asset location pair; failures log 1010, and its lookup uses 1024.
    ''' </summary>
    Public Sub Update_Asset_Location_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Asset_Location_Mac(UBound(New_ID_Asset_Location_Mac) + 1)
            New_ID_Asset_Location_Mac(UBound(New_ID_Asset_Location_Mac)) = Mac_address
            ReDim Preserve Old_ID_Asset_Location(UBound(Old_ID_Asset_Location) + 1)
            Old_ID_Asset_Location(UBound(Old_ID_Asset_Location)) = id_old
            ReDim Preserve New_ID_Asset_Location(UBound(New_ID_Asset_Location) + 1)
            New_ID_Asset_Location(UBound(New_ID_Asset_Location)) = id
        Catch ex As Exception
            Error_Record(1010, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches the asset location arrays, which are separate from the location record arrays
    ''' further down.
    ''' </summary>
    Public Function Get_Asset_Location_Setup_id(Asset_Location_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Asset_Location)
                If Old_ID_Asset_Location(i) > 0 Then
                    If Mac_address = New_ID_Asset_Location_Mac(i) Then
                        If Asset_Location_Id = Old_ID_Asset_Location(i) Then
                            Return New_ID_Asset_Location(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(1024, ex)
        End Try
        Return (Asset_Location_Id)
    End Function

    ''' <summary>
    ''' From this table on, the error codes run from 434 to 441: each add uses an even code and its
    ''' lookup the next odd one.
    ''' </summary>
    Public Sub Update_Commitment_List_Record_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Commitment_List_Record_File_Mac(UBound(New_ID_Commitment_List_Record_File_Mac) + 1)
            New_ID_Commitment_List_Record_File_Mac(UBound(New_ID_Commitment_List_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Commitment_List_Record_File(UBound(Old_ID_Commitment_List_Record_File) + 1)
            Old_ID_Commitment_List_Record_File(UBound(Old_ID_Commitment_List_Record_File)) = id_old
            ReDim Preserve New_ID_Commitment_List_Record_File(UBound(New_ID_Commitment_List_Record_File) + 1)
            New_ID_Commitment_List_Record_File(UBound(New_ID_Commitment_List_Record_File)) = id
        Catch ex As Exception
            Error_Record(434, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same first-match scan over the commitment list arrays. The input id is returned on no match
    ''' or on error (435).
    ''' </summary>
    Public Function Get_Commitment_List_Record_Setup_id(Commitment_List_Record_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Commitment_List_Record_File)
                If Old_ID_Commitment_List_Record_File(i) > 0 Then
                    If Mac_address = New_ID_Commitment_List_Record_File_Mac(i) Then
                        If Commitment_List_Record_Id = Old_ID_Commitment_List_Record_File(i) Then
                            Return New_ID_Commitment_List_Record_File(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(435, ex)
        End Try
        Return (Commitment_List_Record_Id)
    End Function

    ''' <summary>
    ''' Appends a sponsor pair; failures log 436.
    ''' </summary>
    Public Sub Update_Sponsor_Record_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Sponsor_Record_File_Mac(UBound(New_ID_Sponsor_Record_File_Mac) + 1)
            New_ID_Sponsor_Record_File_Mac(UBound(New_ID_Sponsor_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Sponsor_Record_File(UBound(Old_ID_Sponsor_Record_File) + 1)
            Old_ID_Sponsor_Record_File(UBound(Old_ID_Sponsor_Record_File)) = id_old
            ReDim Preserve New_ID_Sponsor_Record_File(UBound(New_ID_Sponsor_Record_File) + 1)
            New_ID_Sponsor_Record_File(UBound(New_ID_Sponsor_Record_File)) = id
        Catch ex As Exception
            Error_Record(436, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the new sponsor id for the current Mac_address, or the input if no positive old id
    ''' matches; errors log 437.
    ''' </summary>
    Public Function Get_Sponsor_Record_Setup_id(Sponsor_Record_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Sponsor_Record_File)
                If Old_ID_Sponsor_Record_File(i) > 0 Then
                    If Mac_address = New_ID_Sponsor_Record_File_Mac(i) Then
                        If Sponsor_Record_Id = Old_ID_Sponsor_Record_File(i) Then
                            Return New_ID_Sponsor_Record_File(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(437, ex)
        End Try
        Return (Sponsor_Record_Id)
    End Function

    ''' <summary>
    ''' Appends a location record pair to arrays kept apart from the asset location table above;
    ''' failures log 438.
    ''' </summary>
    Public Sub Update_Location_Record_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Location_Record_File_Mac(UBound(New_ID_Location_Record_File_Mac) + 1)
            New_ID_Location_Record_File_Mac(UBound(New_ID_Location_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Location_Record_File(UBound(Old_ID_Location_Record_File) + 1)
            Old_ID_Location_Record_File(UBound(Old_ID_Location_Record_File)) = id_old
            ReDim Preserve New_ID_Location_Record_File(UBound(New_ID_Location_Record_File) + 1)
            New_ID_Location_Record_File(UBound(New_ID_Location_Record_File)) = id
        Catch ex As Exception
            Error_Record(438, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A location record id is translated only through Old_ID_Location_Record_File, never through
    ''' the asset location table; errors log 439.
    ''' </summary>
    Public Function Get_Location_Record_Setup_id(Location_Record_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Location_Record_File)
                If Old_ID_Location_Record_File(i) > 0 Then
                    If Mac_address = New_ID_Location_Record_File_Mac(i) Then
                        If Location_Record_Id = Old_ID_Location_Record_File(i) Then
                            Return New_ID_Location_Record_File(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(439, ex)
        End Try
        Return (Location_Record_Id)
    End Function

    ''' <summary>
    ''' Appends an officiating record pair; failures log 440.
    ''' </summary>
    Public Sub Update_Officiating_Record_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Officiating_Record_File_Mac(UBound(New_ID_Officiating_Record_File_Mac) + 1)
            New_ID_Officiating_Record_File_Mac(UBound(New_ID_Officiating_Record_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Officiating_Record_File(UBound(Old_ID_Officiating_Record_File) + 1)
            Old_ID_Officiating_Record_File(UBound(Old_ID_Officiating_Record_File)) = id_old
            ReDim Preserve New_ID_Officiating_Record_File(UBound(New_ID_Officiating_Record_File) + 1)
            New_ID_Officiating_Record_File(UBound(New_ID_Officiating_Record_File)) = id
        Catch ex As Exception
            Error_Record(440, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Final lookup, with the same rules as the others: the first match under the current
    ''' Mac_address wins, and otherwise the input is returned; errors log 441.
    ''' </summary>
    Public Function Get_Officiating_Record_Setup_id(Officiating_Record_Id As Integer) As Integer

        Try
            For i = 0 To UBound(Old_ID_Officiating_Record_File)
                If Old_ID_Officiating_Record_File(i) > 0 Then
                    If Mac_address = New_ID_Officiating_Record_File_Mac(i) Then
                        If Officiating_Record_Id = Old_ID_Officiating_Record_File(i) Then
                            Return New_ID_Officiating_Record_File(i)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(441, ex)
        End Try
        Return (Officiating_Record_Id)
    End Function


End Module
