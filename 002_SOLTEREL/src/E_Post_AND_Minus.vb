''' <summary>
''' Decides whether the person whose rows start at Row_Pos matches any entry in the and/minus filter
''' list. Each list entry gives a filter kind in column 1 and an ID to match in column 2. Some kinds
''' also use a tag mode in column 3 and a flexi field name in column 4. For each entry, the person's
''' rows in the ViewSV data are scanned from Row_Pos toward MaxRowSV, and the first matching row
''' returns True. Entries are tried in list order, so the result is an OR across all entries. Only
''' rows at or after Row_Pos are seen, and most kinds stop at the first row of a different person,
''' so a person's rows must be contiguous for the scan to find them all.
''' </summary>
Module E_Post_AND_Minus
    ''' <summary>
    ''' The return type is Integer, so Return True gives -1 and Return False gives 0 by VB
    ''' conversion. Case 11 returns -1 directly, which is the same value as True.
    ''' </summary>
    Public Function Check_And_Minus_Filters(Row_Pos As Integer) As Integer

        ' An empty filter list matches nothing and returns 0 before any ViewSV row is read.
        If Format_Filters.List_And_Minus.Items.Count = 0 Then Return False

        'initialise 
        Dim And_Minus_Type As Integer
        Dim Check_ID As Integer
        Dim Person_ID As Integer
        Dim check_status_id As Integer
        Dim Date_Filter_Type As Integer
        Dim Flexi_Field As String
        For Row_No = 0 To Format_Filters.List_And_Minus.Items.Count - 1

            ' The kind code and the target ID come from columns 1 and 2 of list row Row_No.
            And_Minus_Type = ListItemD5(Format_Filters.List_And_Minus, 1, Row_No)
            Check_ID = ListItemD5(Format_Filters.List_And_Minus, 2, Row_No)

            ' A kind code not listed below matches nothing, and the loop moves on to the next
            ' entry.
            Select Case And_Minus_Type

                Case 1 'status 

                    Person_ID = ViewSV("person_id", Row_Pos)
                    For Row As Integer = Row_Pos To MaxRowSV
                        ' Exit For ends the scan for this entry only, not the function. The
                        ' remaining entries are still tried.
                        If Person_ID <> ViewSV("person_id", Row) Then Exit For
                        check_status_id = ViewSV("status_id", Row)
                        If check_status_id <> Check_ID Then Continue For
                        Return True
                    Next


                Case 2 'group list

                    Person_ID = ViewSV("person_id", Row_Pos)
                    For Row As Integer = Row_Pos To MaxRowSV
                        If Person_ID <> ViewSV("person_id", Row) Then Exit For
                        check_status_id = ViewSV("group_id", Row)
                        If check_status_id <> Check_ID Then Continue For
                        Return True
                    Next

                Case 3 'ministry list


                    Person_ID = ViewSV("person_id", Row_Pos)
                    For Row As Integer = Row_Pos To MaxRowSV
                        If Person_ID <> ViewSV("person_id", Row) Then Exit For
                        ' Cases 3 and 4 read the same ministry_id column. They differ only in the
                        ' ministry_type value each one accepts.
                        check_status_id = ViewSV("ministry_id", Row)
                        If CInt(ViewSV("ministry_type", Row)) <> 1 Then Continue For 'Leaders only 
                        If check_status_id <> Check_ID Then Continue For
                        Return True
                    Next

                Case 4 'activity list

                    Person_ID = ViewSV("person_id", Row_Pos)
                    For Row As Integer = Row_Pos To MaxRowSV
                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("ministry_id", Row)

                        If CInt(ViewSV("ministry_type", Row)) <> 2 Then Continue For 'Activities only 

                        If check_status_id <> Check_ID Then Continue For
                        Return True
                    Next

                Case 5 'Ministry Tagged/Not Tagged/both

                    Person_ID = ViewSV("person_id", Row_Pos)
                    ' Column 3 holds the tag mode. For example, with Check_ID 7 and mode 3, a row
                    ' whose in_date_id is 7 but whose in_date_tagged is False does not match, and
                    ' the scan goes on to the person's next row.
                    Date_Filter_Type = ListItemD5(Format_Filters.List_And_Minus, 3, Row_No)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("in_date_id", Row)

                        Select Case Date_Filter_Type
                            Case 1 'both 
                                If check_status_id = Check_ID Then Return True
                            Case 2 'not tagged 
                                ' VB's And does not short-circuit, so in_date_tagged is read even
                                ' when the ID differs. The row only matches if both sides are
                                ' true.
                                If check_status_id = Check_ID And ViewSV("in_date_tagged", Row) = False Then Return True
                            Case 3 'tagged 
                                If check_status_id = Check_ID And ViewSV("in_date_tagged", Row) = True Then Return True
                        End Select
                    Next

                Case 6 ' FLexi

                    Person_ID = ViewSV("person_id", Row_Pos)
                    Date_Filter_Type = ListItemD5(Format_Filters.List_And_Minus, 3, Row_No)
                    ' An empty Flexi_Field accepts any flexi field name for the matching flexi_id.
                    ' A non-empty one must equal the row's flexi_field ignoring case, because both
                    ' sides pass through UCase. For example, "Shirt" matches "SHIRT".
                    Flexi_Field = ListItemD5(Format_Filters.List_And_Minus, 4, Row_No)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("flexi_id", Row)

                        ' Each mode below first applies the same ID and tag test as case 5. It
                        ' then applies the field-name test.
                        Select Case Date_Filter_Type
                            Case 1 'both 
                                If check_status_id = Check_ID Then
                                    If Len(Flexi_Field) = 0 Then
                                        Return True
                                    Else
                                        If UCase(Flexi_Field) = UCase(ViewSV("flexi_field", Row)) Then Return True
                                    End If
                                End If
                            Case 2 'not tagged 
                                If check_status_id = Check_ID And ViewSV("flexi_tagged", Row) = False Then
                                    If Len(Flexi_Field) = 0 Then
                                        Return True
                                    Else
                                        If UCase(Flexi_Field) = UCase(ViewSV("flexi_field", Row)) Then Return True
                                    End If
                                End If
                            Case 3 'tagged 
                                If check_status_id = Check_ID And ViewSV("flexi_tagged", Row) = True Then
                                    If Len(Flexi_Field) = 0 Then
                                        Return True
                                    Else
                                        If UCase(Flexi_Field) = UCase(ViewSV("flexi_field", Row)) Then Return True
                                    End If
                                End If
                        End Select
                    Next

                Case 7 'family group 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV
                        If Person_ID <> ViewSV("person_id", Row) Then Exit For
                        check_status_id = ViewSV("family_group_id", Row)
                        If check_status_id <> Check_ID Then Continue For

                        Return True
                    Next

                Case 8 'family dates 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    ' The tag mode works as in case 5, but it tests family_date_id and
                    ' family_date_tagged.
                    Date_Filter_Type = ListItemD5(Format_Filters.List_And_Minus, 3, Row_No)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("family_date_id", Row)

                        Select Case Date_Filter_Type
                            Case 1 'both 
                                If check_status_id = Check_ID Then
                                    Return True
                                End If
                            Case 2 'not tagged 
                                If check_status_id = Check_ID And ViewSV("family_date_tagged", Row) = False Then
                                    Return True
                                End If
                            Case 3 'tagged 
                                If check_status_id = Check_ID And ViewSV("family_date_tagged", Row) = True Then
                                    Return True
                                End If
                        End Select
                    Next

                Case 9 'ocacupations 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        ' Cases 9, 10 and 12 need only an ID match on their own column. They have
                        ' no tag mode.
                        check_status_id = ViewSV("occupation_id", Row)

                        If check_status_id = Check_ID Then
                            Return True
                        End If

                    Next

                Case 10 'Suburbs

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("suburb_id", Row)

                        If check_status_id = Check_ID Then
                            Return True
                        End If

                    Next


                Case 11 'Medical

                    ' Column 3 here selects how medical notes are tested. Mode 1 accepts any row
                    ' with the matching medical_id. Mode 2 needs empty notes, and mode 3 needs
                    ' non-empty notes. Any other mode value never matches.
                    Date_Filter_Type = ListItemD5(Format_Filters.List_And_Minus, 3, Row_No)

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("medical_id", Row)

                        If check_status_id = Check_ID Then
                            Select Case Date_Filter_Type
                                Case 1
                                    Return -1
                                Case 2
                                    ' Len counts characters, so notes of only spaces count as
                                    ' non-empty. Such a row matches mode 3, not mode 2.
                                    If Len(ViewSV("medical_notes", Row)) = 0 Then Return -1
                                Case 3
                                    If Len(ViewSV("medical_notes", Row)) > 0 Then Return -1
                            End Select
                        End If
                    Next

                Case 12 'Relationships

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("relationship_id", Row)

                        If check_status_id = Check_ID Then
                            Return True
                        End If

                    Next

                Case 13 'Flags 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    ' Unlike most kinds, this loop and the one in case 14 have no Exit For. They
                    ' run all the way to MaxRowSV and test only the rows whose person_id equals
                    ' Person_ID.
                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID = ViewSV("person_id", Row) Then

                            ' Check_ID picks which flag column is tested, and that flag must equal
                            ' 1. For example, Check_ID 3 matches a row whose prospect value is 1.
                            ' Check_ID values outside 1 to 6 never match.
                            Select Case Check_ID
                                Case 1 'active 
                                    If ViewSV("active", Row) = 1 Then Return True
                                Case 2 'private 
                                    If ViewSV("privacy", Row) = 1 Then Return True
                                Case 3 'prospect 
                                    If ViewSV("prospect", Row) = 1 Then Return True
                                Case 4 'archive 
                                    If ViewSV("archive", Row) = 1 Then Return True
                                Case 5 'Contact 
                                    If ViewSV("contact", Row) = 1 Then Return True
                                Case 6 'deceaased 
                                    If ViewSV("decease", Row) = 1 Then Return True
                            End Select
                        End If
                    Next

                Case 14 'Condition 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID = ViewSV("person_id", Row) Then

                            ' Check_ID 1 to 4 maps to a condition value one lower, 0 to 3. For
                            ' example, Check_ID 3 matches a row whose condition is 2.
                            Select Case Check_ID
                                Case 1 'Good 
                                    If ViewSV("condition", Row) = 0 Then Return True
                                Case 2 'Average  
                                    If ViewSV("condition", Row) = 1 Then Return True
                                Case 3 'OK 
                                    If ViewSV("condition", Row) = 2 Then Return True
                                Case 4 'poor
                                    If ViewSV("condition", Row) = 3 Then Return True
                            End Select
                        End If


                    Next

                Case 15 'Police Checks 

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        ' Cases 15 and 16 both compare the same list_id column. Only the kind code
                        ' in column 1 tells them apart.
                        check_status_id = ViewSV("list_id", Row)

                        If check_status_id = Check_ID Then
                            Return True
                        End If

                    Next

                Case 16 'Import Lists

                    Person_ID = ViewSV("person_id", Row_Pos)

                    For Row As Integer = Row_Pos To MaxRowSV

                        If Person_ID <> ViewSV("person_id", Row) Then Exit For

                        check_status_id = ViewSV("list_id", Row)

                        If check_status_id = Check_ID Then
                            Return True
                        End If

                    Next


            End Select

        Next
        ' Reached only when no entry matched any of the scanned rows. It converts to 0.
        Return False
    End Function

End Module
