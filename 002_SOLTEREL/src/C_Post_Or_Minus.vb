''' <summary>
''' Decides whether the person whose rows begin at a given position passes every entry in the
''' Or/Minus filter list on Format_Filters. Each list entry gives a mode in column 1 and an id in
''' column 2, read through ListItemD5. Some modes also read a type from column 3 and a text from
''' column 4. For each entry the function scans that person's rows through ViewSV, from Row_Pos up
''' to Startup_Shutdown.MaxRowSV, and records a hit in the module-level Test_Group array at the
''' entry's index. The array is checked only after all entries are scanned, so the result is -1 only
''' when every entry recorded a hit.
''' </summary>
Module C_Post_Or_Minus
    ''' <summary>
    ''' One slot per filter entry, resized and zeroed on each call. A slot holds -1 once its entry
    ''' matched a row (True stored in an Integer becomes -1) and 0 otherwise. Because it is
    ''' module-level, its contents hold only until the next call.
    ''' </summary>
    Private Test_Group() As Integer

    ''' <summary>
    ''' A person's rows must sit together, and Row_Pos should point at that person's first row.
    ''' Modes 1 to 12, 15 and 16 walk forward only and stop at the first row with a different
    ''' person_id, so matching rows above Row_Pos are never seen.
    ''' </summary>
    Public Function Check_Or_Minus_Filters(ByVal Row_Pos As Integer) As Integer
        'Return of 0 is fail Return of -1 is positive

        Dim Mode As Integer
        Dim Table_ID As Integer
        Dim Field_Type As Integer
        Dim Field_Reference As Integer
        Dim Group_ID As Integer

        Dim Field_String As String

        ' An empty filter list returns the fail value 0, not the pass value -1.
        If Format_Filters.List_Or_Minus.Items.Count = 0 Then Return 0
        ' ReDim without Preserve gives a fresh zero-filled array, so hits left from a previous
        ' call cannot carry into this check.
        ReDim Test_Group(Format_Filters.List_Or_Minus.Items.Count - 1)


        ' Every entry is evaluated in full even after an earlier one has found nothing; the pass
        ' or fail decision waits for the loop at the end.
        For i0 = 0 To Format_Filters.List_Or_Minus.Items.Count - 1

            ' Mode chooses which ViewSV column is compared, and Table_ID is the id that column
            ' must equal. In modes 13 and 14 Table_ID instead picks a flag or a condition value.
            Mode = ListItemD5(Format_Filters.List_Or_Minus, 1, i0)
            Table_ID = ListItemD5(Format_Filters.List_Or_Minus, 2, i0)

            ' A Mode outside 1 to 16 runs no case, so its slot stays 0 and the whole check fails.
            Select Case Mode

                Case 1 'Member_of
                    'Item iD Stored in F/Name L/Name = Group_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    ' Scanning stops at the first match or at the first row belonging to another
                    ' person. If no row matches, the slot stays 0.
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("group_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                ' Sets the slot on the same condition as mode 1: a row of this person whose
                ' group_id equals Table_ID.
                Case 2 'Not_Member_of
                    'Item iD Stored in F/Name L/Name = Group_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)

                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("group_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                Case 3 'Serving
                    'Item iD Stored in F/Name L/Name = Ministry_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("ministry_id", i1)
                        ' Only rows whose ministry_type is 1 take part. A matching ministry_id on
                        ' a row of type 2 is skipped here and is counted by mode 4 instead.
                        If CInt(ViewSV("ministry_type", i1)) = 1 Then
                            If Group_ID = Table_ID Then
                                Test_Group(i0) = True
                                Exit For
                            End If
                        End If
                    Next

                ' Same scan as mode 3, limited to rows whose ministry_type is 2.
                Case 4 'Not_Serving
                    'Item iD Stored in F/Name L/Name = Ministry_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("ministry_id", i1)
                        If CInt(ViewSV("ministry_type", i1)) = 2 Then
                            If Group_ID = Table_ID Then
                                Test_Group(i0) = True
                                Exit For
                            End If
                        End If
                    Next

                Case 5 'In_Date
                    'Item iD Stored in F/Name L/Name = Spiritual_date_ID
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    ' Column 3 decides how the tag flag is treated. 1 ignores it, 2 needs
                    ' in_date_tagged to be False, and 3 needs it True. Any other value never sets
                    ' the slot.
                    Field_Type = ListItemD5(Format_Filters.List_Or_Minus, 3, i0)

                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("in_date_id", i1)
                        Select Case Field_Type
                            Case 1 'Both
                                If Group_ID = Table_ID Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                            Case 2 'Untagged
                                ' VB's And does not short-circuit, so in_date_tagged is read for
                                ' every row of the person even when the id differs.
                                If Group_ID = Table_ID And ViewSV("in_date_tagged", i1) = False Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                            Case 3 'Tagged
                                If Group_ID = Table_ID And ViewSV("in_date_tagged", i1) = True Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                        End Select
                    Next

                Case 6 'Flexi
                    'Item iD Stored in F/Name L/Name = Flexi_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    Field_Type = ListItemD5(Format_Filters.List_Or_Minus, 3, i0)
                    ' Column 4 is an optional text. When it is empty, any flexi row with the right
                    ' id and tag state matches; otherwise flexi_field must equal it, ignoring
                    ' case.
                    Field_String = ListItemD5(Format_Filters.List_Or_Minus, 4, i0)

                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("flexi_id", i1)
                        Select Case Field_Type
                            Case 1 'Both
                                If Group_ID = Table_ID Then
                                    If Len(Field_String) = 0 Then
                                        Test_Group(i0) = True
                                        Exit For
                                    Else
                                        ' Example: a Field_String of "yes" and a flexi_field of
                                        ' "YES" both become "YES" under UCase and match, while
                                        ' "yes " with a trailing space would not.
                                        If UCase(Field_String) = UCase(ViewSV("flexi_field", i1)) Then
                                            Test_Group(i0) = True
                                            Exit For
                                        End If
                                    End If
                                End If
                            Case 2 'Untagged
                                If Group_ID = Table_ID And ViewSV("flexi_tagged", i1) = False Then
                                    If Len(Field_String) = 0 Then
                                        Test_Group(i0) = True
                                        Exit For
                                    Else
                                        If UCase(Field_String) = UCase(ViewSV("flexi_field", i1)) Then
                                            Test_Group(i0) = True
                                            Exit For
                                        End If
                                    End If
                                End If
                            Case 3 'Tagged
                                If Group_ID = Table_ID And ViewSV("flexi_tagged", i1) = True Then
                                    If Len(Field_String) = 0 Then
                                        Test_Group(i0) = True
                                        Exit For
                                    Else
                                        If UCase(Field_String) = UCase(ViewSV("flexi_field", i1)) Then
                                            Test_Group(i0) = True
                                            Exit For
                                        End If
                                    End If
                                End If

                        End Select
                    Next

                ' Same single-column scan as mode 1, but comparing family_group_id.
                Case 7 'Family_Group
                    'Item iD Stored in F/Name L/Name = Group_ID 

                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("family_group_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                ' Mirrors mode 5 using family_date_id and family_date_tagged. Column 3 again
                ' chooses between ignoring the tag, untagged only, and tagged only.
                Case 8 'Family_Date
                    'Item iD Stored in F/Name L/Name = Family_Date_ID
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    Field_Type = ListItemD5(Format_Filters.List_Or_Minus, 3, i0)

                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("family_date_id", i1)
                        Select Case Field_Type
                            Case 1 'Both
                                If Group_ID = Table_ID Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                            Case 2 'Untagged
                                If Group_ID = Table_ID And ViewSV("family_date_tagged", i1) = False Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                            Case 3 'Tagged
                                If Group_ID = Table_ID And ViewSV("family_date_tagged", i1) = True Then
                                    Test_Group(i0) = True
                                    Exit For
                                End If
                        End Select
                    Next

                ' Modes 9, 10, 12, 15 and 16 follow the mode 1 pattern and differ only in the
                ' column compared with Table_ID.
                Case 9 'Occupation
                    'Item iD Stored in F/Name L/Name = Occupation_ID
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("occupation_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                Case 10 'Suburb
                    'Item iD Stored in F/Name L/Name = Suburb_ID 
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("suburb_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                ' Column 3 is read before the scan, and the id match is tested first; the type
                ' then decides whether the note text matters.
                Case 11 'Medical
                    'Item iD Stored in F/Name L/Name = Medical_ID
                    Field_Type = ListItemD5(Format_Filters.List_Or_Minus, 3, i0)
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("medical_id", i1)
                        If Group_ID = Table_ID Then
                            ' Type 1 accepts any row with the id, type 2 needs medical_notes of
                            ' length zero, and type 3 needs a non-empty note. For example, a row
                            ' with the id and the note "x" passes type 3 but not type 2.
                            Select Case Field_Type
                                Case 1 'Is
                                    Test_Group(i0) = True
                                    Exit For
                                Case 2 '= empty string
                                    If Len(ViewSV("medical_notes", i1)) = 0 Then
                                        Test_Group(i0) = True
                                        Exit For
                                    End If
                                Case 3 ' Is NOT
                                    If Len(ViewSV("medical_notes", i1)) > 0 Then
                                        Test_Group(i0) = True
                                        Exit For
                                    End If
                            End Select
                        End If
                    Next

                Case 12
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("relationship_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                ' Table_ID is not an id here. It picks one of six person flags, from 1 (active) to
                ' 6 (decease), and the slot is set when that flag equals 1.
                Case 13
                    'Item iD Stored in F/Name L/Name = Person_ID
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    ' This loop has no Exit For on a different person_id. Every row from Row_Pos
                    ' to MaxRowSV is visited, and the If only skips rows whose person_id differs.
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference = ViewSV("person_id", i1) Then
                            Select Case Table_ID
                                Case 1
                                    ' In this single-line If, both the assignment and Continue For
                                    ' belong to the Then clause, so scanning goes on after a hit.
                                    ' Once a slot is -1, nothing in the loop resets it.
                                    If ViewSV("active", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 2
                                    If ViewSV("privacy", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 3
                                    If ViewSV("prospect", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 4
                                    If ViewSV("archive", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 5
                                    If ViewSV("contact", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 6
                                    If ViewSV("decease", i1) = 1 Then Test_Group(i0) = True
                            End Select
                        End If
                    Next

                ' Table_ID values 1 to 4 map to condition values 0 to 3. For example, Table_ID 3
                ' passes when a row with this person_id has condition 2. Like mode 13, the scan
                ' runs through every row up to MaxRowSV.
                Case 14
                    'Item iD Stored in F/Name L/Name = Person_ID
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference = ViewSV("person_id", i1) Then
                            Select Case Table_ID
                                Case 1
                                    If ViewSV("condition", i1) = 0 Then Test_Group(i0) = True : Continue For
                                Case 2
                                    If ViewSV("condition", i1) = 1 Then Test_Group(i0) = True : Continue For
                                Case 3
                                    If ViewSV("condition", i1) = 2 Then Test_Group(i0) = True : Continue For
                                Case 4
                                    If ViewSV("condition", i1) = 3 Then Test_Group(i0) = True
                            End Select
                        End If
                    Next

                Case 15 ' Only_one_list
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("list_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

                ' Sets the slot on the same list_id condition as mode 15.
                Case 16 ' Not_List
                    Field_Reference = ViewSV("person_id", Row_Pos)
                    For i1 = Row_Pos To Startup_Shutdown.MaxRowSV
                        If Field_Reference <> ViewSV("person_id", i1) Then Exit For
                        Group_ID = ViewSV("list_id", i1)
                        If Group_ID = Table_ID Then
                            Test_Group(i0) = True
                            Exit For
                        End If
                    Next

            End Select

        Next
        ' Any zero slot fails the whole check, so every entry must match. With three entries where
        ' entry 1 found no row, Test_Group is {-1, 0, -1}, and the function returns 0 when it
        ' reaches index 1.
        For i0 = 0 To UBound(Test_Group)
            If Test_Group(i0) = False Then
                Check_Or_Minus_Filters = 0
                Exit Function
            End If
        Next

        ' Reached only when every slot is -1. The pass value -1 equals the Integer form of the
        ' True stored in the slots.
        Check_Or_Minus_Filters = -1

    End Function

 
End Module
