Module B_Post_Or_Plus
    ''' <summary>
    ''' Returns 0 when the person at Row_Pos matches at least one "or" filter and -1 when none
    ''' match. A person's rows must be contiguous in the view, starting at Row_Pos, because each
    ''' scan walks forward from there and rows above Row_Pos are never looked at.
    ''' </summary>
    Public Function Check_Or_Plus_Filters(Row_Pos As Integer) As Integer
        ' With no "or" filters, every record passes.
        If Format_Filters.List_Or_Plus.Items.Count = 0 Then Return 0
        Dim Filter_Type, View_ID, Choice_ID, Field_ID, Linked_ID As Integer, S1 As String

        For I = 0 To Format_Filters.List_Or_Plus.Items.Count - 1
            ' get filter values from list
            Filter_Type = CInt(ListItemD5(Format_Filters.List_Or_Plus, 1, I))
            ' Each filter's Choice_ID is compared against a different view column depending on
            ' Filter_Type.
            Choice_ID = CInt(ListItemD5(Format_Filters.List_Or_Plus, 2, I))
            ' Filter types outside 1 to 16 are skipped and add no match.
            Select Case Filter_Type
                ' View = 1, Choice_ID =2, item_id = 3, linked_id = 4, linked data = 5
                Case 1
                    ' IN_GROUP - (GROUP CLUBS RECORD)
                    View_ID = ViewSV("person_id", Row_Pos)
                    ' The loop starts at Row_Pos itself, so the first row of the person is tested
                    ' as well.
                    For A1 = Row_Pos To MaxRowSV
                        ' VB reads this as (View_ID = person_id) = False, so the loop stops at the
                        ' first row that belongs to a different person. If the view were not
                        ' grouped by person, rows of the same person further down would be missed.
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("status_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 2
                    ' IN_SYSTEM - (GROUP CLUBS RECORD)
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("group_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 3
                    ' IN_MINISTRY - (GROUP MINISTRY RECORD)
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("ministry_id", A1)) ' definition group ID
                        ' Ministries and skills share the ministry_id column, and ministry_type
                        ' tells them apart: 1 marks a ministry and 2 marks a skill.
                        If CInt(ViewSV("ministry_type", A1)) = 1 Then
                            If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                        End If
                    Next A1

                Case 4
                    ' IN_SKILL - (GROUP MINISTRY RECORD)
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("ministry_id", A1)) ' definition group ID
                        ' Only rows with ministry_type 2 count as skills, so a ministry with the
                        ' same id does not match here.
                        If CInt(ViewSV("ministry_type", A1)) = 2 Then
                            If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                        End If
                    Next A1

                Case 5
                    ' IN_EVENT - (GROUP EVENT RECORD) 1 = ON, 2 = IN, 3 = OFF
                    View_ID = ViewSV("person_id", Row_Pos)
                    ' Column 3 holds the mode: 1 means the person is in the event, 2 means not
                    ' ticked in, and 3 means ticked in. Any other value never matches.
                    Field_ID = CInt(ListItemD5(Format_Filters.List_Or_Plus, 3, I))
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("in_date_id", A1)) ' definition group ID
                        ' compare selected fields
                        Select Case Field_ID
                            Case 1
                                ' is just in the event
                                If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                            Case 2
                                ' is in event but not ticked in (been absent)
                                If Linked_ID = Choice_ID And ViewSV("in_date_tagged", A1) = False Then Return 0 ' one is true DONE
                            Case 3
                                ' is in event but is ticked in
                                If Linked_ID = Choice_ID And ViewSV("in_date_tagged", A1) = True Then Return 0 ' one is true DONE
                        End Select
                    Next A1

                Case 6
                    ' IN_FLEXI_HEADER - (GROUP FLEXI RECORD) 1 = ONLY, 2 = IN_not_ticked, 3 = in_ticked
                    View_ID = ViewSV("person_id", Row_Pos)
                    ' Column 3 holds the tick mode, using the same 1 to 3 meaning as events, and
                    ' column 4 holds the optional field text.
                    Field_ID = CInt(ListItemD5(Format_Filters.List_Or_Plus, 3, I))
                    S1 = CStr(ListItemD5(Format_Filters.List_Or_Plus, 4, I))
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("flexi_id", A1)) ' definition group ID
                        ' compare selected fields
                        Select Case Field_ID
                            Case 1
                                ' is just in the event
                                If Linked_ID = Choice_ID Then
                                    ' return field of TRUE if this item is ticked
                                    If Len(S1) = 0 Then Return 0 ' if not specified Field then is true so exit
                                    If UCase(S1) = UCase(ViewSV("flexi_field", A1)) Then Return 0 ' exit as condition met
                                End If
                            Case 2
                                ' is in event but not ticked in (been absent)
                                If Linked_ID = Choice_ID And ViewSV("flexi_tagged", A1) = False Then
                                    If Len(S1) = 0 Then Return 0 ' if not specified Field then is true so exit
                                    If UCase(S1) = UCase(ViewSV("flexi_field", A1)) Then Return 0 ' exit as condition met
                                End If
                            Case 3
                                ' is in event but is ticked in
                                If Linked_ID = Choice_ID And ViewSV("flexi_tagged", A1) = True Then
                                    If Len(S1) = 0 Then Return 0 ' if not specified Field then is true so exit
                                    If UCase(S1) = UCase(ViewSV("flexi_field", A1)) Then Return 0 ' exit as condition met
                                End If
                        End Select
                    Next A1

                Case 7
                    ' IN_FAMILY - () 
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("family_group_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 8
                    ' IN_DATE - (GROUP DATE RECORD) 1 = ON, 2 = IN, 3 = OFF
                    View_ID = ViewSV("person_id", Row_Pos)
                    ' Column 3 uses the same 1 to 3 modes as events, applied to the
                    ' family_date_tagged flag.
                    Field_ID = CInt(ListItemD5(Format_Filters.List_Or_Plus, 3, I))
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("family_date_id", A1)) ' definition group ID
                        ' compare selected fields
                        Select Case Field_ID
                            Case 1
                                ' is just in the event
                                If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                            Case 2
                                ' is in event but not ticked in (been absent)
                                If Linked_ID = Choice_ID And ViewSV("family_date_tagged", A1) = False Then Return 0 ' one is true DONE
                            Case 3
                                ' is in event but is ticked in
                                If Linked_ID = Choice_ID And ViewSV("family_date_tagged", A1) = True Then Return 0 ' one is true DONE
                        End Select
                    Next A1

                Case 9
                    ' OCCUPATION
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("occupation_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 10
                    ' SUBURB
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("suburb_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 11
                    ' HAS_MEDICAL
                    Field_ID = CInt(ListItemD5(Format_Filters.List_Or_Plus, 3, I))
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("medical_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then
                            Select Case Field_ID
                                ' The medical id must match before Field_ID applies. A value of 1
                                ' accepts any alert, 2 requires empty notes and 3 requires notes
                                ' to be present.
                                Case 1
                                    ' has any medical alert
                                    Return 0
                                Case 2
                                    ' This test only passes when the notes are empty.
                                    If Len(ViewSV("medical_notes", A1)) = 0 Then Return 0
                                Case 3
                                    If Len(ViewSV("medical_notes", A1)) > 0 Then Return 0
                            End Select
                        End If
                    Next A1

                Case 12
                    ' RELATIONSHIP
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("relationship_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 13
                    ' BOOLEAN FIELDS
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        ' Unlike most cases, this loop does not stop at the first row of another
                        ' person. It runs on to MaxRowSV and tests only the rows whose person_id
                        ' matches.
                        If View_ID = ViewSV("person_id", A1) = True Then ' exit condition when data ends
                            ' Choice_ID picks which status column must equal 1. Values outside 1
                            ' to 6 never match.
                            Select Case Choice_ID
                                Case 1
                                    ' active
                                    If ViewSV("active", A1) = 1 Then Return 0 ' one is true DONE
                                Case 2
                                    ' privacy
                                    If ViewSV("privacy", A1) = 1 Then Return 0 ' one is true DONE
                                Case 3
                                    ' prospect
                                    If ViewSV("prospect", A1) = 1 Then Return 0 ' one is true DONE
                                Case 4
                                    ' archive
                                    If ViewSV("archive", A1) = 1 Then Return 0 ' one is true DONE
                                Case 5
                                    ' contact
                                    If ViewSV("contact", A1) = 1 Then Return 0 ' one is true DONE
                                Case 6
                                    ' decease
                                    If ViewSV("decease", A1) = 1 Then Return 0 ' one is true DONE
                            End Select
                        End If
                    Next A1

                Case 14
                    ' CONDITION IS
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        ' As in case 13, the scan runs on to MaxRowSV and tests only rows of the
                        ' same person.
                        If View_ID = ViewSV("person_id", A1) = True Then ' exit condition when data ends
                            Select Case Choice_ID
                                Case 1
                                    ' spouse / partner
                                    If ViewSV("condition", A1) = 0 Then Return 0 ' one is true DONE
                                Case 2
                                    ' child
                                    If ViewSV("condition", A1) = 1 Then Return 0 ' one is true DONE
                                Case 3
                                    ' single parent
                                    If ViewSV("condition", A1) = 2 Then Return 0 ' one is true DONE
                                Case 4
                                    ' parent / guardian
                                    If ViewSV("condition", A1) = 3 Then Return 0 ' one is true DONE
                            End Select
                        End If
                    Next A1

                Case 15
                    ' IN_GROUP - (PERSON HAS LIST)
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("list_id", A1)) ' definition group ID
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

                Case 16
                    ' EXCLUDE - (PERSON HAS LIST)
                    View_ID = ViewSV("person_id", Row_Pos)
                    For A1 = Row_Pos To MaxRowSV
                        If View_ID = ViewSV("person_id", A1) = False Then Exit For ' exit condition when data ends
                        Linked_ID = CInt(ViewSV("list_id", A1)) ' definition group ID
                        ' This case applies the same test as case 15, returning 0 when the person
                        ' is on the list.
                        If Linked_ID = Choice_ID Then Return 0 ' one is true DONE
                    Next A1

            End Select
        Next I

        ' No filter matched, including the case where every filter had an unknown type or mode.
        Return -1 ' exit
    End Function

End Module
