' Keeps, for each kind of record (person, family, roster team, date, person, project, duty, master
' duty, visitation), a log of old-to-new id pairs and translates ids through it. Each kind has
' three parallel module-level arrays: one for the Mac_address value current at the time of
' recording, one for the old id and one for the new id, all sharing one index per pair. An
' Update_*_two_id call appends a pair, and the matching Get_Correct_*_id call looks an old id up,
' returning the new id or the argument unchanged. A lookup only sees pairs recorded while
' Mac_address held the same value it holds during the lookup. Every failure goes to Error_Record
' with its own code and is not rethrown.
Partial Module B_Control_Centre_New_Id
    ''' <summary>
    ''' Appends one pair to the person log; the three arrays each grow by one element, so the new
    ''' entry lands at the same index in all of them as long as all three steps complete.
    ''' </summary>
    Public Sub Update_People_two_id(id As Integer, id_old As Integer)
        Try
            ' UBound + 1 with ReDim Preserve keeps existing entries and adds one slot; UBound of
            ' an array that is Nothing throws, which ends up in the Catch below with nothing
            ' appended.
            ReDim Preserve New_ID_Person_File_Mac(UBound(New_ID_Person_File_Mac) + 1)
            ' Stamping the current Mac_address here is what lets Get_Correct_Person_id ignore
            ' pairs recorded under a different Mac_address value.
            New_ID_Person_File_Mac(UBound(New_ID_Person_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Person_File(UBound(Old_ID_Person_File) + 1)
            Old_ID_Person_File(UBound(Old_ID_Person_File)) = id_old
            ReDim Preserve New_ID_Person_File(UBound(New_ID_Person_File) + 1)
            New_ID_Person_File(UBound(New_ID_Person_File)) = id
        Catch ex As Exception
            ' Swallowed after logging, so the caller cannot tell whether the pair was stored.
            Error_Record(382, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same appending scheme as the person log, on the family arrays; Get_Correct_Surname_id reads
    ''' them.
    ''' </summary>
    Public Sub Update_Family_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Family_File_Mac(UBound(New_ID_Family_File_Mac) + 1)
            New_ID_Family_File_Mac(UBound(New_ID_Family_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Family_File(UBound(Old_ID_Family_File) + 1)
            Old_ID_Family_File(UBound(Old_ID_Family_File)) = id_old
            ReDim Preserve New_ID_Family_File(UBound(New_ID_Family_File) + 1)
            New_ID_Family_File(UBound(New_ID_Family_File)) = id
        Catch ex As Exception
            Error_Record(383, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Linear scan from index 0. Example: after Update_People_two_id(57, 12), calling this with 12
    ''' while Mac_address is unchanged returns 57; with a different Mac_address value, or with 13,
    ''' it returns the argument itself.
    ''' </summary>
    Public Function Get_Correct_Person_id(Person_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Person_File)
                ' Old ids of zero or below never match, so a lookup of 0 or a negative id always
                ' falls through to returning the argument.
                If Old_ID_Person_File(index) > 0 Then
                    If Mac_address = New_ID_Person_File_Mac(index) Then
                        ' The first matching index wins, so if the same old id was appended twice
                        ' under one Mac_address, the earlier new id is returned and the later one
                        ' is never reached.
                        If Person_Id = Old_ID_Person_File(index) Then
                            Return New_ID_Person_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception during the scan, for example if the Mac array is shorter than the
            ' old-id array, is logged and the argument is returned as if no pair matched.
            Error_Record(384, ex)
        End Try
        ' Returning the input unchanged means callers can pass every id through this function
        ' whether or not it was ever remapped.
        Return Person_Id
    End Function

    ''' <summary>
    ''' Despite the name, this reads the family arrays filled by Update_Family_two_id, with the same
    ''' skip-nonpositive, same-Mac_address, first-match rules.
    ''' </summary>
    Public Function Get_Correct_Surname_id(Family_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Family_File)
                If Old_ID_Family_File(index) > 0 Then
                    If Mac_address = New_ID_Family_File_Mac(index) Then
                        If Family_Id = Old_ID_Family_File(index) Then
                            Return New_ID_Family_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(385, ex)
        End Try
        Return Family_Id
    End Function
    ''' <summary>
    ''' Appends a roster-team pair; index alignment across the three roster-team arrays depends on
    ''' all three grow-and-assign steps finishing.
    ''' </summary>
    Public Sub Update_Roster_Team_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Team_File_Mac(UBound(New_ID_Roster_Team_File_Mac) + 1)
            New_ID_Roster_Team_File_Mac(UBound(New_ID_Roster_Team_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Team_File(UBound(Old_ID_Roster_Team_File) + 1)
            Old_ID_Roster_Team_File(UBound(Old_ID_Roster_Team_File)) = id_old
            ReDim Preserve New_ID_Roster_Team_File(UBound(New_ID_Roster_Team_File) + 1)
            New_ID_Roster_Team_File(UBound(New_ID_Roster_Team_File)) = id
        Catch ex As Exception
            Error_Record(386, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Translates a roster-team id through the pairs from Update_Roster_Team_two_id; returns
    ''' Team_Id when nothing matches or the scan fails.
    ''' </summary>
    Public Function Get_Correct_Roster_Team_id(Team_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Team_File)
                If Old_ID_Roster_Team_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Team_File_Mac(index) Then
                        If Team_Id = Old_ID_Roster_Team_File(index) Then
                            Return New_ID_Roster_Team_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(387, ex)
        End Try
        Return Team_Id
    End Function
    ''' <summary>
    ''' Appends a roster-date pair stamped with the current Mac_address.
    ''' </summary>
    Public Sub Update_Roster_Date_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Date_File_Mac(UBound(New_ID_Roster_Date_File_Mac) + 1)
            New_ID_Roster_Date_File_Mac(UBound(New_ID_Roster_Date_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Date_File(UBound(Old_ID_Roster_Date_File) + 1)
            Old_ID_Roster_Date_File(UBound(Old_ID_Roster_Date_File)) = id_old
            ReDim Preserve New_ID_Roster_Date_File(UBound(New_ID_Roster_Date_File) + 1)
            New_ID_Roster_Date_File(UBound(New_ID_Roster_Date_File)) = id
        Catch ex As Exception
            Error_Record(388, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Earliest matching roster-date pair for the current Mac_address wins; ids of zero or below
    ''' come back unchanged.
    ''' </summary>
    Public Function Get_Correct_Roster_Date_id(Date_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Date_File)
                If Old_ID_Roster_Date_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Date_File_Mac(index) Then
                        If Date_Id = Old_ID_Roster_Date_File(index) Then
                            Return New_ID_Roster_Date_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(389, ex)
        End Try
        Return Date_Id
    End Function
    ''' <summary>
    ''' Appends to the roster-person arrays, which are separate from the person arrays used by
    ''' Update_People_two_id.
    ''' </summary>
    Public Sub Update_Roster_People_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Person_File_Mac(UBound(New_ID_Roster_Person_File_Mac) + 1)
            New_ID_Roster_Person_File_Mac(UBound(New_ID_Roster_Person_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Person_File(UBound(Old_ID_Roster_Person_File) + 1)
            Old_ID_Roster_Person_File(UBound(Old_ID_Roster_Person_File)) = id_old
            ReDim Preserve New_ID_Roster_Person_File(UBound(New_ID_Roster_Person_File) + 1)
            New_ID_Roster_Person_File(UBound(New_ID_Roster_Person_File)) = id
        Catch ex As Exception
            Error_Record(390, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads only the roster-person log, so a pair recorded through Update_People_two_id has no
    ''' effect here.
    ''' </summary>
    Public Function Get_Correct_Roster_Person_id(Roster_Person_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Person_File)
                If Old_ID_Roster_Person_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Person_File_Mac(index) Then
                        If Roster_Person_Id = Old_ID_Roster_Person_File(index) Then
                            Return New_ID_Roster_Person_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(391, ex)
        End Try
        Return Roster_Person_Id
    End Function
    ''' <summary>
    ''' Appends a roster-project pair; an exception is logged under code 392 and the pair may be
    ''' only partly stored.
    ''' </summary>
    Public Sub Update_Roster_Project_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Project_File_Mac(UBound(New_ID_Roster_Project_File_Mac) + 1)
            New_ID_Roster_Project_File_Mac(UBound(New_ID_Roster_Project_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Project_File(UBound(Old_ID_Roster_Project_File) + 1)
            Old_ID_Roster_Project_File(UBound(Old_ID_Roster_Project_File)) = id_old
            ReDim Preserve New_ID_Roster_Project_File(UBound(New_ID_Roster_Project_File) + 1)
            New_ID_Roster_Project_File(UBound(New_ID_Roster_Project_File)) = id
        Catch ex As Exception
            Error_Record(392, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same scan as the other lookups, on the roster-project arrays; unmatched ids pass through.
    ''' </summary>
    Public Function Get_Correct_Roster_Project_id(Roster_Project_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Project_File)
                If Old_ID_Roster_Project_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Project_File_Mac(index) Then
                        If Roster_Project_Id = Old_ID_Roster_Project_File(index) Then
                            Return New_ID_Roster_Project_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(393, ex)
        End Try
        Return Roster_Project_Id
    End Function
    ''' <summary>
    ''' Appends a roster-duty pair stamped with the current Mac_address.
    ''' </summary>
    Public Sub Update_Roster_Duty_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Duty_File_Mac(UBound(New_ID_Roster_Duty_File_Mac) + 1)
            New_ID_Roster_Duty_File_Mac(UBound(New_ID_Roster_Duty_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Duty_File(UBound(Old_ID_Roster_Duty_File) + 1)
            Old_ID_Roster_Duty_File(UBound(Old_ID_Roster_Duty_File)) = id_old
            ReDim Preserve New_ID_Roster_Duty_File(UBound(New_ID_Roster_Duty_File) + 1)
            New_ID_Roster_Duty_File(UBound(New_ID_Roster_Duty_File)) = id
        Catch ex As Exception
            Error_Record(394, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the roster-duty log only, which is kept apart from the master-duty log below.
    ''' </summary>
    Public Function Get_Correct_Roster_Duty_id(Roster_Duty_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Duty_File)
                If Old_ID_Roster_Duty_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Duty_File_Mac(index) Then
                        If Roster_Duty_Id = Old_ID_Roster_Duty_File(index) Then
                            Return New_ID_Roster_Duty_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(395, ex)
        End Try
        Return Roster_Duty_Id
    End Function
    ''' <summary>
    ''' Appends a master-duty pair to its own three arrays.
    ''' </summary>
    Public Sub Update_Roster_Master_Duty_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Roster_Master_Duty_File_Mac(UBound(New_ID_Roster_Master_Duty_File_Mac) + 1)
            New_ID_Roster_Master_Duty_File_Mac(UBound(New_ID_Roster_Master_Duty_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Roster_Master_Duty_File(UBound(Old_ID_Roster_Master_Duty_File) + 1)
            Old_ID_Roster_Master_Duty_File(UBound(Old_ID_Roster_Master_Duty_File)) = id_old
            ReDim Preserve New_ID_Roster_Master_Duty_File(UBound(New_ID_Roster_Master_Duty_File) + 1)
            New_ID_Roster_Master_Duty_File(UBound(New_ID_Roster_Master_Duty_File)) = id
        Catch ex As Exception
            Error_Record(396, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the new master-duty id of the first pair whose old id and Mac_address match,
    ''' otherwise the argument.
    ''' </summary>
    Public Function Get_Correct_Roster_Master_Duty_id(Roster_Master_Duty_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Roster_Master_Duty_File)
                If Old_ID_Roster_Master_Duty_File(index) > 0 Then
                    If Mac_address = New_ID_Roster_Master_Duty_File_Mac(index) Then
                        If Roster_Master_Duty_Id = Old_ID_Roster_Master_Duty_File(index) Then
                            Return New_ID_Roster_Master_Duty_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(397, ex)
        End Try
        Return Roster_Master_Duty_Id
    End Function
    ''' <summary>
    ''' Appends to the visitation arrays; there is no separate setup log, and
    ''' Get_Correct_Visitation_Setup_id reads these arrays.
    ''' </summary>
    Public Sub Update_Visitation_Setup_two_id(id As Integer, id_old As Integer)
        Try
            ReDim Preserve New_ID_Visitation_File_Mac(UBound(New_ID_Visitation_File_Mac) + 1)
            New_ID_Visitation_File_Mac(UBound(New_ID_Visitation_File_Mac)) = Mac_address
            ReDim Preserve Old_ID_Visitation_File(UBound(Old_ID_Visitation_File) + 1)
            Old_ID_Visitation_File(UBound(Old_ID_Visitation_File)) = id_old
            ReDim Preserve New_ID_Visitation_File(UBound(New_ID_Visitation_File) + 1)
            New_ID_Visitation_File(UBound(New_ID_Visitation_File)) = id
        Catch ex As Exception
            Error_Record(398, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Last of the lookups: same rules, on the visitation arrays, and failures are logged under
    ''' code 399.
    ''' </summary>
    Public Function Get_Correct_Visitation_Setup_id(Visitation_Id As Integer) As Integer
        Dim index As Integer
        Try
            For index = 0 To UBound(Old_ID_Visitation_File)
                If Old_ID_Visitation_File(index) > 0 Then
                    If Mac_address = New_ID_Visitation_File_Mac(index) Then
                        If Visitation_Id = Old_ID_Visitation_File(index) Then
                            Return New_ID_Visitation_File(index)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Error_Record(399, ex)
        End Try
        Return Visitation_Id
    End Function
End Module
