''' <summary>
''' Decides whether one person's block of rows passes every "and plus" filter listed in
''' Format_Filters.List_And_Plus. Check_And_Plus_Filters reads each filter's field code and match
''' value from the list columns, then scans ViewSV from Row_Pos down while person_id stays the same,
''' marking that filter's slot in the shared Test_Group array when any row matches. It then folds
''' the marks into one Integer: 0 when there are no filters or all passed, and True (-1) when at
''' least one filter found no match.
''' </summary>
Module D_Post_AND_Plus
    ''' <summary>
    ''' One slot per filter, filled in the same order as List_And_Plus. A slot becomes True (-1)
    ''' when its filter matches, and stays 0 otherwise. It is rebuilt on every call, so no result
    ''' carries over between rows.
    ''' </summary>
    Dim Test_Group() As Integer

    ''' <summary>
    ''' Row_Pos is expected to be the first row of a person whose rows follow each other in ViewSV.
    ''' Most cases stop at the first row with a different person_id, so same-person rows placed
    ''' earlier or after a gap are not seen.
    ''' </summary>
    Public Function Check_And_Plus_Filters(ByVal Row_Pos As Integer) As Integer
        Dim i As Integer
        Dim q As Integer
        Dim Select_Field As Integer
        Dim Select_Field_Value As Integer
        Dim R1 As Integer
        Dim Chk As Integer
        Dim My_Person_Id As Integer
        Dim Found_It As String

        ' With no filters the function returns 0, the same value as when every filter passes, so
        ' callers cannot tell the two apart.
        If Format_Filters.List_And_Plus.Items.Count = 0 Then
            Check_And_Plus_Filters = 0
            Exit Function
        End If

        ' ReDim without Preserve sets every slot back to 0. Each filter therefore starts as "not
        ' matched" until its scan proves otherwise.
        ReDim Test_Group(0 To (Format_Filters.List_And_Plus.Items.Count) - 1)

        For i = 0 To Format_Filters.List_And_Plus.Items.Count - 1
            ' Column 1 holds the numeric field code that chooses the Case below, and column 2
            ' holds the id or flag code the rows are compared against. A field code with no
            ' matching Case leaves its slot at 0, so that filter counts as failed.
            Select_Field = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 1, i)
            Chk = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 2, i)

            Select Case Select_Field

                Case 1  'Check Family Has Person Status
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    ' The scan runs from Row_Pos up to MaxRowSV. It leaves at the first row of
                    ' another person, or at the first match, since one matching row is enough.
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("status_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 2  'Check Family Has Person Group
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("group_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 3 'Check Family Has Person Ministry
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("ministry_id", R1)
                        ' Cases 3 and 4 both read ministry_id. They differ only in the
                        ' ministry_type the row must carry: 1 here and 2 in Case 4.
                        If CInt(ViewSV("ministry_type", R1)) = 1 Then
                            If q = Chk Then
                                Test_Group(i) = True
                                Exit For
                            End If
                        End If
                    Next R1

                Case 4 'Check Family Has Person Qualification
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("ministry_id", R1)
                        If CInt(ViewSV("ministry_type", R1)) = 2 Then
                            If q = Chk Then
                                Test_Group(i) = True
                                Exit For
                            End If
                        End If
                    Next R1

                Case 5  'Check Family Has Person In Existence
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    ' Column 3 chooses the tag mode: 1 accepts any row with the matching
                    ' in_date_id, 2 needs in_date_tagged False, and 3 needs it True. Any other
                    ' mode value never matches.
                    Select_Field_Value = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, i)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("in_date_id", R1)

                        Select Case Select_Field_Value
                            Case 1
                                If q = Chk Then
                                    Test_Group(i) = True
                                    ' The jump goes to Nxt_10, just before Next i. It leaves the
                                    ' row loop and moves straight on to the next filter, doing
                                    ' what Exit For does in the simpler cases.
                                    GoTo Nxt_10
                                End If

                            Case 2
                                If q = Chk And ViewSV("in_date_tagged", R1) = False Then
                                    Test_Group(i) = True
                                    GoTo Nxt_10
                                End If

                            Case 3
                                If q = Chk And ViewSV("in_date_tagged", R1) = True Then
                                    Test_Group(i) = True
                                    GoTo Nxt_10
                                End If
                        End Select
                    Next R1


                Case 6   'Check Family Has Person Flexi Value
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    ' Case 6 uses the same tag modes as Case 5, applied to flexi_tagged.
                    Select_Field_Value = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, i)
                    ' Column 4 holds an optional text value. When it is empty, any row with the
                    ' matching flexi_id (and tag state) passes. Otherwise flexi_field must equal
                    ' it, ignoring case.
                    Found_It = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 4, i)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("flexi_id", R1)

                        Select Case Select_Field_Value
                            Case 1
                                If q = Chk Then

                                    If Len(Found_It) = 0 Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If

                                    ' Both sides are upper-cased before the compare. For example,
                                    ' "blue" in the filter matches a flexi_field of "Blue".
                                    If UCase(Found_It) = UCase(ViewSV("flexi_field", R1)) Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If
                                End If

                            Case 2

                                If q = Chk And ViewSV("flexi_tagged", R1) = False Then
                                    If Len(Found_It) = 0 Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If

                                    If UCase(Found_It) = UCase(ViewSV("flexi_field", R1)) Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If
                                End If

                            Case 3
                                If q = Chk And ViewSV("flexi_tagged", R1) = True Then

                                    If Len(Found_It) = 0 Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If

                                    If UCase(Found_It) = UCase(ViewSV("flexi_field", R1)) Then
                                        Test_Group(i) = True
                                        GoTo Nxt_10
                                    End If
                                End If

                        End Select
                    Next R1

                Case 7   'Check Family Has Family Group
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("family_group_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 8  'Check Family Has The Family in Existence
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    ' The same three tag modes as Case 5, applied to family_date_id and
                    ' family_date_tagged.
                    Select_Field_Value = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, i)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("family_date_id", R1)

                        Select Case Select_Field_Value
                            Case 1
                                If q = Chk Then
                                    Test_Group(i) = True
                                    GoTo Nxt_30
                                End If

                            Case 2
                                If q = Chk And ViewSV("family_date_tagged", R1) = False Then
                                    Test_Group(i) = True
                                    GoTo Nxt_30
                                End If

                            Case 3
                                If q = Chk And ViewSV("family_date_tagged", R1) = True Then
                                    Test_Group(i) = True
                                    GoTo Nxt_30
                                End If
                        End Select
                    Next R1

' Reached only by the GoTo in Case 8, so it simply ends that row loop early. After it, control
' falls through to End Select.
Nxt_30:

                Case 9  'Check Family Has Person Occupation
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("occupation_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 10  'Check Family Has Person Suburb
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("suburb_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 11 'Check Family Has Person Medical Info
                    ' For medical filters, column 3 narrows which matching rows count: 1 takes any
                    ' row with the medical_id, 2 only rows whose medical_notes is empty, and 3
                    ' only rows that have notes.
                    Select_Field_Value = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, i)
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("medical_id", R1)
                        If q = Chk Then
                            Select Case Select_Field_Value
                                Case 1
                                    Test_Group(i) = True
                                    GoTo Nxt_40
                                Case 2
                                    If Len(ViewSV("medical_notes", R1)) = 0 Then
                                        Test_Group(i) = True
                                        GoTo Nxt_40
                                    End If
                                Case 3
                                    If Len(ViewSV("medical_notes", R1)) > 0 Then
                                        Test_Group(i) = True
                                        GoTo Nxt_40
                                    End If
                            End Select
                        End If
                    Next R1

' The label ends Case 11's row loop on the first accepted row, in the same way as Nxt_30 does for
' Case 8.
Nxt_40:


                Case 12 'Check Family Has Person Relation
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("relationship_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 13 'Check Family Has Active Person/s
                    ' Unlike the other cases, this loop does not stop when person_id changes. It
                    ' runs to MaxRowSV and tests every row with the same person_id, wherever it
                    ' sits.
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id = ViewSV("person_id", R1) Then
                            ' Here Chk picks a flag column instead of an id: 1 active, 2 privacy,
                            ' 3 prospect, 4 archive, 5 contact, 6 decease. The filter passes if
                            ' any tested row has that column equal to 1.
                            Select Case Chk
                                Case 1
                                    If ViewSV("active", R1) = 1 Then Test_Group(i) = True
                                Case 2
                                    If ViewSV("privacy", R1) = 1 Then Test_Group(i) = True
                                Case 3
                                    If ViewSV("prospect", R1) = 1 Then Test_Group(i) = True
                                Case 4
                                    If ViewSV("archive", R1) = 1 Then Test_Group(i) = True
                                Case 5
                                    If ViewSV("contact", R1) = 1 Then Test_Group(i) = True
                                Case 6
                                    If ViewSV("decease", R1) = 1 Then Test_Group(i) = True
                            End Select
                        End If
                    Next R1

                Case 14
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id = ViewSV("person_id", R1) Then
                            ' Chk 1 to 4 map to a condition value one lower. For example, Chk 3
                            ' passes when a row's condition is 2. Like Case 13, the scan is not
                            ' cut short when the person changes.
                            Select Case Chk
                                Case 1
                                    If ViewSV("condition", R1) = 0 Then Test_Group(i) = True
                                Case 2
                                    If ViewSV("condition", R1) = 1 Then Test_Group(i) = True
                                Case 3
                                    If ViewSV("condition", R1) = 2 Then Test_Group(i) = True
                                Case 4
                                    If ViewSV("condition", R1) = 3 Then Test_Group(i) = True
                            End Select
                        End If
                    Next R1

                ' Cases 15 and 16 run the same test: any contiguous row whose list_id equals Chk.
                Case 15  'Check Family Has Person List
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("list_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

                Case 16
                    My_Person_Id = ViewSV("person_id", Row_Pos)
                    For R1 = Row_Pos To MaxRowSV
                        If My_Person_Id <> ViewSV("person_id", R1) Then Exit For
                        q = ViewSV("list_id", R1)
                        If q = Chk Then
                            Test_Group(i) = True
                            Exit For
                        End If
                    Next R1

            End Select

' Every early exit from Cases 5 and 6 lands here, just before Next i, so the remaining filters are
' still evaluated.
Nxt_10:

        Next i

        ' Any filter slot still at 0 makes the function return True, which becomes -1 as an
        ' Integer. For example, with three filters where only the third finds no row, Test_Group
        ' is {-1, -1, 0} and the result is -1.
        For i = 0 To UBound(Test_Group)
            If Test_Group(i) = False Then
                Return True
            End If
        Next

        ' Reached only when every slot was set, so 0 here means the row passed all filters.
        Return False

    End Function

End Module
