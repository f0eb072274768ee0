' Keeps, for several kinds of record, a table of old-to-new id pairs and translates ids through
' it. Each Update_..._two_id method appends one entry to three parallel module-level arrays at the
' same index: the current Mac_address, the old id and the new id. The matching Get_..._id method
' scans those arrays and returns the new id stored for a given old id. It uses only entries tagged
' with the value Mac_address holds at lookup time. A Get call sees only pairs appended before it,
' and an id with no match comes back unchanged, so callers can pass every id through it. Failures
' go to Error_Record with a code per method instead of being thrown.
Partial Module B_Control_Centre_New_Id

    ''' <summary>
    ''' Records that id_old now maps to id. Each array grows by one with ReDim Preserve, and its new
    ''' last slot is filled, so the three arrays stay the same length only if they start the same
    ''' length. For example, with UBound 3 on each, a call with id 57 and id_old 12 puts
    ''' Mac_address, 12 and 57 at index 4.
    ''' </summary>
    Public Sub Update_Risk_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ' The Mac tag binds the pair to the Mac_address current at the time of this call, so a
            ' later lookup under a different Mac_address will not see it.
            ReDim Preserve New_ID_Careplus_Risk_File_Mac(UBound(New_ID_Careplus_Risk_File_Mac) + 1)
            New_ID_Careplus_Risk_File_Mac(UBound(New_ID_Careplus_Risk_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Risk_File(UBound(Old_ID_Careplus_Risk_File) + 1)
            Old_ID_Careplus_Risk_File(UBound(Old_ID_Careplus_Risk_File)) = id_old

            ReDim Preserve New_ID_Careplus_Risk_File(UBound(New_ID_Careplus_Risk_File) + 1)
            New_ID_Careplus_Risk_File(UBound(New_ID_Careplus_Risk_File)) = id

        Catch ex As Exception
            ' The error is logged and not rethrown, so the caller gets no sign that the entry may
            ' not have been added.
            Error_Record(418, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Translates an old risk id to the new one recorded by Update_Risk_Setup_two_id. Continuing
    ''' the example above, an argument of 12 returns 57 while Mac_address is unchanged, and an
    ''' argument of 13 returns 13.
    ''' </summary>
    Public Function Get_Careplus_Risk_Setup_id(Careplus_Risk_Id As Integer) As Integer


        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Risk_File)

                ' Entries whose old id is zero or negative are skipped, so an input of 0 or below
                ' never matches and is returned as given. The same old id stored under another
                ' Mac_address is ignored as well.
                If Old_ID_Careplus_Risk_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Risk_File_Mac(i) Then

                    If Careplus_Risk_Id = Old_ID_Careplus_Risk_File(i) Then
                        ' The scan stops at the first match in index order, so if one old id was
                        ' appended twice under the same Mac_address, the earlier new id wins.
                        Return New_ID_Careplus_Risk_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(419, ex)
        End Try

        ' Reached when nothing matches or when the scan raised an error; in both cases the input
        ' id is handed back.
        Return Careplus_Risk_Id

    End Function
    ''' <summary>
    ''' Same append as the risk table, for the status arrays. These three arrays must stay
    ''' index-aligned for Get_Careplus_Status_Setup_id to pair the right ids.
    ''' </summary>
    Public Sub Update_Status_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Status_File_Mac(UBound(New_ID_Careplus_Status_File_Mac) + 1)
            New_ID_Careplus_Status_File_Mac(UBound(New_ID_Careplus_Status_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Status_File(UBound(Old_ID_Careplus_Status_File) + 1)
            Old_ID_Careplus_Status_File(UBound(Old_ID_Careplus_Status_File)) = id_old

            ReDim Preserve New_ID_Careplus_Status_File(UBound(New_ID_Careplus_Status_File) + 1)
            New_ID_Careplus_Status_File(UBound(New_ID_Careplus_Status_File)) = id

        Catch ex As Exception
            Error_Record(420, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the new status id for an old one under the current Mac_address, or the input itself
    ''' when no entry fits.
    ''' </summary>
    Public Function Get_Careplus_Status_Setup_id(Careplus_Status_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Status_File)

                If Old_ID_Careplus_Status_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Status_File_Mac(i) Then

                    If Careplus_Status_Id = Old_ID_Careplus_Status_File(i) Then
                        Return New_ID_Careplus_Status_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(421, ex)
        End Try

        Return Careplus_Status_Id

    End Function
    ''' <summary>
    ''' Appends a review pair. The argument id is the new value, and id_old is the value later
    ''' looked up, the same order as every other Update method here.
    ''' </summary>
    Public Sub Update_Review_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Review_File_Mac(UBound(New_ID_Careplus_Review_File_Mac) + 1)
            New_ID_Careplus_Review_File_Mac(UBound(New_ID_Careplus_Review_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Review_File(UBound(Old_ID_Careplus_Review_File) + 1)
            Old_ID_Careplus_Review_File(UBound(Old_ID_Careplus_Review_File)) = id_old

            ReDim Preserve New_ID_Careplus_Review_File(UBound(New_ID_Careplus_Review_File) + 1)
            New_ID_Careplus_Review_File(UBound(New_ID_Careplus_Review_File)) = id

        Catch ex As Exception
            Error_Record(422, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Lookup for review ids, with the same rules as the risk lookup: first match wins, old ids
    ''' must be positive, and Mac_address must match.
    ''' </summary>
    Public Function Get_Careplus_Review_Setup_id(Careplus_Review_Id As Integer) As Integer


        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Review_File)

                If Old_ID_Careplus_Review_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Review_File_Mac(i) Then

                    If Careplus_Review_Id = Old_ID_Careplus_Review_File(i) Then
                        Return New_ID_Careplus_Review_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(423, ex)
        End Try

        Return Careplus_Review_Id

    End Function
    ''' <summary>
    ''' Appends a procedure pair that Get_Careplus_Procedure_Setup_id reads.
    ''' </summary>
    Public Sub Update_Procedure_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Procedure_File_Mac(UBound(New_ID_Careplus_Procedure_File_Mac) + 1)
            New_ID_Careplus_Procedure_File_Mac(UBound(New_ID_Careplus_Procedure_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Procedure_File(UBound(Old_ID_Careplus_Procedure_File) + 1)
            Old_ID_Careplus_Procedure_File(UBound(Old_ID_Careplus_Procedure_File)) = id_old

            ReDim Preserve New_ID_Careplus_Procedure_File(UBound(New_ID_Careplus_Procedure_File) + 1)
            New_ID_Careplus_Procedure_File(UBound(New_ID_Careplus_Procedure_File)) = id

        Catch ex As Exception
            Error_Record(424, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Linear scan over the procedure table, so each lookup costs time in proportion to the number
    ''' of pairs appended so far.
    ''' </summary>
    Public Function Get_Careplus_Procedure_Setup_id(Careplus_Procedure_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Procedure_File)

                If Old_ID_Careplus_Procedure_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Procedure_File_Mac(i) Then

                    If Careplus_Procedure_Id = Old_ID_Careplus_Procedure_File(i) Then
                        Return New_ID_Careplus_Procedure_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(425, ex)
        End Try

        Return Careplus_Procedure_Id

    End Function
    ''' <summary>
    ''' Appends an event pair. ReDim Preserve allocates and copies each array on every call, so the
    ''' cost of an append also grows with table size.
    ''' </summary>
    Public Sub Update_Event_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Event_File_Mac(UBound(New_ID_Careplus_Event_File_Mac) + 1)
            New_ID_Careplus_Event_File_Mac(UBound(New_ID_Careplus_Event_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Event_File(UBound(Old_ID_Careplus_Event_File) + 1)
            Old_ID_Careplus_Event_File(UBound(Old_ID_Careplus_Event_File)) = id_old

            ReDim Preserve New_ID_Careplus_Event_File(UBound(New_ID_Careplus_Event_File) + 1)
            New_ID_Careplus_Event_File(UBound(New_ID_Careplus_Event_File)) = id

        Catch ex As Exception
            Error_Record(426, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the new event id for the old one, or the argument when no positive, same-Mac_address
    ''' entry holds it.
    ''' </summary>
    Public Function Get_Careplus_Event_Setup_id(Careplus_Event_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Event_File)

                If Old_ID_Careplus_Event_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Event_File_Mac(i) Then

                    If Careplus_Event_Id = Old_ID_Careplus_Event_File(i) Then
                        Return New_ID_Careplus_Event_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(427, ex)
        End Try

        Return Careplus_Event_Id

    End Function
    ''' <summary>
    ''' Appends a comment pair for Get_Careplus_Comment_Setup_id to find.
    ''' </summary>
    Public Sub Update_Comment_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Comment_File_Mac(UBound(New_ID_Careplus_Comment_File_Mac) + 1)
            New_ID_Careplus_Comment_File_Mac(UBound(New_ID_Careplus_Comment_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Comment_File(UBound(Old_ID_Careplus_Comment_File) + 1)
            Old_ID_Careplus_Comment_File(UBound(Old_ID_Careplus_Comment_File)) = id_old

            ReDim Preserve New_ID_Careplus_Comment_File(UBound(New_ID_Careplus_Comment_File) + 1)
            New_ID_Careplus_Comment_File(UBound(New_ID_Careplus_Comment_File)) = id

        Catch ex As Exception
            Error_Record(428, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Comment id lookup. An error during the scan is logged under its own code, and the input id
    ''' is then returned.
    ''' </summary>
    Public Function Get_Careplus_Comment_Setup_id(Careplus_Comment_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Comment_File)

                If Old_ID_Careplus_Comment_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Comment_File_Mac(i) Then

                    If Careplus_Comment_Id = Old_ID_Careplus_Comment_File(i) Then
                        Return New_ID_Careplus_Comment_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(429, ex)
        End Try

        Return Careplus_Comment_Id

    End Function
    ''' <summary>
    ''' Appends an incident-field pair. The Mac tag, old id and new id go to the same index in their
    ''' three arrays.
    ''' </summary>
    Public Sub Update_Incident_Field_Setup_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Careplus_Incident_Field_File_Mac(UBound(New_ID_Careplus_Incident_Field_File_Mac) + 1)
            New_ID_Careplus_Incident_Field_File_Mac(UBound(New_ID_Careplus_Incident_Field_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Careplus_Incident_Field_File(UBound(Old_ID_Careplus_Incident_Field_File) + 1)
            Old_ID_Careplus_Incident_Field_File(UBound(Old_ID_Careplus_Incident_Field_File)) = id_old

            ReDim Preserve New_ID_Careplus_Incident_Field_File(UBound(New_ID_Careplus_Incident_Field_File) + 1)
            New_ID_Careplus_Incident_Field_File(UBound(New_ID_Careplus_Incident_Field_File)) = id

        Catch ex As Exception
            Error_Record(430, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Incident-field lookup. Only pairs appended earlier under the current Mac_address can change
    ''' the result.
    ''' </summary>
    Public Function Get_Careplus_Incident_Field_Setup_id(Careplus_Incident_Field_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Careplus_Incident_Field_File)

                If Old_ID_Careplus_Incident_Field_File(i) > 0 AndAlso Mac_address = New_ID_Careplus_Incident_Field_File_Mac(i) Then

                    If Careplus_Incident_Field_Id = Old_ID_Careplus_Incident_Field_File(i) Then
                        Return New_ID_Careplus_Incident_Field_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(431, ex)
        End Try

        Return Careplus_Incident_Field_Id

    End Function
    ''' <summary>
    ''' Appends a commitment pair. Its lookup, Get_Commitment_Record_Setup_id, comes after the asset
    ''' methods.
    ''' </summary>
    Public Sub Update_Commitment_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Commitment_Record_File_Mac(UBound(New_ID_Commitment_Record_File_Mac) + 1)
            New_ID_Commitment_Record_File_Mac(UBound(New_ID_Commitment_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Commitment_Record_File(UBound(Old_ID_Commitment_Record_File) + 1)
            Old_ID_Commitment_Record_File(UBound(Old_ID_Commitment_Record_File)) = id_old

            ReDim Preserve New_ID_Commitment_Record_File(UBound(New_ID_Commitment_Record_File) + 1)
            New_ID_Commitment_Record_File(UBound(New_ID_Commitment_Record_File)) = id

        Catch ex As Exception
            Error_Record(432, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Appends an asset pair. It logs under code 1026, apart from the consecutive codes used by the
    ''' methods above.
    ''' </summary>
    Public Sub Update_Asset_Record_two_id(id As Integer, id_old As Integer)

        Try

            ReDim Preserve New_ID_Asset_Record_File_Mac(UBound(New_ID_Asset_Record_File_Mac) + 1)
            New_ID_Asset_Record_File_Mac(UBound(New_ID_Asset_Record_File_Mac)) = Mac_address

            ReDim Preserve Old_ID_Asset_Record_File(UBound(Old_ID_Asset_Record_File) + 1)
            Old_ID_Asset_Record_File(UBound(Old_ID_Asset_Record_File)) = id_old

            ReDim Preserve New_ID_Asset_Record_File(UBound(New_ID_Asset_Record_File) + 1)
            New_ID_Asset_Record_File(UBound(New_ID_Asset_Record_File)) = id

        Catch ex As Exception
            Error_Record(1026, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Asset lookup. It returns the new asset id for a positive old id tagged with the current
    ''' Mac_address, or else the input.
    ''' </summary>
    Public Function Get_Asset_Record_Setup_id(Asset_Record_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Asset_Record_File)

                If Old_ID_Asset_Record_File(i) > 0 AndAlso Mac_address = New_ID_Asset_Record_File_Mac(i) Then

                    If Asset_Record_Id = Old_ID_Asset_Record_File(i) Then
                        Return New_ID_Asset_Record_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(1032, ex)
        End Try

        Return Asset_Record_Id

    End Function
    ''' <summary>
    ''' Reads the table that Update_Commitment_Record_two_id fills, with the same first-match and
    ''' fall-through rules as the other lookups.
    ''' </summary>
    Public Function Get_Commitment_Record_Setup_id(Commitment_Record_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Commitment_Record_File)

                If Old_ID_Commitment_Record_File(i) > 0 AndAlso Mac_address = New_ID_Commitment_Record_File_Mac(i) Then

                    If Commitment_Record_Id = Old_ID_Commitment_Record_File(i) Then
                        Return New_ID_Commitment_Record_File(i)
                    End If

                End If
            Next

        Catch ex As Exception
            Error_Record(433, ex)
        End Try

        Return Commitment_Record_Id

    End Function

End Module
