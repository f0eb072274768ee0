''' <summary>
''' Decides, record by record, whether a row of the current view passes the date and age filters
''' chosen on the Format_Sort form, answering 0 or -1. Find_Quickdate_In_Next_Date compares a
''' record's month and day against Sort_Date_From and Sort_Date_To. Search_Post_Sort_Order applies
''' the age range and the missing-date option, and hands existence checks to Null_field_Test. Values
''' come from ViewSV for the current record and, for visitation and event dates, from a secondary
''' table that OpenSV2 loads into Dtset_S_V2. The flags Sort_Age_Field and Sort_Null_Field make each
''' load happen once; every case shares the same flag, so the first table opened stays in use until
''' that flag is back at 0.
''' </summary>
Module H_Post_Sort
    Public Function Find_Quickdate_In_Next_Date(ByVal Row_Pos As Integer, ByVal sur_id As Integer, ByVal person_id As Integer, ByVal Sort_chosen As Integer) As Integer

        Dim idate As Date
        Dim current_date As Integer
        Dim current_month As Integer
        Dim current_day As Integer
        Dim current_year As Integer
        Dim rows() As DataRow
        Dim i As Integer
        ' The case comes from column 1 of the item selected in Sort_list on Format_Sort; codes 3
        ' to 9 pick which date field is tested.
        Dim SortType As Integer = CommonClass.ListItemD2(Format_Sort.Sort_list, 1, Format_Sort.Sort_list.SelectedIndex)

        Select Case SortType
            Case 4 'visitation date
                ' tbl_visitation is loaded only on the first call. Sort_Age_Field is shared with
                ' Search_Post_Sort_Order, so if another table was opened first under this flag,
                ' that table is the one queried below.
                If Sort_Age_Field = 0 Then
                    Sort_Age_Field = -1
                    OpenSV2("tbl_visitation")
                End If
                ' The incoming sur_id is replaced by the surname_id of the row at Row_Pos, so
                ' every visitation row for that surname is examined.
                sur_id = ViewSV("surname_id", Row_Pos)
                rows = Dtset_S_V2.Tables(0).Select("Surname_id=" & sur_id)
                For i = 0 To rows.Length - 1
                    idate = Mrow(rows(i), "date1")
                    ' A date whose year is 1 is treated as empty and skipped, since an unset Date
                    ' is 1 January of year 1.
                    If idate.Year > 1 Then
                        current_month = idate.Month
                        current_day = idate.Day
                        current_year = idate.Year
                        ' Month and day are packed as MMDD so the year plays no part: 14 March
                        ' gives 3*100+14 = 314, and 25 December gives 1225.
                        current_date = current_month * 100 + current_day
                        ' Traced with Sort_Date_From "1201" and Sort_Date_To "115": 110 is below
                        ' both and returns 0, and 1225 is above From and returns 0. 314 and 1201
                        ' fall through to the next row. Val reads only the leading digits of each
                        ' string.
                        If current_date < Val(Sort_Date_From) Then
                            If current_date < Val(Sort_Date_To) Then
                                Find_Quickdate_In_Next_Date = 0
                                Exit Function
                            End If
                        ElseIf current_date > Val(Sort_Date_From) Then
                            Find_Quickdate_In_Next_Date = 0
                            Exit Function
                        End If
                    End If
                Next
                ' No row met either branch, which includes a surname with no visitation rows, so
                ' the record gets -1.
                Find_Quickdate_In_Next_Date = -1
                Exit Function
            Case 5 'Event date
                ' This is the same scan as for visitation dates, run over event_date in tbl_events
                ' under the same load flag.
                If Sort_Age_Field = 0 Then
                    Sort_Age_Field = -1
                    OpenSV2("tbl_events")
                End If
                sur_id = ViewSV("surname_id", Row_Pos)
                rows = Dtset_S_V2.Tables(0).Select("Surname_id=" & sur_id)
                For i = 0 To rows.Length - 1
                    idate = Mrow(rows(i), "event_date")
                    If idate.Year > 1 Then
                        current_month = idate.Month
                        current_day = idate.Day
                        current_year = idate.Year
                        current_date = current_month * 100 + current_day
                        If current_date < Val(Sort_Date_From) Then
                            If current_date < Val(Sort_Date_To) Then
                                Find_Quickdate_In_Next_Date = 0
                                Exit Function
                            End If
                        ElseIf current_date > Val(Sort_Date_From) Then
                            Find_Quickdate_In_Next_Date = 0
                            Exit Function
                        End If
                    End If
                Next
                Find_Quickdate_In_Next_Date = -1
                Exit Function
            ' Cases 3 and 6 to 9 read one date straight from the view row. Any other code leaves
            ' idate at its default of 1 January year 1, which packs to 101 below.
            Case 3
                idate = ViewSV("birthdate", Row_Pos)
            Case 6
                idate = ViewSV("created", Row_Pos)
            Case 7
                idate = ViewSV("last_edit", Row_Pos)
            Case 8
                idate = ViewSV("Family_Date", Row_Pos)
            Case 9
                idate = ViewSV("In_date", Row_Pos)
        End Select

        current_month = idate.Month
        current_day = idate.Day
        current_year = idate.Year
        current_date = current_month * 100 + current_day

        ' Unlike the per-row loops, a date equal to Sort_Date_From, or one below From but not
        ' below To, yields -1 here. With From 1201 and To 115: 110 gives 0, 500 gives -1, 1201
        ' gives -1 and 1225 gives 0.
        If current_date < Val(Sort_Date_From) Then
            If current_date < Val(Sort_Date_To) Then
                Find_Quickdate_In_Next_Date = 0
            Else
                Find_Quickdate_In_Next_Date = -1
            End If
        ElseIf current_date > Val(Sort_Date_From) Then
            Find_Quickdate_In_Next_Date = 0
        Else
            Find_Quickdate_In_Next_Date = -1
        End If
    End Function

    ''' <summary>
    ''' Returns -1 when the record at Row_Pos fails the filter for Sort_chosen and 0 otherwise.
    ''' Within each date case, a ticked Date_Age decides the result alone, and Date_Does_Not_Exist
    ''' is consulted only when Date_Age is not ticked.
    ''' </summary>
    Public Function Search_Post_Sort_Order(ByVal Row_Pos As Integer, ByVal sur_id As Integer, ByVal person_id As Integer, ByVal Sort_chosen As Integer) As Integer

        Dim age As String
        Dim iage As Integer
        Dim rows() As DataRow
        Dim i As Integer

        Select Case Sort_chosen
            Case 1, 2 'Do Not print records with null group fields
                ' This applies only when Search_Not_exist is ticked. Null_field_Test returns -1
                ' when the null-suburb query holds a row for this surname.
                If Format_Sort.Search_Not_exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 3
                If Format_Sort.Date_Age.Checked Then
                    age = ViewSV("birthdate", Row_Pos)
                    ' Workout_Age measures from the birthdate to Now, and the range is inclusive.
                    ' With Sort_Age_From 18 and Sort_Age_To 30, ages 18 and 30 give 0, while 31
                    ' gives -1.
                    iage = Workout_Age(age, Now)
                    If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                        Search_Post_Sort_Order = 0
                    Else
                        Search_Post_Sort_Order = -1
                    End If
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    ' The surname is passed as -1 because the birthdate test in Null_field_Test
                    ' filters by person_id alone.
                    If Null_field_Test(-1, person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 4 'visitation date
                If Format_Sort.Date_Age.Checked Then
                    ' Post_Sort_Filtering_type is set to 4 for both visitation and event dates.
                    Post_Sort_Filtering_type = 4
                    If Sort_Age_Field = 0 Then
                        Sort_Age_Field = -1
                        OpenSV2("tbl_visitation")
                    End If
                    sur_id = ViewSV("surname_id", Row_Pos)
                    rows = Dtset_S_V2.Tables(0).Select("Surname_id=" & sur_id)
                    ' The record passes as soon as one visitation date for the surname gives an
                    ' age in range. Empty dates are skipped, and if none qualifies or there are no
                    ' rows, the result is -1.
                    For i = 0 To rows.Length - 1
                        age = Mrow(rows(i), "date1")
                        If Len(age) > 0 Then
                            iage = Workout_Age(age, Now)
                            If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                                Search_Post_Sort_Order = 0
                                Exit Function
                            End If
                        End If
                    Next
                    Search_Post_Sort_Order = -1
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 5 'Event date
                If Format_Sort.Date_Age.Checked Then
                    ' This applies the same any-row age test as visitation dates, over event_date
                    ' in tbl_events, and shares the Sort_Age_Field load flag.
                    Post_Sort_Filtering_type = 4
                    If Sort_Age_Field = 0 Then
                        Sort_Age_Field = -1
                        OpenSV2("tbl_events")
                    End If
                    sur_id = ViewSV("surname_id", Row_Pos)
                    rows = Dtset_S_V2.Tables(0).Select("Surname_id=" & sur_id)
                    For i = 0 To rows.Length - 1
                        age = Mrow(rows(i), "event_date")
                        If Len(age) > 0 Then
                            iage = Workout_Age(age, Now)
                            If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                                Search_Post_Sort_Order = 0
                                Exit Function
                            End If
                        End If
                    Next
                    Search_Post_Sort_Order = -1
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 6
                If Format_Sort.Date_Age.Checked Then
                    ' Cases 6 to 9 apply the same inclusive age range to a single date from the
                    ' view row: created here, then last_edit, Family_Date and In_date.
                    age = ViewSV("created", Row_Pos)
                    iage = Workout_Age(age, Now)
                    If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                        Search_Post_Sort_Order = 0
                    Else
                        Search_Post_Sort_Order = -1
                    End If
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 7
                If Format_Sort.Date_Age.Checked Then
                    age = ViewSV("last_edit", Row_Pos)
                    iage = Workout_Age(age, Now)
                    If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                        Search_Post_Sort_Order = 0
                    Else
                        Search_Post_Sort_Order = -1
                    End If
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 8
                If Format_Sort.Date_Age.Checked Then
                    age = ViewSV("Family_Date", Row_Pos)
                    iage = Workout_Age(age, Now)
                    If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                        Search_Post_Sort_Order = 0
                    Else
                        Search_Post_Sort_Order = -1
                    End If
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    If Null_field_Test(ViewSV("surname_id", Row_Pos), person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
            Case 9
                If Format_Sort.Date_Age.Checked Then
                    age = ViewSV("In_date", Row_Pos)
                    iage = Workout_Age(age, Now)
                    If iage <= Sort_Age_To And iage >= Sort_Age_From Then
                        Search_Post_Sort_Order = 0
                    Else
                        Search_Post_Sort_Order = -1
                    End If
                    Exit Function
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked Then
                    ' As in the birthdate case, the individual-date test keys on person_id, so the
                    ' surname is passed as -1.
                    If Null_field_Test(-1, person_id, Sort_chosen) = -1 Then
                        Search_Post_Sort_Order = -1
                        Exit Function
                    End If
                End If
        End Select
        ' This is reached when no option was ticked for the chosen code, or when no test rejected
        ' the record; codes outside 1 to 9 also end here.
        Search_Post_Sort_Order = 0
    End Function

    ''' <summary>
    ''' Returns -1 when a row for the given surname or person holds the chosen date, or for codes 1
    ''' and 2 any row in the null-suburb query, and 0 when none does. Sort_Null_Field guards the
    ''' OpenSV2 load the same way for every code, so only the first table opened is loaded until
    ''' that flag is back at 0.
    ''' </summary>
    Private Function Null_field_Test(ByVal sur_id As Integer, ByVal ps_id As Integer, ByVal Sort_Chosen As Integer) As Integer

        Null_field_Test = 0
        Select Case Sort_Chosen
            Case 1, 2 'Do Not print records with null group fields
                ' The null-suburb query is loaded once and then filtered by surname_id; any
                ' matching row makes the result -1.
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("qry_filter_check_null_suburb")
                End If
                If DataRow_Retrieve_Data.LRow2("surname_id = " & sur_id).length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
            Case 3 'Birthdate
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_personal_details")
                End If
                ' When Ignore_Date_Filter is both enabled and ticked, only the presence of a
                ' birthdate on the person's first row counts. Otherwise the birthdate must lie
                ' within Sort_Date_From to Sort_Date_To, written as #...# date literals in the row
                ' filter.
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("person_id=" & ps_id)(0)("birthdate"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("person_id=" & ps_id & " AND (birthdate >=#" & Sort_Date_From & "# AND birthdate <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 4 'visitation date
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_visitation")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    ' Only the first visitation row for the surname is checked for a non-empty
                    ' date1.
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id)(0)("date1"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    ' Both bounds are inclusive, so a date1 equal to Sort_Date_To still counts as
                    ' present.
                    If DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND (date1 >=#" & Sort_Date_From & "# AND date1 <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 5 'Event date
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_events")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id)(0)("event_date"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND (event_date >=#" & Sort_Date_From & "# AND event_date <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 6 'created
                ' Both created and last_edit are columns of tbl_surname, keyed by surname_id.
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_surname")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id)(0)("created"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND (created >=#" & Sort_Date_From & "# AND created <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 7 'last edit
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_surname")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id)(0)("last_edit"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND (last_edit >=#" & Sort_Date_From & "# AND last_edit <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 8 'Family date
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_family_date")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    ' Family dates are narrowed further to the family_date_id held in Sort_Id, so
                    ' only that kind of date is tested for the surname.
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND family_date_id=" & Sort_Id)(0)("family_date"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("surname_id =" & sur_id & " AND family_date_id=" & Sort_Id & " AND (family_date >=#" & Sort_Date_From & "# AND family_date <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
            Case 9
                ' Individual dates are looked up by person and by the in_date_id in Sort_Id, not
                ' by surname.
                If Sort_Null_Field = 0 Then
                    Sort_Null_Field = -1
                    OpenSV2("tbl_individual_date")
                End If
                If Format_Sort.Ignore_Date_Filter.Enabled = True And Format_Sort.Ignore_Date_Filter.Checked = True Then
                    If Len(Vrow(DataRow_Retrieve_Data.LRow2("person_id =" & ps_id & "AND in_date_id=" & Sort_Id)(0)("in_date_id"))) > 0 Then
                        Null_field_Test = -1
                    Else
                        Null_field_Test = 0
                    End If
                Else
                    If DataRow_Retrieve_Data.LRow2("person_id =" & ps_id & "AND in_date_id=" & Sort_Id & " AND (in_date >=#" & Sort_Date_From & "# AND in_date <= #" & Sort_Date_To & "#)").length = 0 Then Null_field_Test = 0 Else Null_field_Test = -1
                End If
        End Select
    End Function

End Module
