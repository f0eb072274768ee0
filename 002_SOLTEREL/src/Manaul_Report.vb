' Reads the choices made on the Pre_Flight_Manual_Report form held in Access_Form_Manual_Setup and
' turns them into Integer flags and key lists for building a report. The checkbox readers turn
' each box's state into an Integer, and the three list checks report whether anything is ticked in
' in_date, flexi or fm_date. The Find routines take rows from Family_Table_Data, match them
' against the ticked list entries and drop ids that the Suppress_* checks reject. The *_exist
' functions stop at the first hit, while the Find_Manual_* subs append the Dummy_Key of every hit
' to the caller's array. Access_Form_Manual_Setup must be assigned before any call, and the
' person-level subs read Report_person_id(pass4), so pass4 must already hold a valid index.
Imports SOLTEREL.PC_Setup_Table


Module Manaul_Report
    ''' <summary>
    ''' Shared form reference read by every routine in this module; it starts as Nothing, so any
    ''' call made before it is assigned throws a NullReferenceException.
    ''' </summary>
    Friend Access_Form_Manual_Setup As Pre_Flight_Manual_Report

    ''' <summary>
    ''' Checkbox readers like this one rely on implicit Boolean-to-Integer conversion: a ticked box
    ''' returns -1 and an unticked one returns 0. A caller that compares the result with True still
    ''' gets a match, because True also converts to -1.
    ''' </summary>
    Public Function Manual_Person_ID_check() As Integer
        Return Access_Form_Manual_Setup.Person_ID.Checked
    End Function
    Public Function Manual_Gender_check() As Integer
        Return Access_Form_Manual_Setup.Gender.Checked
    End Function

    Public Function Manual_Individual_condition_check() As Integer
        Return Access_Form_Manual_Setup.in_condition.Checked
    End Function

    Public Function Manual_Individual_Occupation_check() As Integer
        Return Access_Form_Manual_Setup.Occupation.Checked
    End Function

    Public Function Manual_Title_check() As Integer
        Return Access_Form_Manual_Setup.title.Checked
    End Function
    Public Function Manual_Middle_Name_check() As Integer
        Return Access_Form_Manual_Setup.Middle_Name.Checked
    End Function

    Public Function Manual_other_surname_check() As Integer
        Return Access_Form_Manual_Setup.other_surname.Checked
    End Function

    Public Function Manual_birthdate_check() As Integer
        Return Access_Form_Manual_Setup.birthdate.Checked
    End Function

    Public Function Manual_school_year_check() As Integer
        Return Access_Form_Manual_Setup.school_year.Checked
    End Function

    Public Function Manual_mobile_check() As Integer
        Return Access_Form_Manual_Setup.mobile.Checked
    End Function

    Public Function Manual_Personal_email_check() As Integer
        Return Access_Form_Manual_Setup.Personal_email.Checked
    End Function

    Public Function Manual_business_phone_check() As Integer
        Return Access_Form_Manual_Setup.business_Phone.Checked
    End Function

    Public Function Manual_business_fax_check() As Integer
        Return Access_Form_Manual_Setup.business_fax.Checked
    End Function

    Public Function Manual_business_email_check() As Integer
        Return Access_Form_Manual_Setup.business_email.Checked
    End Function
    Public Function Manual_preferred_Name_check() As Integer
        Return Access_Form_Manual_Setup.Preffered_Name.Checked
    End Function

    Public Function Manual_status_check() As Integer
        Return Access_Form_Manual_Setup.status.Checked
    End Function
    Public Function Manual_in_group_check() As Integer
        Return Access_Form_Manual_Setup.in_group.Checked
    End Function
    Public Function Manual_ministry_check() As Integer
        Return Access_Form_Manual_Setup.ministry.Checked
    End Function
    Public Function Manual_medical_check() As Integer
        Return Access_Form_Manual_Setup.medical.Checked
    End Function
    Public Function Manual_relationship_check() As Integer
        Return Access_Form_Manual_Setup.relationship.Checked
    End Function
    Public Function Manual_sms_list_check() As Integer
        Return Access_Form_Manual_Setup.sms_list.Checked
    End Function
    Public Function Manual_email_list_check() As Integer
        Return Access_Form_Manual_Setup.email_list.Checked
    End Function
    ''' <summary>
    ''' Gives -1 when one or more in_date entries are ticked and 0 when none are; the number of
    ''' ticked entries beyond the first makes no difference.
    ''' </summary>
    Public Function Manual_in_date_check() As Integer
        If Access_Form_Manual_Setup.in_date.CheckedItems.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same any-ticked test as Manual_in_date_check, applied to the flexi list.
    ''' </summary>
    Public Function Manual_flexi_check() As Integer
        If Access_Form_Manual_Setup.flexi.CheckedItems.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same any-ticked test, applied to the fm_date list.
    ''' </summary>
    Public Function Manual_FM_date_check() As Integer
        If Access_Form_Manual_Setup.fm_date.CheckedItems.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads the control named Phone, not one with the fm_ prefix that the neighbouring fm_
    ''' functions use.
    ''' </summary>
    Public Function Manual_fm_phone_check() As Integer
        Return Access_Form_Manual_Setup.Phone.Checked
    End Function
    Public Function Manual_fm_mobile_check() As Integer
        Return Access_Form_Manual_Setup.fm_mobile.Checked
    End Function
    Public Function Manual_fm_fax_check() As Integer
        Return Access_Form_Manual_Setup.fm_fax.Checked
    End Function
    Public Function Manual_fm_email_check() As Integer
        Return Access_Form_Manual_Setup.fm_email.Checked
    End Function
    Public Function Manual_fm_condition_check() As Integer
        Return Access_Form_Manual_Setup.fm_condition.Checked
    End Function

    Public Function Manual_created_edit_check() As Integer
        Return Access_Form_Manual_Setup.create_edit.Checked
    End Function

    Public Function Manual_other_Contact_check() As Integer
        Return Access_Form_Manual_Setup.Other_contact.Checked
    End Function
    Public Function Manual_family_group_check() As Integer
        Return Access_Form_Manual_Setup.family_group.Checked
    End Function
    Public Function Manual_family_event_check() As Integer
        Return Access_Form_Manual_Setup.family_events.Checked
    End Function
    Public Function Manual_visitation_check() As Integer
        Return Access_Form_Manual_Setup.visitation.Checked
    End Function
    ''' <summary>
    ''' Returns -1 as soon as any person in Report_person_id has an N-table row whose in_date_id
    ''' matches a ticked in_date entry that is not suppressed, and 0 otherwise. The outer loop runs
    ''' from index 0 to UBound, so an empty array goes straight to the 0 result.
    ''' </summary>
    Public Function Manual_Find_Individual_Date_exist() As Integer
        Dim Temp_in_date_id As Integer
        Dim x As Integer
        Dim y As Integer
        Dim temp_found As Integer
        Dim temp_item As Integer

        For y = 0 To UBound(Report_person_id)
            ' The filter text is built by concatenation, so a person id of 42 gives
            ' "person_id=42".
            For Each row In Family_Table_Data("N", "person_id=" & Report_person_id(y))
                Temp_in_date_id = Mrow(row, "in_date_id")
                ' temp_found is cleared for every row so that a match on an earlier row cannot
                ' carry over. True stored in this Integer becomes -1, which the later = True test
                ' still equals.
                temp_found = 0

                For Each item In Access_Form_Manual_Setup.in_date.CheckedItems
                    ' The ticked item is turned back into its position in Items so that ListItemD
                    ' can be asked for that entry's id. The first matching entry ends the inner
                    ' scan.
                    temp_item = Access_Form_Manual_Setup.in_date.Items.IndexOf(item)
                    If Temp_in_date_id = ListItemD(Access_Form_Manual_Setup.in_date, temp_item) Then
                        temp_found = True
                        Exit For
                    End If
                Next
                ' A ticked match alone is not enough: Suppress_in_date_check must also return
                ' False, otherwise the search goes on to the next row and then the next person.
                If temp_found = True Then
                    If Suppress_in_date_check(Temp_in_date_id) = False Then
                        Manual_Find_Individual_Date_exist = True
                        Exit Function
                    End If
                End If
            Next
        Next
        Manual_Find_Individual_Date_exist = False
    End Function

    ''' <summary>
    ''' Runs the same test as Manual_Find_Individual_Date_exist for the single id passed in, so one
    ''' person can be checked without scanning all of Report_person_id. A person with no N-table
    ''' rows returns 0.
    ''' </summary>
    Public Function Manual_Find_Individual_Date_specific_person_exists(id As Integer) As Integer
        Dim Temp_in_date_id As Integer
        Dim x As Integer
        Dim y As Integer
        Dim temp_found As Integer
        Dim temp_item As Integer
        For Each row In Family_Table_Data("N", "person_id=" & id)
            Temp_in_date_id = Mrow(row, "in_date_id")
            temp_found = False
            For Each item In Access_Form_Manual_Setup.in_date.CheckedItems
                temp_item = Access_Form_Manual_Setup.in_date.Items.IndexOf(item)
                If Temp_in_date_id = ListItemD(Access_Form_Manual_Setup.in_date, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_in_date_check(Temp_in_date_id) = False Then
                    Manual_Find_Individual_Date_specific_person_exists = True
                    Exit Function
                End If
            End If
        Next
        Manual_Find_Individual_Date_specific_person_exists = False
    End Function

    ''' <summary>
    ''' Appends the Dummy_Key of every ticked, non-suppressed in_date row of the person at
    ''' Report_person_id(pass4) to F_key. Unlike the exist functions it does not stop at the first
    ''' hit.
    ''' </summary>
    Public Sub Find_Manual_Groups(ByRef F_key As Integer())
        Dim Temp_in_date_id As Integer
        Dim x As Integer
        Dim in_date_row As DataRow
        Dim temp_found As Integer
        Dim temp_item As Integer

        For Each in_date_row In Family_Table_Data("N", "person_id=" & Report_person_id(pass4))
            Temp_in_date_id = Mrow(in_date_row, "in_date_id")
            temp_found = 0

            For Each item In Access_Form_Manual_Setup.in_date.CheckedItems
                temp_item = Access_Form_Manual_Setup.in_date.Items.IndexOf(item)
                If Temp_in_date_id = ListItemD(Access_Form_Manual_Setup.in_date, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_in_date_check(Temp_in_date_id) = False Then
                    ' ReDim Preserve grows the array by one and keeps the keys already in it, so
                    ' repeated calls accumulate. For example, an F_key with UBound 2 becomes
                    ' UBound 3 and the new key lands at index 3. F_key must not be Nothing, since
                    ' UBound would throw.
                    ReDim Preserve F_key(UBound(F_key) + 1)
                    F_key(UBound(F_key)) = Mrow(in_date_row, "Dummy_Key")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Flexi counterpart of Manual_Find_Individual_Date_exist: it scans O-table rows by flexi_id
    ''' for every person against the ticked flexi entries and returns -1 at the first row that
    ''' Suppress_flexi_check does not reject.
    ''' </summary>
    Public Function Manual_Find_flexi_exist() As Integer
        Dim Temp_flexi_id As Integer
        Dim x As Integer
        Dim y As Integer
        Dim temp_found As Integer
        Dim temp_item As Integer

        For y = 0 To UBound(Report_person_id)

            For Each row In Family_Table_Data("O", "person_id=" & Report_person_id(y))
                Temp_flexi_id = Mrow(row, "flexi_id")
                temp_found = 0

                For Each item In Access_Form_Manual_Setup.flexi.CheckedItems
                    temp_item = Access_Form_Manual_Setup.flexi.Items.IndexOf(item)
                    If Temp_flexi_id = ListItemD(Access_Form_Manual_Setup.flexi, temp_item) Then

                        temp_found = True
                        Exit For
                    End If
                Next
                ' As with in-dates, a match only counts when the suppression check returns False.
                If temp_found = True Then
                    If Suppress_flexi_check(Temp_flexi_id) = False Then
                        Manual_Find_flexi_exist = True
                        Exit Function
                    End If
                End If
            Next
        Next
        Manual_Find_flexi_exist = False
    End Function

    ''' <summary>
    ''' Single-person flexi check: returns -1 for the first matching, non-suppressed flexi row of
    ''' id, and 0 otherwise, including when id has no O-table rows or nothing is ticked.
    ''' </summary>
    Public Function Manual_Find_Flexi_person_exists(id As Integer) As Integer

        Dim Temp_flexi_id As Integer
        Dim x As Integer
        Dim y As Integer
        Dim temp_found As Integer
        Dim temp_item As Integer
        For Each row In Family_Table_Data("O", "person_id=" & id)
            Temp_flexi_id = Mrow(row, "flexi_id")
            temp_found = False
            For Each item In Access_Form_Manual_Setup.flexi.CheckedItems
                temp_item = Access_Form_Manual_Setup.flexi.Items.IndexOf(item)
                If Temp_flexi_id = ListItemD(Access_Form_Manual_Setup.flexi, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_flexi_check(Temp_flexi_id) = False Then
                    Manual_Find_Flexi_person_exists = True
                    Exit Function
                End If
            End If
        Next
        Manual_Find_Flexi_person_exists = False
    End Function

    ''' <summary>
    ''' Flexi version of Find_Manual_Groups. The loop variable is named in_date_row but holds
    ''' O-table rows here, and the person again comes from Report_person_id(pass4).
    ''' </summary>
    Public Sub Find_Manual_Flexi(ByRef F_key As Integer())
        Dim Temp_flexi_id As Integer
        Dim x As Integer
        Dim in_date_row As DataRow
        Dim temp_found As Integer
        Dim temp_item As Integer

        For Each in_date_row In Family_Table_Data("O", "person_id=" & Report_person_id(pass4))
            Temp_flexi_id = Mrow(in_date_row, "flexi_id")
            temp_found = 0

            For Each item In Access_Form_Manual_Setup.flexi.CheckedItems
                temp_item = Access_Form_Manual_Setup.flexi.Items.IndexOf(item)
                If Temp_flexi_id = ListItemD(Access_Form_Manual_Setup.flexi, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_flexi_check(Temp_flexi_id) = False Then
                    ' Grows F_key one slot per accepted row while keeping earlier keys, exactly as
                    ' in Find_Manual_Groups.
                    ReDim Preserve F_key(UBound(F_key) + 1)
                    F_key(UBound(F_key)) = Mrow(in_date_row, "Dummy_Key")
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works at family level. Rows come from the U table, filtered by the single Report_surname_id
    ''' instead of by person, and a match needs a ticked fm_date entry whose family_date_id
    ''' Suppress_family_date_check does not reject.
    ''' </summary>
    Public Function Manual_Find_Family_date_exist() As Integer
        Dim Temp_fm_date_id As Integer
        Dim x As Integer
        Dim temp_found As Integer
        Dim temp_item As Integer

        For Each row In Family_Table_Data("U", "surname_id=" & Report_surname_id)
            Temp_fm_date_id = Mrow(row, "family_date_id")
            temp_found = False
            ' When no fm_date entry is ticked this inner loop never runs, so temp_found stays
            ' False and the function ends with 0.
            For Each item In Access_Form_Manual_Setup.fm_date.CheckedItems
                temp_item = Access_Form_Manual_Setup.fm_date.Items.IndexOf(item)
                If Temp_fm_date_id = ListItemD(Access_Form_Manual_Setup.fm_date, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_family_date_check(Temp_fm_date_id) = False Then
                    Manual_Find_Family_date_exist = True
                    Exit Function
                End If
            End If
        Next
        Manual_Find_Family_date_exist = False
    End Function
    ''' <summary>
    ''' Appends the Dummy_Key of each matching, non-suppressed family-date row of Report_surname_id.
    ''' It does not use pass4, and calling it again for the same surname appends the same keys a
    ''' second time.
    ''' </summary>
    Public Sub Find_Manual_Family_Date(ByRef F_key As Integer())
        Dim Temp_fm_date_id As Integer
        Dim x As Integer
        Dim in_date_row As DataRow
        Dim temp_found As Integer
        Dim temp_item As Integer

        For Each in_date_row In Family_Table_Data("U", "surname_id=" & Report_surname_id)
            Temp_fm_date_id = Mrow(in_date_row, "family_date_id")
            temp_found = 0

            For Each item In Access_Form_Manual_Setup.fm_date.CheckedItems
                temp_item = Access_Form_Manual_Setup.fm_date.Items.IndexOf(item)
                If Temp_fm_date_id = ListItemD(Access_Form_Manual_Setup.fm_date, temp_item) Then
                    temp_found = True
                    Exit For
                End If
            Next
            If temp_found = True Then
                If Suppress_family_date_check(Temp_fm_date_id) = False Then
                    ' Appends by extending the array one slot and writing to its new last index,
                    ' so keys already in F_key are left in place.
                    ReDim Preserve F_key(UBound(F_key) + 1)
                    F_key(UBound(F_key)) = Mrow(in_date_row, "Dummy_Key")
                End If
            End If
        Next
    End Sub

End Module
