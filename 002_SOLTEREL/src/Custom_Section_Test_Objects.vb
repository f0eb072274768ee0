''' <summary>
''' Decides whether a report's individual section has anything to print for any of the people in
''' Report_person_id. It walks each person id and, for each sub-object whose status is set, looks up
''' that person's first row in table B, G or C of DtsetMV0 and tests one field. A field counts only
''' when its suppress_data_check entry is False and either its row-level hidden flag is False or the
''' matching global Hidden_ setting is True. The first field that is non-blank under these rules
''' ends the search with a True result, and otherwise zero comes back.
''' </summary>
Module Custom_Section_Test_Objects


    ''' <summary>
    ''' The result is an Integer, so assigning True stores -1: callers get -1 when some content
    ''' exists and 0 when none does.
    ''' </summary>
    Public Function Find_Section_Individual_exist() As Integer
        Dim item_index0, p As Integer

        Dim drows, drowD, drowA As Object
        Dim prow_gender As Integer

        ' Zero is the answer if the loop ends without a hit. That includes a Report_person_id with
        ' no elements, since UBound is then -1 and the loop body never runs.
        Find_Section_Individual_exist = 0

        For item_index0 = 0 To UBound(Report_person_id)
            ' p is joined straight into each Select filter below, so a lookup reads like
            ' person_id=42. Only element 0, the first matching row, is ever examined.
            p = Report_person_id(item_index0)
            If Sub_Objects(0, 3).status = True Then

                drows = DtsetMV0.Tables("B").Select("person_id=" & p)
                If drows.length > 0 Then

                    'check if personal details blank
                    If suppress_data_check(21) = False AndAlso (Vrow(drows(0).Item("preferred_name_hidden")) = False Or Hidden_Prefer_Given = True) Then
                        If Len(Vrow(drows(0).Item("preferred_name"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If
            End If

            If Sub_Objects(0, 9).status = True Then
                ' Occupation comes from table G rather than B or C, so a person with no G row just
                ' falls through to the next test.
                drowA = DtsetMV0.Tables("G").Select("person_id=" & p)
                If drowA.length > 0 Then
                    'check if personal details blank
                    If suppress_data_check(9) = False AndAlso (Vrow(drowA(0).Item("Bussiness_hidden")) = False Or Hidden_occupation = True) Then
                        If Len(Vrow(drowA(0).Item("occupation"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If
            End If

            If Sub_Objects(0, 2).status = True Then

                drowD = DtsetMV0.Tables("B").Select("person_id=" & p)
                If drowD.length > 0 Then
                    ' Each of these status columns counts only when it equals exactly 1. Any
                    ' single one being set is enough for the section to have content, and the
                    ' columns are tried in this order.
                    If vrow(drowD(0).Item("Active")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If

                    If vrow(drowD(0).Item("Privacy")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If

                    If vrow(drowD(0).Item("Prospect")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If

                    If vrow(drowD(0).Item("Archive")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If

                    If vrow(drowD(0).Item("Contact")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If

                    If vrow(drowD(0).Item("Decease")) = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If
                End If
            End If

            ' The table C lookup runs for every person whatever the sub-object flags are. Only the
            ' field tests inside it are gated by status.
            drows = DtsetMV0.Tables("C").Select("person_id=" & p)
            If drows.length > 0 Then

                'check gender
                If Sub_Objects(0, 4).status = True Then
                    prow_gender = Val(Vrow(drows(0).Item("Gender")))
                    ' Only gender codes 1 and 2 count. A value of 0, a blank, or any other number
                    ' leaves gender as no content.
                    If prow_gender = 1 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    ElseIf prow_gender = 2 Then
                        Find_Section_Individual_exist = True
                        Exit Function
                    End If
                End If

                'check if personal details blank
                If Sub_Objects(0, 12).status = True Then
                    ' The title has no suppress_data_check gate, only the hidden-flag rule.
                    If (Vrow(drows(0).Item("title_hidden")) = False Or Hidden_Title = True) Then
                        If Len(Vrow(drows(0).Item("title"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If

                If Sub_Objects(0, 10).status = True Then
                    ' The birthdate is tested only for non-empty text, not for being a valid date.
                    If suppress_data_check(1) = False AndAlso (Vrow(drows(0).Item("birthdate_hidden")) = False Or Hidden_Birth = True) Then
                        If Len(Vrow(drows(0).Item("Birthdate"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If

                If Sub_Objects(0, 7).status = True Then
                    ' The suppress_data_check index differs from the Sub_Objects column for each
                    ' field, here 17 against 7. The two must stay paired correctly when a field is
                    ' added or moved.
                    If suppress_data_check(17) = False AndAlso (Vrow(drows(0).Item("surname_hidden")) = False Or Hidden_Other_surname = True) Then
                        If Len(Vrow(drows(0).Item("other_surname"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 8).status = True Then
                    If suppress_data_check(3) = False AndAlso (Vrow(drows(0).Item("middle_hidden")) = False Or Hidden_middle = True) Then
                        If Len(Vrow(drows(0).Item("middle_name"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 6).status = True Then
                    If suppress_data_check(5) = False AndAlso (Vrow(drows(0).Item("email_hidden")) = False Or Hidden_personal_email = True) Then
                        If Len(Vrow(drows(0).Item("Personal_email"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 5).status = True Then
                    If suppress_data_check(4) = False AndAlso (Vrow(drows(0).Item("mobile_hidden")) = False Or Hidden_personal_phone = True) Then
                        If Len(Vrow(drows(0).Item("Mobile_phone"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 14).status = True Then
                    If suppress_data_check(8) = False AndAlso (Vrow(drows(0).Item("Bussiness_phone_hidden")) = False Or Hidden_bussiness_phone = True) Then
                        If Len(Vrow(drows(0).Item("business_phone"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 15).status = True Then
                    If suppress_data_check(7) = False AndAlso (Vrow(drows(0).Item("bussiness_email_hidden")) = False Or Hidden_Bussiness_email = True) Then
                        If Len(Vrow(drows(0).Item("business_email"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 16).status = True Then
                    If suppress_data_check(6) = False AndAlso (Vrow(drows(0).Item("bussiness_fax_hidden")) = False Or Hidden_bussiness_fax = True) Then
                        If Len(Vrow(drows(0).Item("business_fax"))) > 0 Then
                            Find_Section_Individual_exist = True
                            Exit Function
                        End If
                    End If
                End If


                If Sub_Objects(0, 11).status = True Then
                    ' The school year ignores hidden flags entirely and depends only on
                    ' suppress_data_check(10).
                    If suppress_data_check(10) = False Then
                        If Len(Vrow(drows(0).Item("School_Year"))) > 0 Then
                            ' A year must be non-empty and also nonzero under Val. "0" has length
                            ' 1, but Val gives 0, so it is skipped, while "10" counts. Text that
                            ' Val cannot read as a leading number also gives 0.
                            If Val(Vrow(drows(0).Item("School_Year"))) <> 0 Then
                                Find_Section_Individual_exist = True
                                Exit Function
                            End If
                        End If
                    End If
                End If


            End If
        Next

    End Function


End Module
