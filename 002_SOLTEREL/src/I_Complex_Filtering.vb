''' <summary>
''' Decides whether one person passes the four filter lists on Format_Filters. Every check returns 0
''' for pass and -1 for fail, and an error also gives -1. The checks read only the tables in
''' DtsetMVComplex that open_complex_Data_tables loaded for the categories in those lists.
''' </summary>
Module I_Complex_Filtering

    ''' <summary>
    ''' tb1 to tb14 are set by find_complex_tables. 0 means the table for that slot has not been
    ''' queued in the current load, and -1 means it already has.
    ''' </summary>
    Dim tb1 As Integer
    Dim tb2 As Integer
    Dim tb3 As Integer
    Dim tb4 As Integer
    Dim tb5 As Integer
    Dim tb6 As Integer
    Dim tb7 As Integer
    Dim tb8 As Integer
    Dim tb9 As Integer
    Dim tb10 As Integer
    Dim tb11 As Integer
    Dim tb12 As Integer
    Dim tb13 As Integer
    Dim tb14 As Integer
    Dim tb15 As Integer
    Dim tb16 As Integer
    Dim tb17 As Integer
    Dim tb18 As Integer
    Dim tb19 As Integer
    Dim tb20 As Integer
    Dim tb21 As Integer
    Dim tb22 As Integer
    Dim tb23 As Integer
    Dim tb24 As Integer

    ''' <summary>
    ''' Tables load only when complex_table_open is 0. With any other value the checks read
    ''' DtsetMVComplex as the last load left it. If a category's table was not part of that load,
    ''' Tables(letter) returns Nothing, the Select throws, and the person gets -1.
    ''' </summary>
    Function Complex_filters(complex_table_open As Integer, person_id As Integer, sur_id As Integer) As Integer

        Try

            ' complex_table_open is passed by value, so the -1 written on the next line is seen
            ' only inside this call. Whether a later call loads again depends entirely on the
            ' value the caller passes that time.
            If complex_table_open = 0 Then
                complex_table_open = -1
                ' The load must finish before the first check, because every check selects from
                ' tables in DtsetMVComplex. If the load leaves early for lack of network, it
                ' returns normally, and the checks still run against the DataSet an earlier load
                ' left behind.
                open_complex_Data_tables()
            End If
            ' The person must pass all four checks. Each call stops at its first -1, so this order
            ' only decides which later checks are skipped. The result stays the same.
            If Check_Or_Plus_Complex_Filters(person_id, sur_id) = -1 Then
                Return -1
            End If


            ' Reached only when Or Plus returned 0, either because one of its items matched or
            ' because its list is empty.
            If Check_Or_Minus_Complex_Filters(person_id, sur_id) = -1 Then
                Return -1
            End If


            ' Reached only when the person did not match every item of a non-empty Or Minus list,
            ' or that list is empty.
            If Check_And_Plus_Complex_Filters(person_id, sur_id) = -1 Then
                Return -1
            End If


            ' And Minus runs last. Any exclusion it finds overrides the three passes already
            ' earned.
            If Check_And_Minus_Complex_Filters(person_id, sur_id) = -1 Then
                Return -1
            End If


            ' Each check returns only 0 or -1, so reaching this line means all four returned 0.
            Return 0

        Catch ex As Exception
            ' The context text names this function, which keeps its log entries apart from those
            ' the four checks write.
            Error_Control.err("Complex Filtering main control", ex, "", 0)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Each item in List_And_Minus is an exclusion. The person fails on the first item they match.
    ''' They pass when they match none of the items or the list is empty.
    ''' </summary>
    Function Check_And_Minus_Complex_Filters(person_id As Integer, sur_id As Integer) As Integer

        Dim cat As Integer
        Dim tid As Integer
        ' res is declared as Object, so res.length is resolved at run time against the DataRow
        ' array that DataTable.Select returns. An empty array means no row matched.
        Dim res As Object
        Dim tag As Integer
        ' tbl is read only for category 6, where it holds the column-4 text that flexi_field is
        ' compared with.
        Dim tbl As String
        ' con holds the condition value read from table M for category 14.
        Dim con As Integer
        Try

            If Format_Filters.List_And_Minus.Items.Count = 0 Then Return 0
            ' p runs over every row of List_And_Minus in order, and the same p indexes columns 1
            ' to 4 of that row.
            For p = 0 To Format_Filters.List_And_Minus.Items.Count - 1

                ' List columns: 1 is the category, 2 is the id searched for (or a selector for
                ' categories 13 and 14), 3 is the tag for categories 5, 6, 8 and 11, and 4 is the
                ' text for category 6. The same layout is read from all four lists.
                cat = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 1, p)
                tid = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 2, p)
                ' A category not handled below is skipped, so it never excludes anyone.
                Select Case cat

                    Case 1 'status
                        ' The filter string is built from Integer values only, so no quoting is
                        ' needed. A match is any row returned by DataTable.Select, tested through
                        ' the array length.
                        res = DtsetMVComplex.Tables("A").Select("person_id=" & person_id & " AND Status_id =" & tid)
                        ' Example: person 12 and tid 3 give the filter "person_id=12 AND Status_id
                        ' =3". One or more rows mean the person holds that status, so they are
                        ' excluded at once.
                        If res.length <> 0 Then
                            Return -1
                        End If

                    Case 2 'groups
                        ' Same pattern as status, against table B: any row with this group_id for
                        ' the person excludes them.
                        res = DtsetMVComplex.Tables("B").Select("person_id=" & person_id & " AND group_id =" & tid)
                        If res.length <> 0 Then
                            Return -1
                        End If

                    Case 3
                        ' Categories 3 and 4 share table C and differ only by Ministry_Type, 1 or
                        ' 2.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =1")
                        If res.length <> 0 Then
                            Return -1
                        End If
                    Case 4
                        ' Only Ministry_Type 2 rows count. A person whose only row for this
                        ' ministry has type 1 is not excluded by this item.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =2")
                        If res.length <> 0 Then
                            Return -1
                        End If

                    Case 5
                        ' The tag in column 3 chooses which date rows count. A tag outside 1 to 3
                        ' matches no case below, so the item never excludes.
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 3, p)
                        res = DtsetMVComplex.Tables("D").Select("person_id=" & person_id & " AND in_date_id =" & tid)

                        ' Tag 1 matches on any row. Tag 2 matches a row whose in_date_tagged is 0,
                        ' and tag 3 one whose value is -1. Here tag 2 excludes on any value other
                        ' than -1. With tags 2 and 3 a missing row never excludes.
                        Select Case tag
                            ' Tag 1 ignores in_date_tagged entirely. Having the date row at all is
                            ' enough to exclude.
                            Case 1
                                If res.length <> 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Srow is given the whole result array and a column name, and
                                    ' CInt makes the value an Integer before the compare. Example:
                                    ' in_date_tagged 0 excludes under tag 2, while -1 keeps the
                                    ' person.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) <> -1 Then
                                        Return -1
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Under tag 3, in_date_tagged -1 excludes and 0 keeps the
                                    ' person.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) <> 0 Then
                                        Return -1
                                    End If

                                End If
                        End Select

                    Case 6
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 3, p)
                        tbl = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 4, p)
                        ' Only flexi_id goes into the filter. The column-4 text is compared after
                        ' the rows come back, not inside Select.
                        res = DtsetMVComplex.Tables("E").Select("person_id=" & person_id & " AND flexi_id =" & tid)

                        ' An empty column-4 text means only the flexi row and its tag are tested.
                        ' Otherwise flexi_field is compared with the text after ToUpper on both
                        ' sides, so case is ignored. For example "Yes" and "YES" are equal.
                        Select Case tag
                            Case 1
                                ' Tag 1 with no text excludes on the row alone, like tag 1 for
                                ' dates.
                                If tbl.Length = 0 Then
                                    If res.length <> 0 Then
                                        Return -1
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' Tag 1 with text excludes only a person whose flexi_field
                                        ' equals the text. A row holding other text, such as "No"
                                        ' against "Yes", keeps them.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            Return -1
                                        End If
                                    End If
                                End If
                            Case 2
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 2 without text follows the date rule: any
                                        ' flexi_tagged value other than -1 excludes.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> -1 Then
                                            Return -1
                                        End If
                                    End If
                                Else
                                    If res.length > 0 Then
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            ' With text, both tests must hold to exclude: the
                                            ' field equals the text and flexi_tagged is not -1. A
                                            ' matching field with flexi_tagged -1 keeps the
                                            ' person, and so does a field that differs.
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> -1 Then
                                                Return -1
                                            End If
                                        End If
                                    End If
                                End If
                            Case 3
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 3 without text excludes on any flexi_tagged value
                                        ' other than 0.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> 0 Then
                                            Return -1
                                        End If
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text under tag 3, the person is excluded only when
                                        ' the field matches and flexi_tagged is not 0.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> 0 Then
                                                Return -1
                                            End If

                                        End If
                                    End If
                                End If
                        End Select

                    Case 7
                        ' Categories 7, 8, 10 and 14 are looked up by sur_id, not person_id. Every
                        ' person sharing that surname id gets the same answer for these items.
                        res = DtsetMVComplex.Tables("F").Select("surname_id=" & sur_id & " AND family_group_id =" & tid)
                        ' Example: sur_id 40 and tid 2 give "surname_id=40 AND family_group_id
                        ' =2". A returned row excludes each person checked with surname id 40.
                        If res.length <> 0 Then
                            Return -1
                        End If

                    Case 8
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 3, p)
                        ' Family dates use the same tag rules as individual dates, read from
                        ' family_date_tagged in table G.
                        res = DtsetMVComplex.Tables("G").Select("surname_id=" & sur_id & " AND family_date_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length <> 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2: a family date row whose tagged value is anything but
                                    ' -1 excludes.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) <> -1 Then
                                        Return -1
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3: a family date row whose tagged value is anything but
                                    ' 0 excludes.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) <> 0 Then
                                        Return -1
                                    End If

                                End If
                        End Select

                    Case 9
                        ' Occupation rows in H are matched on person_id, and any row with this
                        ' occupation_id excludes.
                        res = DtsetMVComplex.Tables("H").Select("person_id=" & person_id & " AND occupation_id =" & tid)
                        If res.length <> 0 Then
                            Return -1
                        End If

                    Case 10
                        res = DtsetMVComplex.Tables("I").Select("surname_id=" & sur_id & " AND suburb_id =" & tid)
                        If res.length <> 0 Then
                            Return -1
                        End If
                    Case 11
                        ' A tag outside 1 to 3 matches no case below, so a medical item with such
                        ' a tag never excludes.
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 3, p)
                        res = DtsetMVComplex.Tables("J").Select("person_id=" & person_id & " AND medical_id =" & tid)

                        ' For medical items, tag 2 targets empty medical_notes and tag 3 non-empty
                        ' notes. This is a different test from the tagged value used for dates and
                        ' flexi fields.
                        Select Case tag
                            Case 1
                                If res.length <> 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 excludes a medical row whose notes have length 0. A
                                    ' row with any note text keeps the person.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length <= 0 Then
                                        Return -1
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 excludes a medical row whose notes are not empty.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length <> 0 Then
                                        Return -1
                                    End If

                                End If
                        End Select
                    Case 12
                        ' Relationship rows in K are matched on person_id and relationship_id, and
                        ' any such row excludes.
                        res = DtsetMVComplex.Tables("K").Select("person_id=" & person_id & " AND relationship_id =" & tid)
                        If res.length <> 0 Then
                            Return -1
                        End If


                    Case 13
                        ' Here tid selects which flag column of the person's row is tested. It is
                        ' not an id in the table. A tid outside 1 to 6 has no effect, and a person
                        ' with no row in L is never excluded by this item.
                        res = DtsetMVComplex.Tables("L").Select("person_id=" & person_id)
                        If res.length > 0 Then
                            Select Case tid
                                Case 1
                                    ' Any non-zero flag excludes, so a stored 1 and a stored -1
                                    ' both exclude here. And Plus, by contrast, accepts only
                                    ' exactly 1.
                                    If DataRow_Retrieve_Data.Srow(res, "active") <> 0 Then Return -1
                                Case 2
                                    If DataRow_Retrieve_Data.Srow(res, "privacy") <> 0 Then Return -1
                                Case 3
                                    If DataRow_Retrieve_Data.Srow(res, "prospect") <> 0 Then Return -1
                                Case 4
                                    If DataRow_Retrieve_Data.Srow(res, "archive") <> 0 Then Return -1
                                Case 5
                                    If DataRow_Retrieve_Data.Srow(res, "contact") <> 0 Then Return -1
                                Case 6
                                    If DataRow_Retrieve_Data.Srow(res, "decease") <> 0 Then Return -1
                            End Select

                        End If
                    Case 14
                        ' Only surname_id is filtered, and the condition value comes from the row
                        ' that is returned.
                        res = DtsetMVComplex.Tables("M").Select("surname_id=" & sur_id)
                        If res.length > 0 Then
                            ' tid 1 to 4 stands for condition 0 to 3, so the condition tested is
                            ' tid minus 1. For example, tid 3 excludes a surname whose condition
                            ' is 2. A tid outside 1 to 4 does nothing.
                            con = DataRow_Retrieve_Data.Srow(res, "condition")
                            Select Case tid
                                Case 1
                                    If con = 0 Then Return -1
                                Case 2
                                    If con = 1 Then Return -1
                                Case 3
                                    If con = 2 Then Return -1
                                Case 4
                                    If con = 3 Then Return -1
                            End Select

                        End If
                    ' Categories 15 and 16 run the same query on table N, with tid as the list_id.
                    Case 15, 16
                        ' Example: person 7 and tid 5 give "person_id=7 AND list_id =5". A
                        ' returned row means the person is on that list, so they are excluded.
                        res = DtsetMVComplex.Tables("N").Select("person_id=" & person_id & " AND list_id =" & tid)
                        If res.length <> 0 Then
                            Return -1
                        End If


                End Select

            Next
            ' No item excluded the person, so they pass this list.
            Return 0

        Catch ex As Exception
            ' An exception, such as a table letter missing from DtsetMVComplex, fails the person
            ' rather than letting them through.
            Error_Control.err("complex Filtering And Minus Sub", ex, "", 0)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Each item in List_And_Plus is a requirement. The person fails on the first unmet item. They
    ''' pass when all items are met or the list is empty.
    ''' </summary>
    Function Check_And_Plus_Complex_Filters(person_id As Integer, sur_id As Integer) As Integer

        Dim cat As Integer
        Dim tid As Integer
        Dim res As Object
        Dim tag As Integer
        Dim tbl As String
        Dim con As Integer
        Try

            ' With items present, every item must be met, and the first unmet one ends the loop.
            If Format_Filters.List_And_Plus.Items.Count = 0 Then Return 0
            For p = 0 To Format_Filters.List_And_Plus.Items.Count - 1

                cat = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 1, p)
                tid = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 2, p)
                ' A category not handled below is skipped, which counts as met.
                Select Case cat

                    Case 1 'status
                        ' Example: no row for "person_id=12 AND Status_id =3" means the required
                        ' status is absent, so the person fails.
                        res = DtsetMVComplex.Tables("A").Select("person_id=" & person_id & " AND Status_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 2 'groups
                        res = DtsetMVComplex.Tables("B").Select("person_id=" & person_id & " AND group_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 3
                        ' Only type 1 rows satisfy category 3. A type 2 row for the same ministry
                        ' does not.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =1")
                        If res.length = 0 Then
                            Return -1
                        End If
                    Case 4
                        ' Only type 2 rows satisfy category 4.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =2")
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 5
                        ' A tag outside 1 to 3 matches no case below, so the item counts as met.
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, p)
                        res = DtsetMVComplex.Tables("D").Select("person_id=" & person_id & " AND in_date_id =" & tid)

                        ' Unlike the minus checks, a missing date row fails every tag here. Tag 2
                        ' needs in_date_tagged 0, and tag 3 needs -1.
                        Select Case tag
                            Case 1
                                ' Tag 1 needs only that the date row exists.
                                If res.length = 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Example: in_date_tagged -1 fails tag 2, while 0 passes.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) <> 0 Then
                                        Return -1
                                    End If

                                Else
                                    ' Without a row, the tagged value cannot be checked, so the
                                    ' requirement is unmet.
                                    Return -1
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3: in_date_tagged 0 fails and -1 passes.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) <> -1 Then
                                        Return -1
                                    End If

                                Else
                                    Return -1
                                End If
                        End Select

                    Case 6
                        ' Column 4 is read into tbl only for flexi items, in the same layout as
                        ' the other lists.
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, p)
                        tbl = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 4, p)
                        res = DtsetMVComplex.Tables("E").Select("person_id=" & person_id & " AND flexi_id =" & tid)

                        ' With text, the flexi row must exist and flexi_field must equal the text,
                        ' ignoring case. For tags 2 and 3 the tagged value must then also be 0 or
                        ' -1. A missing row fails every tag.
                        Select Case tag
                            Case 1
                                ' Tag 1 without text: the row alone satisfies the item.
                                If tbl.Length = 0 Then
                                    If res.length = 0 Then
                                        Return -1
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' Tag 1 with text fails when flexi_field differs from the
                                        ' text, ignoring case. A required "Yes" is met by "yes"
                                        ' but not by "No".
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper <> tbl.ToUpper Then
                                            Return -1
                                        End If
                                    Else
                                        Return -1
                                    End If
                                End If
                            Case 2
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 2 without text needs flexi_tagged to be exactly 0.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> 0 Then
                                            Return -1
                                        End If
                                    Else
                                        Return -1
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text, a field that differs fails before the tagged
                                        ' value is read. An equal field then also needs
                                        ' flexi_tagged 0.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> 0 Then
                                                Return -1
                                            End If
                                        Else
                                            Return -1
                                        End If
                                    Else
                                        Return -1
                                    End If
                                End If
                            Case 3
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 3 without text needs flexi_tagged to be exactly -1.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> -1 Then
                                            Return -1
                                        End If
                                    Else
                                        Return -1
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text under tag 3, the field must equal the text and
                                        ' flexi_tagged must be -1.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) <> -1 Then
                                                Return -1
                                            End If
                                        Else
                                            Return -1
                                        End If
                                    Else
                                        Return -1
                                    End If
                                End If
                        End Select

                    Case 7
                        ' The family group requirement is met by any row for the surname with this
                        ' family_group_id, whichever person is checked.
                        res = DtsetMVComplex.Tables("F").Select("surname_id=" & sur_id & " AND family_group_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 8
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, p)
                        ' As with individual dates here, a missing family date row fails every
                        ' tag.
                        res = DtsetMVComplex.Tables("G").Select("surname_id=" & sur_id & " AND family_date_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length = 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 needs family_date_tagged 0.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) <> 0 Then
                                        Return -1
                                    End If

                                Else
                                    Return -1
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 needs family_date_tagged -1.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) <> -1 Then
                                        Return -1
                                    End If

                                Else
                                    Return -1
                                End If
                        End Select

                    Case 9
                        ' The requirement is met by any occupation row for the person with this
                        ' occupation_id.
                        res = DtsetMVComplex.Tables("H").Select("person_id=" & person_id & " AND occupation_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 10
                        ' Suburb is matched on surname_id, so all persons under one surname id
                        ' meet or miss it together.
                        res = DtsetMVComplex.Tables("I").Select("surname_id=" & sur_id & " AND suburb_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If
                    Case 11
                        tag = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 3, p)
                        ' A tag outside 1 to 3 matches no case below and counts as met.
                        res = DtsetMVComplex.Tables("J").Select("person_id=" & person_id & " AND medical_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length = 0 Then
                                    Return -1
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 needs empty medical_notes, so any note text fails.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length <> 0 Then
                                        Return -1
                                    End If

                                Else
                                    Return -1
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 needs note text, so empty notes fail.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length = 0 Then
                                        Return -1
                                    End If

                                Else
                                    Return -1
                                End If
                        End Select
                    Case 12
                        ' The requirement is met by any relationship row for the person with this
                        ' relationship_id.
                        res = DtsetMVComplex.Tables("K").Select("person_id=" & person_id & " AND relationship_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If

                    Case 13
                        res = DtsetMVComplex.Tables("L").Select("person_id=" & person_id)
                        ' A person with no row in L fails this item. A tid outside 1 to 6 counts
                        ' as met. Each flag must equal 1 to pass.
                        If res.length > 0 Then
                            Select Case tid
                                Case 1
                                    ' Example: tid 1 with active 1 passes, while active 0 or -1
                                    ' fails.
                                    If DataRow_Retrieve_Data.Srow(res, "active") <> 1 Then Return -1
                                Case 2
                                    If DataRow_Retrieve_Data.Srow(res, "privacy") <> 1 Then Return -1
                                Case 3
                                    If DataRow_Retrieve_Data.Srow(res, "prospect") <> 1 Then Return -1
                                Case 4
                                    If DataRow_Retrieve_Data.Srow(res, "archive") <> 1 Then Return -1
                                Case 5
                                    If DataRow_Retrieve_Data.Srow(res, "contact") <> 1 Then Return -1
                                Case 6
                                    If DataRow_Retrieve_Data.Srow(res, "decease") <> 1 Then Return -1
                            End Select

                        Else
                            Return -1
                        End If
                    Case 14
                        res = DtsetMVComplex.Tables("M").Select("surname_id=" & sur_id)
                        ' A surname with no row in M fails this item. tid 1 to 4 requires
                        ' condition tid minus 1; for example, tid 1 requires 0. Any other tid
                        ' counts as met.
                        If res.length > 0 Then
                            ' The condition is read once into con and used by whichever tid case
                            ' applies.
                            con = DataRow_Retrieve_Data.Srow(res, "condition")
                            Select Case tid
                                Case 1
                                    ' The empty Then branch means an equal condition passes and
                                    ' the loop moves to the next item.
                                    If con = 0 Then
                                    Else
                                        Return -1
                                    End If
                                Case 2
                                    If con = 1 Then
                                    Else
                                        Return -1
                                    End If
                                Case 3
                                    If con = 2 Then
                                    Else
                                        Return -1
                                    End If
                                Case 4
                                    If con = 3 Then
                                    Else
                                        Return -1
                                    End If
                            End Select

                        Else
                            Return -1
                        End If
                    Case 15, 16
                        ' Categories 15 and 16 are both met by a row for this list_id.
                        res = DtsetMVComplex.Tables("N").Select("person_id=" & person_id & " AND list_id =" & tid)
                        If res.length = 0 Then
                            Return -1
                        End If


                End Select

            Next
            ' Every item was met.
            Return 0

        Catch ex As Exception
            ' An exception fails the person, so a missing table can never count as meeting a
            ' requirement.
            Error_Control.err("complex Filtering And Plus Sub", ex, "", 0)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Returns 0 as soon as one item does not match. The person fails only when they match every
    ''' item in List_Or_Minus. An empty list passes everyone.
    ''' </summary>
    Function Check_Or_Minus_Complex_Filters(person_id As Integer, sur_id As Integer) As Integer

        Dim cat As Integer
        Dim tid As Integer
        Dim res As Object
        Dim tag As Integer
        Dim tbl As String
        Dim con As Integer
        Try

            ' With items present, the loop returns 0 at the first item the person does not match.
            If Format_Filters.List_Or_Minus.Items.Count = 0 Then Return 0
            For p = 0 To Format_Filters.List_Or_Minus.Items.Count - 1

                cat = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 1, p)
                tid = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 2, p)
                ' An item whose category or tag is not handled below never returns 0, so it is
                ' treated as matched.
                Select Case cat

                    Case 1 'status
                        ' Example: no row for person 12 with Status_id 3 means this item is not
                        ' matched. The person then escapes the all-match exclusion, whatever later
                        ' items hold.
                        res = DtsetMVComplex.Tables("A").Select("person_id=" & person_id & " AND Status_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If

                    Case 2 'groups
                        res = DtsetMVComplex.Tables("B").Select("person_id=" & person_id & " AND group_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If

                    Case 3
                        ' Only a type 1 row for this ministry counts as a match.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =1")
                        If res.length = 0 Then
                            Return 0
                        End If
                    Case 4
                        ' Only a type 2 row for this ministry counts as a match.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =2")
                        If res.length = 0 Then
                            Return 0
                        End If

                    Case 5
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 3, p)
                        res = DtsetMVComplex.Tables("D").Select("person_id=" & person_id & " AND in_date_id =" & tid)

                        ' A missing date row counts as not matched for every tag, which passes the
                        ' person.
                        Select Case tag
                            Case 1
                                ' Tag 1 counts as matched when the date row exists.
                                If res.length = 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 is matched by any value other than -1. A value of -1
                                    ' is not a match and passes the person.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) = -1 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 is matched by any value other than 0, and a value of 0
                                    ' passes the person.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) = 0 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                        End Select

                    Case 6
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 3, p)
                        ' The column-4 text is used only for flexi items.
                        tbl = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 4, p)
                        res = DtsetMVComplex.Tables("E").Select("person_id=" & person_id & " AND flexi_id =" & tid)

                        Select Case tag
                            Case 1
                                ' Tag 1 without text: the row alone is a match.
                                If tbl.Length = 0 Then
                                    If res.length = 0 Then
                                        Return 0
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' Tag 1 with text is matched only when flexi_field equals
                                        ' the text, ignoring case. Any other text passes the
                                        ' person.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper <> tbl.ToUpper Then
                                            Return 0
                                        End If
                                    Else
                                        Return 0
                                    End If
                                End If
                            Case 2
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 2 without text is matched unless flexi_tagged is -1.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = -1 Then
                                            Return 0
                                        End If
                                    Else
                                        Return 0
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text, a match needs the field to equal the text and
                                        ' flexi_tagged to differ from -1. If either fails, the
                                        ' method returns 0.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = -1 Then
                                                Return 0
                                            End If
                                        Else
                                            Return 0
                                        End If
                                    Else
                                        Return 0
                                    End If
                                End If
                            Case 3
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 3 without text is matched unless flexi_tagged is 0.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = 0 Then
                                            Return 0
                                        End If
                                    Else
                                        Return 0
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text under tag 3, a match needs an equal field and
                                        ' flexi_tagged other than 0.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = 0 Then
                                                Return 0
                                            End If
                                        Else
                                            Return 0
                                        End If
                                    Else
                                        Return 0
                                    End If
                                End If
                        End Select

                    Case 7
                        ' Family groups are matched on sur_id, so the answer is shared by everyone
                        ' under that surname id.
                        res = DtsetMVComplex.Tables("F").Select("surname_id=" & sur_id & " AND family_group_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If

                    Case 8
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 3, p)
                        ' A missing family date row counts as not matched for every tag, which
                        ' passes the person.
                        res = DtsetMVComplex.Tables("G").Select("surname_id=" & sur_id & " AND family_date_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length = 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2: family_date_tagged -1 is not a match.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) = -1 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3: family_date_tagged 0 is not a match.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) = 0 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                        End Select

                    Case 9
                        ' Without an occupation row for this id, the item is unmatched.
                        res = DtsetMVComplex.Tables("H").Select("person_id=" & person_id & " AND occupation_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If

                    Case 10
                        ' Without a suburb row for the surname and this id, the item is unmatched.
                        res = DtsetMVComplex.Tables("I").Select("surname_id=" & sur_id & " AND suburb_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If
                    Case 11
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 3, p)
                        ' A tag outside 1 to 3 matches no case below and counts as matched.
                        res = DtsetMVComplex.Tables("J").Select("person_id=" & person_id & " AND medical_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length = 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 is matched by empty notes, so notes with any text pass
                                    ' the person.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length > 0 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 is matched by non-empty notes, so empty notes pass the
                                    ' person.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length = 0 Then
                                        Return 0
                                    End If

                                Else
                                    Return 0
                                End If
                        End Select
                    Case 12
                        ' Without a relationship row for this id, the item is unmatched.
                        res = DtsetMVComplex.Tables("K").Select("person_id=" & person_id & " AND relationship_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If


                    Case 13
                        res = DtsetMVComplex.Tables("L").Select("person_id=" & person_id)
                        ' A person with no row in L counts as not matched and passes. A tid
                        ' outside 1 to 6 falls through and counts as matched.
                        If res.length > 0 Then
                            Select Case tid
                                Case 1
                                    ' A flag of 0 is not a match. Any other value, including -1,
                                    ' counts as matched, the same split as And Minus.
                                    If DataRow_Retrieve_Data.Srow(res, "active") = 0 Then Return 0
                                Case 2
                                    If DataRow_Retrieve_Data.Srow(res, "privacy") = 0 Then Return 0
                                Case 3
                                    If DataRow_Retrieve_Data.Srow(res, "prospect") = 0 Then Return 0
                                Case 4
                                    If DataRow_Retrieve_Data.Srow(res, "archive") = 0 Then Return 0
                                Case 5
                                    If DataRow_Retrieve_Data.Srow(res, "contact") = 0 Then Return 0
                                Case 6
                                    If DataRow_Retrieve_Data.Srow(res, "decease") = 0 Then Return 0
                            End Select

                        Else
                            Return 0
                        End If
                    Case 14
                        res = DtsetMVComplex.Tables("M").Select("surname_id=" & sur_id)
                        ' tid 1 to 4 is compared with condition tid minus 1. A surname with no row
                        ' in M passes.
                        If res.length > 0 Then
                            con = DataRow_Retrieve_Data.Srow(res, "condition")
                            Select Case tid
                                Case 1
                                    ' Example: tid 2 with condition 1 is a match and the loop goes
                                    ' on. Condition 0, 2 or 3 passes the person.
                                    If con <> 0 Then Return 0
                                Case 2
                                    If con <> 1 Then Return 0
                                Case 3
                                    If con <> 2 Then Return 0
                                Case 4
                                    If con <> 3 Then Return 0
                            End Select

                        Else
                            Return 0
                        End If
                    Case 15, 16
                        ' Without a row for this list_id, the item is unmatched.
                        res = DtsetMVComplex.Tables("N").Select("person_id=" & person_id & " AND list_id =" & tid)
                        If res.length = 0 Then
                            Return 0
                        End If


                End Select

            Next
            ' Reached only when no item returned 0, meaning every item matched.
            Return -1

        Catch ex As Exception
            ' An exception fails the person, just as a full match would.
            Error_Control.err("complex Filtering Or Minus Sub", ex, "", 0)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Returns 0 on the first item the person matches and -1 when none match. An empty list passes
    ''' everyone.
    ''' </summary>
    Function Check_Or_Plus_Complex_Filters(person_id As Integer, sur_id As Integer) As Integer

        Dim cat As Integer
        Dim tid As Integer
        Dim res As Object
        Dim tag As Integer
        Dim tbl As String
        Dim con As Integer
        Try

            ' With items present, the first item that matches returns 0.
            If Format_Filters.List_Or_Plus.Items.Count = 0 Then Return 0
            For p = 0 To Format_Filters.List_Or_Plus.Items.Count - 1

                cat = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 1, p)
                tid = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 2, p)
                ' An item whose category or tag is not handled below never matches.
                Select Case cat

                    Case 1 'status
                        ' Example: person 12 with a row for Status_id 3 matches an item whose tid
                        ' is 3, and passes.
                        res = DtsetMVComplex.Tables("A").Select("person_id=" & person_id & " AND Status_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If

                    Case 2 'groups
                        res = DtsetMVComplex.Tables("B").Select("person_id=" & person_id & " AND group_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If

                    Case 3
                        ' Only a type 1 ministry row matches category 3.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =1")
                        If res.length > 0 Then
                            Return 0
                        End If
                    Case 4
                        ' Only a type 2 ministry row matches category 4.
                        res = DtsetMVComplex.Tables("C").Select("person_id=" & person_id & " AND ministry_id =" & tid & " AND Ministry_Type =2")
                        If res.length > 0 Then
                            Return 0
                        End If

                    Case 5
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 3, p)
                        res = DtsetMVComplex.Tables("D").Select("person_id=" & person_id & " AND in_date_id =" & tid)

                        ' With tags 2 and 3 a missing date row never matches. Tag 2 matches
                        ' in_date_tagged 0, and tag 3 matches -1.
                        Select Case tag
                            Case 1
                                ' Tag 1 matches when the date row exists, whatever its tagged
                                ' value.
                                If res.length > 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) = 0 Then
                                        Return 0
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "in_date_tagged")) = -1 Then
                                        Return 0
                                    End If

                                End If
                        End Select

                    Case 6
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 3, p)
                        ' The column-4 text is read only for flexi items.
                        tbl = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 4, p)
                        res = DtsetMVComplex.Tables("E").Select("person_id=" & person_id & " AND flexi_id =" & tid)

                        Select Case tag
                            Case 1
                                ' Tag 1 without text: the row alone matches.
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        Return 0
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' Tag 1 with text matches when the field equals the text,
                                        ' ignoring case. Otherwise the loop goes on to the next
                                        ' item.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            Return 0
                                        End If
                                    End If
                                End If
                            Case 2
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 2 without text matches flexi_tagged 0.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = 0 Then
                                            Return 0
                                        End If
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text under tag 2, a match needs an equal field and
                                        ' flexi_tagged 0.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = 0 Then
                                                Return 0
                                            End If
                                        End If
                                    End If
                                End If
                            Case 3
                                If tbl.Length = 0 Then
                                    If res.length > 0 Then
                                        ' Tag 3 without text matches flexi_tagged -1.
                                        If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = -1 Then
                                            Return 0
                                        End If
                                    End If
                                Else
                                    If res.length > 0 Then
                                        ' With text under tag 3, a match needs an equal field and
                                        ' flexi_tagged -1.
                                        If CStr(DataRow_Retrieve_Data.Srow(res, "flexi_field")).ToUpper = tbl.ToUpper Then
                                            If CInt(DataRow_Retrieve_Data.Srow(res, "flexi_tagged")) = -1 Then
                                                Return 0
                                            End If
                                        End If
                                    End If
                                End If
                        End Select

                    Case 7
                        ' Family groups are matched on sur_id, not person_id.
                        res = DtsetMVComplex.Tables("F").Select("surname_id=" & sur_id & " AND family_group_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If

                    Case 8
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 3, p)
                        ' With tags 2 and 3, a missing family date row never matches, and the same
                        ' holds for any tag outside 1 to 3.
                        res = DtsetMVComplex.Tables("G").Select("surname_id=" & sur_id & " AND family_date_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length > 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 matches family_date_tagged 0.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) = 0 Then
                                        Return 0
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 matches family_date_tagged -1.
                                    If CInt(DataRow_Retrieve_Data.Srow(res, "family_date_tagged")) = -1 Then
                                        Return 0
                                    End If

                                End If
                        End Select

                    Case 9
                        ' Any occupation row for the person with this id is a match.
                        res = DtsetMVComplex.Tables("H").Select("person_id=" & person_id & " AND occupation_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If

                    Case 10
                        ' Suburb is matched on surname_id, so the match is shared by the surname.
                        res = DtsetMVComplex.Tables("I").Select("surname_id=" & sur_id & " AND suburb_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If
                    Case 11
                        tag = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 3, p)
                        ' With tags 2 and 3, a missing medical row never matches.
                        res = DtsetMVComplex.Tables("J").Select("person_id=" & person_id & " AND medical_id =" & tid)

                        Select Case tag
                            Case 1
                                If res.length > 0 Then
                                    Return 0
                                End If
                            Case 2
                                If res.length > 0 Then
                                    ' Tag 2 matches empty notes.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length = 0 Then
                                        Return 0
                                    End If

                                End If
                            Case 3
                                If res.length > 0 Then
                                    ' Tag 3 matches notes with any text.
                                    If CStr(DataRow_Retrieve_Data.Srow(res, "medical_notes")).Length > 0 Then
                                        Return 0
                                    End If

                                End If
                        End Select
                    Case 12
                        ' Any relationship row for the person with this id is a match.
                        res = DtsetMVComplex.Tables("K").Select("person_id=" & person_id & " AND relationship_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If


                    Case 13
                        res = DtsetMVComplex.Tables("L").Select("person_id=" & person_id)
                        ' A missing person row never matches, and a tid outside 1 to 6 never
                        ' matches. A flag matches only when it equals 1.
                        If res.length > 0 Then
                            Select Case tid
                                Case 1
                                    ' Example: tid 4 matches when archive is 1. Archive 0 or -1
                                    ' does not match.
                                    If DataRow_Retrieve_Data.Srow(res, "active") = 1 Then Return 0
                                Case 2
                                    If DataRow_Retrieve_Data.Srow(res, "privacy") = 1 Then Return 0
                                Case 3
                                    If DataRow_Retrieve_Data.Srow(res, "prospect") = 1 Then Return 0
                                Case 4
                                    If DataRow_Retrieve_Data.Srow(res, "archive") = 1 Then Return 0
                                Case 5
                                    If DataRow_Retrieve_Data.Srow(res, "contact") = 1 Then Return 0
                                Case 6
                                    If DataRow_Retrieve_Data.Srow(res, "decease") = 1 Then Return 0
                            End Select

                        End If
                    Case 14
                        ' A surname with no row in M never matches this item.
                        res = DtsetMVComplex.Tables("M").Select("surname_id=" & sur_id)
                        If res.length > 0 Then
                            con = DataRow_Retrieve_Data.Srow(res, "condition")
                            ' tid 1 to 4 matches condition tid minus 1, so tid 4 matches condition
                            ' 3. Any other tid never matches.
                            Select Case tid
                                Case 1
                                    If con = 0 Then Return 0
                                Case 2
                                    If con = 1 Then Return 0
                                Case 3
                                    If con = 2 Then Return 0
                                Case 4
                                    If con = 3 Then Return 0
                            End Select

                        End If
                    Case 15, 16
                        ' A row for this list_id is a match for category 15 or 16.
                        res = DtsetMVComplex.Tables("N").Select("person_id=" & person_id & " AND list_id =" & tid)
                        If res.length > 0 Then
                            Return 0
                        End If


                End Select

            Next
            ' Reached only when no item matched.
            Return -1

        Catch ex As Exception
            ' An exception fails the person, the same result as matching no item.
            Error_Control.err("complex Filtering Or Plus Sub", ex, "", 0)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Builds the list of tables to load from the categories in all four filter lists. Each table
    ''' is loaded once, in the order its category first appears across Or Plus, Or Minus, And Plus
    ''' and And Minus.
    ''' </summary>
    Sub open_complex_Data_tables()
        ' Tbl(qty) gives slots 0 to 40. At most 14 distinct tables can be queued, so pos stays
        ' well inside the array. Slots that are never filled stay Nothing and are skipped when
        ' loading.
        Dim qty As Integer = 40
        ' Tbl holds table or query names and Tbl_Id the letter each is stored under. The same
        ' index links each pair.
        Dim Tbl(qty) As String
        Dim Tbl_Id(qty) As String
        ' The flags are reset so that a table queued by an earlier load is queued again for this
        ' one.
        tb1 = 0
        tb2 = 0
        tb3 = 0
        tb4 = 0
        tb5 = 0
        tb6 = 0
        tb7 = 0
        tb8 = 0
        tb9 = 0
        tb10 = 0
        tb11 = 0
        tb12 = 0
        tb13 = 0
        tb14 = 0
        tb15 = 0
        tb16 = 0
        tb17 = 0
        tb18 = 0
        tb19 = 0
        tb20 = 0
        tb21 = 0
        tb22 = 0
        tb23 = 0
        tb24 = 0
        ' pos is shared across all four lists so that every queued table gets the next free slot.
        Dim pos As Integer = 0
        ' Only column 1, the category, is read here. Ids, tags and text do not affect which tables
        ' load.
        For p = 0 To Format_Filters.List_Or_Plus.Items.Count - 1
            find_complex_tables(CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 1, p), Tbl, Tbl_Id, pos)
        Next
        For p = 0 To Format_Filters.List_Or_Minus.Items.Count - 1
            find_complex_tables(CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 1, p), Tbl, Tbl_Id, pos)
        Next
        For p = 0 To Format_Filters.List_And_Plus.Items.Count - 1
            find_complex_tables(CommonClass.ListItemD5(Format_Filters.List_And_Plus, 1, p), Tbl, Tbl_Id, pos)
        Next
        ' Example: Or Plus holding categories 5 then 1, and And Minus holding 5, queue
        ' Tbl_individual_date as D in slot 0 and Tbl_Status as A in slot 1. The second 5 finds tb4
        ' already -1 and adds nothing.
        For p = 0 To Format_Filters.List_And_Minus.Items.Count - 1
            find_complex_tables(CommonClass.ListItemD5(Format_Filters.List_And_Minus, 1, p), Tbl, Tbl_Id, pos)
        Next
        ' Slots from pos up to 40 are still Nothing when the arrays are passed on.
        Complex_Data_Tables_Accessed(Tbl, Tbl_Id)
    End Sub
    ''' <summary>
    ''' Maps a filter category to a table name and the letter it is stored under in DtsetMVComplex.
    ''' These letters must match the ones the four check functions select from. Adding a category
    ''' needs an entry here and a case in each check.
    ''' </summary>
    Sub find_complex_tables(dt As Integer, ByRef tbl() As String, ByRef Tbl_id() As String, ByRef pos As Integer)
        ' A category outside 1 to 16 matches no case and queues nothing. The checks skip such a
        ' category too.
        Select Case dt
            Case 1
                ' The flag keeps a table from being queued twice when several items, in one list
                ' or across lists, share a category.
                If tb1 = 0 Then
                    tb1 = -1
                    tbl(pos) = "Tbl_Status"
                    Tbl_id(pos) = "A"
                    ' pos advances only when a table is queued, so the filled slots run in a row
                    ' from 0.
                    pos = pos + 1
                End If
            Case 2
                If tb2 = 0 Then
                    tb2 = -1
                    tbl(pos) = "Tbl_Group"
                    Tbl_id(pos) = "B"
                    pos = pos + 1
                End If
            ' Categories 3 and 4 share one flag and one table, so a list holding both still loads
            ' Tbl_ministry once.
            Case 3, 4
                If tb3 = 0 Then
                    tb3 = -1
                    tbl(pos) = "Tbl_ministry"
                    Tbl_id(pos) = "C"
                    pos = pos + 1
                End If
            ' From category 5 on, the flag number is one below the category: category 5 uses tb4,
            ' and category 13 uses tb12.
            Case 5
                If tb4 = 0 Then
                    tb4 = -1
                    tbl(pos) = "Tbl_individual_date"
                    Tbl_id(pos) = "D"
                    pos = pos + 1
                End If
            Case 6
                If tb5 = 0 Then
                    tb5 = -1
                    tbl(pos) = "Tbl_flexi"
                    Tbl_id(pos) = "E"
                    pos = pos + 1
                End If
            Case 7
                If tb6 = 0 Then
                    tb6 = -1
                    tbl(pos) = "tbl_family_group"
                    Tbl_id(pos) = "F"
                    pos = pos + 1
                End If
            Case 8
                If tb7 = 0 Then
                    tb7 = -1
                    tbl(pos) = "tbl_family_date"
                    Tbl_id(pos) = "G"
                    pos = pos + 1
                End If
            Case 9
                If tb8 = 0 Then
                    tb8 = -1
                    tbl(pos) = "Tbl_occupation"
                    Tbl_id(pos) = "H"
                    pos = pos + 1
                End If
            Case 10
                If tb9 = 0 Then
                    tb9 = -1
                    tbl(pos) = "Tbl_suburb"
                    Tbl_id(pos) = "I"
                    pos = pos + 1
                End If
            Case 11
                If tb10 = 0 Then
                    tb10 = -1
                    tbl(pos) = "Tbl_medical"
                    Tbl_id(pos) = "J"
                    pos = pos + 1
                End If
            Case 12
                If tb11 = 0 Then
                    tb11 = -1
                    tbl(pos) = "Tbl_relationship"
                    Tbl_id(pos) = "K"
                    pos = pos + 1
                End If
            Case 13
                If tb12 = 0 Then
                    tb12 = -1
                    ' Category 13 loads Tbl_people, and its check selects from it by person_id
                    ' alone.
                    tbl(pos) = "Tbl_people"
                    Tbl_id(pos) = "L"
                    pos = pos + 1
                End If
            Case 14
                If tb13 = 0 Then
                    tb13 = -1
                    tbl(pos) = "Tbl_surname"
                    Tbl_id(pos) = "M"
                    pos = pos + 1
                End If
            ' Categories 15 and 16 share one flag and load the same query under letter N.
            Case 15, 16
                If tb14 = 0 Then
                    tb14 = -1
                    ' qry_lists_editor_load is loaded like a table, wrapped as SELECT * FROM in
                    ' Complex_Data_Tables_Accessed.
                    tbl(pos) = "qry_lists_editor_load"
                    Tbl_id(pos) = "N"
                    pos = pos + 1
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills a new DataSet with every queued table, each named by its letter, and only then assigns
    ''' it to DtsetMVComplex.
    ''' </summary>
    Sub Complex_Data_Tables_Accessed(Tbl() As String, Tbl_id As String())
        ' When Wifi_Active is -1, the database is opened here for this load and closed at the end.
        If Startup_Shutdown.Wifi_Active = -1 Then
            ' With no network the load is abandoned before any query, and DtsetMVComplex keeps
            ' whatever it held before.
            If Common_Networking.network_available() = 0 Then Exit Sub
            DB_Wifi.Open_Family_Database()
        End If
        If Startup_Shutdown.Connection_test = -1 Then
            DB_Central_Control_Family.Run_Connection_test()
        End If

        ' UBound of an array declared with 40 is 40, so the loop visits all 41 slots, queued or
        ' not.
        Dim x As Integer = UBound(Tbl)
        ' status turns -1 once any slot holds a name, and it decides below whether the new DataSet
        ' replaces the old one.
        Dim status As Integer = 0
        Dim sqlstmt As String
        ' The new DataSet is filled aside, so an exception from Fill leaves DtsetMVComplex
        ' unchanged. There is no Try here, so the exception reaches the caller, and
        ' Complex_filters logs it and returns -1.
        Dim Dtsett As DataSet = New DataSet
        For row As Integer = 0 To x
            ' Unfilled slots hold Nothing or an empty string, and Len of either is 0, so they are
            ' skipped.
            If Len(Tbl(row)) > 0 Then
                status = -1
                sqlstmt = Tbl(row)
                ' The test is case-sensitive and looks only at the first six characters. A plain
                ' name such as Tbl_Status becomes "SELECT * FROM Tbl_Status;". A lowercase
                ' "select" statement would also be wrapped.
                If Left(sqlstmt, 6) <> "SELECT" Then
                    sqlstmt = "SELECT * FROM " & sqlstmt & ";"
                End If
                ' dataAdapterV and adoconnection are not declared in this module. Each queued
                ' table gets a new adapter on that connection.
                dataAdapterV = New OleDb.OleDbDataAdapter(sqlstmt, adoconnection)
                ' The DataTable is named by its letter, for example "A", which is how the checks
                ' find it.
                dataAdapterV.Fill(Dtsett, Tbl_id(row))
                ' The adapter is disposed after Fill, and the DataTable it filled stays in Dtsett.
                dataAdapterV.Dispose()
            End If
        Next
        ' Replaced only when at least one table was loaded. With no queued tables, the previous
        ' DtsetMVComplex stays in use.
        If status = -1 Then
            ' From here every check reads this load's tables. A table from an earlier load that
            ' was not queued this time is gone, and Tables for its letter returns Nothing.
            DtsetMVComplex = Dtsett

        End If
        ' This closes only the database opened by the Wifi branch above. The early Exit Sub comes
        ' before that open, so nothing is left open on that path.
        If Startup_Shutdown.Wifi_Active = -1 Then
            DB_Wifi.Close_Family_Database()
        End If

    End Sub

End Module
