' Keeps a per-MAC translation from old ids to new ids for five kinds of record: filter sorts,
' filters, class students, class adults and class teachers. Each kind uses three parallel arrays
' holding the MAC, the old id and the new id at one shared index. An Update_* sub appends a triple
' stamped with the current Mac_address, and the matching Get_* function scans those arrays to
' translate an id. A mapping only applies after its Update_* call and while Mac_address holds the
' same value it had then. Failures go to Error_Record with a separate code for each method.
Partial Module B_Control_Centre_New_Id

    ''' <summary>
    ''' Appends one entry at the same new last index of all three arrays, so the arrays must start
    ''' at equal length to stay aligned. For example, arrays with UBound 3 each take the new entry
    ''' at index 4.
    ''' </summary>
    Public Sub Update_Filters_Sort_two_id(id As Integer, id_old As Integer)
        Try
            ' ReDim Preserve copies the array one slot larger each call, so the cost of appending
            ' grows with the number of entries already stored.
            ReDim Preserve New_ID_Filters_Sort_Mac(UBound(New_ID_Filters_Sort_Mac) + 1)
            New_ID_Filters_Sort_Mac(UBound(New_ID_Filters_Sort_Mac)) = Mac_address
            ReDim Preserve Old_ID_Filters_Sort(UBound(Old_ID_Filters_Sort) + 1)
            Old_ID_Filters_Sort(UBound(Old_ID_Filters_Sort)) = id_old
            ReDim Preserve New_ID_Filters_Sort(UBound(New_ID_Filters_Sort) + 1)
            New_ID_Filters_Sort(UBound(New_ID_Filters_Sort)) = id
        Catch ex As Exception
            Error_Record(496, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scans from index 0 upward and returns the new id of the first entry that matches. If the
    ''' same old id was recorded twice under one MAC, the earlier new id is the one returned.
    ''' </summary>
    Public Function Get_Filters_Sort_id(Filters_Sort_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Filters_Sort)
                ' Because the stored old id must be above 0, a zero or negative input is never
                ' translated. An entry recorded under a different MAC is also skipped.
                If Old_ID_Filters_Sort(i) > 0 AndAlso Mac_address = New_ID_Filters_Sort_Mac(i) AndAlso Filters_Sort_Id = Old_ID_Filters_Sort(i) Then
                    Return New_ID_Filters_Sort(i)
                End If
            Next

        Catch ex As Exception
            Error_Record(497, ex)
        End Try
        ' When nothing matches, or the scan throws and is logged, the input comes back unchanged.
        ' Callers therefore receive a usable id in every case.
        Return Filters_Sort_Id
    End Function
    ''' <summary>
    ''' Uses the same append scheme as the filter-sort list but writes to the filter arrays. For
    ''' example, Update_Filters_two_id(57, 12) under MAC "A" makes Get_Filters_id(12) return 57
    ''' while Mac_address is "A", and 12 otherwise.
    ''' </summary>
    Public Sub Update_Filters_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Filters_Mac(UBound(New_ID_Filters_Mac) + 1)
            New_ID_Filters_Mac(UBound(New_ID_Filters_Mac)) = Mac_address
            ReDim Preserve Old_ID_Filters(UBound(Old_ID_Filters) + 1)
            Old_ID_Filters(UBound(Old_ID_Filters)) = id_old
            ReDim Preserve New_ID_Filters(UBound(New_ID_Filters) + 1)
            New_ID_Filters(UBound(New_ID_Filters)) = id
        Catch ex As Exception
            Error_Record(498, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches the filter arrays by old id and current MAC, with the same first-match and
    ''' fall-back rules.
    ''' </summary>
    Public Function Get_Filters_id(Filters_Id As Integer) As Integer

        Try
            For i As Integer = 0 To UBound(Old_ID_Filters)
                If Old_ID_Filters(i) > 0 AndAlso Mac_address = New_ID_Filters_Mac(i) AndAlso Filters_Id = Old_ID_Filters(i) Then
                    Return New_ID_Filters(i)
                End If
            Next

        Catch ex As Exception
            Error_Record(499, ex)
        End Try
        Return Filters_Id
    End Function
    ''' <summary>
    ''' Records an old-to-new student id pair under the current Mac_address.
    ''' </summary>
    Public Sub Update_Class_Student_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Class_Student_id_Mac(UBound(New_ID_Class_Student_id_Mac) + 1)
            New_ID_Class_Student_id_Mac(UBound(New_ID_Class_Student_id_Mac)) = Mac_address
            ReDim Preserve Old_ID_Class_Student_id(UBound(Old_ID_Class_Student_id) + 1)
            Old_ID_Class_Student_id(UBound(Old_ID_Class_Student_id)) = id_old
            ReDim Preserve New_ID_Class_Student_id(UBound(New_ID_Class_Student_id) + 1)
            New_ID_Class_Student_id(UBound(New_ID_Class_Student_id)) = id
        Catch ex As Exception
            Error_Record(1067, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the mapped student id, or Student_Id itself when no entry matches.
    ''' </summary>
    Public Function Get_Class_Student_id(Student_Id As Integer) As Integer
        Try
            For i As Integer = 0 To UBound(Old_ID_Class_Student_id)
                If Old_ID_Class_Student_id(i) > 0 AndAlso Mac_address = New_ID_Class_Student_id_Mac(i) AndAlso Student_Id = Old_ID_Class_Student_id(i) Then
                    Return New_ID_Class_Student_id(i)
                End If
            Next
        Catch ex As Exception
            Error_Record(1068, ex)
        End Try
        Return Student_Id
    End Function
    ''' <summary>
    ''' Records an old-to-new adult id pair under the current Mac_address.
    ''' </summary>
    Public Sub Update_Class_Adult_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Class_Adult_id_Mac(UBound(New_ID_Class_Adult_id_Mac) + 1)
            New_ID_Class_Adult_id_Mac(UBound(New_ID_Class_Adult_id_Mac)) = Mac_address
            ReDim Preserve Old_ID_Class_Adult_id(UBound(Old_ID_Class_Adult_id) + 1)
            Old_ID_Class_Adult_id(UBound(Old_ID_Class_Adult_id)) = id_old
            ReDim Preserve New_ID_Class_Adult_id(UBound(New_ID_Class_Adult_id) + 1)
            New_ID_Class_Adult_id(UBound(New_ID_Class_Adult_id)) = id
        Catch ex As Exception
            Error_Record(1078, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the mapped adult id for the current MAC, or Adult_Id unchanged.
    ''' </summary>
    Public Function Get_Class_Adult_id(Adult_Id As Integer) As Integer
        Try
            For i As Integer = 0 To UBound(Old_ID_Class_Adult_id)
                If Old_ID_Class_Adult_id(i) > 0 AndAlso Mac_address = New_ID_Class_Adult_id_Mac(i) AndAlso Adult_Id = Old_ID_Class_Adult_id(i) Then
                    Return New_ID_Class_Adult_id(i)
                End If
            Next
        Catch ex As Exception
            Error_Record(1079, ex)
        End Try
        Return Adult_Id
    End Function
    ''' <summary>
    ''' Records an old-to-new teacher id pair under the current Mac_address.
    ''' </summary>
    Public Sub Update_Class_Teacher_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Class_Teacher_id_Mac(UBound(New_ID_Class_Teacher_id_Mac) + 1)
            New_ID_Class_Teacher_id_Mac(UBound(New_ID_Class_Teacher_id_Mac)) = Mac_address
            ReDim Preserve Old_ID_Class_Teacher_id(UBound(Old_ID_Class_Teacher_id) + 1)
            Old_ID_Class_Teacher_id(UBound(Old_ID_Class_Teacher_id)) = id_old
            ReDim Preserve New_ID_Class_Teacher_id(UBound(New_ID_Class_Teacher_id) + 1)
            New_ID_Class_Teacher_id(UBound(New_ID_Class_Teacher_id)) = id
        Catch ex As Exception
            Error_Record(1093, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the mapped teacher id for the current MAC, or Teacher_Id unchanged.
    ''' </summary>
    Public Function Get_Class_Teacher_id(Teacher_Id As Integer) As Integer
        Try
            For i As Integer = 0 To UBound(Old_ID_Class_Teacher_id)
                If Old_ID_Class_Teacher_id(i) > 0 AndAlso Mac_address = New_ID_Class_Teacher_id_Mac(i) AndAlso Teacher_Id = Old_ID_Class_Teacher_id(i) Then
                    Return New_ID_Class_Teacher_id(i)
                End If
            Next
        Catch ex As Exception
            Error_Record(1094, ex)
        End Try
        Return Teacher_Id
    End Function

End Module
