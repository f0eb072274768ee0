''' <summary>
''' Turns the settings on the form held in Access_Library_Filters into filter text for the library
''' asset register. Build_Library_Filters joins the status, category, edition and date-added choices
''' into one condition string. Each Build_Library_Filters_* function returns -1 and fills its ByRef
''' argument when its control is in use, and 0 otherwise, so the caller decides how to apply that
''' value. Every member reads the shared form field, so that field must be set before any call.
''' </summary>
Module Library_Asset_Filters_Module
    ''' <summary>
    ''' Shared by every member here; while it is Nothing, any call throws a NullReferenceException.
    ''' </summary>
    Friend Access_Library_Filters As Library_Asset_Filters

    ''' <summary>
    ''' Returns the number of category entries only when Library_Filters_Active is -1 (the Integer
    ''' form of True); any other value gives 0.
    ''' </summary>
    Public Function Category_Total() As Integer
        If Library_Filters_Active = -1 Then
            Category_Total = Access_Library_Filters.Category.Items.Count
        Else
            Category_Total = 0
        End If
    End Function

    ''' <summary>
    ''' The result is returned through Library_Filter. Each group ends in " AND " so the groups can
    ''' be joined the same way. If nothing is checked, the result is an empty string.
    ''' </summary>
    Public Sub Build_Library_Filters(ByRef Library_Filter As String)
        Dim LF As String, Add_and As Integer
        Dim ii As Integer
        Dim CF As String, Category As String             ' 9 May 2015

        Dim Added1 As String
        Dim Added2 As String
        Dim ADDD As String                                  ' 5 Sept 2014

        LF = ""                                        ' filters set inside Assets register
        CF = "" ' CatFilters set inside assets register         ' 9 May 2015
        Add_and = 0

        ' status group and catagory group
        For ii = 0 To Access_Library_Filters.Status.Items.Count - 1
            If Access_Library_Filters.Status.GetItemChecked(ii) = True Then
                If Len(LF) = 0 Then
                    LF &= "([status]=" & CommonClass.ListItemD(Access_Library_Filters.Status, ii)
                    Add_and = -1
                Else
                    LF &= " OR [status]=" & CommonClass.ListItemD(Access_Library_Filters.Status, ii)
                End If
            End If
        Next ii
        ' Add_and is -1 only if some status was checked. It is reset so that the category loop's
        ' own check starts clear.
        If Add_and = -1 Then
            LF &= ") AND "
            Add_and = 0
        End If

        Category = ""
        For ii = 0 To Access_Library_Filters.Category.Items.Count - 1
            If Access_Library_Filters.Category.GetItemChecked(ii) Then
                If Len(Category) = 0 Then
                    Category &= "([catagory_id]=" & CommonClass.ListItemD(Access_Library_Filters.Category, ii)
                    Add_and = -1
                Else
                    Category &= " OR [catagory_id]=" & CommonClass.ListItemD(Access_Library_Filters.Category, ii)
                End If
            End If
        Next ii
        If Add_and = -1 Then
            Category &= ") AND "
            Add_and = 0
        End If

        ' edition
        Dim Editions As String
        Editions = ""
        ' Each box adds its own clause, independently of the other.
        If Access_Library_Filters.Primary.Checked Then
            Editions &= "([edition]=0) AND "
        End If
        If Access_Library_Filters.Copy.Checked Then
            Editions &= "([edition]=1) AND "
        End If

        ' Date Added
        ADDD = ""
        If Access_Library_Filters.added_date.Checked Then
            Added1 = Access_Library_Filters.Added_Lower.Value
            Added2 = Access_Library_Filters.Added_To.Value
            ' Both bounds go through Fix_actual_Dates before they are placed between the # date
            ' delimiters.
            Call Fix_actual_Dates(Added1, Added2)
            ADDD = "([date1] >=#" & Added1 & "# AND [date1] <= #" & Added2 & "#) AND "
        End If

        Library_Filter = LF & Category & Editions & ADDD
        If Len(Library_Filter) > 0 Then
            ' This removes the last " AND " and puts one at the front. For example, "([edition]=0)
            ' AND " (18 characters) becomes " AND ([edition]=0)", ready to append to an existing
            ' condition.
            Library_Filter = " AND " & Left(Library_Filter, Len(Library_Filter) - 5)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the main builder, this clause has no trailing or leading AND, so the caller must join
    ''' it.
    ''' </summary>
    Public Function Build_Library_Filters_Loan_Date(ByRef loan_Date As String) As Integer
        Dim Start_Date As String
        Dim End_Date As String

        Build_Library_Filters_Loan_Date = 0                                ' 29 Aug 2014
        loan_Date = ""
        If Access_Library_Filters.Loaned_Date.Checked Then
            Start_Date = Access_Library_Filters.Loaned_lower.Value
            End_Date = Access_Library_Filters.Loaned_To.Value
            Call Fix_actual_Dates(Start_Date, End_Date)
            loan_Date = "([loan_date] >=#" & Start_Date & "# AND [loan_date] <= #" & End_Date & "#) "
            Build_Library_Filters_Loan_Date = -1
        End If
    End Function

    Public Function Build_Library_Filters_Title(ByRef ot As String) As Integer         ' 2 Sept 2014
        Build_Library_Filters_Title = 0
        ' Length is tested before trimming, so text made only of spaces still returns -1, with ot
        ' set to "". When the box is empty, ot keeps the caller's value.
        If Len(Access_Library_Filters.Title.Text) > 0 Then
            ot = UCase(Trim(Access_Library_Filters.Title.Text))
            Build_Library_Filters_Title = -1
        End If
    End Function

    Public Function Build_Library_Filters_Author(ByRef ot As String) As Integer         ' 2 Sept 2014
        Build_Library_Filters_Author = 0
        If Len(Access_Library_Filters.Author.Text) > 0 Then
            ot = UCase(Trim(Access_Library_Filters.Author.Text))
            Build_Library_Filters_Author = -1
        End If
    End Function


    Public Function Build_Library_Filters_Comment(ByRef ot As String) As Integer         ' 2 Sept 2014
        Build_Library_Filters_Comment = 0
        If Len(Access_Library_Filters.Comment.Text) > 0 Then
            ot = UCase(Trim(Access_Library_Filters.Comment.Text))
            Build_Library_Filters_Comment = -1
        End If
    End Function

    Public Function Build_Library_Filters_ISBN(ByRef ot As String) As Integer         ' 2 Sept 2014
        Build_Library_Filters_ISBN = 0
        If Len(Access_Library_Filters.ISBN.Text) > 0 Then
            ot = UCase(Trim(Access_Library_Filters.ISBN.Text))
            Build_Library_Filters_ISBN = -1
        End If
    End Function

    Public Function Build_Library_Filters_Surname(ByRef ot As String) As Integer         ' 2 Sept 2014
        Build_Library_Filters_Surname = 0
        If Len(Access_Library_Filters.Surname.Text) > 0 Then
            ot = UCase(Trim(Access_Library_Filters.Surname.Text))
            Build_Library_Filters_Surname = -1
        End If
    End Function


    ''' <summary>
    ''' Returns the raw bounds rather than a clause. Both outputs are cleared first, so an unchecked
    ''' box leaves empty strings.
    ''' </summary>
    Public Function Build_Library_Filters_Due_Date(ByRef Due_Date_lower As String, ByRef Due_Date_Upper As String) As Integer
        Due_Date_lower = ""
        Due_Date_Upper = ""
        Build_Library_Filters_Due_Date = 0
        If Access_Library_Filters.Due_Asset.Checked Then
            Due_Date_lower = Access_Library_Filters.Due_Lower.Value
            Due_Date_Upper = Access_Library_Filters.Due_To.Value
            ' Both bounds are passed to Correct_Date_Order before the function reports success.
            Call Correct_Date_Order(Due_Date_lower, Due_Date_Upper)
            Build_Library_Filters_Due_Date = -1
        End If
    End Function

End Module
