''' <summary>
''' Builds the SQL text for the filtered person list from the state of the sort, filter and
''' more-filter forms. Setup_Up_Pre_SQL_Script is the entry point: it clears the module fields, then
''' either returns a fixed query or starts the SELECT and GROUP BY lists, picks a source query,
''' fills one condition string per filter kind and hands them all to build_Sql to join. The filter
''' steps share Format_Find_Table, which names the column for a filter type and adds that column to
''' Build and Grouped once per build, tracked in Built_Group. Query must be chosen before the list
''' conditions are made, because their subselects read from it.
''' </summary>
Module A_Pre_Load_Control

    ''' <summary>
    ''' These condition strings live at module level and are shared between calls. Reset_Values
    ''' clears them at the start of every build, so a filter that is switched off leaves its string
    ''' empty.
    ''' </summary>
    Dim Fam_conditions As String
    Dim In_conditions As String

    ''' <summary>
    ''' One condition string for each of Format_Filters' four lists. List_Conditions fills them, and
    ''' build_Sql joins the non-empty ones with OR.
    ''' </summary>
    Dim Or_Plus As String
    Dim Or_Minus As String
    Dim And_Plus As String
    Dim And_Minus As String
    Dim Gender As String
    Dim Marital As String

    ''' <summary>
    ''' Each of these filters starts with its own " AND " when it is set, because build_Sql appends
    ''' it straight after the other conditions.
    ''' </summary>
    Dim Alpha_Filter As String
    Dim Adult_Child_Age_Filter As String
    Dim School_Filter As String



    Dim Build As String 'This is used to build the select statement for active reports.
    Dim Grouped As String 'this is used to build the Grouped by statement for active reports.
    Dim Order As String 'this is used to build the order tag for active reports.
    ''' <summary>
    ''' Appended to the end of the WHERE text in build_Sql. It is reset to empty here and only
    ''' Sort_Build_Order receives it.
    ''' </summary>
    Dim Order_Query As String
    ''' <summary>
    ''' Name of the source query used after FROM. List_Conditions also embeds it in its subselects.
    ''' </summary>
    Dim Query As String

    Dim Built_Group() As Integer   'Used to track what has been built so far.

    ''' <summary>
    ''' Writes the finished statement into SqlCall. On an error the exception goes to Error_Control,
    ''' and SqlCall keeps whatever it held when it was passed in, because it is only assigned at the
    ''' end of each branch.
    ''' </summary>
    Public Sub Setup_Up_Pre_SQL_Script(ByRef SqlCall As String)

        Try
            'I need to look up if any formating has been attached before making any changes.

            Reset_Values()

            ' The form flags use 0 for off and -1 (VB True) for on. Only when all three are off is
            ' the fixed query used, and that query ignores every filter list.
            If Format_Sort_Active = 0 And Format_Filter_Active = 0 And Format_Filter_More_Active = 0 Then
                'Just Display All except the archive person.
                If Evralia_Sort_Change = 0 Then
                    ' Reads qry_filter1_all and keeps rows with active or privacy set and
                    ' Condition 0 or 1. The GROUP BY lists every selected column, so a person
                    ' appears once for each distinct combination of them.
                    SqlCall = "SELECT [Surname_id],[person_id],[Surname],[Name],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition] FROM [qry_filter1_all] " &
                                "WHERE ([active] = 1 OR [privacy] = 1 ) AND ([Condition] = 0 OR [Condition] = 1 )" &
                                "GROUP BY [Surname_id],[person_id],[Surname],[Name],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition]" &
                                "ORDER BY [Surname],[Primary_name],[Surname_id],[Position1],[Name];"
                Else
                    ' A nonzero Evralia_Sort_Change orders by Name before Surname. Start_Build
                    ' follows the same rule.
                    SqlCall = "SELECT [Surname_id],[person_id],[Surname],[Name],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition] FROM [qry_filter1_all] " &
                            "WHERE ([active] = 1 OR [privacy] = 1 ) AND ([Condition] = 0 OR [Condition] = 1 )" &
                            "GROUP BY [Name],[Surname],[Surname_id],[person_id],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition]" &
                                "ORDER BY [Name],[Surname],[Primary_name],[Surname_id],[Position1];"
                End If

            Else
                'Find out what has been altered..
                Start_Build()

                'Next I need to find out which query to start working from based on what is used.
                Find_Which_Query_To_Load()

                ' build_Sql always joins these two with " AND ", whether or not any list filters
                ' exist.
                Setup_Individual_Conditions(In_conditions)
                Setup_Family_Conditions(Fam_conditions)

                ' A nonzero Quick_Date_Suppress skips the list filters and the more filters alike.
                ' Only the individual and family conditions, plus any sort, then reach the WHERE
                ' clause.
                If Quick_Date_Suppress = 0 Then
                    If complex_filtering = 0 Then 'Stops this code from running if complex filtering is true.
                        Pre_Check_Or_Plus_Filters(Or_Plus)
                        Pre_Check_Or_Minus_Filters(Or_Minus)
                        Pre_Check_And_Plus_Filters(And_Plus)
                        Pre_Check_And_Minus_Filters(And_Minus)
                    End If

                    ' Each Pre_Check step shown here returns at once when its own flag is 0, so
                    ' its string stays empty from Reset_Values.
                    If Format_Filter_More_Active = -1 Then
                        Pre_Check_Gender_option(Gender)
                        Pre_Check_Alpha_Filters(Alpha_Filter)

                        Pre_Check_Adult_child_Age_Filters()
                        Pre_Check_School_Year(School_Filter)
                        pre_check_family_position_load()
                        Pre_Check_Marital_Status(Marital, Build, Grouped)

                    End If
                End If

                If Format_Sort_Active = -1 Then
                    Sort_Build_Order(Build, Grouped, Order, Order_Query)
                End If

                ' Must run last, since it reads every string the steps above have filled.
                build_Sql(SqlCall)
            End If

        Catch ex As System.Exception
            Error_Control.err("Filters Pre Load control", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a separate pair of individual and family conditions into
    ''' Format_position_load_condition. Local strings are used, so the module's In_conditions and
    ''' Fam_conditions are left as they are.
    ''' </summary>
    Public Sub pre_check_family_position_load()
        If Format_position_load = 0 Then Return

        Dim Ind_Cond As String = ""
        Dim Fam_Cond As String = ""


        Setup_Individual_Conditions(Ind_Cond)
        Setup_Family_Conditions(Fam_Cond)

        Format_position_load_condition = Ind_Cond & " AND " & Fam_Cond

    End Sub

    Public Sub Pre_Check_School_Year(ByRef School_Filter As String)
        If Format_School_year_active = 0 Then Return

        ' The range is inclusive at both ends, and year 0 is always excluded. For example, from 3
        ' to 5 keeps school years 3, 4 and 5 only. The column is added to both lists so the SELECT
        ' and GROUP BY stay matched.
        School_Filter = " AND ([School_year] >=" & Format_Filters_More.school_from.Value & " And [School_year] <=" & Format_Filters_More.school_to.Value & ") AND [School_year] <> 0 "
        Build = Build & ",[School_year]"
        Grouped = Grouped & ",[School_year]"

    End Sub

    Public Sub Pre_Check_Adult_child_Age_Filters()
        If Format_Age_Child_active = 0 Then Return

        ' The chosen date comes from the form rather than the system clock, so ages are worked out
        ' as of that date.
        Dim Today As String = DB_Date_Format(Format_Filters_More.Todays_Date.Value)

        ' The age column is the DateDiff year count up to the chosen date, or -99 when that count
        ' is not above zero. Only Birthdate is added to Grouped, because age is derived from it.
        Build = Build & ",[Birthdate],IIf(DateDiff(""yyyy"", [birthdate], """ & Today & """) > 0, DateDiff(""yyyy"", [birthdate], """ & Today & """), -99) As age"
        Grouped = Grouped & ",[Birthdate]"

        ' Adult: born on or before the day Adult_Age_Begins_at years before the chosen date; Child: born after it. A
        ' person with no birth date goes by the family file: Position1 1 and 2 are its adults, the rest its children.
        Dim Born_By As String = DB_Date_Format(DateAdd(DateInterval.Year, -Format_Filters_More.Adult_Age_Begins_at.Value, Format_Filters_More.Todays_Date.Value))
        If Format_Filters_More.Adult_Find.Checked = True Then
            Adult_Child_Age_Filter = " AND ([Birthdate] <= #" & Born_By & "# OR ([Birthdate] Is Null AND [Position1] < 3)) "
        Else
            Adult_Child_Age_Filter = " AND ([Birthdate] > #" & Born_By & "# OR ([Birthdate] Is Null AND [Position1] > 2)) "
        End If

    End Sub


    ''' <summary>
    ''' Build and Grouped start with the same column list, and every later step adds to both
    ''' together. Every selected column must also appear in GROUP BY.
    ''' </summary>
    Private Sub Start_Build()

        Build = "SELECT [Surname_id],[person_id],[Surname],[Name],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition]"
        Grouped = "GROUP BY [Surname_id],[person_id],[Surname],[Name],[Primary_name],[Position1],[preferred_name],[preferred_name_hidden],[contact],[decease],[active],[privacy],[prospect],[archive],[condition]"

        ' Sets the same ordering as the fixed query in the other branch. Order is set only here,
        ' so Reset_Values does not clear it.
        If Evralia_Sort_Change = 0 Then
            Order = "ORDER BY [Surname],[Primary_name],[Surname_id],[Position1],[Name]"
        Else
            Order = "ORDER BY [Name],[Surname],[Primary_name],[Surname_id],[Position1]"
        End If

    End Sub


    ''' <summary>
    ''' Joins the four list conditions in the order Or_Minus, Or_Plus, And_Plus, And_Minus. For
    ''' example, with only Or_Plus "(A)" and And_Plus "(B)", the WHERE begins "((A) OR (B)) AND "
    ''' followed by the individual and family conditions. With no list conditions, the individual
    ''' conditions come first.
    ''' </summary>
    Private Sub build_Sql(ByRef SqlCall As String)
        Dim Temp_OR_Control As String = ""

        If Len(Or_Minus) > 0 Then
            Temp_OR_Control = Or_Minus
        End If

        If Len(Or_Plus) > 0 Then
            If Len(Temp_OR_Control) > 0 Then
                Temp_OR_Control = Temp_OR_Control & " OR " & Or_Plus
            Else
                Temp_OR_Control = Or_Plus
            End If
        End If
        If Len(And_Plus) > 0 Then
            If Len(Temp_OR_Control) > 0 Then
                Temp_OR_Control = Temp_OR_Control & " OR " & And_Plus
            Else
                Temp_OR_Control = And_Plus
            End If
        End If
        If Len(And_Minus) > 0 Then
            If Len(Temp_OR_Control) > 0 Then
                Temp_OR_Control = Temp_OR_Control & " OR " & And_Minus
            Else
                Temp_OR_Control = And_Minus
            End If
        End If

        If Len(Temp_OR_Control) > 0 Then
            ' Gender, Alpha_Filter, School_Filter, Adult_Child_Age_Filter, Marital and Order_Query are appended directly,
            ' so each must begin with its own " AND " when it is not empty.
            Temp_OR_Control = "(" & Temp_OR_Control & ") AND " & In_conditions & " AND " & Fam_conditions & Gender & Alpha_Filter & School_Filter & Adult_Child_Age_Filter & Marital & Order_Query
        Else
            Temp_OR_Control = In_conditions & " AND " & Fam_conditions & Gender & Alpha_Filter & School_Filter & Adult_Child_Age_Filter & Marital & Order_Query
        End If

        ' Grouped and Order are appended straight after the WHERE text, with no separator added
        ' here.
        SqlCall = Build & " FROM " & Query & " WHERE " & Temp_OR_Control & Grouped & Order & ";"
    End Sub

    Sub Find_Which_Query_To_Load()
        'Find out if sort used.
        If Format_Sort_Active = -1 Then
            ' Column 1 of the selected sort item decides the source: values below 4 read the
            ' personal sort query, and all others read the date query. A sort takes priority over
            ' every filter in choosing the query.
            If CommonClass.ListItemD2(Format_Sort.Sort_list, 1, Format_Sort.Sort_list.SelectedIndex) < 4 Then
                'Sort by Family.
                Query = "[qry_filter_everything_personal_sort]"
            Else
                Query = "[qry_filter_everything_personal_date]"
            End If
            Return
        End If

        'Fiond out if More fields used.
        If Format_Marital_Status = -1 Or format_Gender_active = -1 Or Format_Age_Child_active = -1 Or Format_School_year_active = -1 Then
            Query = "[qry_filter_everything_age]"
            Return
        End If

        ' With one filter type shared by every list item, a query narrowed to that type is used.
        ' For example, only type 2 items read qry_filter3_in_group. Mixed types, or no items at
        ' all, give -1 and the everything query.
        Dim Flt As Integer
        Find_If_Just_One_Filter_Type_Is_Used(Flt)
        Select Case Flt
            Case -1
                Query = "[qry_filter_everything]"
            Case 1
                Query = "[qry_filter2_status]"
            Case 2
                Query = "[qry_filter3_in_group]"
            Case 3 To 4
                Query = "[qry_filter5_ministry]"
            Case 5
                Query = "[qry_filter7_in_date]"
            Case 6
                Query = "[qry_filter9_flexi]"
            Case 7
                Query = "[qry_filter4_family_group]"
            Case 8
                Query = "[qry_filter8_family_date]"
            Case 9
                Query = "[qry_filter10_occupation]"
            Case 10
                Query = "[qry_filter11_suburb]"
            Case 11
                Query = "[qry_filter13_medical]"
            Case 12
                Query = "[qry_filter14_relationship]"
            Case 13
                Query = "[qry_filter1_all]"
            Case 14
                Query = "[qry_filter1_all]"
            Case 15
                Query = "[qry_filter15_lists]"
            Case 16
                Query = "[qry_filter15_lists]"
        End Select


    End Sub

    ''' <summary>
    ''' Seeds flt from the first item of the first non-empty list, taken in the order Or plus, Or
    ''' minus, And plus, And minus. Every item in all four lists is then compared with it. For
    ''' example, Or plus types 2 and 2 with And minus type 2 give 2, and one more item of type 5
    ''' anywhere gives -1.
    ''' </summary>
    Sub Find_If_Just_One_Filter_Type_Is_Used(ByRef flt As Integer)
        flt = -1
        'Sets the start selection.
        If Format_Filters.List_Or_Plus.Items.Count > 0 Then
            flt = CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 1, 0)
        ElseIf Format_Filters.List_Or_Minus.Items.Count > 0 Then
            flt = CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 1, 0)
        ElseIf Format_Filters.List_And_Plus.Items.Count > 0 Then
            flt = CommonClass.ListItemD5(Format_Filters.List_And_Plus, 1, 0)
        ElseIf Format_Filters.List_And_Minus.Items.Count > 0 Then
            flt = CommonClass.ListItemD5(Format_Filters.List_And_Minus, 1, 0)
        Else
            'Nothing used from just these fields.
            flt = -1
            Exit Sub
        End If

        'Next is to find out if there is more than one type.
        For i As Integer = 0 To Format_Filters.List_Or_Plus.Items.Count - 1
            If flt <> CommonClass.ListItemD5(Format_Filters.List_Or_Plus, 1, i) Then
                'There is more than one type.
                flt = -1
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Format_Filters.List_Or_Minus.Items.Count - 1
            If flt <> CommonClass.ListItemD5(Format_Filters.List_Or_Minus, 1, i) Then
                'There is more than one type.
                flt = -1
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Format_Filters.List_And_Plus.Items.Count - 1
            If flt <> CommonClass.ListItemD5(Format_Filters.List_And_Plus, 1, i) Then
                'There is more than one type.
                flt = -1
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Format_Filters.List_And_Minus.Items.Count - 1
            If flt <> CommonClass.ListItemD5(Format_Filters.List_And_Minus, 1, i) Then
                'There is more than one type.
                flt = -1
                Exit Sub
            End If
        Next

    End Sub

    Private Sub Reset_Values()

        Or_Plus = ""
        Or_Minus = ""
        And_Plus = ""
        And_Minus = ""
        Gender = ""
        Alpha_Filter = ""
        School_Filter = ""
        Marital = ""
        Adult_Child_Age_Filter = ""
        Fam_conditions = ""
        In_conditions = ""
        Build = ""
        Grouped = ""
        Query = ""
        Order_Query = ""

        surname_sort_type = 0 'This holds weather to sort by primary name, or just name.
        ' ReDim gives 31 zeroed slots (0 to 30). Zeroing them lets Format_Find_Table add each
        ' column once again in the new build.
        ReDim Built_Group(30) 'Used to track what has been built so far.
    End Sub

    ''' <summary>
    ''' Returns the column to compare for filter type pos, and the first use of each type appends
    ''' that column to Build and Grouped. Types 3 and 4 share slot 3, types 15 and 16 share slot 14,
    ''' and type 50 uses slot 15. An empty return tells List_Conditions to skip the item.
    ''' </summary>
    Function Format_Find_Table(ByVal pos As Integer, ByRef Grp_Id As Integer) As String

        Select Case pos
            Case 1 'status
                If Built_Group(1) = 0 Then
                    Built_Group(1) = -1
                    Build = Build & ",[status_id]"
                    Grouped = Grouped & ",[status_id]"
                End If
                Return "[status_id]"
            Case 2 'In groups
                If Built_Group(2) = 0 Then
                    Built_Group(2) = -1
                    Build = Build & ",[group_id]"
                    Grouped = Grouped & ",[group_id]"
                End If
                Return "[group_id]"
            Case 3, 4 'In ministry
                If Built_Group(3) = 0 Then
                    Built_Group(3) = -1
                    Build = Build & ",[ministry_id],[Ministry_type]"
                    Grouped = Grouped & ",[ministry_id],[ministry_type]"
                End If
                Return "[ministry_id]"
            Case 5  'In or Not in date
                If Built_Group(5) = 0 Then
                    Built_Group(5) = -1
                    Build = Build & ",[in_date_id],[in_date_tagged]"
                    Grouped = Grouped & ",[in_date_id],[in_date_tagged]"
                End If
                Return "[in_date_id]"
            Case 6  'flexi
                If Built_Group(6) = 0 Then
                    Built_Group(6) = -1
                    Build = Build & ",[flexi_id],[flexi_tagged],[Flexi_Field]"
                    Grouped = Grouped & ",[flexi_id],[flexi_tagged],[Flexi_Field]"
                End If
                Return "[flexi_id]"
            Case 7  'In Family Group
                If Built_Group(7) = 0 Then
                    Built_Group(7) = -1
                    Build = Build & ",[family_group_id]"
                    Grouped = Grouped & ",[family_group_id]"
                End If
                Return "[family_group_id]"
            Case 8  'Family Date
                If Built_Group(8) = 0 Then
                    Built_Group(8) = -1
                    Build = Build & ",[family_date_id],[family_date_tagged]"
                    Grouped = Grouped & ",[family_date_id],[family_date_tagged]"
                End If
                Return "[family_date_id]"
            Case 9  'Occupation
                If Built_Group(9) = 0 Then
                    Built_Group(9) = -1
                    Build = Build & ",[occupation_id]"
                    Grouped = Grouped & ",[occupation_id]"
                End If
                Return "[occupation_id]"
            Case 10  'Suburb
                If Built_Group(10) = 0 Then
                    Built_Group(10) = -1
                    Build = Build & ",[suburb_id]"
                    Grouped = Grouped & ",[suburb_id]"
                End If
                Return "[suburb_id]"
            Case 11  ' Medical
                If Built_Group(11) = 0 Then
                    Built_Group(11) = -1
                    Build = Build & ",[medical_id],[medical_notes]"
                    Grouped = Grouped & ",[medical_id],[medical_notes]"
                End If
                Return "[medical_id]"
            Case 12  'Relationship
                If Built_Group(12) = 0 Then
                    Built_Group(12) = -1
                    Build = Build & ",[relationship_id]"
                    Grouped = Grouped & ",[relationship_id]"
                End If
                Return "[relationship_id]"
            ' These flag columns are already in the base SELECT, so nothing is appended. Grp_Id is
            ' overwritten with 1: type 13 with id 2 yields "[privacy] = 1". An id outside 1 to 6
            ' falls through to the empty return.
            Case 13
                Dim tempinvers As Integer = Grp_Id
                Grp_Id = 1
                Select Case tempinvers
                    Case 1
                        Return "[active]"
                    Case 2
                        Return "[privacy]"
                    Case 3
                        Return "[prospect]"
                    Case 4
                        Return "[archive]"
                    Case 5
                        Return "[contact]"
                    Case 6
                        Return "[decease]"
                End Select

            ' The picked id is shifted down by one before use: id 3 becomes "[Condition] = 2". An
            ' id outside 1 to 4 returns empty.
            Case 14
                Dim tempinvers As Integer = Grp_Id
                Select Case tempinvers
                    Case 1
                        Grp_Id = 0
                        Return "[Condition]"
                    Case 2
                        Grp_Id = 1
                        Return "[Condition]"
                    Case 3
                        Grp_Id = 2
                        Return "[Condition]"
                    Case 4
                        Grp_Id = 3
                        Return "[Condition]"
                End Select

            Case 15, 16
                If Built_Group(14) = 0 Then
                    Built_Group(14) = -1
                    Build = Build & ",[list_id]"
                    Grouped = Grouped & ",[list_id]"
                End If
                Return "[list_id]"

            Case 50
                If Built_Group(15) = 0 Then
                    Built_Group(15) = -1
                    Build = Build & ",[Gender]"
                    Grouped = Grouped & ",[Gender]"
                End If

                Return "[Gender]"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' The conditions of one of Format_Filters' four lists. Each item holds a filter type
    ''' (ListItemD5 value 1) and the id picked (value 2); Format_Find_Table names the column and adds
    ''' it to the query. Or plus: the person has any of the items; Or minus: none of them; And
    ''' plus: every one; And minus: not every one. Empty when the list is empty.
    ''' </summary>
    Private Function List_Conditions(lst As ListBox, negate As Boolean, every As Boolean) As String
        ' Or plus compares the current row directly. For example, items (1,5) and (2,7) give
        ' "([status_id] = 5 OR [group_id] = 7)".
        Dim parts As New List(Of String)
        For i As Integer = 0 To lst.Items.Count - 1
            Dim id As Integer = CommonClass.ListItemD5(lst, 2, i)
            Dim col As String = Format_Find_Table(CommonClass.ListItemD5(lst, 1, i), id)
            If Len(col) = 0 Then Continue For
            ' Negated or every-item tests use a person_id subselect per item. That way the test
            ' covers all of the person's rows in Query, not only the row being filtered. For
            ' example, And plus on (1,5) and (2,7) needs a status 5 row and a group 7 row for the
            ' same person.
            If negate Or every Then
                parts.Add("[person_id] IN (SELECT [person_id] FROM " & Query & " WHERE " & col & " = " & id & ")")
            Else
                parts.Add(col & " = " & id)
            End If
        Next
        If parts.Count = 0 Then Return ""
        ' The whole group is wrapped in brackets so the NOT, and the OR used later in build_Sql,
        ' apply to it as one unit.
        Return If(negate, "NOT ", "") & "(" & String.Join(If(every, " AND ", " OR "), parts) & ")"
    End Function
    ''' <summary>
    ''' The ByRef parameter hides the module field of the same name. The caller passes that field,
    ''' so the module field is what gets set.
    ''' </summary>
    Public Sub Pre_Check_Or_Plus_Filters(ByRef Or_Plus As String)
        Or_Plus = List_Conditions(Format_Filters.List_Or_Plus, False, False)
    End Sub
    Public Sub Pre_Check_Or_Minus_Filters(ByRef Or_Minus As String)
        Or_Minus = List_Conditions(Format_Filters.List_Or_Minus, True, False)
    End Sub
    Public Sub Pre_Check_And_Plus_Filters(ByRef And_Plus As String)
        And_Plus = List_Conditions(Format_Filters.List_And_Plus, False, True)
    End Sub
    Public Sub Pre_Check_And_Minus_Filters(ByRef And_Minus As String)
        And_Minus = List_Conditions(Format_Filters.List_And_Minus, True, True)
    End Sub

End Module
